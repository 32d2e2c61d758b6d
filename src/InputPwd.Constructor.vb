' Builds the controls, then wires the load, close and OK-click handlers.
Partial Public Class InputPwd

    Public Sub New()
        InitializeComponent()
        AddHandler Me.FormClosed, AddressOf Me_FormClosed
        AddHandler Me.Load, AddressOf Me_Load
        AddHandler bOK.Click, AddressOf bOK_Click
    End Sub

End Class
