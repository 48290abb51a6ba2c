<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintPreview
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintPreview))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tbrPrint = New System.Windows.Forms.ToolStrip()
        Me.Save = New System.Windows.Forms.ToolStripButton()
        Me.Printpreview = New System.Windows.Forms.ToolStripButton()
        Me.Print = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ACAD = New System.Windows.Forms.ToolStripButton()
        Me.WordApp = New System.Windows.Forms.ToolStripButton()
        Me.ExcelApp = New System.Windows.Forms.ToolStripButton()
        Me.PDF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrePage = New System.Windows.Forms.ToolStripButton()
        Me.First = New System.Windows.Forms.ToolStripButton()
        Me.NextPage = New System.Windows.Forms.ToolStripButton()
        Me.Last = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.X = New System.Windows.Forms.ToolStripButton()
        Me.Target = New System.Windows.Forms.ToolStripButton()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBitmap = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPageSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPasteToACAD = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPasteAllToACAD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSurface = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFab = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPageNumber = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoteBox = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCharge = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlBackGround = New System.Windows.Forms.Panel()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.grdOption = New System.Windows.Forms.DataGridView()
        Me.colside = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOptions = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUpCharge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndexLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlPreview = New System.Windows.Forms.Panel()
        Me.pnlType = New System.Windows.Forms.Panel()
        Me.pnlTypeInfo = New System.Windows.Forms.Panel()
        Me.lblTypeDesc = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlPage = New System.Windows.Forms.Panel()
        Me.lblM = New System.Windows.Forms.Label()
        Me.lblN = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPanelType = New System.Windows.Forms.Label()
        Me.lblProjectName = New System.Windows.Forms.Label()
        Me.pnlPicture = New System.Windows.Forms.Panel()
        Me.picPanelTypePreview = New System.Windows.Forms.PictureBox()
        Me.pnlLegend = New System.Windows.Forms.Panel()
        Me.lblFabricColorLegend2 = New System.Windows.Forms.Label()
        Me.lblFabricColorLegend1 = New System.Windows.Forms.Label()
        Me.pnlSurface = New System.Windows.Forms.Panel()
        Me.pnlNote = New System.Windows.Forms.Panel()
        Me.txtNote_2 = New System.Windows.Forms.TextBox()
        Me.txtNote_1 = New System.Windows.Forms.TextBox()
        Me.txtNote_3 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.C1Pdf = New C1.Win.Pdf.C1PdfDocument()
        Me.tbrPrint.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.pnlBackGround.SuspendLayout()
        Me.pnlOptions.SuspendLayout()
        CType(Me.grdOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPreview.SuspendLayout()
        Me.pnlType.SuspendLayout()
        Me.pnlTypeInfo.SuspendLayout()
        Me.pnlPage.SuspendLayout()
        Me.pnlPicture.SuspendLayout()
        CType(Me.picPanelTypePreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLegend.SuspendLayout()
        Me.pnlNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbrPrint
        '
        Me.tbrPrint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.Printpreview, Me.Print, Me.ToolStripSeparator1, Me.ACAD, Me.WordApp, Me.ExcelApp, Me.PDF, Me.ToolStripSeparator2, Me.PrePage, Me.First, Me.NextPage, Me.Last, Me.ToolStripSeparator3, Me.X, Me.Target})
        Me.tbrPrint.Location = New System.Drawing.Point(0, 24)
        Me.tbrPrint.Name = "tbrPrint"
        Me.tbrPrint.Size = New System.Drawing.Size(595, 25)
        Me.tbrPrint.TabIndex = 11
        Me.tbrPrint.Text = "ToolStrip1"
        '
        'Save
        '
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Me.Save.ImageTransparentColor = System.Drawing.Color.White
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(23, 22)
        Me.Save.Tag = "Save"
        Me.Save.ToolTipText = "Save"
        '
        'Printpreview
        '
        Me.Printpreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Printpreview.Image = CType(resources.GetObject("Printpreview.Image"), System.Drawing.Image)
        Me.Printpreview.ImageTransparentColor = System.Drawing.Color.White
        Me.Printpreview.Name = "Printpreview"
        Me.Printpreview.Size = New System.Drawing.Size(23, 22)
        Me.Printpreview.Tag = "Preview"
        Me.Printpreview.Text = "Print Preview"
        '
        'Print
        '
        Me.Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Print.Image = CType(resources.GetObject("Print.Image"), System.Drawing.Image)
        Me.Print.ImageTransparentColor = System.Drawing.Color.White
        Me.Print.Name = "Print"
        Me.Print.ShowDropDownArrow = False
        Me.Print.Size = New System.Drawing.Size(20, 22)
        Me.Print.Tag = "Print"
        Me.Print.ToolTipText = "Print..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ACAD
        '
        Me.ACAD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ACAD.Image = CType(resources.GetObject("ACAD.Image"), System.Drawing.Image)
        Me.ACAD.ImageTransparentColor = System.Drawing.Color.White
        Me.ACAD.Name = "ACAD"
        Me.ACAD.Size = New System.Drawing.Size(23, 22)
        Me.ACAD.Tag = "ACAD"
        Me.ACAD.ToolTipText = "Export to Auto CAD"
        Me.ACAD.Visible = False
        '
        'WordApp
        '
        Me.WordApp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.WordApp.Image = CType(resources.GetObject("WordApp.Image"), System.Drawing.Image)
        Me.WordApp.ImageTransparentColor = System.Drawing.Color.White
        Me.WordApp.Name = "WordApp"
        Me.WordApp.Size = New System.Drawing.Size(23, 22)
        Me.WordApp.Tag = "WordApp"
        Me.WordApp.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.WordApp.ToolTipText = "Export to Word"
        '
        'ExcelApp
        '
        Me.ExcelApp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExcelApp.Image = CType(resources.GetObject("ExcelApp.Image"), System.Drawing.Image)
        Me.ExcelApp.ImageTransparentColor = System.Drawing.Color.White
        Me.ExcelApp.Name = "ExcelApp"
        Me.ExcelApp.Size = New System.Drawing.Size(23, 22)
        Me.ExcelApp.Tag = "ExcelApp"
        Me.ExcelApp.ToolTipText = "Export to Excel"
        '
        'PDF
        '
        Me.PDF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PDF.Image = CType(resources.GetObject("PDF.Image"), System.Drawing.Image)
        Me.PDF.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PDF.Name = "PDF"
        Me.PDF.Size = New System.Drawing.Size(23, 22)
        Me.PDF.Tag = "PDF"
        Me.PDF.Text = "ToolStripButton1"
        Me.PDF.ToolTipText = "Export to PDF"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'PrePage
        '
        Me.PrePage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrePage.Image = CType(resources.GetObject("PrePage.Image"), System.Drawing.Image)
        Me.PrePage.ImageTransparentColor = System.Drawing.Color.White
        Me.PrePage.Name = "PrePage"
        Me.PrePage.Size = New System.Drawing.Size(23, 22)
        Me.PrePage.Tag = "PrePage"
        Me.PrePage.ToolTipText = "Previouse Page"
        '
        'First
        '
        Me.First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.First.Image = CType(resources.GetObject("First.Image"), System.Drawing.Image)
        Me.First.ImageTransparentColor = System.Drawing.Color.White
        Me.First.Name = "First"
        Me.First.Size = New System.Drawing.Size(23, 22)
        Me.First.Tag = "First"
        Me.First.ToolTipText = "First Page"
        '
        'NextPage
        '
        Me.NextPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NextPage.Image = CType(resources.GetObject("NextPage.Image"), System.Drawing.Image)
        Me.NextPage.ImageTransparentColor = System.Drawing.Color.White
        Me.NextPage.Name = "NextPage"
        Me.NextPage.Size = New System.Drawing.Size(23, 22)
        Me.NextPage.Tag = "NextPage"
        Me.NextPage.ToolTipText = "Next Page"
        '
        'Last
        '
        Me.Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Last.Image = CType(resources.GetObject("Last.Image"), System.Drawing.Image)
        Me.Last.ImageTransparentColor = System.Drawing.Color.White
        Me.Last.Name = "Last"
        Me.Last.Size = New System.Drawing.Size(23, 22)
        Me.Last.Tag = "Last"
        Me.Last.ToolTipText = "Last Page"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'X
        '
        Me.X.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.X.Image = CType(resources.GetObject("X.Image"), System.Drawing.Image)
        Me.X.ImageTransparentColor = System.Drawing.Color.White
        Me.X.Name = "X"
        Me.X.Size = New System.Drawing.Size(23, 22)
        Me.X.Tag = "X"
        Me.X.ToolTipText = "Exit"
        '
        'Target
        '
        Me.Target.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Target.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Target.Image = CType(resources.GetObject("Target.Image"), System.Drawing.Image)
        Me.Target.ImageTransparentColor = System.Drawing.Color.White
        Me.Target.Name = "Target"
        Me.Target.Size = New System.Drawing.Size(23, 22)
        Me.Target.Tag = "Target"
        Me.Target.Text = "Minimaze / Restor form"
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuExport, Me.mnuView})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MainMenu.Size = New System.Drawing.Size(595, 24)
        Me.MainMenu.TabIndex = 10
        Me.MainMenu.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.mnuBitmap, Me.ToolStripMenuItem1, Me.mnuPageSetup, Me.mnuPrintSetup, Me.mnuPrintPreview, Me.mnuPrint, Me.ToolStripMenuItem2, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.ImageTransparentColor = System.Drawing.Color.White
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeyDisplayString = ""
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSave.Size = New System.Drawing.Size(175, 22)
        Me.mnuSave.Text = "&Save"
        '
        'mnuBitmap
        '
        Me.mnuBitmap.Image = CType(resources.GetObject("mnuBitmap.Image"), System.Drawing.Image)
        Me.mnuBitmap.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mnuBitmap.Name = "mnuBitmap"
        Me.mnuBitmap.Size = New System.Drawing.Size(175, 22)
        Me.mnuBitmap.Text = "Save as Bitmap"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(172, 6)
        '
        'mnuPageSetup
        '
        Me.mnuPageSetup.Image = CType(resources.GetObject("mnuPageSetup.Image"), System.Drawing.Image)
        Me.mnuPageSetup.ImageTransparentColor = System.Drawing.Color.White
        Me.mnuPageSetup.Name = "mnuPageSetup"
        Me.mnuPageSetup.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mnuPageSetup.Size = New System.Drawing.Size(175, 22)
        Me.mnuPageSetup.Text = "Pa&ge Setup"
        Me.mnuPageSetup.Visible = False
        '
        'mnuPrintSetup
        '
        Me.mnuPrintSetup.Name = "mnuPrintSetup"
        Me.mnuPrintSetup.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuPrintSetup.Size = New System.Drawing.Size(175, 22)
        Me.mnuPrintSetup.Text = "P&rint Setup"
        Me.mnuPrintSetup.Visible = False
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
        Me.mnuPrintPreview.ImageTransparentColor = System.Drawing.Color.White
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.Size = New System.Drawing.Size(175, 22)
        Me.mnuPrintPreview.Text = "Print Preview"
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.ImageTransparentColor = System.Drawing.Color.White
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(175, 22)
        Me.mnuPrint.Text = "&Print..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(172, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Image = CType(resources.GetObject("mnuExit.Image"), System.Drawing.Image)
        Me.mnuExit.ImageTransparentColor = System.Drawing.Color.White
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(175, 22)
        Me.mnuExit.Text = "&Exit"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopy, Me.mnuPasteToACAD, Me.ToolStripSeparator4, Me.mnuPasteAllToACAD})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.White
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(213, 22)
        Me.mnuCopy.Text = "Copy to Clipboard"
        Me.mnuCopy.ToolTipText = "Coppy current type to clipboard"
        '
        'mnuPasteToACAD
        '
        Me.mnuPasteToACAD.Image = CType(resources.GetObject("mnuPasteToACAD.Image"), System.Drawing.Image)
        Me.mnuPasteToACAD.ImageTransparentColor = System.Drawing.Color.White
        Me.mnuPasteToACAD.Name = "mnuPasteToACAD"
        Me.mnuPasteToACAD.ShortcutKeys = System.Windows.Forms.Keys.None
        Me.mnuPasteToACAD.Size = New System.Drawing.Size(213, 22)
        Me.mnuPasteToACAD.Text = "Paste to Auto CAD"
        Me.mnuPasteToACAD.ToolTipText = "Paste current type to Auto CAD"
        Me.mnuPasteToACAD.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(210, 6)
        Me.ToolStripSeparator4.Visible = False
        '
        'mnuPasteAllToACAD
        '
        Me.mnuPasteAllToACAD.Image = CType(resources.GetObject("mnuPasteAllToACAD.Image"), System.Drawing.Image)
        Me.mnuPasteAllToACAD.Name = "mnuPasteAllToACAD"
        Me.mnuPasteAllToACAD.Size = New System.Drawing.Size(213, 22)
        Me.mnuPasteAllToACAD.Text = "Paste All to Auto CAD"
        Me.mnuPasteAllToACAD.ToolTipText = "Paste all types to Auto CAD"
        Me.mnuPasteAllToACAD.Visible = False
        '
        'mnuExport
        '
        Me.mnuExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWord, Me.mnuExcel, Me.mnuPDF})
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(52, 20)
        Me.mnuExport.Text = "E&xport"
        '
        'mnuWord
        '
        Me.mnuWord.Image = CType(resources.GetObject("mnuWord.Image"), System.Drawing.Image)
        Me.mnuWord.Name = "mnuWord"
        Me.mnuWord.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mnuWord.Size = New System.Drawing.Size(198, 22)
        Me.mnuWord.Text = "Export to Word"
        '
        'mnuExcel
        '
        Me.mnuExcel.Image = CType(resources.GetObject("mnuExcel.Image"), System.Drawing.Image)
        Me.mnuExcel.Name = "mnuExcel"
        Me.mnuExcel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuExcel.Size = New System.Drawing.Size(198, 22)
        Me.mnuExcel.Text = "Export to Excel"
        '
        'mnuPDF
        '
        Me.mnuPDF.Name = "mnuPDF"
        Me.mnuPDF.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuPDF.Size = New System.Drawing.Size(198, 22)
        Me.mnuPDF.Text = "Export to PDF"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSurface, Me.mnuFab, Me.mnuPageNumber, Me.mnuNoteBox, Me.mnuCharge})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'mnuSurface
        '
        Me.mnuSurface.Checked = True
        Me.mnuSurface.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuSurface.Name = "mnuSurface"
        Me.mnuSurface.Size = New System.Drawing.Size(212, 22)
        Me.mnuSurface.Text = "Show Surface Lgend"
        '
        'mnuFab
        '
        Me.mnuFab.Checked = True
        Me.mnuFab.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuFab.Name = "mnuFab"
        Me.mnuFab.Size = New System.Drawing.Size(212, 22)
        Me.mnuFab.Text = "Show Fabric Color Legend"
        '
        'mnuPageNumber
        '
        Me.mnuPageNumber.Name = "mnuPageNumber"
        Me.mnuPageNumber.Size = New System.Drawing.Size(212, 22)
        Me.mnuPageNumber.Text = "Show Type Number"
        '
        'mnuNoteBox
        '
        Me.mnuNoteBox.Name = "mnuNoteBox"
        Me.mnuNoteBox.Size = New System.Drawing.Size(212, 22)
        Me.mnuNoteBox.Text = "Show Note Box"
        '
        'mnuCharge
        '
        Me.mnuCharge.Name = "mnuCharge"
        Me.mnuCharge.Size = New System.Drawing.Size(212, 22)
        Me.mnuCharge.Text = "Show Charges"
        '
        'pnlBackGround
        '
        Me.pnlBackGround.BackColor = System.Drawing.Color.Gray
        Me.pnlBackGround.Controls.Add(Me.pnlOptions)
        Me.pnlBackGround.Controls.Add(Me.pnlPreview)
        Me.pnlBackGround.Controls.Add(Me.pnlNote)
        Me.pnlBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBackGround.Location = New System.Drawing.Point(0, 49)
        Me.pnlBackGround.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlBackGround.Name = "pnlBackGround"
        Me.pnlBackGround.Size = New System.Drawing.Size(595, 830)
        Me.pnlBackGround.TabIndex = 12
        '
        'pnlOptions
        '
        Me.pnlOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOptions.AutoScroll = True
        Me.pnlOptions.BackColor = System.Drawing.Color.Transparent
        Me.pnlOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOptions.Controls.Add(Me.grdOption)
        Me.pnlOptions.Location = New System.Drawing.Point(6, 681)
        Me.pnlOptions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(582, 138)
        Me.pnlOptions.TabIndex = 4
        '
        'grdOption
        '
        Me.grdOption.AllowUserToAddRows = False
        Me.grdOption.AllowUserToDeleteRows = False
        Me.grdOption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOption.BackgroundColor = System.Drawing.Color.LightGray
        Me.grdOption.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdOption.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdOption.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdOption.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOption.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colside, Me.colPN, Me.colOptions, Me.colDescription, Me.colUpCharge, Me.IndexLevel})
        Me.grdOption.GridColor = System.Drawing.Color.Black
        Me.grdOption.Location = New System.Drawing.Point(0, 0)
        Me.grdOption.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grdOption.MultiSelect = False
        Me.grdOption.Name = "grdOption"
        Me.grdOption.ReadOnly = True
        Me.grdOption.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.grdOption.RowHeadersVisible = False
        Me.grdOption.RowHeadersWidth = 4
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdOption.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdOption.Size = New System.Drawing.Size(580, 133)
        Me.grdOption.TabIndex = 0
        Me.grdOption.TabStop = False
        '
        'colside
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colside.DefaultCellStyle = DataGridViewCellStyle7
        Me.colside.HeaderText = "Side"
        Me.colside.Name = "colside"
        Me.colside.ReadOnly = True
        Me.colside.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colside.ToolTipText = "Element Location"
        Me.colside.Width = 35
        '
        'colPN
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colPN.DefaultCellStyle = DataGridViewCellStyle3
        Me.colPN.HeaderText = "Part Number"
        Me.colPN.Name = "colPN"
        Me.colPN.ReadOnly = True
        Me.colPN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colPN.ToolTipText = "Part Number"
        Me.colPN.Width = 110
        '
        'colOptions
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colOptions.DefaultCellStyle = DataGridViewCellStyle4
        Me.colOptions.HeaderText = "Option Code"
        Me.colOptions.Name = "colOptions"
        Me.colOptions.ReadOnly = True
        Me.colOptions.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOptions.Width = 90
        '
        'colDescription
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDescription.DefaultCellStyle = DataGridViewCellStyle5
        Me.colDescription.HeaderText = "Option Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        Me.colDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDescription.Width = 210
        '
        'colUpCharge
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUpCharge.DefaultCellStyle = DataGridViewCellStyle6
        Me.colUpCharge.HeaderText = "Charge"
        Me.colUpCharge.Name = "colUpCharge"
        Me.colUpCharge.ReadOnly = True
        Me.colUpCharge.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colUpCharge.Width = 50
        '
        'IndexLevel
        '
        Me.IndexLevel.HeaderText = "IndexLevel"
        Me.IndexLevel.Name = "IndexLevel"
        Me.IndexLevel.ReadOnly = True
        Me.IndexLevel.Visible = False
        Me.IndexLevel.Width = 10
        '
        'pnlPreview
        '
        Me.pnlPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPreview.BackColor = System.Drawing.Color.Blue
        Me.pnlPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPreview.Controls.Add(Me.pnlType)
        Me.pnlPreview.Controls.Add(Me.pnlLegend)
        Me.pnlPreview.Controls.Add(Me.pnlSurface)
        Me.pnlPreview.Location = New System.Drawing.Point(6, 6)
        Me.pnlPreview.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(582, 612)
        Me.pnlPreview.TabIndex = 0
        '
        'pnlType
        '
        Me.pnlType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlType.BackColor = System.Drawing.Color.Silver
        Me.pnlType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlType.Controls.Add(Me.pnlTypeInfo)
        Me.pnlType.Controls.Add(Me.pnlPicture)
        Me.pnlType.Location = New System.Drawing.Point(0, 100)
        Me.pnlType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlType.Name = "pnlType"
        Me.pnlType.Size = New System.Drawing.Size(580, 510)
        Me.pnlType.TabIndex = 2
        '
        'pnlTypeInfo
        '
        Me.pnlTypeInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTypeInfo.BackColor = System.Drawing.Color.White
        Me.pnlTypeInfo.Controls.Add(Me.lblTypeDesc)
        Me.pnlTypeInfo.Controls.Add(Me.Label1)
        Me.pnlTypeInfo.Controls.Add(Me.pnlPage)
        Me.pnlTypeInfo.Controls.Add(Me.Label2)
        Me.pnlTypeInfo.Controls.Add(Me.Label4)
        Me.pnlTypeInfo.Controls.Add(Me.lblPanelType)
        Me.pnlTypeInfo.Controls.Add(Me.lblProjectName)
        Me.pnlTypeInfo.Location = New System.Drawing.Point(0, 522)
        Me.pnlTypeInfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlTypeInfo.Name = "pnlTypeInfo"
        Me.pnlTypeInfo.Size = New System.Drawing.Size(580, 66)
        Me.pnlTypeInfo.TabIndex = 43
        '
        'lblTypeDesc
        '
        Me.lblTypeDesc.AutoSize = True
        Me.lblTypeDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeDesc.Location = New System.Drawing.Point(117, 21)
        Me.lblTypeDesc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTypeDesc.Name = "lblTypeDesc"
        Me.lblTypeDesc.Size = New System.Drawing.Size(87, 14)
        Me.lblTypeDesc.TabIndex = 43
        Me.lblTypeDesc.Text = "Type Description"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Panel Type :"
        '
        'pnlPage
        '
        Me.pnlPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPage.BackColor = System.Drawing.Color.Transparent
        Me.pnlPage.Controls.Add(Me.lblM)
        Me.pnlPage.Controls.Add(Me.lblN)
        Me.pnlPage.Controls.Add(Me.Label40)
        Me.pnlPage.Controls.Add(Me.Label39)
        Me.pnlPage.Location = New System.Drawing.Point(440, 5)
        Me.pnlPage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlPage.Name = "pnlPage"
        Me.pnlPage.Size = New System.Drawing.Size(135, 20)
        Me.pnlPage.TabIndex = 42
        '
        'lblM
        '
        Me.lblM.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM.AutoSize = True
        Me.lblM.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM.Location = New System.Drawing.Point(49, 2)
        Me.lblM.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblM.Name = "lblM"
        Me.lblM.Size = New System.Drawing.Size(13, 14)
        Me.lblM.TabIndex = 3
        Me.lblM.Text = "1"
        '
        'lblN
        '
        Me.lblN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblN.AutoSize = True
        Me.lblN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblN.Location = New System.Drawing.Point(93, 2)
        Me.lblN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblN.Name = "lblN"
        Me.lblN.Size = New System.Drawing.Size(25, 14)
        Me.lblN.TabIndex = 2
        Me.lblN.Text = "100"
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(70, 2)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(17, 14)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "of"
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(12, 2)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(30, 14)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 37)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Project Name :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 21)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 14)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Type Description:"
        '
        'lblPanelType
        '
        Me.lblPanelType.AutoSize = True
        Me.lblPanelType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPanelType.Location = New System.Drawing.Point(117, 5)
        Me.lblPanelType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPanelType.Name = "lblPanelType"
        Me.lblPanelType.Size = New System.Drawing.Size(59, 14)
        Me.lblPanelType.TabIndex = 3
        Me.lblPanelType.Text = "Panel Type"
        '
        'lblProjectName
        '
        Me.lblProjectName.AutoSize = True
        Me.lblProjectName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectName.Location = New System.Drawing.Point(117, 37)
        Me.lblProjectName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(77, 14)
        Me.lblProjectName.TabIndex = 4
        Me.lblProjectName.Text = "lblProjectName"
        '
        'pnlPicture
        '
        Me.pnlPicture.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPicture.AutoScroll = True
        Me.pnlPicture.BackColor = System.Drawing.Color.White
        Me.pnlPicture.Controls.Add(Me.picPanelTypePreview)
        Me.pnlPicture.Location = New System.Drawing.Point(0, 0)
        Me.pnlPicture.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlPicture.Name = "pnlPicture"
        Me.pnlPicture.Size = New System.Drawing.Size(579, 509)
        Me.pnlPicture.TabIndex = 44
        '
        'picPanelTypePreview
        '
        Me.picPanelTypePreview.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picPanelTypePreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.picPanelTypePreview.Image = CType(resources.GetObject("picPanelTypePreview.Image"), System.Drawing.Image)
        Me.picPanelTypePreview.Location = New System.Drawing.Point(76, 0)
        Me.picPanelTypePreview.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picPanelTypePreview.Name = "picPanelTypePreview"
        Me.picPanelTypePreview.Size = New System.Drawing.Size(362, 450)
        Me.picPanelTypePreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPanelTypePreview.TabIndex = 42
        Me.picPanelTypePreview.TabStop = False
        '
        'pnlLegend
        '
        Me.pnlLegend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLegend.BackColor = System.Drawing.Color.White
        Me.pnlLegend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLegend.Controls.Add(Me.lblFabricColorLegend2)
        Me.pnlLegend.Controls.Add(Me.lblFabricColorLegend1)
        Me.pnlLegend.Location = New System.Drawing.Point(0, 54)
        Me.pnlLegend.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlLegend.Name = "pnlLegend"
        Me.pnlLegend.Size = New System.Drawing.Size(580, 46)
        Me.pnlLegend.TabIndex = 1
        '
        'lblFabricColorLegend2
        '
        Me.lblFabricColorLegend2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFabricColorLegend2.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabricColorLegend2.Location = New System.Drawing.Point(74, 22)
        Me.lblFabricColorLegend2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFabricColorLegend2.Name = "lblFabricColorLegend2"
        Me.lblFabricColorLegend2.Size = New System.Drawing.Size(430, 21)
        Me.lblFabricColorLegend2.TabIndex = 1
        Me.lblFabricColorLegend2.Text = "FB6=Color6      FB7=Color7      FB8=Color8      FB9=Color9      FB10=Color10"
        '
        'lblFabricColorLegend1
        '
        Me.lblFabricColorLegend1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFabricColorLegend1.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabricColorLegend1.Location = New System.Drawing.Point(74, 0)
        Me.lblFabricColorLegend1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFabricColorLegend1.Name = "lblFabricColorLegend1"
        Me.lblFabricColorLegend1.Size = New System.Drawing.Size(430, 21)
        Me.lblFabricColorLegend1.TabIndex = 0
        Me.lblFabricColorLegend1.Text = "FB1=Color1      FB2=Color2      FB3=Color3      FB4=Color4      FB5=Color5"
        '
        'pnlSurface
        '
        Me.pnlSurface.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSurface.BackColor = System.Drawing.Color.White
        Me.pnlSurface.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlSurface.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSurface.Location = New System.Drawing.Point(0, 0)
        Me.pnlSurface.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlSurface.Name = "pnlSurface"
        Me.pnlSurface.Size = New System.Drawing.Size(580, 54)
        Me.pnlSurface.TabIndex = 0
        '
        'pnlNote
        '
        Me.pnlNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlNote.BackColor = System.Drawing.Color.Silver
        Me.pnlNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNote.Controls.Add(Me.txtNote_2)
        Me.pnlNote.Controls.Add(Me.txtNote_1)
        Me.pnlNote.Controls.Add(Me.txtNote_3)
        Me.pnlNote.Location = New System.Drawing.Point(6, 615)
        Me.pnlNote.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlNote.Name = "pnlNote"
        Me.pnlNote.Size = New System.Drawing.Size(582, 67)
        Me.pnlNote.TabIndex = 3
        '
        'txtNote_2
        '
        Me.txtNote_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNote_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote_2.Location = New System.Drawing.Point(0, 22)
        Me.txtNote_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtNote_2.MaxLength = 100
        Me.txtNote_2.Name = "txtNote_2"
        Me.txtNote_2.Size = New System.Drawing.Size(580, 20)
        Me.txtNote_2.TabIndex = 1
        '
        'txtNote_1
        '
        Me.txtNote_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNote_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote_1.Location = New System.Drawing.Point(0, 1)
        Me.txtNote_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtNote_1.MaxLength = 100
        Me.txtNote_1.Name = "txtNote_1"
        Me.txtNote_1.Size = New System.Drawing.Size(580, 20)
        Me.txtNote_1.TabIndex = 0
        '
        'txtNote_3
        '
        Me.txtNote_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNote_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote_3.Location = New System.Drawing.Point(0, 44)
        Me.txtNote_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtNote_3.MaxLength = 100
        Me.txtNote_3.Name = "txtNote_3"
        Me.txtNote_3.Size = New System.Drawing.Size(580, 20)
        Me.txtNote_3.TabIndex = 2
        '
        'Timer1
        '
        '
        'C1Pdf
        '
        Me.C1Pdf.CurrentFontIndex = 0
        Me.C1Pdf.CustomCallback = Nothing
        Me.C1Pdf.DocumentInfo.Author = ""
        Me.C1Pdf.DocumentInfo.CreationDate = New Date(CType(0, Long))
        Me.C1Pdf.DocumentInfo.Creator = ""
        Me.C1Pdf.DocumentInfo.Keywords = ""
        Me.C1Pdf.DocumentInfo.Producer = "C1.Pdf"
        Me.C1Pdf.DocumentInfo.Subject = ""
        Me.C1Pdf.DocumentInfo.Title = ""
        Me.C1Pdf.PathState = CType(0, C1.Pdf.PdfPathState)
        Me.C1Pdf.PdfVersion = "1.3"
        Me.C1Pdf.RefDC = Nothing
        Me.C1Pdf.RotateAngle = 0.0!
        Me.C1Pdf.StopPathClip = False
        Me.C1Pdf.UseFontShaping = True
        Me.C1Pdf.ViewerPreferences.DisplayDocTitle = False
        Me.C1Pdf.ViewerPreferences.Duplex = CType(0, C1.Pdf.Duplex)
        Me.C1Pdf.ViewerPreferences.HideWindowUI = False
        Me.C1Pdf.ViewerPreferences.NonFullScreenPageMode = CType(1, C1.Pdf.PageMode)
        Me.C1Pdf.ViewerPreferences.NumCopies = 0
        Me.C1Pdf.ViewerPreferences.PickTrayByPDFSize = New Nullable(Of Boolean)()
        Me.C1Pdf.ViewerPreferences.PrintPageRange = ""
        Me.C1Pdf.ViewerPreferences.PrintScaling = CType(1, C1.Pdf.PrintScaling)
        '
        'frmPrintPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(595, 879)
        Me.Controls.Add(Me.pnlBackGround)
        Me.Controls.Add(Me.tbrPrint)
        Me.Controls.Add(Me.MainMenu)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.Name = "frmPrintPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmPrintPreview"
        Me.TopMost = True
        Me.tbrPrint.ResumeLayout(False)
        Me.tbrPrint.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.pnlBackGround.ResumeLayout(False)
        Me.pnlOptions.ResumeLayout(False)
        CType(Me.grdOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPreview.ResumeLayout(False)
        Me.pnlType.ResumeLayout(False)
        Me.pnlTypeInfo.ResumeLayout(False)
        Me.pnlTypeInfo.PerformLayout()
        Me.pnlPage.ResumeLayout(False)
        Me.pnlPage.PerformLayout()
        Me.pnlPicture.ResumeLayout(False)
        Me.pnlPicture.PerformLayout()
        CType(Me.picPanelTypePreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLegend.ResumeLayout(False)
        Me.pnlNote.ResumeLayout(False)
        Me.pnlNote.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents tbrPrint As System.Windows.Forms.ToolStrip
    Friend WithEvents Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Printpreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents Print As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ACAD As System.Windows.Forms.ToolStripButton
    Friend WithEvents WordApp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExcelApp As System.Windows.Forms.ToolStripButton
    Friend WithEvents PDF As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents PrePage As System.Windows.Forms.ToolStripButton
    Public WithEvents First As System.Windows.Forms.ToolStripButton
    Public WithEvents NextPage As System.Windows.Forms.ToolStripButton
    Public WithEvents Last As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents X As System.Windows.Forms.ToolStripButton
    Public WithEvents Target As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBitmap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPasteToACAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPasteAllToACAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSurface As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPageNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNoteBox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCharge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlBackGround As System.Windows.Forms.Panel
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents grdOption As System.Windows.Forms.DataGridView
    Friend WithEvents colside As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOptions As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUpCharge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndexLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlPreview As System.Windows.Forms.Panel
    Friend WithEvents pnlType As System.Windows.Forms.Panel
    Friend WithEvents pnlTypeInfo As System.Windows.Forms.Panel
    Friend WithEvents lblTypeDesc As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlPage As System.Windows.Forms.Panel
    Friend WithEvents lblM As System.Windows.Forms.Label
    Friend WithEvents lblN As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPanelType As System.Windows.Forms.Label
    Friend WithEvents lblProjectName As System.Windows.Forms.Label
    Friend WithEvents pnlPicture As System.Windows.Forms.Panel
    Friend WithEvents picPanelTypePreview As System.Windows.Forms.PictureBox
    Friend WithEvents pnlLegend As System.Windows.Forms.Panel
    Friend WithEvents lblFabricColorLegend2 As System.Windows.Forms.Label
    Friend WithEvents lblFabricColorLegend1 As System.Windows.Forms.Label
    Public WithEvents pnlSurface As System.Windows.Forms.Panel
    Friend WithEvents pnlNote As System.Windows.Forms.Panel
    Friend WithEvents txtNote_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNote_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNote_3 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents C1Pdf As C1.Win.Pdf.C1PdfDocument
End Class
