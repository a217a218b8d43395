<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTextViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTextViewer))
        Me.ViewerMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFilePrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFilePrintSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFileSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiEditCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiEditSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiViewStatusBar = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiViewToolBar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewerToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbUndo = New System.Windows.Forms.ToolStripButton()
        Me.tsbRedo = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCut = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopy = New System.Windows.Forms.ToolStripButton()
        Me.tsbPaste = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tscboFont = New System.Windows.Forms.ToolStripComboBox()
        Me.tscboFontSizeInpoints = New System.Windows.Forms.ToolStripComboBox()
        Me.tsbDecreaseFontSize = New System.Windows.Forms.ToolStripButton()
        Me.tsbIncreaseFontSize = New System.Windows.Forms.ToolStripButton()
        Me.ViewerContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsiUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsiRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsiSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmsiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsiCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsiDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.csmiSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmsiSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewerStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.tsslStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslPosition = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslCapsLock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumLock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslInsertOverstrike = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ViewerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.rtbTextViewer = New System.Windows.Forms.RichTextBox()
        Me.ViewerMenuStrip.SuspendLayout()
        Me.ViewerToolStrip.SuspendLayout()
        Me.ViewerContextMenuStrip.SuspendLayout()
        Me.ViewerStatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ViewerMenuStrip
        '
        Me.ViewerMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFile, Me.tsmiEdit, Me.tsmiView})
        Me.ViewerMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.ViewerMenuStrip.Name = "ViewerMenuStrip"
        Me.ViewerMenuStrip.Size = New System.Drawing.Size(634, 24)
        Me.ViewerMenuStrip.TabIndex = 0
        Me.ViewerMenuStrip.Text = "MenuStrip1"
        '
        'tsmiFile
        '
        Me.tsmiFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFileNew, Me.tsmiFileOpen, Me.tsmiFileClose, Me.tsmiFileSeparator1, Me.tsmiFileSave, Me.tsmiFileSaveAs, Me.tsmiFileSeparator2, Me.tsmiFilePrint, Me.tsmiFilePrintPreview, Me.tsmiFilePrintSetup, Me.tsmiFileSeparator3, Me.tsmiFileExit})
        Me.tsmiFile.Name = "tsmiFile"
        Me.tsmiFile.Size = New System.Drawing.Size(35, 20)
        Me.tsmiFile.Text = "&File"
        '
        'tsmiFileNew
        '
        Me.tsmiFileNew.Image = CType(resources.GetObject("tsmiFileNew.Image"), System.Drawing.Image)
        Me.tsmiFileNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiFileNew.Name = "tsmiFileNew"
        Me.tsmiFileNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmiFileNew.Size = New System.Drawing.Size(151, 22)
        Me.tsmiFileNew.Text = "&New"
        '
        'tsmiFileOpen
        '
        Me.tsmiFileOpen.Image = CType(resources.GetObject("tsmiFileOpen.Image"), System.Drawing.Image)
        Me.tsmiFileOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiFileOpen.Name = "tsmiFileOpen"
        Me.tsmiFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.tsmiFileOpen.Size = New System.Drawing.Size(151, 22)
        Me.tsmiFileOpen.Text = "&Open"
        '
        'tsmiFileClose
        '
        Me.tsmiFileClose.Name = "tsmiFileClose"
        Me.tsmiFileClose.Size = New System.Drawing.Size(151, 22)
        Me.tsmiFileClose.Text = "&Close"
        '
        'tsmiFileSeparator1
        '
        Me.tsmiFileSeparator1.Name = "tsmiFileSeparator1"
        Me.tsmiFileSeparator1.Size = New System.Drawing.Size(148, 6)
        '
        'tsmiFileSave
        '
        Me.tsmiFileSave.Image = CType(resources.GetObject("tsmiFileSave.Image"), System.Drawing.Image)
        Me.tsmiFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiFileSave.Name = "tsmiFileSave"
        Me.tsmiFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmiFileSave.Size = New System.Drawing.Size(151, 22)
        Me.tsmiFileSave.Text = "&Save"
        '
        'tsmiFileSaveAs
        '
        Me.tsmiFileSaveAs.Name = "tsmiFileSaveAs"
        Me.tsmiFileSaveAs.Size = New System.Drawing.Size(151, 22)
        Me.tsmiFileSaveAs.Text = "Save &As"
        '
        'tsmiFileSeparator2
        '
        Me.tsmiFileSeparator2.Name = "tsmiFileSeparator2"
        Me.tsmiFileSeparator2.Size = New System.Drawing.Size(148, 6)
        '
        'tsmiFilePrint
        '
        Me.tsmiFilePrint.Image = CType(resources.GetObject("tsmiFilePrint.Image"), System.Drawing.Image)
        Me.tsmiFilePrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiFilePrint.Name = "tsmiFilePrint"
        Me.tsmiFilePrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmiFilePrint.Size = New System.Drawing.Size(151, 22)
        Me.tsmiFilePrint.Text = "&Print"
        '
        'tsmiFilePrintPreview
        '
        Me.tsmiFilePrintPreview.Image = CType(resources.GetObject("tsmiFilePrintPreview.Image"), System.Drawing.Image)
        Me.tsmiFilePrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiFilePrintPreview.Name = "tsmiFilePrintPreview"
        Me.tsmiFilePrintPreview.Size = New System.Drawing.Size(151, 22)
        Me.tsmiFilePrintPreview.Text = "Print Pre&view"
        '
        'tsmiFilePrintSetup
        '
        Me.tsmiFilePrintSetup.Name = "tsmiFilePrintSetup"
        Me.tsmiFilePrintSetup.Size = New System.Drawing.Size(151, 22)
        Me.tsmiFilePrintSetup.Text = "Print Setup"
        '
        'tsmiFileSeparator3
        '
        Me.tsmiFileSeparator3.Name = "tsmiFileSeparator3"
        Me.tsmiFileSeparator3.Size = New System.Drawing.Size(148, 6)
        '
        'tsmiFileExit
        '
        Me.tsmiFileExit.Name = "tsmiFileExit"
        Me.tsmiFileExit.Size = New System.Drawing.Size(151, 22)
        Me.tsmiFileExit.Text = "E&xit"
        '
        'tsmiEdit
        '
        Me.tsmiEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiEditUndo, Me.tsmiEditRedo, Me.tsmiEditSeparator1, Me.tsmiEditCut, Me.tsmiEditCopy, Me.tsmiEditDelete, Me.tsmiEditPaste, Me.toolStripSeparator4, Me.tsmiEditSelectAll})
        Me.tsmiEdit.Name = "tsmiEdit"
        Me.tsmiEdit.Size = New System.Drawing.Size(37, 20)
        Me.tsmiEdit.Text = "&Edit"
        '
        'tsmiEditUndo
        '
        Me.tsmiEditUndo.Name = "tsmiEditUndo"
        Me.tsmiEditUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.tsmiEditUndo.Size = New System.Drawing.Size(150, 22)
        Me.tsmiEditUndo.Text = "&Undo"
        '
        'tsmiEditRedo
        '
        Me.tsmiEditRedo.Name = "tsmiEditRedo"
        Me.tsmiEditRedo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.tsmiEditRedo.Size = New System.Drawing.Size(150, 22)
        Me.tsmiEditRedo.Text = "&Redo"
        '
        'tsmiEditSeparator1
        '
        Me.tsmiEditSeparator1.Name = "tsmiEditSeparator1"
        Me.tsmiEditSeparator1.Size = New System.Drawing.Size(147, 6)
        '
        'tsmiEditCut
        '
        Me.tsmiEditCut.Image = CType(resources.GetObject("tsmiEditCut.Image"), System.Drawing.Image)
        Me.tsmiEditCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiEditCut.Name = "tsmiEditCut"
        Me.tsmiEditCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.tsmiEditCut.Size = New System.Drawing.Size(150, 22)
        Me.tsmiEditCut.Text = "Cu&t"
        '
        'tsmiEditCopy
        '
        Me.tsmiEditCopy.Image = CType(resources.GetObject("tsmiEditCopy.Image"), System.Drawing.Image)
        Me.tsmiEditCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiEditCopy.Name = "tsmiEditCopy"
        Me.tsmiEditCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmiEditCopy.Size = New System.Drawing.Size(150, 22)
        Me.tsmiEditCopy.Text = "&Copy"
        '
        'tsmiEditDelete
        '
        Me.tsmiEditDelete.Name = "tsmiEditDelete"
        Me.tsmiEditDelete.Size = New System.Drawing.Size(150, 22)
        Me.tsmiEditDelete.Text = "Delete"
        '
        'tsmiEditPaste
        '
        Me.tsmiEditPaste.Image = CType(resources.GetObject("tsmiEditPaste.Image"), System.Drawing.Image)
        Me.tsmiEditPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiEditPaste.Name = "tsmiEditPaste"
        Me.tsmiEditPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.tsmiEditPaste.Size = New System.Drawing.Size(150, 22)
        Me.tsmiEditPaste.Text = "&Paste"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(147, 6)
        '
        'tsmiEditSelectAll
        '
        Me.tsmiEditSelectAll.Name = "tsmiEditSelectAll"
        Me.tsmiEditSelectAll.Size = New System.Drawing.Size(150, 22)
        Me.tsmiEditSelectAll.Text = "Select &All"
        '
        'tsmiView
        '
        Me.tsmiView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiViewStatusBar, Me.tsmiViewToolBar})
        Me.tsmiView.Name = "tsmiView"
        Me.tsmiView.Size = New System.Drawing.Size(41, 20)
        Me.tsmiView.Text = "&View"
        '
        'tsmiViewStatusBar
        '
        Me.tsmiViewStatusBar.Name = "tsmiViewStatusBar"
        Me.tsmiViewStatusBar.Size = New System.Drawing.Size(135, 22)
        Me.tsmiViewStatusBar.Text = "&Status Bar"
        '
        'tsmiViewToolBar
        '
        Me.tsmiViewToolBar.Name = "tsmiViewToolBar"
        Me.tsmiViewToolBar.Size = New System.Drawing.Size(135, 22)
        Me.tsmiViewToolBar.Text = "&Toolbar"
        '
        'ViewerToolStrip
        '
        Me.ViewerToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tsbOpen, Me.tsbSave, Me.tsSeparator1, Me.tsbPrint, Me.tsSeparator2, Me.tsbUndo, Me.tsbRedo, Me.tsSeparator3, Me.tsbCut, Me.tsbCopy, Me.tsbPaste, Me.tsbDelete, Me.tsSeparator4, Me.tscboFont, Me.tscboFontSizeInpoints, Me.tsbDecreaseFontSize, Me.tsbIncreaseFontSize})
        Me.ViewerToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ViewerToolStrip.Name = "ViewerToolStrip"
        Me.ViewerToolStrip.Size = New System.Drawing.Size(634, 25)
        Me.ViewerToolStrip.TabIndex = 1
        Me.ViewerToolStrip.Text = "ToolStrip1"
        '
        'tsbNew
        '
        Me.tsbNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNew.Image = CType(resources.GetObject("tsbNew.Image"), System.Drawing.Image)
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(23, 22)
        Me.tsbNew.Text = "&New"
        Me.tsbNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpen.Text = "&Open"
        Me.tsbOpen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Text = "&Save"
        Me.tsbSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsSeparator1
        '
        Me.tsSeparator1.Name = "tsSeparator1"
        Me.tsSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPrint
        '
        Me.tsbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrint.Image = CType(resources.GetObject("tsbPrint.Image"), System.Drawing.Image)
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrint.Text = "&Print"
        Me.tsbPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsSeparator2
        '
        Me.tsSeparator2.Name = "tsSeparator2"
        Me.tsSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbUndo
        '
        Me.tsbUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUndo.Image = CType(resources.GetObject("tsbUndo.Image"), System.Drawing.Image)
        Me.tsbUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUndo.Name = "tsbUndo"
        Me.tsbUndo.Size = New System.Drawing.Size(23, 22)
        Me.tsbUndo.Text = "Undo"
        Me.tsbUndo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbRedo
        '
        Me.tsbRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRedo.Image = CType(resources.GetObject("tsbRedo.Image"), System.Drawing.Image)
        Me.tsbRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRedo.Name = "tsbRedo"
        Me.tsbRedo.Size = New System.Drawing.Size(23, 22)
        Me.tsbRedo.Text = "Redo"
        Me.tsbRedo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsSeparator3
        '
        Me.tsSeparator3.Name = "tsSeparator3"
        Me.tsSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbCut
        '
        Me.tsbCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCut.Image = CType(resources.GetObject("tsbCut.Image"), System.Drawing.Image)
        Me.tsbCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCut.Name = "tsbCut"
        Me.tsbCut.Size = New System.Drawing.Size(23, 22)
        Me.tsbCut.Text = "C&ut"
        Me.tsbCut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbCopy
        '
        Me.tsbCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopy.Image = CType(resources.GetObject("tsbCopy.Image"), System.Drawing.Image)
        Me.tsbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopy.Name = "tsbCopy"
        Me.tsbCopy.Size = New System.Drawing.Size(23, 22)
        Me.tsbCopy.Text = "&Copy"
        Me.tsbCopy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbPaste
        '
        Me.tsbPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPaste.Image = CType(resources.GetObject("tsbPaste.Image"), System.Drawing.Image)
        Me.tsbPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPaste.Name = "tsbPaste"
        Me.tsbPaste.Size = New System.Drawing.Size(23, 22)
        Me.tsbPaste.Text = "&Paste"
        Me.tsbPaste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(23, 22)
        Me.tsbDelete.Text = "Delete"
        '
        'tsSeparator4
        '
        Me.tsSeparator4.Name = "tsSeparator4"
        Me.tsSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tscboFont
        '
        Me.tscboFont.Name = "tscboFont"
        Me.tscboFont.Size = New System.Drawing.Size(121, 25)
        '
        'tscboFontSizeInpoints
        '
        Me.tscboFontSizeInpoints.Name = "tscboFontSizeInpoints"
        Me.tscboFontSizeInpoints.Size = New System.Drawing.Size(121, 25)
        '
        'tsbDecreaseFontSize
        '
        Me.tsbDecreaseFontSize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDecreaseFontSize.Image = CType(resources.GetObject("tsbDecreaseFontSize.Image"), System.Drawing.Image)
        Me.tsbDecreaseFontSize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDecreaseFontSize.Name = "tsbDecreaseFontSize"
        Me.tsbDecreaseFontSize.Size = New System.Drawing.Size(23, 22)
        Me.tsbDecreaseFontSize.Text = "Decrease Font Size"
        '
        'tsbIncreaseFontSize
        '
        Me.tsbIncreaseFontSize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbIncreaseFontSize.Image = CType(resources.GetObject("tsbIncreaseFontSize.Image"), System.Drawing.Image)
        Me.tsbIncreaseFontSize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbIncreaseFontSize.Name = "tsbIncreaseFontSize"
        Me.tsbIncreaseFontSize.Size = New System.Drawing.Size(23, 22)
        Me.tsbIncreaseFontSize.Text = "Increase Font Size"
        '
        'ViewerContextMenuStrip
        '
        Me.ViewerContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsiUndo, Me.cmsiRedo, Me.cmsiSeparator1, Me.cmsiCopy, Me.cmsiCut, Me.cmsiDelete, Me.cmsiPaste, Me.csmiSeparator2, Me.cmsiSelectAll})
        Me.ViewerContextMenuStrip.Name = "ViewerContextMenuStrip"
        Me.ViewerContextMenuStrip.Size = New System.Drawing.Size(129, 170)
        '
        'cmsiUndo
        '
        Me.cmsiUndo.Name = "cmsiUndo"
        Me.cmsiUndo.Size = New System.Drawing.Size(128, 22)
        Me.cmsiUndo.Text = "Undo"
        '
        'cmsiRedo
        '
        Me.cmsiRedo.Name = "cmsiRedo"
        Me.cmsiRedo.Size = New System.Drawing.Size(128, 22)
        Me.cmsiRedo.Text = "Redo"
        '
        'cmsiSeparator1
        '
        Me.cmsiSeparator1.Name = "cmsiSeparator1"
        Me.cmsiSeparator1.Size = New System.Drawing.Size(125, 6)
        '
        'cmsiCopy
        '
        Me.cmsiCopy.Name = "cmsiCopy"
        Me.cmsiCopy.Size = New System.Drawing.Size(128, 22)
        Me.cmsiCopy.Text = "Copy"
        '
        'cmsiCut
        '
        Me.cmsiCut.Name = "cmsiCut"
        Me.cmsiCut.Size = New System.Drawing.Size(128, 22)
        Me.cmsiCut.Text = "Cut"
        '
        'cmsiDelete
        '
        Me.cmsiDelete.Name = "cmsiDelete"
        Me.cmsiDelete.Size = New System.Drawing.Size(128, 22)
        Me.cmsiDelete.Text = "Delete"
        '
        'cmsiPaste
        '
        Me.cmsiPaste.Name = "cmsiPaste"
        Me.cmsiPaste.Size = New System.Drawing.Size(128, 22)
        Me.cmsiPaste.Text = "Paste"
        '
        'csmiSeparator2
        '
        Me.csmiSeparator2.Name = "csmiSeparator2"
        Me.csmiSeparator2.Size = New System.Drawing.Size(125, 6)
        '
        'cmsiSelectAll
        '
        Me.cmsiSelectAll.Name = "cmsiSelectAll"
        Me.cmsiSelectAll.Size = New System.Drawing.Size(128, 22)
        Me.cmsiSelectAll.Text = "Select All"
        '
        'ViewerStatusStrip
        '
        Me.ViewerStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslStatus, Me.tsslPosition, Me.tsslCapsLock, Me.tsslNumLock, Me.tsslInsertOverstrike, Me.tsslDate, Me.tsslTime})
        Me.ViewerStatusStrip.Location = New System.Drawing.Point(0, 435)
        Me.ViewerStatusStrip.Name = "ViewerStatusStrip"
        Me.ViewerStatusStrip.Size = New System.Drawing.Size(634, 22)
        Me.ViewerStatusStrip.TabIndex = 3
        Me.ViewerStatusStrip.Text = "StatusStrip1"
        '
        'tsslStatus
        '
        Me.tsslStatus.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslStatus.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tsslStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslStatus.Name = "tsslStatus"
        Me.tsslStatus.Size = New System.Drawing.Size(331, 17)
        Me.tsslStatus.Spring = True
        Me.tsslStatus.Text = "Status"
        Me.tsslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsslPosition
        '
        Me.tsslPosition.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslPosition.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tsslPosition.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslPosition.Name = "tsslPosition"
        Me.tsslPosition.Size = New System.Drawing.Size(48, 17)
        Me.tsslPosition.Text = "Position"
        '
        'tsslCapsLock
        '
        Me.tsslCapsLock.AutoSize = False
        Me.tsslCapsLock.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslCapsLock.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tsslCapsLock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslCapsLock.Name = "tsslCapsLock"
        Me.tsslCapsLock.Size = New System.Drawing.Size(40, 17)
        Me.tsslCapsLock.Text = "CAPS"
        '
        'tsslNumLock
        '
        Me.tsslNumLock.AutoSize = False
        Me.tsslNumLock.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslNumLock.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tsslNumLock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslNumLock.Name = "tsslNumLock"
        Me.tsslNumLock.Size = New System.Drawing.Size(40, 17)
        Me.tsslNumLock.Text = "NUM"
        '
        'tsslInsertOverstrike
        '
        Me.tsslInsertOverstrike.AutoSize = False
        Me.tsslInsertOverstrike.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslInsertOverstrike.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tsslInsertOverstrike.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslInsertOverstrike.Name = "tsslInsertOverstrike"
        Me.tsslInsertOverstrike.Size = New System.Drawing.Size(40, 17)
        Me.tsslInsertOverstrike.Text = "INS"
        '
        'tsslDate
        '
        Me.tsslDate.AutoSize = False
        Me.tsslDate.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslDate.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tsslDate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslDate.Name = "tsslDate"
        Me.tsslDate.Size = New System.Drawing.Size(60, 17)
        Me.tsslDate.Text = "1/1/2010"
        '
        'tsslTime
        '
        Me.tsslTime.AutoSize = False
        Me.tsslTime.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslTime.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tsslTime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslTime.Name = "tsslTime"
        Me.tsslTime.Size = New System.Drawing.Size(60, 17)
        Me.tsslTime.Text = "00:00 AM"
        '
        'rtbTextViewer
        '
        Me.rtbTextViewer.ContextMenuStrip = Me.ViewerContextMenuStrip
        Me.rtbTextViewer.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTextViewer.Location = New System.Drawing.Point(52, 68)
        Me.rtbTextViewer.Name = "rtbTextViewer"
        Me.rtbTextViewer.Size = New System.Drawing.Size(420, 304)
        Me.rtbTextViewer.TabIndex = 4
        Me.rtbTextViewer.Text = ""
        Me.rtbTextViewer.WordWrap = False
        '
        'frmTextViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 457)
        Me.Controls.Add(Me.ViewerToolStrip)
        Me.Controls.Add(Me.ViewerMenuStrip)
        Me.Controls.Add(Me.ViewerStatusStrip)
        Me.Controls.Add(Me.rtbTextViewer)
        Me.MainMenuStrip = Me.ViewerMenuStrip
        Me.Name = "frmTextViewer"
        Me.Text = "Filename"
        Me.ViewerMenuStrip.ResumeLayout(False)
        Me.ViewerMenuStrip.PerformLayout()
        Me.ViewerToolStrip.ResumeLayout(False)
        Me.ViewerToolStrip.PerformLayout()
        Me.ViewerContextMenuStrip.ResumeLayout(False)
        Me.ViewerStatusStrip.ResumeLayout(False)
        Me.ViewerStatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ViewerMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFilePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFilePrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiEditCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiEditSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiViewStatusBar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiViewToolBar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewerToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRedo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCut As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tscboFont As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tscboFontSizeInpoints As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbDecreaseFontSize As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbIncreaseFontSize As System.Windows.Forms.ToolStripButton
    Friend WithEvents ViewerContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewerStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ViewerTimer As System.Windows.Forms.Timer
    Friend WithEvents tsslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslPosition As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslCapsLock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumLock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslInsertOverstrike As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rtbTextViewer As System.Windows.Forms.RichTextBox
    Friend WithEvents cmsiUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsiRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsiSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsiCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsiDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents csmiSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsiSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFileClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFilePrintSetup As System.Windows.Forms.ToolStripMenuItem
End Class
