Imports TSSFL.UIControl.TListView

Partial Public Class Main

    ''' <summary>
    ''' The answer to the "convert again" question in bDo_Click. It starts each run as No, so rows
    ''' converted earlier are skipped unless the user says Yes.
    ''' </summary>
    Private _convertAgain As MsgBoxResult
    ''' <summary>
    ''' The number of ConvertThread threads started and not yet finished. bDo_Click raises it before
    ''' each start, each thread lowers it at its end, and tBg_Tick ends the run when it reaches 0.
    ''' </summary>
    Private _count As Integer = 0
    Private _remove As Boolean
    ''' <summary>
    ''' Set when any conversion succeeds. ConvertThread never clears it.
    ''' </summary>
    Private _oneSuccess As Boolean

    ''' <summary>
    ''' All handlers are wired here, not in the designer. The five link labels share
    ''' Link_LinkClicked, which tells them apart by sender. The tBg timer polls for the end of a
    ''' run.
    ''' </summary>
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

#Region "Form"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Declarer.startPath = Application.StartupPath
        ' A start path ending in "Debug" matches this pattern and leaves errors to surface; any
        ' other path turns on On Error Resume Next, so a failing statement is skipped and the
        ' method goes on. Each handler below repeats this check.
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Settings must be loaded before any GetSetting below, or each would read nothing.
        SelfService.LoadSettings()
        ' The order of the images matters: index 0 is the locked icon and index 1 the PDF icon, as
        ' AddFiles chooses with If(n = -1, 0, 1).
        il.Images.Add(My.Resources.locked24)
        il.Images.Add(My.Resources.pdf24)
        ' ConvertThread uses this single converter from every worker thread.
        p2w = New EasyConverterLib.PDF2Word
        If SelfService.GetSetting("Format") = "doc" Then rbWord.Checked = True
        If SelfService.GetSetting("SamePath") = "True" Then rbSame.Checked = True
        tbPath.Text = SelfService.GetSetting("OutPath")
        cbPlaySound.Checked = SelfService.GetSetting("PlaySound") = "True"
        tbSound.Text = SelfService.GetSetting("Sound")
        ' A stored key is checked again at each start; the result text is not shown here.
        If SelfService.GetSetting("LicenseKey") <> "" Then SelfService.CheckKey(SelfService.GetSetting("LicenseKey"))
        ' An empty stored language falls back to EN.
        LoadLangText(If(SelfService.GetSetting("Language") = "", EN, SelfService.GetSetting("Language")))
    End Sub

    Private Sub Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        SelfService.SetSetting("Language", SelfService.Language)
        ' Format is stored as "doc" or "rtf", the same two values Me_Load and bDo_Click read.
        SelfService.SetSetting("Format", If(rbWord.Checked, "doc", "rtf"))
        SelfService.SetSetting("SamePath", rbSame.Checked.ToString)
        SelfService.SetSetting("OutPath", tbPath.Text)
        SelfService.SetSetting("PlaySound", cbPlaySound.Checked.ToString)
        SelfService.SetSetting("Sound", tbSound.Text)
        ' SaveSettings comes last, so every SetSetting above is included.
        SelfService.SaveSettings()
    End Sub

    Private Sub Me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Delete removes the selected rows only when the list has focus and no run is going on,
        ' because ConvertThread finds its row by position.
        If e.KeyCode = Keys.Delete AndAlso tlv.Focused AndAlso Not _running Then bRemove_Click(sender, e)
    End Sub

    Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' OpenPage builds SITE_URL & "online_help.html". Setting Handled stops any further
        ' handling of F1.
        OpenPage("online_help")
        hlpevent.Handled = True
    End Sub

    ''' <summary>
    ''' Keeps the list to the window's size, the output settings to the bottom left, bDo to the
    ''' bottom right and the language, licence and help buttons to the top right.
    ''' </summary>
    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' The three top buttons are placed right to left, each touching the one before. For
        ' example, with a client width of 800, BORDER_SPACE 8 and bHelp 24 wide, bHelp.Left is
        ' 768.
        bHelp.Left = Me.ClientSize.Width - BORDER_SPACE - bHelp.Width
        bLicense.Left = bHelp.Left - bLicense.Width
        bLang.Left = bLicense.Left - bLang.Width
        bDo.Location = New Point(Me.ClientSize.Width - BORDER_SPACE - bDo.Width, Me.ClientSize.Height - BORDER_SPACE - bDo.Height)
        ' The order matters: gbOther is placed first, gbOut above it, and the list above gbOut.
        ' This way tlv's height, gbOut.Top - tlv.Top, ends exactly where gbOut begins.
        gbOther.Top = Me.ClientSize.Height - BORDER_SPACE - gbOther.Height
        gbOut.Top = gbOther.Top - gbOut.Height
        tlv.Size = New Size(Me.ClientSize.Width - tlv.Left - BORDER_SPACE, gbOut.Top - tlv.Top)
        ' Resizing moves the cells, so the row tools are placed again.
        PlaceRowTools()
    End Sub

    Private Sub LoadLangText(ByVal name As String)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' The language is set first, so every GetWord below returns words of the new language.
        SelfService.SetLanguage(name)
        LoadControlTexts(Me.Controls)
        For Each m As ContextMenuStrip In New ContextMenuStrip() {cms, cmsHelp, cmsLicense}
            For Each item As ToolStripItem In m.Items
                ' Menu items use AccessibleDescription as their word key, like controls in
                ' LoadControlTexts. Items without one keep their text.
                If item.AccessibleDescription <> "" Then item.Text = SelfService.GetWord(item.AccessibleDescription)
            Next
        Next
        tsmiHAbout.Text = SelfService.GetWord("about") & " " & APP_NAME
        For Each ch As ColumnHeader In tlv.Columns
            ' Column headers keep their word key in Tag.
            ch.Text = SelfService.GetWord(ch.Tag)
        Next
        cb.Items(0) = SelfService.GetWord("all")
        cb.Items(1) = SelfService.GetWord("range")
        For Each item As ListViewItem In tlv.Items
            ' "#*-#*" means a digit, anything, a hyphen, a digit, anything. "3-7" matches and is
            ' kept. The old language's "all" word does not match, so it is replaced.
            If Not item.SubItems(3).Text Like "#*-#*" Then item.SubItems(3).Text = SelfService.GetWord("all")
            ' Column 4 is relabelled from the state in column 3's Tag ("ready", "need_pass" or
            ' "error"). A converted row has an empty Tag and keeps its output file name.
            If item.SubItems(3).Tag <> "" Then item.SubItems(4).Text = SelfService.GetWord(item.SubItems(3).Tag)
        Next
    End Sub

    ''' <summary>
    ''' Each control's text from its AccessibleDescription and its tooltip from its AccessibleName,
    ''' inside group boxes and panels too.
    ''' </summary>
    Private Sub LoadControlTexts(ByVal controls As Control.ControlCollection)
        ' This walks the control tree depth first, so controls nested at any level get their
        ' texts.
        For Each ctl As Control In controls
            If ctl.AccessibleDescription <> "" Then ctl.Text = SelfService.GetWord(ctl.AccessibleDescription)
            If ctl.AccessibleName <> "" Then tt.SetToolTip(ctl, SelfService.GetWord(ctl.AccessibleName))
            LoadControlTexts(ctl.Controls)
        Next
    End Sub

    Private Sub bLang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' The menu is rebuilt on each click, so the check mark follows the current language.
        cmsLangs.Items.Clear()
        For Each name As String In New String() {IN_L, DE, EN, ES, FR, IT, NL, PL, PT_BR, SL, RU, SC, TC, JA, KO}
            CType(cmsLangs.Items.Add(name), ToolStripMenuItem).Checked = name = SelfService.Language
        Next
        cmsLangs.Show(bLang, 0, bLang.Height)
    End Sub

    Private Sub cmsLangs_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' The item's text is the language name itself, passed on to SetLanguage.
        LoadLangText(e.ClickedItem.Text)
    End Sub
#End Region

#Region "PDF list"
    ''' <summary>
    ''' Only paths whose extension is ".pdf" in any case are added; others are skipped silently.
    ''' Nothing stops a path from being added twice, and each copy becomes its own row. Columns are:
    ''' 0 name, 1 size, 2 page count, 3 selected pages (its Tag holds the row state), 4 status or
    ''' result. ToolTipText keeps the full path.
    ''' </summary>
    Private Sub AddFiles(ByVal files() As String)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        For Each f As String In files
            If IO.Path.GetExtension(f).ToLower = ".pdf" Then
                ' The page count is read with an empty password; -1 marks a PDF that needs one.
                Dim n As Integer = SelfService.GetPages(f, "")
                Dim state As String = If(n = -1, "need_pass", "ready")
                Dim item As New ListViewItem(IO.Path.GetFileName(f), If(n = -1, 0, 1))
                item.ToolTipText = f
                ' item.Tag is the password later passed to ConvertToWord; it starts empty.
                item.Tag = ""
                ' Without this, the subitems would take the row's colour and the red below would
                ' not show.
                item.UseItemStyleForSubItems = False
                ' Sizes are rounded up to whole KB: 1500 bytes gives 1500/1024 ≈ 1.46, so "2 KB".
                ' An empty file gives "0 KB".
                item.SubItems.Add(Math.Ceiling(New IO.FileInfo(f).Length / 1024) & " KB")
                item.SubItems.Add(If(n = -1, "", n.ToString))
                ' The state starts as "need_pass" or "ready". ConvertThread later sets "error" or
                ' "" (converted).
                item.SubItems.Add(SelfService.GetWord("all")).Tag = state
                item.SubItems.Add(SelfService.GetWord(state))
                If n = -1 Then
                    item.SubItems(2).ForeColor = Color.Red
                    item.SubItems(4).ForeColor = Color.Red
                End If
                tlv.Items.Add(item)
            End If
        Next
    End Sub

    Private Sub bOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        Dim d As New OpenFileDialog With {.Multiselect = True, .Filter = SelfService.GetWord("pdf_files") & " (*.pdf)|*.pdf"}
        If d.ShowDialog(Me) = DialogResult.OK Then AddFiles(d.FileNames)
    End Sub

    Private Sub tlv_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Only file drops get the Copy effect. Anything else leaves the effect at None, so
        ' DragDrop never fires for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub tlv_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' GetData returns Object, which is converted to the String array AddFiles takes by late
        ' binding. Dropped folders fail the ".pdf" test and are skipped.
        AddFiles(e.Data.GetData(DataFormats.FileDrop))
    End Sub

    ''' <summary>
    ''' A locked row asks for its password; another row opens its PDF.
    ''' </summary>
    Private Sub tlv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        If tlv.SelectedItems.Count = 0 Then Exit Sub
        ' Only the first selected row decides which action runs.
        If tlv.SelectedItems(0).SubItems(3).Tag = "need_pass" Then
            Dim f As New InputPwd
            f.ShowDialog(Me)
            ' The dialog is modal, so the row tools are placed again only after it closes.
            PlaceRowTools()
        Else
            ' This opens every selected PDF, not just the first.
            OpenFiles(SelectedFiles(False))
        End If
    End Sub

    Private Sub tlv_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Sorting is refused during a run because ConvertThread finds rows by their index.
        If Not _running Then
            tlv.SortColumn(e.Column)
            PlaceRowTools()
        End If
    End Sub

    Private Sub bRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        For Each item As ListViewItem In tlv.SelectedItems
            item.Remove()
        Next
        ' With the selection gone, PlaceRowTools hides all three tools.
        PlaceRowTools()
    End Sub

    Private Sub bEmpty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        tlv.Items.Clear()
        PlaceRowTools()
    End Sub

    Private Sub cms_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Menu items are matched by reference, so a change to an item's text does not affect this
        ' dispatch.
        If e.ClickedItem Is tsmiAdd Then
            bOpen_Click(sender, e)
        ElseIf e.ClickedItem Is tsmiRemove Then
            bRemove_Click(sender, e)
        ElseIf e.ClickedItem Is tsmiEmpty Then
            bEmpty_Click(sender, e)
        ElseIf e.ClickedItem Is tsmiPDF Then
            bOpenPDF_Click(sender, e)
        ElseIf e.ClickedItem Is tsmiOutput Then
            bViewOutput_Click(sender, e)
        End If
    End Sub
#End Region

#Region "Row tools and opening"
    ''' <summary>
    ''' For a single selected row: bOpenPDF at the right end of its File Name cell, cb over its
    ''' Selected Pages cell unless it is locked, bOpenResult at the right end of its Result cell
    ''' when it has an output file. Otherwise all three are hidden.
    ''' </summary>
    Private Sub PlaceRowTools()
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Everything is hidden first, so any selection other than a single row leaves the tools
        ' hidden.
        bOpenPDF.Visible = False
        cb.Visible = False
        bOpenResult.Visible = False
        If tlv.SelectedItems.Count <> 1 Then Exit Sub
        Dim item As ListViewItem = tlv.SelectedItems(0)
        Dim pages As Rectangle = item.SubItems(3).Bounds
        ' Subitem bounds are relative to the list. Offsetting by tlv.Location puts them in the
        ' form's coordinates, where the tools sit as siblings of tlv.
        pages.Offset(tlv.Location)
        Dim result As Rectangle = item.SubItems(4).Bounds
        result.Offset(tlv.Location)
        ' The button ends where column 1 begins. With tlv.Left 10, column 1 starting at 200 and a
        ' button 20 wide, Left is 190, on the row's top edge.
        bOpenPDF.Location = New Point(tlv.Left + item.SubItems(1).Bounds.Left - bOpenPDF.Width, pages.Top)
        bOpenPDF.Visible = True
        ' Locked rows get no page box: their page count in column 2 is blank, and cb_LostFocus
        ' needs it as a number.
        If item.SubItems(3).Tag <> "need_pass" Then
            ' The row is kept in cb.Tag so cb_LostFocus writes to the row the box was placed on.
            cb.Tag = item
            ' The box takes the cell's width but keeps its own height.
            cb.Bounds = New Rectangle(pages.Left, pages.Top, pages.Width, cb.Height)
            cb.Text = item.SubItems(3).Text
            cb.Visible = True
        End If
        ' Column 4's Tag holds the output path only after a successful conversion.
        If item.SubItems(4).Tag IsNot Nothing Then
            bOpenResult.Location = New Point(result.Right - bOpenResult.Width, result.Top)
            bOpenResult.Visible = True
        End If
    End Sub

    Private Sub tlv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        PlaceRowTools()
    End Sub

    Private Sub tlv_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        PlaceRowTools()
    End Sub

    ''' <summary>
    ''' Takes cb's text for its row when it is the "all" word or a range within the row's pages.
    ''' </summary>
    Private Sub cb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' When IsPageChoice rejects the text, column 3 keeps its previous value, and bDo_Click
        ' reads the range from there.
        Dim item As ListViewItem = cb.Tag
        If SelfService.IsPageChoice(cb.Text, CInt(item.SubItems(2).Text)) Then item.SubItems(3).Text = cb.Text
    End Sub

    ''' <summary>
    ''' The PDF paths of the selected rows, or, with output, the output paths of those that have
    ''' one.
    ''' </summary>
    Friend Function SelectedFiles(ByVal output As Boolean) As List(Of String)
        Dim files As New List(Of String)
        For Each item As ListViewItem In tlv.SelectedItems
            If Not output Then
                ' ToolTipText holds the full source path set by AddFiles.
                files.Add(item.ToolTipText)
            ElseIf item.SubItems(4).Tag IsNot Nothing Then
                ' Rows that failed or were never converted have no Tag and are left out. A
                ' selection with no outputs yields an empty list, so nothing opens.
                files.Add(item.SubItems(4).Tag)
            End If
        Next
        Return files
    End Function

    ''' <summary>
    ''' Hands each file to the desktop's default program.
    ''' </summary>
    Private Sub OpenFiles(ByVal files As List(Of String))
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        For Each f As String In files
            ' In non-Debug builds a file that fails to open is skipped and the rest still open.
            Process.Start(f)
        Next
    End Sub

    Private Sub bOpenPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        OpenFiles(SelectedFiles(False))
    End Sub

    Private Sub bOpenResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        OpenFiles(SelectedFiles(True))
    End Sub

    Private Sub bViewOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' This does the same as bOpenResult_Click, for the context menu's output item.
        OpenFiles(SelectedFiles(True))
    End Sub
#End Region

#Region "Output settings and Convert All"
    Private Sub rbCustomize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Grey text shows that the path is not used while the same-folder option is chosen.
        tbPath.ForeColor = If(rbCustomize.Checked, SystemColors.WindowText, SystemColors.GrayText)
    End Sub

    Private Sub tbPath_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Clicking into the path box switches to the custom folder.
        rbCustomize.Checked = True
    End Sub

    Private Sub Link_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        If sender Is llSelPath Then
            Dim d As New FolderBrowserDialog
            If d.ShowDialog(Me) = DialogResult.OK Then
                tbPath.Text = d.SelectedPath
                rbCustomize.Checked = True
            End If
        ElseIf sender Is llOpen Then
            ' The folder in tbPath opens with the desktop's default program.
            Process.Start(tbPath.Text)
        ElseIf sender Is llSelSound Then
            Dim d As New OpenFileDialog With {.Filter = SelfService.GetWord("wav_files") & " (*.wav)|*.wav"}
            If d.ShowDialog(Me) = DialogResult.OK Then tbSound.Text = d.FileName
        ElseIf sender Is llPlay Then
            ' Audio.Play plays the wave file in the background and returns at once.
            My.Computer.Audio.Play(tbSound.Text)
        ElseIf sender Is llStop Then
            My.Computer.Audio.Stop()
        End If
    End Sub

    ''' <summary>
    ''' True from SetRunning(True) in bDo_Click until tBg_Tick calls SetRunning(False). The handlers
    ''' that add, remove or sort rows check it.
    ''' </summary>
    Private _running As Boolean

    ''' <summary>
    ''' Adding, removing, emptying, sorting and Convert are disabled while a run goes on, since
    ''' ConvertThread finds its row by position.
    ''' </summary>
    Private Sub SetRunning(ByVal running As Boolean)
        _running = running
        ' The array holds both Buttons and ToolStripMenuItems, which share no base type with
        ' Enabled, so Object with late binding sets it on each.
        For Each c As Object In New Object() {bOpen, bRemove, bEmpty, bDo, tsmiAdd, tsmiRemove, tsmiEmpty}
            c.Enabled = Not running
        Next
        tlv.AllowDrop = Not running
        lProgress.Text = SelfService.GetWord("converting")
        ' The label is centred over the list. With tlv.Left 10, tlv.Width 400 and a label 100
        ' wide, X is 10 + (400 - 100) \ 2 = 160.
        lProgress.Location = New Point(tlv.Left + (tlv.Width - lProgress.Width) \ 2, tlv.Top + (tlv.Height - lProgress.Height) \ 2)
        lProgress.Visible = running
    End Sub

    Private Sub bDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        If tlv.Items.Count = 0 Then
            MsgBox(SelfService.GetWord("list_empty"), MsgBoxStyle.Information, APP_NAME)
            Exit Sub
        End If
        ' Only a custom folder is checked. In same-folder mode each output goes beside its PDF.
        If rbCustomize.Checked AndAlso Not IO.Directory.Exists(tbPath.Text) Then
            MsgBox(SelfService.GetWord("no_folder"), MsgBoxStyle.Information, APP_NAME)
            Exit Sub
        End If
        _convertAgain = MsgBoxResult.No
        For Each item As ListViewItem In tlv.Items
            ' An empty state Tag marks a row converted before. One question covers all such rows.
            If item.SubItems(3).Tag = "" Then
                _convertAgain = MsgBox(SelfService.GetWord("convert_again"), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, APP_NAME)
                Exit For
            End If
        Next
        Dim format As String = If(rbWord.Checked, "doc", "rtf")
        ' This is cleared so the end message reflects only this run.
        _oneSuccess = False
        ' Controls are locked before any thread starts, so no row can move while threads still
        ' look up their index.
        SetRunning(True)
        For Each item As ListViewItem In tlv.Items
            Dim state As String = item.SubItems(3).Tag
            ' "need_pass" rows are never converted here. For example, rows in states ready,
            ' need_pass and "" with the answer No start one thread, for the first row only.
            If state = "ready" OrElse state = "error" OrElse (state = "" AndAlso _convertAgain = MsgBoxResult.Yes) Then
                Dim folder As String = If(rbSame.Checked, IO.Path.GetDirectoryName(item.ToolTipText), tbPath.Text)
                ' The entry order must match ConvertThread. For example, report.pdf with format
                ' "doc" gives folder\report.doc. The range is empty when the selected pages are
                ' the "all" word.
                Dim li As New List(Of String) From {
                    item.ToolTipText,
                    IO.Path.Combine(folder, IO.Path.GetFileNameWithoutExtension(item.ToolTipText) & "." & format),
                    item.Tag,
                    If(item.SubItems(3).Text Like "#*-#*", item.SubItems(3).Text, ""),
                    format,
                    item.Index.ToString}
                ' The count is raised before the thread starts, so tBg_Tick cannot see 0 while
                ' this thread is pending. If no row qualifies, the count stays 0 and the next tick
                ' ends the run with "none_converted".
                _count += 1
                ' One thread runs per row, and all of them run at the same time.
                Dim t As New Threading.Thread(AddressOf ConvertThread)
                t.Start(li)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Ends a run once every ConvertThread has lowered _count back to 0.
    ''' </summary>
    Private Sub tBg_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' The tick does nothing outside a run or while any thread is still counted.
        If Not _running OrElse _count > 0 Then Exit Sub
        SetRunning(False)
        PlaceRowTools()
        ' The sound plays only when at least one file converted.
        If cbPlaySound.Checked AndAlso _oneSuccess Then My.Computer.Audio.Play(tbSound.Text)
        MsgBox(SelfService.GetWord(If(_oneSuccess, "finished", "none_converted")), MsgBoxStyle.Information, APP_NAME)
    End Sub
#End Region

#Region "Help and licence"
    ''' <summary>
    ''' Opens the page name under SITE_URL with the desktop's default program.
    ''' </summary>
    Private Sub OpenPage(ByVal name As String)
        Process.Start(SITE_URL & name & ".html")
    End Sub

    Private Sub bHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        cmsHelp.Show(bHelp, 0, bHelp.Height)
    End Sub

    Private Sub cmsHelp_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' About shows AboutText under the item's own text. The other items name their web page in
        ' AccessibleDescription.
        If e.ClickedItem Is tsmiHAbout Then
            MsgBox(AboutText(), MsgBoxStyle.Information, e.ClickedItem.Text)
        Else
            OpenPage(e.ClickedItem.AccessibleDescription)
        End If
    End Sub

    ''' <summary>
    ''' The version, and the licence when verifiedKey holds, else that the copy is unregistered.
    ''' </summary>
    Friend Function AboutText() As String
        Dim s As String = APP_NAME & " " & MAIN_VER & " (" & BUILD_VER & ")" & vbCrLf & "Copyright " & COPYRIGHT & vbCrLf & vbCrLf
        ' When verifiedKey is false, the licence details are left out.
        If Not verifiedKey Then Return s & SelfService.GetWord("unregistered")
        Return s & SelfService.GetWord("reg_user") & ": " & licUser & vbCrLf &
            SelfService.GetWord("reg_company") & ": " & licCompany & vbCrLf &
            SelfService.GetWord("lic_type") & ": " & licenseType & vbCrLf &
            SelfService.GetWord("lic_pcs") & ": " & licensedPCs & vbCrLf &
            SelfService.GetWord("lic_expire") & ": " & licExpire
    End Function

    Private Sub bLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        cmsLicense.Show(bLicense, 0, bLicense.Height)
    End Sub

    Private Sub cmsLicense_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        If e.ClickedItem Is tsmiLInput Then
            ' A cancelled InputBox returns "", which EnterKey answers with the empty_key message.
            EnterKey(InputBox(SelfService.GetWord("input_key"), APP_NAME))
        Else
            OpenPage(e.ClickedItem.AccessibleDescription)
        End If
    End Sub

    ''' <summary>
    ''' Has the licence server check key; an accepted key is kept in Settings.xml.
    ''' </summary>
    Friend Sub EnterKey(ByVal key As String)
        If Declarer.startPath Like "*Debug" Then
        Else
            On Error Resume Next
        End If
        ' Spaces around a pasted key are removed before the empty test and the check.
        key = key.Trim
        If key = "" Then
            MsgBox(SelfService.GetWord("empty_key"), MsgBoxStyle.Information, APP_NAME)
            Exit Sub
        End If
        ' The result is a word key. Only "key_ok" stores the key; any other result is only shown.
        Dim r As String = SelfService.CheckKey(key)
        If r = "key_ok" Then SelfService.SetSetting("LicenseKey", key)
        MsgBox(SelfService.GetWord(r), MsgBoxStyle.Information, APP_NAME)
    End Sub
#End Region

#Region "Thread function"
    ''' <summary>
    ''' Expects a List(Of String) with six entries: items 0 to 4 go to ConvertToWord, item 1 is the
    ''' output file path, and item 5 is the row index in tlv.
    ''' </summary>
    Public Sub ConvertThread(ByVal o As Object)
        ' The argument is typed Object so Thread.Start can pass it; it must be the list built in
        ' bDo_Click.
        Dim li As List(Of String) = o

        ' The row is found by position, so rows must not be removed or reordered before this line
        ' runs.
        Dim lvi As ListViewItem = tlv.Items(CInt(li(5)))
        Try
            ' The arguments are source, target, password, page range ("" for all) and format. Any
            ' exception leads to the error branch.
            p2w.ConvertToWord(li(0), li(1), li(2), li(3), li(4))

            ' On success, column 4 shows the output file name and its Tag keeps the full path. On
            ' failure that Tag is Nothing. The row is changed on the UI thread, as Mono's list
            ' crashes when two threads redraw it at once.
            Invoke(Sub()
                lvi.SubItems(4).Text = IO.Path.GetFileName(li(1))
                ' An empty state marks the row as converted, which makes bDo_Click ask before
                ' converting it again.
                lvi.SubItems(3).Tag = ""
                lvi.SubItems(4).Tag = li(1)
                lvi.SubItems(4).ForeColor = Color.Blue
            End Sub)
            ' Invoke waits for the UI update, so the row is already changed when this flag is set.
            _oneSuccess = True
        Catch ex As Exception
            Invoke(Sub()
                lvi.SubItems(4).Text = SelfService.GetWord("error")
                ' The "error" state lets the next run retry this row without asking.
                lvi.SubItems(3).Tag = "error"
                lvi.SubItems(4).ForeColor = Color.Red
                lvi.SubItems(4).Tag = Nothing
            End Sub)
        End Try

        ' This runs after both success and failure, so each call lowers _count by exactly one.
        _count -= 1
    End Sub
#End Region

End Class
