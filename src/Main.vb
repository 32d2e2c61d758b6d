Imports TSSFL.UIControl.TListView

Partial Public Class Main

    Private _convertAgain As MsgBoxResult
    Private _count As Integer = 0
    Private _remove As Boolean
    ''' <summary>
    ''' Set when any conversion succeeds. ConvertThread never clears it.
    ''' </summary>
    Private _oneSuccess As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf Me_Load
        AddHandler KeyUp, AddressOf Me_KeyUp
        AddHandler HelpRequested, AddressOf Me_HelpRequested
        AddHandler FormClosed, AddressOf Main_FormClosed
        AddHandler Resize, AddressOf Me_Resize
        AddHandler tlv.DragEnter, AddressOf tlv_DragEnter
        AddHandler tlv.DragDrop, AddressOf tlv_DragDrop
        AddHandler tlv.DoubleClick, AddressOf tlv_DoubleClick
        AddHandler tlv.SelectedIndexChanged, AddressOf tlv_SelectedIndexChanged
        AddHandler tlv.ColumnClick, AddressOf tlv_ColumnClick
        AddHandler tlv.ColumnWidthChanged, AddressOf tlv_ColumnWidthChanged
        AddHandler cb.LostFocus, AddressOf cb_LostFocus
        AddHandler bDo.Click, AddressOf bDo_Click
        AddHandler bOpen.Click, AddressOf bOpen_Click
        AddHandler rbCustomize.CheckedChanged, AddressOf rbCustomize_CheckedChanged
        AddHandler tbPath.GotFocus, AddressOf tbPath_GotFocus
        AddHandler bRemove.Click, AddressOf bRemove_Click
        AddHandler bLicense.Click, AddressOf bLicense_Click
        AddHandler bHelp.Click, AddressOf bHelp_Click
        AddHandler bEmpty.Click, AddressOf bEmpty_Click
        AddHandler bOpenResult.Click, AddressOf bOpenResult_Click
        AddHandler bOpenPDF.Click, AddressOf bOpenPDF_Click
        AddHandler bViewOutput.Click, AddressOf bViewOutput_Click
        AddHandler cms.ItemClicked, AddressOf cms_ItemClicked
        AddHandler cmsHelp.ItemClicked, AddressOf cmsHelp_ItemClicked
        AddHandler cmsLicense.ItemClicked, AddressOf cmsLicense_ItemClicked
        AddHandler bLang.Click, AddressOf bLang_Click
        AddHandler cmsLangs.ItemClicked, AddressOf cmsLangs_ItemClicked
        AddHandler llStop.LinkClicked, AddressOf Link_LinkClicked
        AddHandler llPlay.LinkClicked, AddressOf Link_LinkClicked
        AddHandler llSelSound.LinkClicked, AddressOf Link_LinkClicked
        AddHandler llOpen.LinkClicked, AddressOf Link_LinkClicked
        AddHandler llSelPath.LinkClicked, AddressOf Link_LinkClicked
        AddHandler tBg.Tick, AddressOf tBg_Tick
    End Sub

#Region "Thread function"
    ''' <summary>
    ''' Expects a List(Of String) with six entries: items 0 to 4 go to ConvertToWord, item 1 is the
    ''' output file path, and item 5 is the row index in tlv.
    ''' </summary>
    Public Sub ConvertThread(ByVal o As Object)
        Dim li As List(Of String) = o

        ' The row is found by position, so rows must not be removed or reordered before this line
        ' runs.
        Dim lvi As ListViewItem = tlv.Items(CInt(li(5)))
        Try
            p2w.ConvertToWord(li(0), li(1), li(2), li(3), li(4))

            ' On success, column 4 shows the output file name and its Tag keeps the full path. On
            ' failure that Tag is Nothing.
            lvi.SubItems(4).Text = IO.Path.GetFileName(li(1))
            lvi.SubItems(3).Tag = ""
            lvi.SubItems(4).Tag = li(1)
            lvi.SubItems(4).ForeColor = Color.Blue
            _oneSuccess = True
        Catch ex As Exception
            lvi.SubItems(4).Text = SelfService.GetWord("error")
            lvi.SubItems(3).Tag = "error"
            lvi.SubItems(4).ForeColor = Color.Red
            lvi.SubItems(4).Tag = Nothing
        End Try

        ' This runs after both success and failure, so each call lowers _count by exactly one.
        _count -= 1
    End Sub
#End Region

End Class
