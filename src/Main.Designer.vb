<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.tlv = New TSSFL.UIControl.TListView()
        Me.chFN = New System.Windows.Forms.ColumnHeader()
        Me.chSize = New System.Windows.Forms.ColumnHeader()
        Me.chPages = New System.Windows.Forms.ColumnHeader()
        Me.chSelected = New System.Windows.Forms.ColumnHeader()
        Me.chResult = New System.Windows.Forms.ColumnHeader()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEmpty = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.il = New System.Windows.Forms.ImageList(Me.components)
        Me.cb = New System.Windows.Forms.ComboBox()
        Me.rbWord = New System.Windows.Forms.RadioButton()
        Me.rbRTF = New System.Windows.Forms.RadioButton()
        Me.gbOut = New System.Windows.Forms.GroupBox()
        Me.pPath = New System.Windows.Forms.Panel()
        Me.tbPath = New System.Windows.Forms.TextBox()
        Me.llOpen = New System.Windows.Forms.LinkLabel()
        Me.rbSame = New System.Windows.Forms.RadioButton()
        Me.llSelPath = New System.Windows.Forms.LinkLabel()
        Me.rbCustomize = New System.Windows.Forms.RadioButton()
        Me.lPath = New System.Windows.Forms.Label()
        Me.lFormat = New System.Windows.Forms.Label()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.lProgress = New System.Windows.Forms.Label()
        Me.cmsHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCLI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHVT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHPH = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHTSS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHTrans = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHLatest = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHRecommend = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHFB = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHTwitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLicense = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiLBuy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLRetrieve = New System.Windows.Forms.ToolStripMenuItem()
        Me.bLang = New System.Windows.Forms.Button()
        Me.bViewOutput = New System.Windows.Forms.Button()
        Me.bOpenPDF = New System.Windows.Forms.Button()
        Me.bOpenResult = New System.Windows.Forms.Button()
        Me.bEmpty = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bHelp = New System.Windows.Forms.Button()
        Me.bLicense = New System.Windows.Forms.Button()
        Me.bOpen = New System.Windows.Forms.Button()
        Me.bDo = New System.Windows.Forms.Button()
        Me.cmsLangs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.gbOther = New System.Windows.Forms.GroupBox()
        Me.llStop = New System.Windows.Forms.LinkLabel()
        Me.llPlay = New System.Windows.Forms.LinkLabel()
        Me.llSelSound = New System.Windows.Forms.LinkLabel()
        Me.cbPlaySound = New System.Windows.Forms.CheckBox()
        Me.tbSound = New System.Windows.Forms.TextBox()
        Me.tBg = New System.Windows.Forms.Timer(Me.components)
        Me.cms.SuspendLayout()
        Me.gbOut.SuspendLayout()
        Me.pPath.SuspendLayout()
        Me.cmsHelp.SuspendLayout()
        Me.cmsLicense.SuspendLayout()
        Me.gbOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlv
        '
        Me.tlv.AllowDrop = True
        Me.tlv.BackColor = System.Drawing.SystemColors.Window
        Me.tlv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chFN, Me.chSize, Me.chPages, Me.chSelected, Me.chResult})
        Me.tlv.ContextMenuStrip = Me.cms
        Me.tlv.FullRowSelect = True
        Me.tlv.GridLines = True
        Me.tlv.HideSelection = False
        Me.tlv.Location = New System.Drawing.Point(9, 68)
        Me.tlv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlv.Name = "tlv"
        Me.tlv.ShowItemToolTips = True
        Me.tlv.Size = New System.Drawing.Size(747, 205)
        Me.tlv.SmallImageList = Me.il
        Me.tlv.TabIndex = 4
        Me.tlv.UseCompatibleStateImageBehavior = False
        Me.tlv.View = System.Windows.Forms.View.Details
        '
        'chFN
        '
        Me.chFN.Tag = "file_name"
        Me.chFN.Text = "File Name"
        Me.chFN.Width = 227
        '
        'chSize
        '
        Me.chSize.Tag = "size"
        Me.chSize.Text = "Size"
        Me.chSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSize.Width = 75
        '
        'chPages
        '
        Me.chPages.Tag = "total_pages"
        Me.chPages.Text = "Total Pages"
        Me.chPages.Width = 140
        '
        'chSelected
        '
        Me.chSelected.Tag = "selected_pages"
        Me.chSelected.Text = "Selected Pages"
        Me.chSelected.Width = 143
        '
        'chResult
        '
        Me.chResult.Tag = "result"
        Me.chResult.Text = "Result"
        Me.chResult.Width = 160
        '
        'cms
        '
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAdd, Me.ToolStripMenuItem1, Me.tsmiRemove, Me.tsmiEmpty, Me.ToolStripMenuItem2, Me.tsmiPDF, Me.tsmiOutput})
        Me.cms.Name = "cms"
        Me.cms.Size = New System.Drawing.Size(221, 206)
        '
        'tsmiAdd
        '
        Me.tsmiAdd.AccessibleDescription = "add_pdf"
        Me.tsmiAdd.Image = Global.My.Resources.Resources.add32
        Me.tsmiAdd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiAdd.Name = "tsmiAdd"
        Me.tsmiAdd.Size = New System.Drawing.Size(220, 38)
        Me.tsmiAdd.Text = "Add PDF Files..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(217, 6)
        '
        'tsmiRemove
        '
        Me.tsmiRemove.AccessibleDescription = "remove_items"
        Me.tsmiRemove.Image = Global.My.Resources.Resources.remove24
        Me.tsmiRemove.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiRemove.Name = "tsmiRemove"
        Me.tsmiRemove.Size = New System.Drawing.Size(220, 38)
        Me.tsmiRemove.Text = "Remove Selected Item(s)"
        '
        'tsmiEmpty
        '
        Me.tsmiEmpty.AccessibleDescription = "empty_list"
        Me.tsmiEmpty.Image = Global.My.Resources.Resources.empty24
        Me.tsmiEmpty.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiEmpty.Name = "tsmiEmpty"
        Me.tsmiEmpty.Size = New System.Drawing.Size(220, 38)
        Me.tsmiEmpty.Text = "Empty Listing"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(217, 6)
        '
        'tsmiPDF
        '
        Me.tsmiPDF.AccessibleDescription = "view_pdf"
        Me.tsmiPDF.Image = Global.My.Resources.Resources.view24
        Me.tsmiPDF.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiPDF.Name = "tsmiPDF"
        Me.tsmiPDF.Size = New System.Drawing.Size(220, 38)
        Me.tsmiPDF.Text = "View PDF File(s)"
        '
        'tsmiOutput
        '
        Me.tsmiOutput.AccessibleDescription = "view_out_right"
        Me.tsmiOutput.Image = Global.My.Resources.Resources.view24
        Me.tsmiOutput.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiOutput.Name = "tsmiOutput"
        Me.tsmiOutput.Size = New System.Drawing.Size(220, 38)
        Me.tsmiOutput.Text = "View Output File(s)"
        '
        'il
        '
        Me.il.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.il.ImageSize = New System.Drawing.Size(24, 24)
        Me.il.TransparentColor = System.Drawing.Color.Transparent
        '
        'cb
        '
        Me.cb.FormattingEnabled = True
        Me.cb.Items.AddRange(New Object() {"All", "Range, e.g. 3-10"})
        Me.cb.Location = New System.Drawing.Point(230, 124)
        Me.cb.Margin = New System.Windows.Forms.Padding(4)
        Me.cb.Name = "cb"
        Me.cb.Size = New System.Drawing.Size(211, 23)
        Me.cb.TabIndex = 2
        Me.cb.Visible = False
        '
        'rbWord
        '
        Me.rbWord.AccessibleDescription = "word"
        Me.rbWord.AutoSize = True
        Me.rbWord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbWord.Location = New System.Drawing.Point(393, 20)
        Me.rbWord.Margin = New System.Windows.Forms.Padding(4)
        Me.rbWord.Name = "rbWord"
        Me.rbWord.Size = New System.Drawing.Size(157, 19)
        Me.rbWord.TabIndex = 8
        Me.rbWord.Text = "Word Documents (*.doc)"
        Me.rbWord.UseVisualStyleBackColor = True
        '
        'rbRTF
        '
        Me.rbRTF.AccessibleDescription = "wordpad"
        Me.rbRTF.AutoSize = True
        Me.rbRTF.Checked = True
        Me.rbRTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRTF.Location = New System.Drawing.Point(154, 20)
        Me.rbRTF.Margin = New System.Windows.Forms.Padding(4)
        Me.rbRTF.Name = "rbRTF"
        Me.rbRTF.Size = New System.Drawing.Size(169, 19)
        Me.rbRTF.TabIndex = 7
        Me.rbRTF.TabStop = True
        Me.rbRTF.Text = "WordPad Documents (*.rtf)"
        Me.rbRTF.UseVisualStyleBackColor = True
        '
        'gbOut
        '
        Me.gbOut.AccessibleDescription = "out_set"
        Me.gbOut.Controls.Add(Me.pPath)
        Me.gbOut.Controls.Add(Me.lPath)
        Me.gbOut.Controls.Add(Me.lFormat)
        Me.gbOut.Controls.Add(Me.rbWord)
        Me.gbOut.Controls.Add(Me.rbRTF)
        Me.gbOut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbOut.Location = New System.Drawing.Point(9, 275)
        Me.gbOut.Name = "gbOut"
        Me.gbOut.Size = New System.Drawing.Size(567, 108)
        Me.gbOut.TabIndex = 5
        Me.gbOut.TabStop = False
        Me.gbOut.Text = "Output Type"
        '
        'pPath
        '
        Me.pPath.Controls.Add(Me.tbPath)
        Me.pPath.Controls.Add(Me.llOpen)
        Me.pPath.Controls.Add(Me.rbSame)
        Me.pPath.Controls.Add(Me.llSelPath)
        Me.pPath.Controls.Add(Me.rbCustomize)
        Me.pPath.Location = New System.Drawing.Point(70, 48)
        Me.pPath.Name = "pPath"
        Me.pPath.Size = New System.Drawing.Size(587, 51)
        Me.pPath.TabIndex = 10
        '
        'tbPath
        '
        Me.tbPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPath.Location = New System.Drawing.Point(138, 28)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.Size = New System.Drawing.Size(235, 23)
        Me.tbPath.TabIndex = 13
        '
        'llOpen
        '
        Me.llOpen.AccessibleDescription = "open1"
        Me.llOpen.AutoSize = True
        Me.llOpen.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.llOpen.Location = New System.Drawing.Point(424, 32)
        Me.llOpen.Name = "llOpen"
        Me.llOpen.Size = New System.Drawing.Size(36, 15)
        Me.llOpen.TabIndex = 15
        Me.llOpen.TabStop = True
        Me.llOpen.Text = "Open"
        '
        'rbSame
        '
        Me.rbSame.AccessibleDescription = "source_path"
        Me.rbSame.AutoSize = True
        Me.rbSame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSame.Location = New System.Drawing.Point(0, 0)
        Me.rbSame.Name = "rbSame"
        Me.rbSame.Size = New System.Drawing.Size(276, 19)
        Me.rbSame.TabIndex = 11
        Me.rbSame.TabStop = True
        Me.rbSame.Text = "Saves the converted file(s) in the source path(s)."
        Me.rbSame.UseVisualStyleBackColor = True
        '
        'llSelPath
        '
        Me.llSelPath.AccessibleDescription = "sel"
        Me.llSelPath.AutoSize = True
        Me.llSelPath.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.llSelPath.Location = New System.Drawing.Point(380, 32)
        Me.llSelPath.Name = "llSelPath"
        Me.llSelPath.Size = New System.Drawing.Size(38, 15)
        Me.llSelPath.TabIndex = 14
        Me.llSelPath.TabStop = True
        Me.llSelPath.Text = "Select"
        '
        'rbCustomize
        '
        Me.rbCustomize.AccessibleDescription = "cust"
        Me.rbCustomize.AutoSize = True
        Me.rbCustomize.Checked = True
        Me.rbCustomize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCustomize.Location = New System.Drawing.Point(0, 30)
        Me.rbCustomize.Name = "rbCustomize"
        Me.rbCustomize.Size = New System.Drawing.Size(81, 19)
        Me.rbCustomize.TabIndex = 12
        Me.rbCustomize.Text = "Customize"
        Me.rbCustomize.UseVisualStyleBackColor = True
        '
        'lPath
        '
        Me.lPath.AccessibleDescription = "path"
        Me.lPath.AutoSize = True
        Me.lPath.Location = New System.Drawing.Point(6, 48)
        Me.lPath.Name = "lPath"
        Me.lPath.Size = New System.Drawing.Size(31, 15)
        Me.lPath.TabIndex = 9
        Me.lPath.Text = "Path"
        Me.lPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lFormat
        '
        Me.lFormat.AccessibleDescription = "format1"
        Me.lFormat.AutoSize = True
        Me.lFormat.Location = New System.Drawing.Point(57, 22)
        Me.lFormat.Name = "lFormat"
        Me.lFormat.Size = New System.Drawing.Size(45, 15)
        Me.lFormat.TabIndex = 6
        Me.lFormat.Text = "&Format"
        Me.lFormat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tt
        '
        Me.tt.IsBalloon = True
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.BackColor = System.Drawing.Color.Maroon
        Me.lProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lProgress.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.lProgress.ForeColor = System.Drawing.Color.Lime
        Me.lProgress.Location = New System.Drawing.Point(150, 197)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(192, 30)
        Me.lProgress.TabIndex = 134
        Me.lProgress.Text = "Testing, please wait..."
        Me.lProgress.Visible = False
        '
        'cmsHelp
        '
        Me.cmsHelp.AccessibleDescription = "cli"
        Me.cmsHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCLI, Me.ToolStripSeparator5, Me.tsmiHHelp, Me.tsmiHVT, Me.tsmiNew, Me.tsmiSupport, Me.ToolStripSeparator1, Me.tsmiHHome, Me.tsmiHPH, Me.tsmiHTSS, Me.ToolStripSeparator3, Me.tsmiHTrans, Me.ToolStripSeparator6, Me.tsmiHLatest, Me.tsmiHRecommend, Me.ToolStripSeparator2, Me.tsmiHFB, Me.tsmiHTwitter, Me.ToolStripSeparator4, Me.tsmiHAbout})
        Me.cmsHelp.Name = "cms"
        Me.cmsHelp.Size = New System.Drawing.Size(260, 348)
        '
        'tsmiCLI
        '
        Me.tsmiCLI.AccessibleDescription = "cli"
        Me.tsmiCLI.Name = "tsmiCLI"
        Me.tsmiCLI.Size = New System.Drawing.Size(259, 22)
        Me.tsmiCLI.Text = "Command Line Interface"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHHelp
        '
        Me.tsmiHHelp.AccessibleDescription = "online_help"
        Me.tsmiHHelp.Name = "tsmiHHelp"
        Me.tsmiHHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tsmiHHelp.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHHelp.Text = "Online Help"
        '
        'tsmiHVT
        '
        Me.tsmiHVT.AccessibleDescription = "video_t2"
        Me.tsmiHVT.Name = "tsmiHVT"
        Me.tsmiHVT.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHVT.Text = "Video tutorial"
        '
        'tsmiNew
        '
        Me.tsmiNew.AccessibleDescription = "update_his"
        Me.tsmiNew.Name = "tsmiNew"
        Me.tsmiNew.Size = New System.Drawing.Size(259, 22)
        Me.tsmiNew.Text = "Update history"
        '
        'tsmiSupport
        '
        Me.tsmiSupport.AccessibleDescription = "support"
        Me.tsmiSupport.Name = "tsmiSupport"
        Me.tsmiSupport.Size = New System.Drawing.Size(259, 22)
        Me.tsmiSupport.Text = "Request support"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHHome
        '
        Me.tsmiHHome.AccessibleDescription = "prod_home"
        Me.tsmiHHome.Name = "tsmiHHome"
        Me.tsmiHHome.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHHome.Text = "Product Homepage"
        '
        'tsmiHPH
        '
        Me.tsmiHPH.AccessibleDescription = "solution_home"
        Me.tsmiHPH.Name = "tsmiHPH"
        Me.tsmiHPH.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHPH.Text = "PDF Helper Solution Homepage"
        '
        'tsmiHTSS
        '
        Me.tsmiHTSS.AccessibleDescription = "comp_home"
        Me.tsmiHTSS.Name = "tsmiHTSS"
        Me.tsmiHTSS.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHTSS.Text = "Company Homepage"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHTrans
        '
        Me.tsmiHTrans.AccessibleDescription = "free_key"
        Me.tsmiHTrans.Name = "tsmiHTrans"
        Me.tsmiHTrans.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHTrans.Text = "Get Free License Key via Translation"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHLatest
        '
        Me.tsmiHLatest.AccessibleDescription = "check_new"
        Me.tsmiHLatest.Name = "tsmiHLatest"
        Me.tsmiHLatest.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHLatest.Text = "Check Latest Version"
        '
        'tsmiHRecommend
        '
        Me.tsmiHRecommend.AccessibleDescription = "recommend_menu"
        Me.tsmiHRecommend.Name = "tsmiHRecommend"
        Me.tsmiHRecommend.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHRecommend.Text = "Recommend to Friends"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHFB
        '
        Me.tsmiHFB.AccessibleDescription = "facebook_menu"
        Me.tsmiHFB.Name = "tsmiHFB"
        Me.tsmiHFB.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHFB.Text = "Find Us on Facebook"
        '
        'tsmiHTwitter
        '
        Me.tsmiHTwitter.AccessibleDescription = "twitter_menu"
        Me.tsmiHTwitter.Name = "tsmiHTwitter"
        Me.tsmiHTwitter.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHTwitter.Text = "Find Us on Twitter"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHAbout
        '
        Me.tsmiHAbout.Name = "tsmiHAbout"
        Me.tsmiHAbout.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHAbout.Text = "About PDF to DOC"
        '
        'cmsLicense
        '
        Me.cmsLicense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLBuy, Me.tsmiLInput, Me.tsmiLRetrieve})
        Me.cmsLicense.Name = "cms"
        Me.cmsLicense.Size = New System.Drawing.Size(181, 70)
        '
        'tsmiLBuy
        '
        Me.tsmiLBuy.AccessibleDescription = "purchase"
        Me.tsmiLBuy.Name = "tsmiLBuy"
        Me.tsmiLBuy.Size = New System.Drawing.Size(180, 22)
        Me.tsmiLBuy.Text = "Purchase License"
        '
        'tsmiLInput
        '
        Me.tsmiLInput.AccessibleDescription = "input_key"
        Me.tsmiLInput.Name = "tsmiLInput"
        Me.tsmiLInput.Size = New System.Drawing.Size(180, 22)
        Me.tsmiLInput.Text = "Input License Key"
        '
        'tsmiLRetrieve
        '
        Me.tsmiLRetrieve.AccessibleDescription = "retrieve_key"
        Me.tsmiLRetrieve.Name = "tsmiLRetrieve"
        Me.tsmiLRetrieve.Size = New System.Drawing.Size(180, 22)
        Me.tsmiLRetrieve.Text = "Retrieve License Key"
        '
        'bLang
        '
        Me.bLang.AccessibleName = "lang_tip"
        Me.bLang.FlatAppearance.BorderSize = 0
        Me.bLang.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bLang.Image = Global.My.Resources.Resources.lang24
        Me.bLang.Location = New System.Drawing.Point(668, 18)
        Me.bLang.Name = "bLang"
        Me.bLang.Size = New System.Drawing.Size(30, 30)
        Me.bLang.TabIndex = 23
        Me.bLang.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bLang.UseVisualStyleBackColor = True
        '
        'bViewOutput
        '
        Me.bViewOutput.AccessibleDescription = "view_out"
        Me.bViewOutput.AccessibleName = "view_out_tip"
        Me.bViewOutput.FlatAppearance.BorderSize = 0
        Me.bViewOutput.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bViewOutput.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bViewOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bViewOutput.Image = Global.My.Resources.Resources.view24
        Me.bViewOutput.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bViewOutput.Location = New System.Drawing.Point(386, 10)
        Me.bViewOutput.Name = "bViewOutput"
        Me.bViewOutput.Size = New System.Drawing.Size(128, 49)
        Me.bViewOutput.TabIndex = 3
        Me.bViewOutput.Text = "View Output File(s)"
        Me.bViewOutput.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bViewOutput.UseVisualStyleBackColor = True
        '
        'bOpenPDF
        '
        Me.bOpenPDF.AccessibleName = "open_pdf_tip"
        Me.bOpenPDF.BackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bOpenPDF.FlatAppearance.BorderSize = 0
        Me.bOpenPDF.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOpenPDF.Image = Global.My.Resources.Resources.view24
        Me.bOpenPDF.Location = New System.Drawing.Point(141, 106)
        Me.bOpenPDF.Name = "bOpenPDF"
        Me.bOpenPDF.Size = New System.Drawing.Size(26, 26)
        Me.bOpenPDF.TabIndex = 136
        Me.bOpenPDF.UseVisualStyleBackColor = False
        Me.bOpenPDF.Visible = False
        '
        'bOpenResult
        '
        Me.bOpenResult.AccessibleName = "open_output"
        Me.bOpenResult.BackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bOpenResult.FlatAppearance.BorderSize = 0
        Me.bOpenResult.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOpenResult.Image = Global.My.Resources.Resources.view24
        Me.bOpenResult.Location = New System.Drawing.Point(452, 153)
        Me.bOpenResult.Name = "bOpenResult"
        Me.bOpenResult.Size = New System.Drawing.Size(26, 26)
        Me.bOpenResult.TabIndex = 135
        Me.bOpenResult.UseVisualStyleBackColor = False
        Me.bOpenResult.Visible = False
        '
        'bEmpty
        '
        Me.bEmpty.AccessibleDescription = "empty"
        Me.bEmpty.AccessibleName = "empty_tip"
        Me.bEmpty.FlatAppearance.BorderSize = 0
        Me.bEmpty.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bEmpty.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bEmpty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEmpty.Image = Global.My.Resources.Resources.empty24
        Me.bEmpty.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bEmpty.Location = New System.Drawing.Point(314, 10)
        Me.bEmpty.Name = "bEmpty"
        Me.bEmpty.Size = New System.Drawing.Size(53, 49)
        Me.bEmpty.TabIndex = 2
        Me.bEmpty.Text = "Empty"
        Me.bEmpty.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bEmpty.UseVisualStyleBackColor = True
        '
        'bRemove
        '
        Me.bRemove.AccessibleDescription = "remove"
        Me.bRemove.AccessibleName = "remove_tip"
        Me.bRemove.AutoSize = True
        Me.bRemove.FlatAppearance.BorderSize = 0
        Me.bRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove.Image = Global.My.Resources.Resources.remove24
        Me.bRemove.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bRemove.Location = New System.Drawing.Point(201, 10)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(64, 49)
        Me.bRemove.TabIndex = 1
        Me.bRemove.Text = "Remove"
        Me.bRemove.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bRemove.UseVisualStyleBackColor = True
        '
        'bHelp
        '
        Me.bHelp.AccessibleName = "help_btn"
        Me.bHelp.FlatAppearance.BorderSize = 0
        Me.bHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bHelp.Image = Global.My.Resources.Resources.help24
        Me.bHelp.Location = New System.Drawing.Point(726, 18)
        Me.bHelp.Name = "bHelp"
        Me.bHelp.Size = New System.Drawing.Size(30, 30)
        Me.bHelp.TabIndex = 25
        Me.bHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bHelp.UseVisualStyleBackColor = True
        '
        'bLicense
        '
        Me.bLicense.AccessibleName = "license"
        Me.bLicense.FlatAppearance.BorderSize = 0
        Me.bLicense.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bLicense.Image = Global.My.Resources.Resources.license24
        Me.bLicense.Location = New System.Drawing.Point(697, 18)
        Me.bLicense.Name = "bLicense"
        Me.bLicense.Size = New System.Drawing.Size(30, 30)
        Me.bLicense.TabIndex = 24
        Me.bLicense.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bLicense.UseVisualStyleBackColor = True
        '
        'bOpen
        '
        Me.bOpen.AccessibleDescription = "add"
        Me.bOpen.AccessibleName = "add_tip"
        Me.bOpen.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.bOpen.ForeColor = System.Drawing.Color.Firebrick
        Me.bOpen.Image = Global.My.Resources.Resources.add32
        Me.bOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bOpen.Location = New System.Drawing.Point(9, 9)
        Me.bOpen.Margin = New System.Windows.Forms.Padding(4)
        Me.bOpen.Name = "bOpen"
        Me.bOpen.Size = New System.Drawing.Size(183, 50)
        Me.bOpen.TabIndex = 0
        Me.bOpen.Text = "add"
        Me.bOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOpen.UseVisualStyleBackColor = True
        '
        'bDo
        '
        Me.bDo.AccessibleDescription = "convert_all"
        Me.bDo.AccessibleName = "convert_doc_tip"
        Me.bDo.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.bDo.ForeColor = System.Drawing.Color.Firebrick
        Me.bDo.Image = Global.My.Resources.Resources.convert100
        Me.bDo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bDo.Location = New System.Drawing.Point(583, 281)
        Me.bDo.Margin = New System.Windows.Forms.Padding(4)
        Me.bDo.Name = "bDo"
        Me.bDo.Size = New System.Drawing.Size(173, 155)
        Me.bDo.TabIndex = 22
        Me.bDo.Text = "Convert All Now!"
        Me.bDo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bDo.UseVisualStyleBackColor = True
        '
        'cmsLangs
        '
        Me.cmsLangs.Name = "cms"
        Me.cmsLangs.Size = New System.Drawing.Size(61, 4)
        '
        'gbOther
        '
        Me.gbOther.AccessibleDescription = "other_set"
        Me.gbOther.Controls.Add(Me.llStop)
        Me.gbOther.Controls.Add(Me.llPlay)
        Me.gbOther.Controls.Add(Me.llSelSound)
        Me.gbOther.Controls.Add(Me.cbPlaySound)
        Me.gbOther.Controls.Add(Me.tbSound)
        Me.gbOther.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbOther.Location = New System.Drawing.Point(9, 383)
        Me.gbOther.Name = "gbOther"
        Me.gbOther.Size = New System.Drawing.Size(567, 53)
        Me.gbOther.TabIndex = 16
        Me.gbOther.TabStop = False
        Me.gbOther.Text = "Other settings"
        '
        'llStop
        '
        Me.llStop.AccessibleDescription = "stop"
        Me.llStop.AutoSize = True
        Me.llStop.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.llStop.Location = New System.Drawing.Point(425, 24)
        Me.llStop.Name = "llStop"
        Me.llStop.Size = New System.Drawing.Size(31, 15)
        Me.llStop.TabIndex = 21
        Me.llStop.TabStop = True
        Me.llStop.Text = "Stop"
        '
        'llPlay
        '
        Me.llPlay.AccessibleDescription = "play"
        Me.llPlay.AutoSize = True
        Me.llPlay.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.llPlay.Location = New System.Drawing.Point(385, 24)
        Me.llPlay.Name = "llPlay"
        Me.llPlay.Size = New System.Drawing.Size(29, 15)
        Me.llPlay.TabIndex = 20
        Me.llPlay.TabStop = True
        Me.llPlay.Text = "Play"
        '
        'llSelSound
        '
        Me.llSelSound.AccessibleDescription = "sel"
        Me.llSelSound.AutoSize = True
        Me.llSelSound.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.llSelSound.Location = New System.Drawing.Point(318, 24)
        Me.llSelSound.Name = "llSelSound"
        Me.llSelSound.Size = New System.Drawing.Size(38, 15)
        Me.llSelSound.TabIndex = 19
        Me.llSelSound.TabStop = True
        Me.llSelSound.Text = "Select"
        '
        'cbPlaySound
        '
        Me.cbPlaySound.AccessibleDescription = "play_sound_ph2"
        Me.cbPlaySound.AccessibleName = ""
        Me.cbPlaySound.AutoSize = True
        Me.cbPlaySound.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cbPlaySound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbPlaySound.Location = New System.Drawing.Point(9, 22)
        Me.cbPlaySound.Name = "cbPlaySound"
        Me.cbPlaySound.Size = New System.Drawing.Size(237, 19)
        Me.cbPlaySound.TabIndex = 17
        Me.cbPlaySound.Text = "Play the following sound when finished:"
        Me.cbPlaySound.UseVisualStyleBackColor = True
        '
        'tbSound
        '
        Me.tbSound.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSound.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tbSound.Location = New System.Drawing.Point(242, 20)
        Me.tbSound.Name = "tbSound"
        Me.tbSound.ReadOnly = True
        Me.tbSound.Size = New System.Drawing.Size(74, 23)
        Me.tbSound.TabIndex = 18
        '
        'tBg
        '
        Me.tBg.Enabled = True
        Me.tBg.Interval = 1000
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(762, 442)
        Me.Controls.Add(Me.gbOut)
        Me.Controls.Add(Me.gbOther)
        Me.Controls.Add(Me.bLang)
        Me.Controls.Add(Me.bViewOutput)
        Me.Controls.Add(Me.bOpenPDF)
        Me.Controls.Add(Me.bOpenResult)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.bEmpty)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.bHelp)
        Me.Controls.Add(Me.bLicense)
        Me.Controls.Add(Me.bOpen)
        Me.Controls.Add(Me.cb)
        Me.Controls.Add(Me.tlv)
        Me.Controls.Add(Me.bDo)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(778, 481)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDF to DOC"
        Me.cms.ResumeLayout(False)
        Me.gbOut.ResumeLayout(False)
        Me.gbOut.PerformLayout()
        Me.pPath.ResumeLayout(False)
        Me.pPath.PerformLayout()
        Me.cmsHelp.ResumeLayout(False)
        Me.cmsLicense.ResumeLayout(False)
        Me.gbOther.ResumeLayout(False)
        Me.gbOther.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlv As TSSFL.UIControl.TListView
    Friend WithEvents chFN As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPages As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSelected As System.Windows.Forms.ColumnHeader
    Friend WithEvents chResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents cb As System.Windows.Forms.ComboBox
    Friend WithEvents bDo As System.Windows.Forms.Button
    Friend WithEvents bOpen As System.Windows.Forms.Button
    Friend WithEvents rbWord As System.Windows.Forms.RadioButton
    Friend WithEvents rbRTF As System.Windows.Forms.RadioButton
    Friend WithEvents il As System.Windows.Forms.ImageList
    Friend WithEvents gbOut As System.Windows.Forms.GroupBox
    Friend WithEvents rbSame As System.Windows.Forms.RadioButton
    Friend WithEvents rbCustomize As System.Windows.Forms.RadioButton
    Friend WithEvents tbPath As System.Windows.Forms.TextBox
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents bLicense As System.Windows.Forms.Button
    Friend WithEvents bHelp As System.Windows.Forms.Button
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents bEmpty As System.Windows.Forms.Button
    Friend WithEvents lProgress As System.Windows.Forms.Label
    Friend WithEvents bOpenResult As System.Windows.Forms.Button
    Friend WithEvents bOpenPDF As System.Windows.Forms.Button
    Friend WithEvents bViewOutput As System.Windows.Forms.Button
    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEmpty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsHelp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiHHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHRecommend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHLatest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsLicense As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiLBuy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLRetrieve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHFB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHTwitter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiHPH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHTSS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bLang As System.Windows.Forms.Button
    Friend WithEvents cmsLangs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiHTrans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiCLI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHVT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbOther As System.Windows.Forms.GroupBox
    Friend WithEvents llStop As System.Windows.Forms.LinkLabel
    Friend WithEvents llPlay As System.Windows.Forms.LinkLabel
    Friend WithEvents llSelSound As System.Windows.Forms.LinkLabel
    Friend WithEvents cbPlaySound As System.Windows.Forms.CheckBox
    Friend WithEvents tbSound As System.Windows.Forms.TextBox
    Friend WithEvents lFormat As System.Windows.Forms.Label
    Friend WithEvents llOpen As System.Windows.Forms.LinkLabel
    Friend WithEvents llSelPath As System.Windows.Forms.LinkLabel
    Friend WithEvents lPath As System.Windows.Forms.Label
    Friend WithEvents pPath As System.Windows.Forms.Panel
    Friend WithEvents tBg As System.Windows.Forms.Timer

End Class
