Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.SS1 = New System.Windows.Forms.StatusStrip()
        Me.lblFileName1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTime1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblLC1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCheckForUpdates1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblFileName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblLC = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTag = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCheckForUpdates = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MM1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.miFile = New System.Windows.Forms.MenuItem()
        Me.smiNew = New System.Windows.Forms.MenuItem()
        Me.smiOpen = New System.Windows.Forms.MenuItem()
        Me.smiSave = New System.Windows.Forms.MenuItem()
        Me.smiSaveAs = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.smiConvert = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.smiPrint = New System.Windows.Forms.MenuItem()
        Me.smiPrintPreview = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.smiPageSetup = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.smiPrefrences = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.smiExit = New System.Windows.Forms.MenuItem()
        Me.miEdit = New System.Windows.Forms.MenuItem()
        Me.smiUndo = New System.Windows.Forms.MenuItem()
        Me.smiRedo = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.smiCut = New System.Windows.Forms.MenuItem()
        Me.smiCopy = New System.Windows.Forms.MenuItem()
        Me.smiPaste = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.smiFind = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.smiSelectAll = New System.Windows.Forms.MenuItem()
        Me.miInsert = New System.Windows.Forms.MenuItem()
        Me.smiCodeSnippet = New System.Windows.Forms.MenuItem()
        Me.ssmiEncodingUTF8 = New System.Windows.Forms.MenuItem()
        Me.ssmiExternalCSS = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.smiTag = New System.Windows.Forms.MenuItem()
        Me.ssmiBold = New System.Windows.Forms.MenuItem()
        Me.ssmiFont = New System.Windows.Forms.MenuItem()
        Me.ssmiImage = New System.Windows.Forms.MenuItem()
        Me.ssmiAnchor = New System.Windows.Forms.MenuItem()
        Me.ssmiLineBreak = New System.Windows.Forms.MenuItem()
        Me.ssmiPara = New System.Windows.Forms.MenuItem()
        Me.ssmiComment = New System.Windows.Forms.MenuItem()
        Me.ssmiBQ = New System.Windows.Forms.MenuItem()
        Me.ssmiH1 = New System.Windows.Forms.MenuItem()
        Me.ssmiH2 = New System.Windows.Forms.MenuItem()
        Me.ssmiH3 = New System.Windows.Forms.MenuItem()
        Me.ssmiH4 = New System.Windows.Forms.MenuItem()
        Me.ssmiH5 = New System.Windows.Forms.MenuItem()
        Me.ssmiH6 = New System.Windows.Forms.MenuItem()
        Me.ssmiHead = New System.Windows.Forms.MenuItem()
        Me.ssmiHTML = New System.Windows.Forms.MenuItem()
        Me.ssmiTitle = New System.Windows.Forms.MenuItem()
        Me.ssmiBody = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ssmiTagSelectedText = New System.Windows.Forms.MenuItem()
        Me.ssmiCustomTag = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.smiColor = New System.Windows.Forms.MenuItem()
        Me.ssmiRed = New System.Windows.Forms.MenuItem()
        Me.ssmiGreen = New System.Windows.Forms.MenuItem()
        Me.ssmiBlue = New System.Windows.Forms.MenuItem()
        Me.ssmiBlack = New System.Windows.Forms.MenuItem()
        Me.ssmiWhite = New System.Windows.Forms.MenuItem()
        Me.ssmiCustomColor = New System.Windows.Forms.MenuItem()
        Me.smiTimeAndDate = New System.Windows.Forms.MenuItem()
        Me.miFormat = New System.Windows.Forms.MenuItem()
        Me.smiWordWrap = New System.Windows.Forms.MenuItem()
        Me.MenuItem37 = New System.Windows.Forms.MenuItem()
        Me.smiColorSelectedText = New System.Windows.Forms.MenuItem()
        Me.smiHighlightSelectedText = New System.Windows.Forms.MenuItem()
        Me.miView = New System.Windows.Forms.MenuItem()
        Me.smiViewWebsite = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.smiEasyToolbar = New System.Windows.Forms.MenuItem()
        Me.smiStatusStrip = New System.Windows.Forms.MenuItem()
        Me.miHelp = New System.Windows.Forms.MenuItem()
        Me.smiUpdate = New System.Windows.Forms.MenuItem()
        Me.smiHelp = New System.Windows.Forms.MenuItem()
        Me.smiReportBug = New System.Windows.Forms.MenuItem()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.smiAbout = New System.Windows.Forms.MenuItem()
        Me.tmrClock = New System.Windows.Forms.Timer(Me.components)
        Me.txtEdit = New System.Windows.Forms.RichTextBox()
        Me.cmsHTMLEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrLC = New System.Windows.Forms.Timer(Me.components)
        Me.cdAddColor = New System.Windows.Forms.ColorDialog()
        Me.cdSelectedColor = New System.Windows.Forms.ColorDialog()
        Me.sfdHTML = New System.Windows.Forms.SaveFileDialog()
        Me.ofdHTML = New System.Windows.Forms.OpenFileDialog()
        Me.pdocHTML = New System.Drawing.Printing.PrintDocument()
        Me.pdHTML = New System.Windows.Forms.PrintDialog()
        Me.psdHTML = New System.Windows.Forms.PageSetupDialog()
        Me.ppdHTML = New System.Windows.Forms.PrintPreviewDialog()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ofdRTF = New System.Windows.Forms.OpenFileDialog()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.CopyToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.PasteToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SS1.SuspendLayout()
        Me.cmsHTMLEdit.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SS1
        '
        Me.SS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblFileName1, Me.lblTime1, Me.lblLC1, Me.lblCheckForUpdates1})
        Me.SS1.Location = New System.Drawing.Point(0, 194)
        Me.SS1.Name = "SS1"
        Me.SS1.Size = New System.Drawing.Size(692, 24)
        Me.SS1.TabIndex = 1
        Me.SS1.Text = "StatusStrip1"
        '
        'lblFileName1
        '
        Me.lblFileName1.Name = "lblFileName1"
        Me.lblFileName1.Size = New System.Drawing.Size(499, 19)
        Me.lblFileName1.Spring = True
        Me.lblFileName1.Text = "Name"
        Me.lblFileName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime1
        '
        Me.lblTime1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblTime1.Name = "lblTime1"
        Me.lblTime1.Size = New System.Drawing.Size(38, 19)
        Me.lblTime1.Text = "Time"
        '
        'lblLC1
        '
        Me.lblLC1.Name = "lblLC1"
        Me.lblLC1.Size = New System.Drawing.Size(21, 19)
        Me.lblLC1.Text = "LC"
        '
        'lblCheckForUpdates1
        '
        Me.lblCheckForUpdates1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.lblCheckForUpdates1.IsLink = True
        Me.lblCheckForUpdates1.Name = "lblCheckForUpdates1"
        Me.lblCheckForUpdates1.Size = New System.Drawing.Size(119, 19)
        Me.lblCheckForUpdates1.Text = "Check For Updates..."
        '
        'lblFileName
        '
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(424, 19)
        Me.lblFileName.Spring = True
        Me.lblFileName.Text = "Name"
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime
        '
        Me.lblTime.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblTime.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(38, 19)
        Me.lblTime.Text = "Time"
        '
        'lblLC
        '
        Me.lblLC.Name = "lblLC"
        Me.lblLC.Size = New System.Drawing.Size(96, 19)
        Me.lblLC.Text = "Line 1, Column 1"
        '
        'lblTag
        '
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(0, 19)
        '
        'lblCheckForUpdates
        '
        Me.lblCheckForUpdates.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.lblCheckForUpdates.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lblCheckForUpdates.IsLink = True
        Me.lblCheckForUpdates.Name = "lblCheckForUpdates"
        Me.lblCheckForUpdates.Size = New System.Drawing.Size(119, 19)
        Me.lblCheckForUpdates.Text = "Check For Updates..."
        Me.lblCheckForUpdates.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MM1
        '
        Me.MM1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile, Me.miEdit, Me.miInsert, Me.miFormat, Me.miView, Me.miHelp})
        '
        'miFile
        '
        Me.miFile.Index = 0
        Me.miFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.smiNew, Me.smiOpen, Me.smiSave, Me.smiSaveAs, Me.MenuItem5, Me.smiConvert, Me.MenuItem10, Me.smiPrint, Me.smiPrintPreview, Me.MenuItem7, Me.smiPageSetup, Me.MenuItem12, Me.smiPrefrences, Me.MenuItem4, Me.smiExit})
        Me.miFile.Text = "File"
        '
        'smiNew
        '
        Me.smiNew.Index = 0
        Me.smiNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.smiNew.Text = "New"
        '
        'smiOpen
        '
        Me.smiOpen.Index = 1
        Me.smiOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.smiOpen.Text = "Open..."
        '
        'smiSave
        '
        Me.smiSave.Index = 2
        Me.smiSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.smiSave.Text = "Save"
        '
        'smiSaveAs
        '
        Me.smiSaveAs.Index = 3
        Me.smiSaveAs.Text = "Save As..."
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'smiConvert
        '
        Me.smiConvert.Index = 5
        Me.smiConvert.Text = "Convert RTF to HTML"
        Me.smiConvert.Visible = False
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 6
        Me.MenuItem10.Text = "-"
        Me.MenuItem10.Visible = False
        '
        'smiPrint
        '
        Me.smiPrint.Index = 7
        Me.smiPrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.smiPrint.Text = "Print..."
        '
        'smiPrintPreview
        '
        Me.smiPrintPreview.Index = 8
        Me.smiPrintPreview.Text = "Print Preview"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 9
        Me.MenuItem7.Text = "-"
        '
        'smiPageSetup
        '
        Me.smiPageSetup.Index = 10
        Me.smiPageSetup.Text = "Page Setup"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 11
        Me.MenuItem12.Text = "-"
        '
        'smiPrefrences
        '
        Me.smiPrefrences.Index = 12
        Me.smiPrefrences.Text = "Prefrences"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 13
        Me.MenuItem4.Text = "-"
        '
        'smiExit
        '
        Me.smiExit.Index = 14
        Me.smiExit.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.smiExit.Text = "Exit"
        '
        'miEdit
        '
        Me.miEdit.Index = 1
        Me.miEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.smiUndo, Me.smiRedo, Me.MenuItem16, Me.smiCut, Me.smiCopy, Me.smiPaste, Me.MenuItem21, Me.smiFind, Me.MenuItem6, Me.smiSelectAll})
        Me.miEdit.Text = "Edit"
        '
        'smiUndo
        '
        Me.smiUndo.Index = 0
        Me.smiUndo.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        Me.smiUndo.Text = "Undo"
        '
        'smiRedo
        '
        Me.smiRedo.Index = 1
        Me.smiRedo.Shortcut = System.Windows.Forms.Shortcut.CtrlY
        Me.smiRedo.Text = "Redo"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 2
        Me.MenuItem16.Text = "-"
        '
        'smiCut
        '
        Me.smiCut.Index = 3
        Me.smiCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.smiCut.Text = "Cut"
        '
        'smiCopy
        '
        Me.smiCopy.Index = 4
        Me.smiCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.smiCopy.Text = "Copy"
        '
        'smiPaste
        '
        Me.smiPaste.Index = 5
        Me.smiPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.smiPaste.Text = "Paste"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 6
        Me.MenuItem21.Text = "-"
        '
        'smiFind
        '
        Me.smiFind.Index = 7
        Me.smiFind.Text = "Find"
        Me.smiFind.Visible = False
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 8
        Me.MenuItem6.Text = "-"
        Me.MenuItem6.Visible = False
        '
        'smiSelectAll
        '
        Me.smiSelectAll.Index = 9
        Me.smiSelectAll.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.smiSelectAll.Text = "Select All"
        '
        'miInsert
        '
        Me.miInsert.Index = 2
        Me.miInsert.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.smiCodeSnippet, Me.MenuItem11, Me.smiTag, Me.MenuItem3, Me.smiColor, Me.smiTimeAndDate})
        Me.miInsert.Text = "Insert"
        '
        'smiCodeSnippet
        '
        Me.smiCodeSnippet.Index = 0
        Me.smiCodeSnippet.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ssmiEncodingUTF8, Me.ssmiExternalCSS})
        Me.smiCodeSnippet.Text = "Code Snippet"
        '
        'ssmiEncodingUTF8
        '
        Me.ssmiEncodingUTF8.Index = 0
        Me.ssmiEncodingUTF8.Text = "Encoding-UTF8"
        '
        'ssmiExternalCSS
        '
        Me.ssmiExternalCSS.Index = 1
        Me.ssmiExternalCSS.Text = "External CSS"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Text = "-"
        '
        'smiTag
        '
        Me.smiTag.Index = 2
        Me.smiTag.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ssmiBold, Me.ssmiFont, Me.ssmiImage, Me.ssmiAnchor, Me.ssmiLineBreak, Me.ssmiPara, Me.ssmiComment, Me.ssmiBQ, Me.ssmiH1, Me.ssmiH2, Me.ssmiH3, Me.ssmiH4, Me.ssmiH5, Me.ssmiH6, Me.ssmiHead, Me.ssmiHTML, Me.ssmiTitle, Me.ssmiBody, Me.MenuItem2, Me.ssmiTagSelectedText, Me.ssmiCustomTag})
        Me.smiTag.Text = "Tag"
        '
        'ssmiBold
        '
        Me.ssmiBold.Index = 0
        Me.ssmiBold.Shortcut = System.Windows.Forms.Shortcut.CtrlB
        Me.ssmiBold.Text = "Bold"
        '
        'ssmiFont
        '
        Me.ssmiFont.Index = 1
        Me.ssmiFont.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftF
        Me.ssmiFont.Text = "Font"
        '
        'ssmiImage
        '
        Me.ssmiImage.Index = 2
        Me.ssmiImage.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.ssmiImage.Text = "Image"
        '
        'ssmiAnchor
        '
        Me.ssmiAnchor.Index = 3
        Me.ssmiAnchor.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftA
        Me.ssmiAnchor.Text = "Anchor"
        '
        'ssmiLineBreak
        '
        Me.ssmiLineBreak.Index = 4
        Me.ssmiLineBreak.Shortcut = System.Windows.Forms.Shortcut.CtrlK
        Me.ssmiLineBreak.Text = "Line Break"
        '
        'ssmiPara
        '
        Me.ssmiPara.Index = 5
        Me.ssmiPara.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftP
        Me.ssmiPara.Text = "Paragraph"
        '
        'ssmiComment
        '
        Me.ssmiComment.Index = 6
        Me.ssmiComment.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftC
        Me.ssmiComment.Text = "Comment"
        '
        'ssmiBQ
        '
        Me.ssmiBQ.Index = 7
        Me.ssmiBQ.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftQ
        Me.ssmiBQ.Text = "Blockquote"
        '
        'ssmiH1
        '
        Me.ssmiH1.Index = 8
        Me.ssmiH1.Shortcut = System.Windows.Forms.Shortcut.Ctrl1
        Me.ssmiH1.Text = "Heading 1"
        '
        'ssmiH2
        '
        Me.ssmiH2.Index = 9
        Me.ssmiH2.Shortcut = System.Windows.Forms.Shortcut.Ctrl2
        Me.ssmiH2.Text = "Heading 2"
        '
        'ssmiH3
        '
        Me.ssmiH3.Index = 10
        Me.ssmiH3.Shortcut = System.Windows.Forms.Shortcut.Ctrl3
        Me.ssmiH3.Text = "Heading 3"
        '
        'ssmiH4
        '
        Me.ssmiH4.Index = 11
        Me.ssmiH4.Shortcut = System.Windows.Forms.Shortcut.Ctrl4
        Me.ssmiH4.Text = "Heading 4"
        '
        'ssmiH5
        '
        Me.ssmiH5.Index = 12
        Me.ssmiH5.Shortcut = System.Windows.Forms.Shortcut.Ctrl5
        Me.ssmiH5.Text = "Heading 5"
        '
        'ssmiH6
        '
        Me.ssmiH6.Index = 13
        Me.ssmiH6.Shortcut = System.Windows.Forms.Shortcut.Ctrl6
        Me.ssmiH6.Text = "Heading 6"
        '
        'ssmiHead
        '
        Me.ssmiHead.Index = 14
        Me.ssmiHead.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftH
        Me.ssmiHead.Text = "Head"
        '
        'ssmiHTML
        '
        Me.ssmiHTML.Index = 15
        Me.ssmiHTML.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        Me.ssmiHTML.Text = "HTML"
        '
        'ssmiTitle
        '
        Me.ssmiTitle.Index = 16
        Me.ssmiTitle.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftL
        Me.ssmiTitle.Text = "Title"
        '
        'ssmiBody
        '
        Me.ssmiBody.Index = 17
        Me.ssmiBody.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftB
        Me.ssmiBody.Text = "Body"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 18
        Me.MenuItem2.Text = "-"
        '
        'ssmiTagSelectedText
        '
        Me.ssmiTagSelectedText.Index = 19
        Me.ssmiTagSelectedText.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftT
        Me.ssmiTagSelectedText.Text = "Tag Selected Text"
        '
        'ssmiCustomTag
        '
        Me.ssmiCustomTag.Index = 20
        Me.ssmiCustomTag.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.ssmiCustomTag.Text = "Custom Tag"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "-"
        '
        'smiColor
        '
        Me.smiColor.Index = 4
        Me.smiColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ssmiRed, Me.ssmiGreen, Me.ssmiBlue, Me.ssmiBlack, Me.ssmiWhite, Me.ssmiCustomColor})
        Me.smiColor.Text = "Color"
        '
        'ssmiRed
        '
        Me.ssmiRed.Index = 0
        Me.ssmiRed.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftR
        Me.ssmiRed.Text = "Red"
        '
        'ssmiGreen
        '
        Me.ssmiGreen.Index = 1
        Me.ssmiGreen.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftG
        Me.ssmiGreen.Text = "Green"
        '
        'ssmiBlue
        '
        Me.ssmiBlue.Index = 2
        Me.ssmiBlue.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftL
        Me.ssmiBlue.Text = "Blue"
        '
        'ssmiBlack
        '
        Me.ssmiBlack.Index = 3
        Me.ssmiBlack.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftK
        Me.ssmiBlack.Text = "Black"
        '
        'ssmiWhite
        '
        Me.ssmiWhite.Index = 4
        Me.ssmiWhite.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftW
        Me.ssmiWhite.Text = "White"
        '
        'ssmiCustomColor
        '
        Me.ssmiCustomColor.Index = 5
        Me.ssmiCustomColor.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftU
        Me.ssmiCustomColor.Text = "Custom"
        '
        'smiTimeAndDate
        '
        Me.smiTimeAndDate.Index = 5
        Me.smiTimeAndDate.Text = "Time and Date"
        '
        'miFormat
        '
        Me.miFormat.Index = 3
        Me.miFormat.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.smiWordWrap, Me.MenuItem37, Me.smiColorSelectedText, Me.smiHighlightSelectedText})
        Me.miFormat.Text = "Format"
        '
        'smiWordWrap
        '
        Me.smiWordWrap.Index = 0
        Me.smiWordWrap.Text = "Word Wrap"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 1
        Me.MenuItem37.Text = "-"
        '
        'smiColorSelectedText
        '
        Me.smiColorSelectedText.Index = 2
        Me.smiColorSelectedText.Text = "Color Selected Text"
        '
        'smiHighlightSelectedText
        '
        Me.smiHighlightSelectedText.Index = 3
        Me.smiHighlightSelectedText.Text = "Highlight Selected Text"
        Me.smiHighlightSelectedText.Visible = False
        '
        'miView
        '
        Me.miView.Index = 4
        Me.miView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.smiViewWebsite, Me.MenuItem28, Me.smiEasyToolbar, Me.smiStatusStrip})
        Me.miView.Text = "View"
        '
        'smiViewWebsite
        '
        Me.smiViewWebsite.Index = 0
        Me.smiViewWebsite.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.smiViewWebsite.Text = "Preview Website"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 1
        Me.MenuItem28.Text = "-"
        '
        'smiEasyToolbar
        '
        Me.smiEasyToolbar.Checked = True
        Me.smiEasyToolbar.Index = 2
        Me.smiEasyToolbar.Text = "Easy Toolbar"
        '
        'smiStatusStrip
        '
        Me.smiStatusStrip.Checked = True
        Me.smiStatusStrip.Index = 3
        Me.smiStatusStrip.Text = "Status Strip"
        '
        'miHelp
        '
        Me.miHelp.Index = 5
        Me.miHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.smiUpdate, Me.smiHelp, Me.smiReportBug, Me.MenuItem33, Me.smiAbout})
        Me.miHelp.Text = "Help"
        '
        'smiUpdate
        '
        Me.smiUpdate.Index = 0
        Me.smiUpdate.Text = "Check For Updates"
        '
        'smiHelp
        '
        Me.smiHelp.Index = 1
        Me.smiHelp.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.smiHelp.Text = "Help"
        '
        'smiReportBug
        '
        Me.smiReportBug.Index = 2
        Me.smiReportBug.Text = "Report a Bug/Send Feedback"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 3
        Me.MenuItem33.Text = "-"
        '
        'smiAbout
        '
        Me.smiAbout.Index = 4
        Me.smiAbout.Text = "About"
        '
        'tmrClock
        '
        Me.tmrClock.Enabled = True
        Me.tmrClock.Interval = 1
        '
        'txtEdit
        '
        Me.txtEdit.ContextMenuStrip = Me.cmsHTMLEdit
        Me.txtEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEdit.Location = New System.Drawing.Point(0, 25)
        Me.txtEdit.Name = "txtEdit"
        Me.txtEdit.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.txtEdit.Size = New System.Drawing.Size(692, 169)
        Me.txtEdit.TabIndex = 0
        Me.txtEdit.Text = ""
        Me.txtEdit.WordWrap = False
        '
        'cmsHTMLEdit
        '
        Me.cmsHTMLEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator1, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator2, Me.SelectAllToolStripMenuItem, Me.ToolStripSeparator3, Me.TagToolStripMenuItem})
        Me.cmsHTMLEdit.Name = "cmsHTMLEdit"
        Me.cmsHTMLEdit.Size = New System.Drawing.Size(123, 176)
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Image = My.Resources.Resources.Edit_UndoHS1
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Image = My.Resources.Resources.Edit_RedoHS
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RedoToolStripMenuItem.Text = "Redo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = My.Resources.Resources.CutHS
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = My.Resources.Resources.PasteHS
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(149, 6)
        '
        'TagToolStripMenuItem
        '
        Me.TagToolStripMenuItem.Name = "TagToolStripMenuItem"
        Me.TagToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TagToolStripMenuItem.Text = "Tag"
        '
        'tmrLC
        '
        Me.tmrLC.Enabled = True
        Me.tmrLC.Interval = 1
        '
        'cdAddColor
        '
        Me.cdAddColor.AnyColor = True
        '
        'sfdHTML
        '
        Me.sfdHTML.Filter = "HTM (*.htm)|*.htm|HTML (*.html)|*.html|All Files|*.*"
        Me.sfdHTML.Title = "Save As..."
        '
        'ofdHTML
        '
        Me.ofdHTML.Filter = "Web Files (*.html, *.htm)|*.htm;*.html"
        '
        'pdHTML
        '
        Me.pdHTML.UseEXDialog = True
        '
        'ppdHTML
        '
        Me.ppdHTML.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppdHTML.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppdHTML.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppdHTML.Enabled = True
        Me.ppdHTML.Icon = CType(resources.GetObject("ppdHTML.Icon"), System.Drawing.Icon)
        Me.ppdHTML.Name = "PrintPreviewDialog1"
        Me.ppdHTML.Visible = False
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ofdRTF
        '
        Me.ofdRTF.Filter = "Rich Text Files (*.rtf)|*.rtf"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton3, Me.OpenToolStripButton3, Me.SaveToolStripButton3, Me.PrintToolStripButton3, Me.toolStripSeparator9, Me.CutToolStripButton3, Me.CopyToolStripButton3, Me.PasteToolStripButton3, Me.toolStripSeparator10, Me.HelpToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(692, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NewToolStripButton3
        '
        Me.NewToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton3.Image = CType(resources.GetObject("NewToolStripButton3.Image"), System.Drawing.Image)
        Me.NewToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton3.Name = "NewToolStripButton3"
        Me.NewToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton3.Text = "&New"
        '
        'OpenToolStripButton3
        '
        Me.OpenToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton3.Image = CType(resources.GetObject("OpenToolStripButton3.Image"), System.Drawing.Image)
        Me.OpenToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton3.Name = "OpenToolStripButton3"
        Me.OpenToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton3.Text = "&Open"
        '
        'SaveToolStripButton3
        '
        Me.SaveToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton3.Image = CType(resources.GetObject("SaveToolStripButton3.Image"), System.Drawing.Image)
        Me.SaveToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton3.Name = "SaveToolStripButton3"
        Me.SaveToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton3.Text = "&Save"
        '
        'PrintToolStripButton3
        '
        Me.PrintToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton3.Image = CType(resources.GetObject("PrintToolStripButton3.Image"), System.Drawing.Image)
        Me.PrintToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton3.Name = "PrintToolStripButton3"
        Me.PrintToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton3.Text = "&Print"
        '
        'toolStripSeparator9
        '
        Me.toolStripSeparator9.Name = "toolStripSeparator9"
        Me.toolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'CutToolStripButton3
        '
        Me.CutToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton3.Image = CType(resources.GetObject("CutToolStripButton3.Image"), System.Drawing.Image)
        Me.CutToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton3.Name = "CutToolStripButton3"
        Me.CutToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.CutToolStripButton3.Text = "C&ut"
        '
        'CopyToolStripButton3
        '
        Me.CopyToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton3.Image = CType(resources.GetObject("CopyToolStripButton3.Image"), System.Drawing.Image)
        Me.CopyToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton3.Name = "CopyToolStripButton3"
        Me.CopyToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolStripButton3.Text = "&Copy"
        '
        'PasteToolStripButton3
        '
        Me.PasteToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolStripButton3.Image = CType(resources.GetObject("PasteToolStripButton3.Image"), System.Drawing.Image)
        Me.PasteToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripButton3.Name = "PasteToolStripButton3"
        Me.PasteToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.PasteToolStripButton3.Text = "&Paste"
        '
        'toolStripSeparator10
        '
        Me.toolStripSeparator10.Name = "toolStripSeparator10"
        Me.toolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton3
        '
        Me.HelpToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton3.Image = CType(resources.GetObject("HelpToolStripButton3.Image"), System.Drawing.Image)
        Me.HelpToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton3.Name = "HelpToolStripButton3"
        Me.HelpToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton3.Text = "He&lp"
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'toolStripSeparator8
        '
        Me.toolStripSeparator8.Name = "toolStripSeparator8"
        Me.toolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 218)
        Me.Controls.Add(Me.txtEdit)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.SS1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.MM1
        Me.Name = "frmMain"
        Me.SS1.ResumeLayout(False)
        Me.SS1.PerformLayout()
        Me.cmsHTMLEdit.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
