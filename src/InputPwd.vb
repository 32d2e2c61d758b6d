' Password prompt for the item selected in Main.tlv. On OK, the typed password is checked with
' SelfService.GetPages: success fills the item's page count, icon, Tag and "ready" status, then
' closes the form, while failure shows a message and clears the box. On load, captions are
' localized and the form is resized around label l. Errors are skipped through On Error Resume
' Next unless the start path ends in "Debug".
Imports System.Windows.Forms
Partial Public Class InputPwd

    Private Sub Me_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' A start path ending in "Debug" lets errors propagate, and any other path skips failing
        ' statements.
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        MyBase.Dispose()
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' This needs a selected item. Its ToolTipText goes to GetPages with the password, and -1
        ' means rejection.
        Dim item As ListViewItem = Main.tlv.SelectedItems(0)
        Dim n As Integer = SelfService.GetPages(item.ToolTipText, tb.Text)
        If n <> -1 Then
            item.SubItems(2).Text = n.ToString
            item.ImageIndex = 1
            ' The accepted password is kept in the item's Tag.
            item.Tag = tb.Text
            item.SubItems(4).Text = SelfService.GetWord("ready")
            item.SubItems(3).Tag = "ready"
            ' Columns 2 and 4 take the color already used by column 3.
            item.SubItems(2).ForeColor = item.SubItems(3).ForeColor
            item.SubItems(4).ForeColor = item.SubItems(3).ForeColor
            Me.Close()
        Else
            MsgBox(SelfService.GetWord("incorrect_pass") & vbCrLf & SelfService.GetWord("caps"), MsgBoxStyle.Information, APP_NAME)
            tb.Text = ""
        End If
    End Sub
    Private Sub LoadLangText()
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If

        Me.Text = SelfService.GetWord("need_pass")
        Dim ctl As Control
        For Each ctl In Me.Controls
            If ctl.AccessibleDescription Is Nothing Then

            Else
                ' AccessibleDescription serves as the word key, so only controls with a non-empty
                ' one are translated.
                If ctl.AccessibleDescription.Length > 0 Then
                    ctl.Text = SelfService.GetWord(ctl.AccessibleDescription)
                End If
            End If
        Next
        ' The form's width is set by label l's right edge, so translated text fits, and the
        ' buttons are right-aligned from that edge.
        Me.ClientSize = New System.Drawing.Size(l.Left + l.Width + BORDER_SPACE, Me.ClientSize.Height)
        tb.Width = l.Width
        bCancel.Left = Me.ClientSize.Width - BORDER_SPACE - bCancel.Width
        bOK.Left = bCancel.Left - BORDER_SPACE - bOK.Width
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If

        LoadLangText()
    End Sub
End Class
