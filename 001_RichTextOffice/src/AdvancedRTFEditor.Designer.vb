Partial Class AdvancedRTFEditor
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdvancedRTFEditor))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCut = New System.Windows.Forms.ToolStripButton()
        Me.btnCopy = New System.Windows.Forms.ToolStripButton()
        Me.btnPaste = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUndo = New System.Windows.Forms.ToolStripButton()
        Me.btnRedo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInsertImage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnIndent = New System.Windows.Forms.ToolStripButton()
        Me.btnOutdent = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBullet = New System.Windows.Forms.ToolStripButton()
        Me.btnNumbering = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSuperscript = New System.Windows.Forms.ToolStripButton()
        Me.btnSubscript = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClearFormat = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFontColor = New System.Windows.Forms.ToolStripButton()
        Me.btnHighLight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTable = New System.Windows.Forms.ToolStripButton()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.BoldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnderlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextAlignmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.JustifyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.FontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SuperscriptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubscriptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImagePropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewRTFCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btnLTR = New System.Windows.Forms.ToolStripButton()
        Me.btnRTL = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cbFonts = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cbbSize = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBold = New System.Windows.Forms.ToolStripButton()
        Me.btnItalic = New System.Windows.Forms.ToolStripButton()
        Me.btnUnderLine = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLeft = New System.Windows.Forms.ToolStripButton()
        Me.btnCenter = New System.Windows.Forms.ToolStripButton()
        Me.btnRight = New System.Windows.Forms.ToolStripButton()
        Me.btnJustify = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolbarsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StandardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindReplaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StyleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlignLeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlignCenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlignRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JustifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.IndentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutdentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.UppercaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LowercaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.FontToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultFontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShortDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LongDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.July162015ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WednesdayJuly162015ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.TimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HmsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HHMMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HHMMSSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BulletListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NumberListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.rtbText = New GARTALIN.Windows.Forms.Controls.ExtendedRichTextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.txtFind = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.cmsMenu.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnOpen, Me.btnSave, Me.ToolStripSeparator1, Me.btnCut, Me.btnCopy, Me.btnPaste, Me.ToolStripSeparator5, Me.btnUndo, Me.btnRedo, Me.ToolStripSeparator6, Me.btnInsertImage, Me.ToolStripSeparator7, Me.btnIndent, Me.btnOutdent, Me.ToolStripSeparator8, Me.btnBullet, Me.btnNumbering, Me.ToolStripSeparator9, Me.btnSuperscript, Me.btnSubscript, Me.ToolStripSeparator10, Me.btnClearFormat, Me.ToolStripSeparator11, Me.btnFontColor, Me.btnHighLight, Me.ToolStripSeparator12, Me.btnTable})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(503, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnNew
        '
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(23, 22)
        Me.btnNew.Text = "New"
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(23, 22)
        Me.btnOpen.Text = "Open"
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnCut
        '
        Me.btnCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCut.Image = CType(resources.GetObject("btnCut.Image"), System.Drawing.Image)
        Me.btnCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCut.Name = "btnCut"
        Me.btnCut.Size = New System.Drawing.Size(23, 22)
        Me.btnCut.Text = "Cut"
        '
        'btnCopy
        '
        Me.btnCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(23, 22)
        Me.btnCopy.Text = "Copy"
        '
        'btnPaste
        '
        Me.btnPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(23, 22)
        Me.btnPaste.Text = "Paste"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnUndo
        '
        Me.btnUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUndo.Image = CType(resources.GetObject("btnUndo.Image"), System.Drawing.Image)
        Me.btnUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(23, 22)
        Me.btnUndo.Text = "Undo"
        '
        'btnRedo
        '
        Me.btnRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRedo.Image = CType(resources.GetObject("btnRedo.Image"), System.Drawing.Image)
        Me.btnRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRedo.Name = "btnRedo"
        Me.btnRedo.Size = New System.Drawing.Size(23, 22)
        Me.btnRedo.Text = "Redo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnInsertImage
        '
        Me.btnInsertImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnInsertImage.Image = CType(resources.GetObject("btnInsertImage.Image"), System.Drawing.Image)
        Me.btnInsertImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnInsertImage.Name = "btnInsertImage"
        Me.btnInsertImage.Size = New System.Drawing.Size(23, 22)
        Me.btnInsertImage.Text = "Insert Image"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnIndent
        '
        Me.btnIndent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnIndent.Image = CType(resources.GetObject("btnIndent.Image"), System.Drawing.Image)
        Me.btnIndent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnIndent.Name = "btnIndent"
        Me.btnIndent.Size = New System.Drawing.Size(23, 22)
        Me.btnIndent.Text = "Indent"
        '
        'btnOutdent
        '
        Me.btnOutdent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOutdent.Image = CType(resources.GetObject("btnOutdent.Image"), System.Drawing.Image)
        Me.btnOutdent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOutdent.Name = "btnOutdent"
        Me.btnOutdent.Size = New System.Drawing.Size(23, 22)
        Me.btnOutdent.Text = "Indent Remove"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnBullet
        '
        Me.btnBullet.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBullet.Image = CType(resources.GetObject("btnBullet.Image"), System.Drawing.Image)
        Me.btnBullet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBullet.Name = "btnBullet"
        Me.btnBullet.Size = New System.Drawing.Size(23, 22)
        Me.btnBullet.Text = "Bullet List"
        '
        'btnNumbering
        '
        Me.btnNumbering.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNumbering.Image = CType(resources.GetObject("btnNumbering.Image"), System.Drawing.Image)
        Me.btnNumbering.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNumbering.Name = "btnNumbering"
        Me.btnNumbering.Size = New System.Drawing.Size(23, 22)
        Me.btnNumbering.Text = "Number List"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'btnSuperscript
        '
        Me.btnSuperscript.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSuperscript.Image = CType(resources.GetObject("btnSuperscript.Image"), System.Drawing.Image)
        Me.btnSuperscript.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSuperscript.Name = "btnSuperscript"
        Me.btnSuperscript.Size = New System.Drawing.Size(23, 22)
        Me.btnSuperscript.Text = "Superscript"
        '
        'btnSubscript
        '
        Me.btnSubscript.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSubscript.Image = CType(resources.GetObject("btnSubscript.Image"), System.Drawing.Image)
        Me.btnSubscript.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSubscript.Name = "btnSubscript"
        Me.btnSubscript.Size = New System.Drawing.Size(23, 22)
        Me.btnSubscript.Text = "Subscript"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'btnClearFormat
        '
        Me.btnClearFormat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClearFormat.Image = CType(resources.GetObject("btnClearFormat.Image"), System.Drawing.Image)
        Me.btnClearFormat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClearFormat.Name = "btnClearFormat"
        Me.btnClearFormat.Size = New System.Drawing.Size(23, 22)
        Me.btnClearFormat.Text = "Clear Format"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'btnFontColor
        '
        Me.btnFontColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFontColor.Image = CType(resources.GetObject("btnFontColor.Image"), System.Drawing.Image)
        Me.btnFontColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFontColor.Name = "btnFontColor"
        Me.btnFontColor.Size = New System.Drawing.Size(23, 22)
        Me.btnFontColor.Text = "Font Color"
        '
        'btnHighLight
        '
        Me.btnHighLight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHighLight.Image = CType(resources.GetObject("btnHighLight.Image"), System.Drawing.Image)
        Me.btnHighLight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHighLight.Name = "btnHighLight"
        Me.btnHighLight.Size = New System.Drawing.Size(23, 22)
        Me.btnHighLight.Text = "Highlight Color"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'btnTable
        '
        Me.btnTable.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTable.Image = My.Resources.ChequeResources.table
        Me.btnTable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTable.Name = "btnTable"
        Me.btnTable.Size = New System.Drawing.Size(23, 22)
        Me.btnTable.Text = "Insert Table"
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BoldToolStripMenuItem, Me.ItalicToolStripMenuItem, Me.UnderlineToolStripMenuItem, Me.TextAlignmentToolStripMenuItem, Me.ToolStripMenuItem5, Me.FontToolStripMenuItem, Me.ToolStripMenuItem1, Me.SuperscriptToolStripMenuItem, Me.SubscriptToolStripMenuItem, Me.ToolStripMenuItem2, Me.InsertImageToolStripMenuItem, Me.InsertTableToolStripMenuItem, Me.ToolStripMenuItem3, Me.TableToolStripMenuItem, Me.ToolStripMenuItem6, Me.ImagePropertiesToolStripMenuItem, Me.ViewRTFCodeToolStripMenuItem})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(164, 298)
        '
        'BoldToolStripMenuItem
        '
        Me.BoldToolStripMenuItem.Image = My.Resources.ChequeResources.text_bold
        Me.BoldToolStripMenuItem.Name = "BoldToolStripMenuItem"
        Me.BoldToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.BoldToolStripMenuItem.Text = "Bold"
        Me.BoldToolStripMenuItem.Visible = False
        '
        'ItalicToolStripMenuItem
        '
        Me.ItalicToolStripMenuItem.Image = My.Resources.ChequeResources.text_italic
        Me.ItalicToolStripMenuItem.Name = "ItalicToolStripMenuItem"
        Me.ItalicToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ItalicToolStripMenuItem.Text = "Italic"
        Me.ItalicToolStripMenuItem.Visible = False
        '
        'UnderlineToolStripMenuItem
        '
        Me.UnderlineToolStripMenuItem.Image = My.Resources.ChequeResources.text_underline
        Me.UnderlineToolStripMenuItem.Name = "UnderlineToolStripMenuItem"
        Me.UnderlineToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.UnderlineToolStripMenuItem.Text = "Underline"
        Me.UnderlineToolStripMenuItem.Visible = False
        '
        'TextAlignmentToolStripMenuItem
        '
        Me.TextAlignmentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeftToolStripMenuItem, Me.CenterToolStripMenuItem, Me.RightToolStripMenuItem, Me.ToolStripMenuItem22, Me.JustifyToolStripMenuItem1})
        Me.TextAlignmentToolStripMenuItem.Name = "TextAlignmentToolStripMenuItem"
        Me.TextAlignmentToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.TextAlignmentToolStripMenuItem.Text = "Text Alignment"
        '
        'LeftToolStripMenuItem
        '
        Me.LeftToolStripMenuItem.Image = My.Resources.ChequeResources.text_align_left
        Me.LeftToolStripMenuItem.Name = "LeftToolStripMenuItem"
        Me.LeftToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.LeftToolStripMenuItem.Text = "Left"
        '
        'CenterToolStripMenuItem
        '
        Me.CenterToolStripMenuItem.Image = My.Resources.ChequeResources.text_align_center
        Me.CenterToolStripMenuItem.Name = "CenterToolStripMenuItem"
        Me.CenterToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.CenterToolStripMenuItem.Text = "Center"
        '
        'RightToolStripMenuItem
        '
        Me.RightToolStripMenuItem.Image = My.Resources.ChequeResources.text_align_right
        Me.RightToolStripMenuItem.Name = "RightToolStripMenuItem"
        Me.RightToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.RightToolStripMenuItem.Text = "Right"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(106, 6)
        '
        'JustifyToolStripMenuItem1
        '
        Me.JustifyToolStripMenuItem1.Image = My.Resources.ChequeResources.text_align_justify
        Me.JustifyToolStripMenuItem1.Name = "JustifyToolStripMenuItem1"
        Me.JustifyToolStripMenuItem1.Size = New System.Drawing.Size(109, 22)
        Me.JustifyToolStripMenuItem1.Text = "Justify"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(160, 6)
        Me.ToolStripMenuItem5.Visible = False
        '
        'FontToolStripMenuItem
        '
        Me.FontToolStripMenuItem.Image = My.Resources.ChequeResources.font
        Me.FontToolStripMenuItem.Name = "FontToolStripMenuItem"
        Me.FontToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.FontToolStripMenuItem.Text = "Font"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(160, 6)
        '
        'SuperscriptToolStripMenuItem
        '
        Me.SuperscriptToolStripMenuItem.Image = My.Resources.ChequeResources.text_superscript
        Me.SuperscriptToolStripMenuItem.Name = "SuperscriptToolStripMenuItem"
        Me.SuperscriptToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SuperscriptToolStripMenuItem.Text = "Superscript"
        '
        'SubscriptToolStripMenuItem
        '
        Me.SubscriptToolStripMenuItem.Image = My.Resources.ChequeResources.text_subscript
        Me.SubscriptToolStripMenuItem.Name = "SubscriptToolStripMenuItem"
        Me.SubscriptToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SubscriptToolStripMenuItem.Text = "Subscript"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(160, 6)
        '
        'InsertImageToolStripMenuItem
        '
        Me.InsertImageToolStripMenuItem.Image = My.Resources.ChequeResources.image
        Me.InsertImageToolStripMenuItem.Name = "InsertImageToolStripMenuItem"
        Me.InsertImageToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.InsertImageToolStripMenuItem.Text = "Insert Image"
        '
        'InsertTableToolStripMenuItem
        '
        Me.InsertTableToolStripMenuItem.Image = My.Resources.ChequeResources.table
        Me.InsertTableToolStripMenuItem.Name = "InsertTableToolStripMenuItem"
        Me.InsertTableToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.InsertTableToolStripMenuItem.Text = "Insert Table"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(160, 6)
        Me.ToolStripMenuItem3.Visible = False
        '
        'TableToolStripMenuItem
        '
        Me.TableToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertColumnToolStripMenuItem, Me.InsertRowToolStripMenuItem, Me.ToolStripMenuItem4, Me.AddColumnToolStripMenuItem, Me.AddRowToolStripMenuItem})
        Me.TableToolStripMenuItem.Name = "TableToolStripMenuItem"
        Me.TableToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.TableToolStripMenuItem.Text = "Table"
        Me.TableToolStripMenuItem.Visible = False
        '
        'InsertColumnToolStripMenuItem
        '
        Me.InsertColumnToolStripMenuItem.Name = "InsertColumnToolStripMenuItem"
        Me.InsertColumnToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.InsertColumnToolStripMenuItem.Text = "Insert Column"
        '
        'InsertRowToolStripMenuItem
        '
        Me.InsertRowToolStripMenuItem.Name = "InsertRowToolStripMenuItem"
        Me.InsertRowToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.InsertRowToolStripMenuItem.Text = "Insert Row"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(146, 6)
        '
        'AddColumnToolStripMenuItem
        '
        Me.AddColumnToolStripMenuItem.Name = "AddColumnToolStripMenuItem"
        Me.AddColumnToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.AddColumnToolStripMenuItem.Text = "Add Column"
        '
        'AddRowToolStripMenuItem
        '
        Me.AddRowToolStripMenuItem.Name = "AddRowToolStripMenuItem"
        Me.AddRowToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.AddRowToolStripMenuItem.Text = "Add Row"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(160, 6)
        Me.ToolStripMenuItem6.Visible = False
        '
        'ImagePropertiesToolStripMenuItem
        '
        Me.ImagePropertiesToolStripMenuItem.Name = "ImagePropertiesToolStripMenuItem"
        Me.ImagePropertiesToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ImagePropertiesToolStripMenuItem.Text = "Image Properties"
        Me.ImagePropertiesToolStripMenuItem.Visible = False
        '
        'ViewRTFCodeToolStripMenuItem
        '
        Me.ViewRTFCodeToolStripMenuItem.Name = "ViewRTFCodeToolStripMenuItem"
        Me.ViewRTFCodeToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ViewRTFCodeToolStripMenuItem.Text = "View RTF Code"
        Me.ViewRTFCodeToolStripMenuItem.Visible = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnLTR, Me.btnRTL, Me.ToolStripSeparator3, Me.ToolStripLabel3, Me.cbFonts, Me.ToolStripLabel1, Me.cbbSize, Me.ToolStripSeparator4, Me.btnBold, Me.btnItalic, Me.btnUnderLine, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.btnLeft, Me.btnCenter, Me.btnRight, Me.btnJustify})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 25)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(478, 25)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'btnLTR
        '
        Me.btnLTR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLTR.Image = CType(resources.GetObject("btnLTR.Image"), System.Drawing.Image)
        Me.btnLTR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLTR.Name = "btnLTR"
        Me.btnLTR.Size = New System.Drawing.Size(23, 22)
        Me.btnLTR.Text = "Left to Right"
        Me.btnLTR.Visible = False
        '
        'btnRTL
        '
        Me.btnRTL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRTL.Image = CType(resources.GetObject("btnRTL.Image"), System.Drawing.Image)
        Me.btnRTL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRTL.Name = "btnRTL"
        Me.btnRTL.Size = New System.Drawing.Size(23, 22)
        Me.btnRTL.Text = "Right to Left"
        Me.btnRTL.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator3.Visible = False
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripLabel3.Text = "Font:"
        '
        'cbFonts
        '
        Me.cbFonts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFonts.DropDownWidth = 200
        Me.cbFonts.ForeColor = System.Drawing.Color.Black
        Me.cbFonts.MaxDropDownItems = 15
        Me.cbFonts.Name = "cbFonts"
        Me.cbFonts.Size = New System.Drawing.Size(150, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripLabel1.Text = "Size:"
        '
        'cbbSize
        '
        Me.cbbSize.DropDownWidth = 40
        Me.cbbSize.ForeColor = System.Drawing.Color.Black
        Me.cbbSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"})
        Me.cbbSize.Name = "cbbSize"
        Me.cbbSize.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnBold
        '
        Me.btnBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBold.Image = CType(resources.GetObject("btnBold.Image"), System.Drawing.Image)
        Me.btnBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBold.Name = "btnBold"
        Me.btnBold.Size = New System.Drawing.Size(23, 22)
        Me.btnBold.Text = "Bold"
        '
        'btnItalic
        '
        Me.btnItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnItalic.Image = CType(resources.GetObject("btnItalic.Image"), System.Drawing.Image)
        Me.btnItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnItalic.Name = "btnItalic"
        Me.btnItalic.Size = New System.Drawing.Size(23, 22)
        Me.btnItalic.Text = "Italic"
        '
        'btnUnderLine
        '
        Me.btnUnderLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUnderLine.Image = CType(resources.GetObject("btnUnderLine.Image"), System.Drawing.Image)
        Me.btnUnderLine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUnderLine.Name = "btnUnderLine"
        Me.btnUnderLine.Size = New System.Drawing.Size(23, 22)
        Me.btnUnderLine.Text = "Underline"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnLeft
        '
        Me.btnLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLeft.Image = CType(resources.GetObject("btnLeft.Image"), System.Drawing.Image)
        Me.btnLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(23, 22)
        Me.btnLeft.Text = "Align Left"
        '
        'btnCenter
        '
        Me.btnCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCenter.Image = CType(resources.GetObject("btnCenter.Image"), System.Drawing.Image)
        Me.btnCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCenter.Name = "btnCenter"
        Me.btnCenter.Size = New System.Drawing.Size(23, 22)
        Me.btnCenter.Text = "Center"
        '
        'btnRight
        '
        Me.btnRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRight.Image = CType(resources.GetObject("btnRight.Image"), System.Drawing.Image)
        Me.btnRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(23, 22)
        Me.btnRight.Text = "Align Right"
        '
        'btnJustify
        '
        Me.btnJustify.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnJustify.Image = CType(resources.GetObject("btnJustify.Image"), System.Drawing.Image)
        Me.btnJustify.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnJustify.Name = "btnJustify"
        Me.btnJustify.Size = New System.Drawing.Size(23, 22)
        Me.btnJustify.Text = "Justify"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem, Me.FormatToolStripMenuItem, Me.InsertToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(601, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripMenuItem11, Me.PageSetupToolStripMenuItem, Me.ToolStripMenuItem12, Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(36, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = My.Resources.ChequeResources.page_green
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = My.Resources.ChequeResources.page_save
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Image = My.Resources.ChequeResources.table_save
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(143, 6)
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PageSetupToolStripMenuItem.Text = "Page Setup"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(143, 6)
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = My.Resources.ChequeResources.application_xp
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Preview"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = My.Resources.ChequeResources.printer
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripMenuItem16, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripMenuItem8, Me.SelectAllToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Image = My.Resources.ChequeResources.arrow_undo
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Image = My.Resources.ChequeResources.arrow_redo
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.RedoToolStripMenuItem.Text = "Redo"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(121, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = My.Resources.ChequeResources.cut
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = My.Resources.ChequeResources.page_copy
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = My.Resources.ChequeResources.page_paste
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(121, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolbarsToolStripMenuItem, Me.ToolStripMenuItem13, Me.MenuToolStripMenuItem, Me.StatusBarToolStripMenuItem, Me.ToolStripMenuItem23, Me.ZoomToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        Me.ViewToolStripMenuItem.Visible = False
        '
        'ToolbarsToolStripMenuItem
        '
        Me.ToolbarsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StandardToolStripMenuItem, Me.FormatToolStripMenuItem1, Me.InsertToolStripMenuItem1, Me.FindToolStripMenuItem, Me.FindReplaceToolStripMenuItem, Me.StyleToolStripMenuItem})
        Me.ToolbarsToolStripMenuItem.Name = "ToolbarsToolStripMenuItem"
        Me.ToolbarsToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ToolbarsToolStripMenuItem.Text = "Toolbars"
        '
        'StandardToolStripMenuItem
        '
        Me.StandardToolStripMenuItem.Name = "StandardToolStripMenuItem"
        Me.StandardToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.StandardToolStripMenuItem.Text = "Standard"
        '
        'FormatToolStripMenuItem1
        '
        Me.FormatToolStripMenuItem1.Name = "FormatToolStripMenuItem1"
        Me.FormatToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.FormatToolStripMenuItem1.Text = "Format"
        '
        'InsertToolStripMenuItem1
        '
        Me.InsertToolStripMenuItem1.Name = "InsertToolStripMenuItem1"
        Me.InsertToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.InsertToolStripMenuItem1.Text = "Insert"
        '
        'FindToolStripMenuItem
        '
        Me.FindToolStripMenuItem.Name = "FindToolStripMenuItem"
        Me.FindToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.FindToolStripMenuItem.Text = "Find"
        '
        'FindReplaceToolStripMenuItem
        '
        Me.FindReplaceToolStripMenuItem.Name = "FindReplaceToolStripMenuItem"
        Me.FindReplaceToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.FindReplaceToolStripMenuItem.Text = "Find and Replace"
        '
        'StyleToolStripMenuItem
        '
        Me.StyleToolStripMenuItem.Name = "StyleToolStripMenuItem"
        Me.StyleToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.StyleToolStripMenuItem.Text = "WordArt"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(127, 6)
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.StatusBarToolStripMenuItem.Text = "Status Bar"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(127, 6)
        '
        'ZoomToolStripMenuItem
        '
        Me.ZoomToolStripMenuItem.Name = "ZoomToolStripMenuItem"
        Me.ZoomToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ZoomToolStripMenuItem.Text = "Zoom"
        '
        'FormatToolStripMenuItem
        '
        Me.FormatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlignLeftToolStripMenuItem, Me.AlignCenterToolStripMenuItem, Me.AlignRightToolStripMenuItem, Me.JustifyToolStripMenuItem, Me.ToolStripMenuItem7, Me.IndentToolStripMenuItem, Me.OutdentToolStripMenuItem, Me.ToolStripMenuItem9, Me.UppercaseToolStripMenuItem, Me.LowercaseToolStripMenuItem, Me.ToolStripMenuItem15, Me.FontToolStripMenuItem1, Me.DefaultFontToolStripMenuItem})
        Me.FormatToolStripMenuItem.Name = "FormatToolStripMenuItem"
        Me.FormatToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.FormatToolStripMenuItem.Text = "Format"
        '
        'AlignLeftToolStripMenuItem
        '
        Me.AlignLeftToolStripMenuItem.Image = My.Resources.ChequeResources.text_align_left
        Me.AlignLeftToolStripMenuItem.Name = "AlignLeftToolStripMenuItem"
        Me.AlignLeftToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.AlignLeftToolStripMenuItem.Text = "Align Left"
        '
        'AlignCenterToolStripMenuItem
        '
        Me.AlignCenterToolStripMenuItem.Image = My.Resources.ChequeResources.text_align_center
        Me.AlignCenterToolStripMenuItem.Name = "AlignCenterToolStripMenuItem"
        Me.AlignCenterToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.AlignCenterToolStripMenuItem.Text = "Center"
        '
        'AlignRightToolStripMenuItem
        '
        Me.AlignRightToolStripMenuItem.Image = My.Resources.ChequeResources.text_align_right
        Me.AlignRightToolStripMenuItem.Name = "AlignRightToolStripMenuItem"
        Me.AlignRightToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.AlignRightToolStripMenuItem.Text = "Align Right"
        '
        'JustifyToolStripMenuItem
        '
        Me.JustifyToolStripMenuItem.Image = My.Resources.ChequeResources.text_align_justify
        Me.JustifyToolStripMenuItem.Name = "JustifyToolStripMenuItem"
        Me.JustifyToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.JustifyToolStripMenuItem.Text = "Justify"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(139, 6)
        '
        'IndentToolStripMenuItem
        '
        Me.IndentToolStripMenuItem.Image = My.Resources.ChequeResources.text_indent
        Me.IndentToolStripMenuItem.Name = "IndentToolStripMenuItem"
        Me.IndentToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.IndentToolStripMenuItem.Text = "Indent"
        '
        'OutdentToolStripMenuItem
        '
        Me.OutdentToolStripMenuItem.Image = My.Resources.ChequeResources.text_indent_remove
        Me.OutdentToolStripMenuItem.Name = "OutdentToolStripMenuItem"
        Me.OutdentToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.OutdentToolStripMenuItem.Text = "Outdent"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(139, 6)
        '
        'UppercaseToolStripMenuItem
        '
        Me.UppercaseToolStripMenuItem.Image = My.Resources.ChequeResources.text_uppercase
        Me.UppercaseToolStripMenuItem.Name = "UppercaseToolStripMenuItem"
        Me.UppercaseToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.UppercaseToolStripMenuItem.Text = "Uppercase"
        '
        'LowercaseToolStripMenuItem
        '
        Me.LowercaseToolStripMenuItem.Image = My.Resources.ChequeResources.text_lowercase
        Me.LowercaseToolStripMenuItem.Name = "LowercaseToolStripMenuItem"
        Me.LowercaseToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LowercaseToolStripMenuItem.Text = "Lowercase"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(139, 6)
        '
        'FontToolStripMenuItem1
        '
        Me.FontToolStripMenuItem1.Image = My.Resources.ChequeResources.font
        Me.FontToolStripMenuItem1.Name = "FontToolStripMenuItem1"
        Me.FontToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.FontToolStripMenuItem1.Text = "Font"
        '
        'DefaultFontToolStripMenuItem
        '
        Me.DefaultFontToolStripMenuItem.Name = "DefaultFontToolStripMenuItem"
        Me.DefaultFontToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.DefaultFontToolStripMenuItem.Text = "Default Font"
        '
        'InsertToolStripMenuItem
        '
        Me.InsertToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutoTextToolStripMenuItem, Me.ImageToolStripMenuItem, Me.TableToolStripMenuItem1, Me.ToolStripMenuItem10, Me.BulletListToolStripMenuItem, Me.NumberListToolStripMenuItem})
        Me.InsertToolStripMenuItem.Name = "InsertToolStripMenuItem"
        Me.InsertToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.InsertToolStripMenuItem.Text = "Insert"
        '
        'AutoTextToolStripMenuItem
        '
        Me.AutoTextToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShortDateToolStripMenuItem, Me.LongDateToolStripMenuItem, Me.ToolStripMenuItem14, Me.TimeToolStripMenuItem})
        Me.AutoTextToolStripMenuItem.Name = "AutoTextToolStripMenuItem"
        Me.AutoTextToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.AutoTextToolStripMenuItem.Text = "AutoText"
        '
        'ShortDateToolStripMenuItem
        '
        Me.ShortDateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripMenuItem17, Me.ToolStripMenuItem21, Me.ToolStripMenuItem20})
        Me.ShortDateToolStripMenuItem.Name = "ShortDateToolStripMenuItem"
        Me.ShortDateToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.ShortDateToolStripMenuItem.Text = "Short Date"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripMenuItem18.Text = "7/16/2015"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripMenuItem19.Text = "16-Jul-15"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(137, 6)
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripMenuItem21.Text = "16/7/2015"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripMenuItem20.Text = "16 July 2015"
        '
        'LongDateToolStripMenuItem
        '
        Me.LongDateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.July162015ToolStripMenuItem, Me.WednesdayJuly162015ToolStripMenuItem})
        Me.LongDateToolStripMenuItem.Name = "LongDateToolStripMenuItem"
        Me.LongDateToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.LongDateToolStripMenuItem.Text = "Long Date"
        '
        'July162015ToolStripMenuItem
        '
        Me.July162015ToolStripMenuItem.Name = "July162015ToolStripMenuItem"
        Me.July162015ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.July162015ToolStripMenuItem.Text = "July 16, 2015"
        '
        'WednesdayJuly162015ToolStripMenuItem
        '
        Me.WednesdayJuly162015ToolStripMenuItem.Name = "WednesdayJuly162015ToolStripMenuItem"
        Me.WednesdayJuly162015ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.WednesdayJuly162015ToolStripMenuItem.Text = "Wednesday, July 16, 2015"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(131, 6)
        '
        'TimeToolStripMenuItem
        '
        Me.TimeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HmsToolStripMenuItem, Me.HmToolStripMenuItem, Me.HHMMToolStripMenuItem, Me.HHMMSSToolStripMenuItem})
        Me.TimeToolStripMenuItem.Name = "TimeToolStripMenuItem"
        Me.TimeToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.TimeToolStripMenuItem.Text = "Time"
        '
        'HmsToolStripMenuItem
        '
        Me.HmsToolStripMenuItem.Name = "HmsToolStripMenuItem"
        Me.HmsToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.HmsToolStripMenuItem.Text = "h:mm:ss"
        '
        'HmToolStripMenuItem
        '
        Me.HmToolStripMenuItem.Name = "HmToolStripMenuItem"
        Me.HmToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.HmToolStripMenuItem.Text = "hh:mm"
        '
        'HHMMToolStripMenuItem
        '
        Me.HHMMToolStripMenuItem.Name = "HHMMToolStripMenuItem"
        Me.HHMMToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.HHMMToolStripMenuItem.Text = "HH:mm"
        '
        'HHMMSSToolStripMenuItem
        '
        Me.HHMMSSToolStripMenuItem.Name = "HHMMSSToolStripMenuItem"
        Me.HHMMSSToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.HHMMSSToolStripMenuItem.Text = "HH:mm:ss"
        '
        'ImageToolStripMenuItem
        '
        Me.ImageToolStripMenuItem.Image = My.Resources.ChequeResources.image
        Me.ImageToolStripMenuItem.Name = "ImageToolStripMenuItem"
        Me.ImageToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ImageToolStripMenuItem.Text = "Image"
        '
        'TableToolStripMenuItem1
        '
        Me.TableToolStripMenuItem1.Image = My.Resources.ChequeResources.table
        Me.TableToolStripMenuItem1.Name = "TableToolStripMenuItem1"
        Me.TableToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.TableToolStripMenuItem1.Text = "Table"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(136, 6)
        '
        'BulletListToolStripMenuItem
        '
        Me.BulletListToolStripMenuItem.Image = My.Resources.ChequeResources.text_list_bullets
        Me.BulletListToolStripMenuItem.Name = "BulletListToolStripMenuItem"
        Me.BulletListToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.BulletListToolStripMenuItem.Text = "Bullet List"
        '
        'NumberListToolStripMenuItem
        '
        Me.NumberListToolStripMenuItem.Image = My.Resources.ChequeResources.text_list_numbers
        Me.NumberListToolStripMenuItem.Name = "NumberListToolStripMenuItem"
        Me.NumberListToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.NumberListToolStripMenuItem.Text = "Number List"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.rtbText)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ProgressBar1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(601, 223)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'ToolStripContainer1.LeftToolStripPanel
        '
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        '
        'ToolStripContainer1.RightToolStripPanel
        '
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(601, 298)
        Me.ToolStripContainer1.TabIndex = 4
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip2)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip3)
        '
        'rtbText
        '
        Me.rtbText.AutoWordSelection = True
        Me.rtbText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbText.CaretPosition = Nothing
        Me.rtbText.ContextMenuStrip = Me.cmsMenu
        Me.rtbText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbText.EnableAutoDragDrop = True
        Me.rtbText.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.rtbText.HideSelection = False
        Me.rtbText.Location = New System.Drawing.Point(0, 0)
        Me.rtbText.Name = "rtbText"
        Me.rtbText.Size = New System.Drawing.Size(601, 208)
        Me.rtbText.TabIndex = 1
        Me.rtbText.Text = ""
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 208)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(601, 15)
        Me.ProgressBar1.TabIndex = 5
        Me.ProgressBar1.Visible = False
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.txtFind, Me.ToolStripSeparator13, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton1})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 50)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(222, 25)
        Me.ToolStrip3.TabIndex = 2
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(33, 22)
        Me.ToolStripLabel2.Text = "Find:"
        '
        'txtFind
        '
        Me.txtFind.ForeColor = System.Drawing.Color.Black
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.ChequeResources.find
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Find"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.ChequeResources.book_next
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Find Next"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.ChequeResources.delete
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Undo"
        '
        'AdvancedRTFEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "AdvancedRTFEditor"
        Me.Size = New System.Drawing.Size(601, 322)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.cmsMenu.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
