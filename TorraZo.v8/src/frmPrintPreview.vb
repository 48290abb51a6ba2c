' Shows one page per panel type, with a preview image, colour legends, label overlays, an option
' grid and three note boxes, and lets the user browse, print, export and save notes. Load
' positions the window, builds the colour labels through SetControlArray and restores the display
' toggles through GetPageLayout. Shown then runs PaintAllPages under the Wait flag, which fills
' the grid for each type and copies its cell texts, row heights and column widths into the shared
' OptionGrid arrays that the PrintPage handler draws from. Each toggle flips a Boolean, shows or
' hides a panel, writes the choice under the "Print" section and may re-run ChangePagelayout to
' restack the panels. Printing runs SetupThePrinting, then a new cPrintPreview, then
' myPrintDocument, whose PrintPage handler uses Next_Type and more to spread the types over pages.
Imports SelreBex.v8
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles
Public Class frmPrintPreview
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Flips the menu check and copies it into boolShowSurfaceColor, then shows or hides pnlSurface
    ''' and records the choice. ChangePagelayout must run afterwards because pnlType's top and
    ''' height depend on which legend panels are visible.
    ''' </summary>
    Private Sub mnuSurface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSurface.Click
#Enable Warning IDE1006 ' Naming Styles

        Dim boolShow As System.Windows.Forms.ToolStripMenuItem
        If Wait Then Exit Sub
        boolShow = mnuSurface
        boolShow.Checked = Not (boolShow.Checked)
        boolShowSurfaceColor = boolShow.Checked
        Call ShowSurfaceColorLegend()
        Call ChangePagelayout()
        boolShow = Nothing
    End Sub
    ''' <summary>
    ''' Both legend flags start True, but GetPageLayout overwrites them from the stored settings, or
    ''' sets them to False when showColorLegend is off.
    ''' </summary>
    Private boolShowSurfaceColor As Boolean = True
    Private booShowFabricColorLegend As Boolean = True
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Same toggle pattern for the fabric legend panel. The layout is restacked because pnlLegend
    ''' sits between pnlSurface and pnlType.
    ''' </summary>
    Private Sub mnuFab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFab.Click
#Enable Warning IDE1006 ' Naming Styles

        Dim boolShow As System.Windows.Forms.ToolStripMenuItem
        If Wait Then Exit Sub
        boolShow = mnuFab
        boolShow.Checked = Not (boolShow.Checked)
        booShowFabricColorLegend = boolShow.Checked
        Call ShowFabricColorLegend()
        Call ChangePagelayout()
        boolShow = Nothing
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Only pnlPage's visibility changes, and ChangePagelayout does not use it, so no restacking is
    ''' needed here.
    ''' </summary>
    Private Sub mnuPageNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPageNumber.Click
#Enable Warning IDE1006 ' Naming Styles

        Dim boolShow As System.Windows.Forms.ToolStripMenuItem
        If Wait Then Exit Sub
        boolShow = mnuPageNumber
        boolShow.Checked = Not (boolShow.Checked)
        boolShowPageNum = boolShow.Checked
        Call ShowPageNum()
        boolShow = Nothing
    End Sub
    Private boolShowPageNum As Boolean
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Restacks after the toggle because ChangePagelayout sizes and places pnlOptions from
    ''' boolShowNote.
    ''' </summary>
    Private Sub mnuNoteBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoteBox.Click
#Enable Warning IDE1006 ' Naming Styles

        Dim boolShow As System.Windows.Forms.ToolStripMenuItem
        If Wait Then Exit Sub
        boolShow = mnuNoteBox
        boolShow.Checked = Not (boolShow.Checked)
        boolShowNote = boolShow.Checked
        Call showNoteTextBox()
        Call ChangePagelayout()
        boolShow = Nothing
    End Sub
    Private boolShowNote As Boolean

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Shows or hides grid column 4 only, so the panel layout is left as it is.
    ''' </summary>
    Private Sub mnuCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCharge.Click
#Enable Warning IDE1006 ' Naming Styles

        Dim boolShow As System.Windows.Forms.ToolStripMenuItem
        If Wait Then Exit Sub
        boolShow = mnuCharge
        boolShow.Checked = Not (boolShow.Checked)
        boolShowCharge = boolShow.Checked
        Call ShowCharges()
        boolShow = Nothing
    End Sub
    Private boolShowCharge As Boolean
    Private bCopy As Boolean
    ''' <summary>
    ''' Set by PageSetup. When True, SetupThePrinting keeps the page settings from the page setup
    ''' dialog and applies only the orientation, instead of replacing them with the printer defaults
    ''' and 40-unit margins.
    ''' </summary>
    Private PageSetupChosen As Boolean


#Disable Warning IDE1006 ' Naming Styles
    Private Sub tbrPrint_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tbrPrint.ItemClicked
#Enable Warning IDE1006 ' Naming Styles

        Dim ItemIndex As Integer
        If Wait Then Exit Sub
        ItemIndex = CInt(lblM.Text) - 1

        ' Dispatches on the Tag text of the clicked toolbar item. A tag that matches no case does
        ' nothing, and an item whose Tag is Nothing makes ToString throw.
        Select Case e.ClickedItem.Tag.ToString
            ' lblM shows the 1-based page number set by PaintPage, so subtracting 1 gives the
            ' index of the type whose notes are saved.
            Case "Save" : Call SaveNotes(CShort(CShort(lblM.Text) - 1))
            Case "WordApp" : Call Export2Word()
            Case "PDF" : Call ExportToPDF()
            Case "ExcelApp" : Call Export2Excel()
            Case "X" : Me.Close()
            Case "Target" : Call SetFormSize()
            Case "Preview" : Call DoPrintPreview()
            Case "Print" : Call DoPrint()
        End Select

    End Sub

    ''' <summary>
    ''' Declared WithEvents so that MyPrint_PrintPage receives its PrintPage event for both printing
    ''' and the preview dialog.
    ''' </summary>
    Private WithEvents myPrintDocument As New System.Drawing.Printing.PrintDocument          'Main Printdocuement Object
    ''' <summary>
    ''' Replaced on each successful SetupThePrinting, carrying the centring answer, so every print
    ''' or preview draws with a fresh object.
    ''' </summary>
    Private MyPrint As cPrintPreview

    ''' <summary>
    ''' Flips Minimazed and swaps the arrow image only while Target is visible. Load hides Target
    ''' when not running inside the project spec, so the toggle does nothing there. The state is
    ''' read through MinimazeForm.
    ''' </summary>
    Private Sub SetFormSize()

        If Target.Visible Then
            If Minimazed = False Then
                Minimazed = True
                Target.Image = My.Resources.arrowGreenDown
            Else
                Minimazed = False
                Target.Image = My.Resources.arrowGreenup
            End If
        End If

    End Sub

    ''' <summary>
    ''' Polls while PasteToAutoCAD is set. GetAsyncKeyState returns a negative value while the right
    ''' mouse button is down, which clears the flag and shows the form again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick

        If PasteToAutoCAD = True Then
            If cCaptureKey.GetAsyncKeyState(System.Windows.Forms.Keys.RButton) < 0 Then
                PasteToAutoCAD = False
                Me.Show()
                Exit Sub
            End If
        End If

    End Sub

    Private Sub CopyToClipboard(ByVal index As Integer)

        ' Clears the clipboard first so only the page bitmap, stored under the "Bitmap" format
        ' name, is left on it.
        Clipboard.Clear()

        Clipboard.SetData("Bitmap", PanelTypeDocument(index))

    End Sub

    ''' <summary>
    ''' Backed by the pasted field. The timer and FormClosed both reset it to False.
    ''' </summary>
    Public Property PasteToAutoCAD As Boolean
        Set(value As Boolean)
            pasted = value
        End Set
        Get
            Return pasted
        End Get
    End Property

    ''' <summary>
    ''' Returns the bitmap of CurrentPage, which PaintPage updates each time a page is shown.
    ''' </summary>
    Public ReadOnly Property PanelTypeToExport() As Bitmap
        Get
            PanelTypeToExport = PanelTypeDocument(CurrentPage)
        End Get
    End Property

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' The page actually shown comes from NavigatePage's static index, not from the label value
    ''' passed in.
    ''' </summary>
    Private Sub Last_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Last.Click
#Enable Warning IDE1006 ' Naming Styles
        Call NavigatePage("Last", CType((CInt(lblM.Text) - 1), Short))
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub First_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles First.Click
#Enable Warning IDE1006 ' Naming Styles
        If Wait = True Then Exit Sub
        Call NavigatePage("First", CType((CInt(lblM.Text) - 1), Short))
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub PrePage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrePage.Click
#Enable Warning IDE1006 ' Naming Styles
        If Wait = True Then Exit Sub
        Call NavigatePage("PrePage", CType((CInt(lblM.Text) - 1), Short))
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub NextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextPage.Click
#Enable Warning IDE1006 ' Naming Styles
        If Wait = True Then Exit Sub
        Call NavigatePage("NextPage", CType((CInt(lblM.Text) - 1), Short))
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Takes focus on hover so key presses reach the form without a click.
    ''' </summary>
    Private Sub frmPrintPreview_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseHover
#Enable Warning IDE1006 ' Naming Styles
        Me.Focus()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub frmPrintPreview_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
#Enable Warning IDE1006 ' Naming Styles

        ' With Resume Next, a failing statement is skipped and the next one runs, so Wait and the
        ' cursor are still restored after a paint error.
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' Raising Wait makes the action handlers return early while every page is painted and
        ' cached.
        Wait = True
        Call PaintAllPages()
        Cursor = Cursors.Default
        Wait = False

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub frmPrintPreview_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
#Enable Warning IDE1006 ' Naming Styles
        ' TopMost keeps the preview above other windows each time it is activated.
        Me.Opacity = 100
        Me.TopMost = True
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub frmPrintPreview_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
#Enable Warning IDE1006 ' Naming Styles

        ' Restores the base heights held in OptionGridHeight and typeHeight, undoing the growth
        ' ChangePagelayout adds when panels are hidden.
        pnlOptions.Height = OptionGridHeight
        pnlType.Height = typeHeight
        Call cmm.INI_Write("Print", "PrintClosed", "True", strINIPath)
        PasteToAutoCAD = False
        ' Stops the timer so it no longer polls for the right mouse button after the form has
        ' closed.
        Timer1.Enabled = False

    End Sub

    ''' <summary>
    ''' True only during PaintAllPages in Shown, when most action handlers exit at once.
    ''' </summary>
    Private Wait As Boolean = False
    Private PageLandscape As Boolean = False
    'it will contained the index of the next panel type that should be printted
    Private Next_Type As Integer
    ''' <summary>
    ''' Height of pnlOptions when the note panel is shown. ChangePagelayout adds pnlNote.Height
    ''' minus 6 to it when notes are hidden.
    ''' </summary>
    Private OptionGridHeight As Integer
    ''' <summary>
    ''' Height of pnlType when both legends are shown. ChangePagelayout adds the height of each
    ''' hidden legend panel.
    ''' </summary>
    Private typeHeight As Integer
    ''' <summary>
    ''' True while the current type's option grid still has rows for another page. PrintPage then
    ''' draws only the rest of the grid.
    ''' </summary>
    Private more As Boolean
    Private Minimazed As Boolean = False
    Private cmm As New cComm
    Private pasted As Boolean

    Private ClosePreview As Boolean
    Private minFormHeight As Integer = 80

#Disable Warning IDE1006 ' Naming Styles
    Private Sub frmPrintPreview_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
#Enable Warning IDE1006 ' Naming Styles

        Dim PrintTools As System.Windows.Forms.ToolStrip


        Icon = iconicon
        Me.Height = FormPreviewHeight
        Me.Width = FormPreviewWidth

        ' Places the form at the top-right of the primary working area. For example, a working
        ' area 1920 wide and a form 600 wide give X = 1320.
        Me.DesktopLocation = New System.Drawing.Point(Screen.PrimaryScreen.WorkingArea.Width - Me.Width, Screen.PrimaryScreen.WorkingArea.Top)

        ' The labels are rebuilt before the panel heights are captured, so the captured heights
        ' are those of the panels as designed.
        Call SetControlArray()
        OptionGridHeight = pnlOptions.Height
        typeHeight = pnlType.Height
        ' Toolbar items 9 to 13 are the navigation buttons and their separator, hidden when there
        ' are no pages to move between. The indexes depend on the toolbar's item order.
        If TypeIndex <= 1 Then
            PrintTools = tbrPrint
            'Its mean there is only one type, or no type so disable navigation tools 
            PrintTools.Items.Item(9).Visible = False                    '    Previous 
            PrintTools.Items.Item(10).Visible = False                   '    First 
            PrintTools.Items.Item(11).Visible = False                   '    Next Page
            PrintTools.Items.Item(12).Visible = False                   '    Last
            PrintTools.Items.Item(13).Visible = False                   '    Separatore
            PrintTools = Nothing
        Else
            'enable all navigation tools
            PrintTools = tbrPrint
            PrintTools.Items.Item(13).Visible = True                    '    Separatore
            PrintTools.Items.Item(9).Visible = True                     '    Previous 
            PrintTools.Items.Item(10).Visible = True                    '    First
            PrintTools.Items.Item(11).Visible = True                    '    Next Page 
            PrintTools.Items.Item(12).Visible = True                    '    Last
            PrintTools = Nothing
        End If

        ' Runs with the default flags, where notes are off. GetPageLayout below converts
        ' pnlOptions' height back to the base height before applying the stored settings.
        ChangePagelayout()
        If RunInsideProjectSpec Then
            mnuPasteToACAD.Enabled = False
            ACAD.Enabled = False
        Else
            'running outside project spec so enable the paste to acad buttons and menu
            mnuPasteToACAD.Enabled = True
            ACAD.Enabled = True
            Target.Visible = False
        End If

        ' Get the current Layout
        Call GetPageLayout()

        Timer1.Enabled = True

    End Sub

    Public ReadOnly Property MinimazeForm() As Boolean
        Get
            MinimazeForm = Minimazed
        End Get
    End Property

    Public Function SurfaceLegendImage() As Bitmap
        SurfaceLegendImage = surfaceImage
    End Function
    Public Function FormHeight() As Integer
        FormHeight = FormPreviewHeight
    End Function
    Public Function FormWidth() As Integer
        FormWidth = FormPreviewWidth
    End Function


    ''' <summary>
    ''' Hidden from the designer's property grid. ClosePreview is set True only by the Exit menu.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False)> _
    Public Property ClosePrintPreview() As Boolean
        Get
            Return ClosePreview
        End Get
        Set(ByVal Value As Boolean)
            ClosePreview = Value
        End Set
    End Property

    ''' <summary>
    ''' Removes the outside and inside colour labels, named by index from 0 to ColorLabelIndex, from
    ''' pnlType. This lets CreateControls rebuild them without duplicate names.
    ''' </summary>
    Private Sub RemoveControls()
        Dim ctl As Windows.Forms.Control
        Dim i As Integer

        For i = 0 To ColorLabelIndex

            For Each ctl In pnlType.Controls
                If ctl.Name = "lblColorText_Out" & i.ToString Then
                    pnlType.Controls.Remove(ctl)
                End If
            Next
        Next
        For i = 0 To ColorLabelIndex
            For Each ctl In pnlType.Controls
                If ctl.Name = "lblColorText_In" & i.ToString Then
                    pnlType.Controls.Remove(ctl)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Builds two columns of ColorLabelIndex + 1 labels each, at X 40 and X 370, both starting at Y
    ''' 102. Each label sits one pixel below the one before it; labels 23 high get tops of 102, 126
    ''' and 150. PaintPage later moves each label to its stored top.
    ''' </summary>
    Private Sub CreateControls(ByVal createControl As Boolean)
        Dim G As Integer
        Dim LblTextLocation As Point

        LblTextLocation = New Point(0, 102)
        ReDim ColorText_Out(ColorLabelIndex)
        ReDim ColorText_In(ColorLabelIndex)
        For G = 0 To ColorLabelIndex
            Dim Label As New Label
            With Label
                .Name = "lblColorText_Out" & G.ToString
                .Text = "C" & G.ToString
                .AutoSize = True
                .BackColor = Color.White
                .Location = New Point(LblTextLocation.X + 40, LblTextLocation.Y)
                LblTextLocation.Y += (.Height + 1)
                ' The label is added to the form and then reparented, so it ends up in pnlType's
                ' controls, where RemoveControls looks for it.
                Me.Controls.Add(Label)
                .Parent = pnlType
                .Visible = createControl
                .Anchor = AnchorStyles.None
                .BringToFront()
            End With
            ColorText_Out(G) = Label
        Next

        LblTextLocation = New Point(0, 102)

        For G = 0 To ColorLabelIndex
            Dim Label As New Label
            With Label
                .Name = "lblColorText_In" & G.ToString
                .Text = "C" & G.ToString
                .AutoSize = True
                .BackColor = Color.White
                .Location = New Point(LblTextLocation.X + 370, LblTextLocation.Y)
                LblTextLocation.Y += (.Height + 1)
                Me.Controls.Add(Label)
                .Parent = pnlType
                .Anchor = AnchorStyles.None
                .Visible = createControl
                .BringToFront()

            End With
            ColorText_In(G) = Label
        Next

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Rebinds ColorLegend_Text slots 0 and 1 to the two fabric legend labels, whose text PaintPage
    ''' fills for each type.
    ''' </summary>
    Public Sub SetControlArray()
#Enable Warning IDE1006 ' Naming Styles

        RemoveControls()
        Call CreateControls(ShowColorLabel)
        ColorLegend_Text(0) = Me.lblFabricColorLegend1
        ColorLegend_Text(1) = Me.lblFabricColorLegend2

    End Sub

    Private Sub DoPrintPreview()
        If Wait = True Then Exit Sub

        ' A cancelled print dialog ends here, so the preview always runs with a freshly built
        ' MyPrint.
        If SetupThePrinting() = False Then
            Exit Sub
        End If
        Dim printPreviewDialog1 As New PrintPreviewDialog()
        With printPreviewDialog1
            .Document = myPrintDocument
            .Document.DefaultPageSettings = myPrintDocument.DefaultPageSettings
            .Document.DocumentName = myPrintDocument.DocumentName
            .Width = 700
            .Height = 800
            .Icon = iconicon
            .StartPosition = FormStartPosition.CenterScreen
            .MinimizeBox = False
            .TopMost = True
            .Text = "Print Preview"
            ' Showing the dialog renders myPrintDocument, which raises MyPrint_PrintPage for each
            ' preview page.
            .ShowDialog()
            .Dispose()
        End With
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub mnuPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
#Enable Warning IDE1006 ' Naming Styles
        Call DoPrintPreview()
    End Sub

    Private Sub DoPrint()
        If Wait = True Then Exit Sub

        If SetupThePrinting() = False Then Exit Sub
        PrintPanelTypeDoc()
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
#Enable Warning IDE1006 ' Naming Styles
        Call DoPrint()
    End Sub
    ''' <summary>
    ''' After the job, each PanelTypeDocument entry is set back to the matching entry in
    ''' PanelTypeDocument_tmp for every type index.
    ''' </summary>
    Private Sub PrintPanelTypeDoc()
        Dim i As Short

        myPrintDocument.Print()
        For i = 0 To CShort(TypeIndex - 1)
            PanelTypeDocument(i) = PanelTypeDocument_tmp(i)
        Next
    End Sub
    ''' <summary>
    ''' Returns False when the print dialog is cancelled. The orientation chosen in the dialog is
    ''' kept in PageLandscape, so the next dialog opens with it.
    ''' </summary>
    Private Function SetupThePrinting() As Boolean

        Dim MyDialog As New PrintDialog
        ' Place all print settings here.
        With MyDialog
            .AllowCurrentPage = False
            .AllowPrintToFile = False
            .AllowSelection = False
            .AllowSomePages = True
            .PrintToFile = False
            .ShowHelp = False
            .ShowNetwork = False
            ' prepare default landscape dialog
            .PrinterSettings.DefaultPageSettings.Landscape = PageLandscape
            If .ShowDialog() <> DialogResult.OK Then
                Return False
            End If
            PageLandscape = .PrinterSettings.DefaultPageSettings.Landscape
        End With


        ' Set some other properties.
        With myPrintDocument
            .DocumentName = "Project Panel"
            ' The preview (Mono) leaves its controller here; each print starts from a printing one.
            .PrintController = New Printing.StandardPrintController
            .PrinterSettings = MyDialog.PrinterSettings
            ' Without a page setup, the printer's default page is used with 40-unit margins on
            ' each side. After a page setup, its settings stay and only the orientation chosen in
            ' the dialog is applied.
            If Not PageSetupChosen Then
                .DefaultPageSettings = MyDialog.PrinterSettings.DefaultPageSettings
                .DefaultPageSettings.Margins = New Printing.Margins(40, 40, 40, 40)
            Else
                .DefaultPageSettings.Landscape = PageLandscape
            End If
        End With

        ' The answer goes to cPrintPreview as its third argument, so each print or preview asks
        ' again.
        If MsgBox("Do you want the report to be centered on the page?", MsgBoxStyle.YesNo, "Centered On the Page?") = MsgBoxResult.Yes Then
            MyPrint = New cPrintPreview(grdOption, myPrintDocument, True, True)
        Else
            MyPrint = New cPrintPreview(grdOption, myPrintDocument, False, True)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Each call fills one page. The loop starts at Next_Type, but every branch except the last
    ''' type leaves the handler, so in practice one type is handled per call. With three types where
    ''' the grid of type 1 spills over, the pages are: type 0, type 1, the rest of type 1's grid,
    ''' then type 2, making four pages.
    ''' </summary>
    Private Sub MyPrint_PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs) Handles myPrintDocument.PrintPage
        Dim i As Integer
        Try
            For i = Next_Type To CInt(TypeIndex - 1)
                With MyPrint
                    .Calculate(e.Graphics)
                    .DrawPageNumber(e.Graphics)
                    ' A continuation page skips the image, legends and notes, so only the page
                    ' number and the remaining grid rows are drawn.
                    If more = False Then
                        If boolShowSurfaceColor = True Then
                            Call .DrawSurfaceImage(e.Graphics, boolShowSurfaceColor)
                        End If
                        If booShowFabricColorLegend = True Then
                            Call .DrawFabricLedgend(e.Graphics, booShowFabricColorLegend)
                        End If
                        Call .DrawPanelType(e.Graphics, i, boolShowPageNum)
                        Call .DrawNotes(e.Graphics, boolShowNote, i)
                    End If
                    more = .DrawDataGridView(e.Graphics, i, 5, OptionGridRows(i))
                    ' Next_Type is left unchanged, so the next page resumes the same type, with
                    ' more still True.
                    If more = True Then
                        e.HasMorePages = True
                        Exit Sub
                    End If
                    ' Moving to the next type resets the drawing position so the next page starts
                    ' at the origin.
                    If i < CInt(TypeIndex - 1) Then
                        e.HasMorePages = True
                        Next_Type = i + 1
                        .CurrentX = 0.0
                        .CurrentY = 0.0
                        Exit Sub
                    End If
                End With
            Next i
            ' After the last type, Next_Type returns to 0 so the next print job starts from the
            ' first type.
            e.HasMorePages = False
            Next_Type = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCr & ex.ToString, "Print error")
            ' The state is reset on error as well, so a failed job does not make the next one
            ' start mid-way.
            Next_Type = 0
            more = False
        End Try


    End Sub

    ''' <summary>
    ''' Shows a print dialog bound to myPrintDocument and prints on OK, without going through
    ''' SetupThePrinting.
    ''' </summary>
    Private Sub PrinterSetup()

        Dim MyDialog As New PrintDialog

        With MyDialog
            .Document = myPrintDocument
            If (.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                myPrintDocument.Print()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Starts from new page and printer settings and hides printer selection. On OK the choices are
    ''' copied to the document, and PageSetupChosen tells SetupThePrinting to keep them.
    ''' </summary>
    Private Sub PageSetup()
        Dim MYDIALOG As New PageSetupDialog

        With MYDIALOG


            .PageSettings = New System.Drawing.Printing.PageSettings()
            .PrinterSettings = New System.Drawing.Printing.PrinterSettings()

            ' Keeps user from selecting the PrinterSettings.

            .AllowPrinter = False

            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

                ' If OK, set the document DefaultPageSettings to the
                ' user's choices.

                myPrintDocument.DefaultPageSettings = .PageSettings
                myPrintDocument.PrinterSettings = .PrinterSettings
                .Document = myPrintDocument
                PageSetupChosen = True
                ' Stored so that the print dialog opens with the orientation chosen here.
                PageLandscape = .PageSettings.Landscape

            End If
        End With
    End Sub
    Private Sub Export2Word()

        Dim frmExportToWord As New frmExportToWord

        frmExportToWord.ShowDialog()
        ' Lets the form repaint once the modal export window closes.
        Application.DoEvents()

    End Sub

    Private Sub Export2Excel()

        Dim FrmExportToExcel As New frmExportToExcel

        FrmExportToExcel.ShowDialog()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' The keys written by this and the next four methods match those GetPageLayout reads back with
    ''' INI_Read. CStr stores each Boolean as text that CBool can parse again.
    ''' </summary>
    Private Sub ShowPageNum()
        pnlPage.Visible = boolShowPageNum

        Call cmm.INI_Write("Print", "Page Label", CStr(boolShowPageNum), strINIPath)

    End Sub

    Private Sub showNoteTextBox()

        pnlNote.Visible = boolShowNote
        Call cmm.INI_Write("Print", "Note TextBox", CStr(boolShowNote), strINIPath)

    End Sub

    Private Sub ShowCharges()

        grdOption.Columns(4).Visible = boolShowCharge
        Call cmm.INI_Write("Print", "Charge", CStr(boolShowCharge), strINIPath)
    End Sub

    Private Sub ShowSurfaceColorLegend()
        pnlSurface.Visible = boolShowSurfaceColor
        Call cmm.INI_Write("Print", "Surface Color", CStr(boolShowSurfaceColor), strINIPath)
    End Sub

    Private Sub ShowFabricColorLegend()
        pnlLegend.Visible = booShowFabricColorLegend
        Call cmm.INI_Write("Print", "Fabric Color", CStr(booShowFabricColorLegend), strINIPath)
    End Sub

    ''' <summary>
    ''' Stacks the visible legend panels from the top, and pnlType takes over the height of any
    ''' hidden one. For example, with the surface shown, the fabric legend hidden, typeHeight 300
    ''' and pnlLegend 60 high, pnlType starts below pnlSurface and is 360 high.
    ''' </summary>
    Private Sub ChangePagelayout()

        If boolShowSurfaceColor = True Then
            If booShowFabricColorLegend = True Then
                pnlSurface.Top = 0
                pnlLegend.Top = pnlSurface.Bottom
                pnlType.Top = pnlLegend.Bottom
                pnlType.Height = typeHeight
            Else
                pnlSurface.Top = 0
                pnlType.Top = pnlSurface.Bottom
                pnlType.Height = typeHeight + pnlLegend.Height
            End If
        Else
            If booShowFabricColorLegend = True Then
                pnlLegend.Top = 0
                pnlType.Top = pnlLegend.Bottom
                pnlType.Height = typeHeight + pnlSurface.Height
            Else
                pnlType.Top = 0
                pnlType.Height = typeHeight + pnlLegend.Height + pnlSurface.Height
            End If
        End If
        pnlTypeInfo.Top = pnlPicture.Bottom
        ' The note panel overlaps the bottom of pnlPreview by 2 pixels.
        pnlNote.Top = pnlPreview.Bottom - 2
        ' With notes hidden, pnlOptions starts where the note panel would be and grows by
        ' pnlNote.Height minus 6, covering its space.
        pnlOptions.Height = CInt(IIf(boolShowNote, OptionGridHeight, OptionGridHeight + pnlNote.Height - 6))
        pnlOptions.Top = CInt(IIf(boolShowNote, pnlNote.Bottom, pnlNote.Top))
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Reads every toggle from the stored settings before its Show method runs, and restacks last,
    ''' once all panel visibilities are final. A missing key falls back to "True".
    ''' </summary>
    Public Sub GetPageLayout()
#Enable Warning IDE1006 ' Naming Styles
        pnlSurface.BackgroundImage = SurfaceLegendImage()
        pnlSurface.Visible = True
        ' Undoes the note growth Load's ChangePagelayout applied with notes off. With pnlOptions
        ' 200 and pnlNote 50, that call made it 244, and this line subtracts 44 to get 200 back.
        OptionGridHeight = CInt(IIf(boolShowNote, pnlOptions.Height, pnlOptions.Height - pnlNote.Height + 6))
        typeHeight = pnlType.Height
        ' When showColorLegend is off, the legend menus are hidden and both flags are forced
        ' False, whatever is stored.
        If showColorLegend = True Then
            mnuSurface.Visible = True
            mnuFab.Visible = True
            boolShowSurfaceColor = CBool(cmm.INI_Read("Print", "Surface Color", strINIPath, "True"))
            mnuSurface.Checked = boolShowSurfaceColor
            booShowFabricColorLegend = CBool(cmm.INI_Read("Print", "Fabric Color", strINIPath, "True"))
            mnuFab.Checked = booShowFabricColorLegend
        Else
            mnuSurface.Visible = False
            mnuFab.Visible = False
            boolShowSurfaceColor = False
            booShowFabricColorLegend = False
        End If
        ShowSurfaceColorLegend()
        ShowFabricColorLegend()
        boolShowPageNum = CBool(cmm.INI_Read("Print", "Page Label", strINIPath, "True"))
        mnuPageNumber.Checked = boolShowPageNum
        ShowPageNum()
        boolShowNote = CBool(cmm.INI_Read("Print", "Note TextBox", strINIPath, "True"))
        mnuNoteBox.Checked = boolShowNote
        showNoteTextBox()
        boolShowCharge = CBool(cmm.INI_Read("Print", "Charge", strINIPath, "True"))
        mnuCharge.Checked = boolShowCharge
        ShowCharges()
        ' Lets the visibility changes take effect before the panels are restacked.
        Application.DoEvents()
        ChangePagelayout()
    End Sub

    ''' <summary>
    ''' Writes one file per type, named after PanelTypeName, into the folder picked in frmSaveAsBmp.
    ''' Cancelling writes nothing. An exception stops the remaining types and shows a message.
    ''' </summary>
    Private Sub SaveAsBitmap()
        Dim FileName As String

        Dim foldername As String = strTheProjectPath
        Dim myForm As New frmSaveAsBmp(strTheProjectPath)
        With myForm
            .ShowDialog()
            If .DialogResult = DialogResult.OK Then
                foldername = .SaveTo
            Else
                Exit Sub
            End If
        End With



        Try
            For i As Integer = 0 To TypeIndex - 1
                FileName = Path.Combine(foldername, PanelTypeName(i) & ".bmp")
                If System.IO.File.Exists(FileName) Then
                    System.IO.File.Delete(FileName)
                End If
                ' Saved through a FileStream, which takes the backslash path as the other files do.
                Using fs As New FileStream(FileName, FileMode.Create)
                    ' The data is written in each bitmap's own RawFormat, whatever the file's
                    ' extension.
                    PanelTypeDocument(i).Save(fs, PanelTypeDocument(i).RawFormat)
                End Using
            Next i
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Save panel type as bitmap")
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the type's .pty file so it holds one fresh notes section. The first pass only
    ''' checks for a "[Notes]" line. If one is found, the lines before it are copied to a TMP file
    ''' that replaces the original, so that line and everything after it are dropped. The three
    ''' notes are then appended. For example, A, B, [Notes], Notes_0=x becomes A, B, [Notes] and the
    ''' three new entries.
    ''' </summary>
    Private Sub SaveNotes(ByVal myIndex As Short)
        ' Save the notes to the panel type file

        Dim FileNumber As Integer
        Dim FileTMPNumber As Integer
        Dim mystring As String
        Dim obSolete As Boolean

        FileNumber = FreeFile()
        FileTMPNumber = FreeFile() + 99
        Dim FileNumTMP As Integer = FreeFile() + 1
        pnlPreview.Focus()

        Try

            obSolete = False
            FileOpen(FileNumber, strTheProjectPath & "\" & PanelTypeName(myIndex) & ".pty", OpenMode.Input)
            Do While Not EOF(FileNumber)
                mystring = LineInput(FileNumber)
                If mystring = "[Notes]" Then
                    obSolete = True
                    Exit Do
                End If
            Loop
            FileClose(FileNumber)


            If obSolete = True Then
                FileOpen(FileNumber, strTheProjectPath & "\" & PanelTypeName(myIndex) & ".pty", OpenMode.Input)
                FileOpen(FileTMPNumber, strTheProjectPath & "\" & PanelTypeName(myIndex) & "TMP.pty", OpenMode.Output)
                Do While Not EOF(FileNumber)
                    mystring = LineInput(FileNumber)
                    If mystring <> "[Notes]" Then
                        PrintLine(FileTMPNumber, mystring)
                    Else
                        Exit Do
                    End If
                Loop
                FileClose(FileTMPNumber)
                FileClose(FileNumber)
                Kill(strTheProjectPath & "\" & PanelTypeName(myIndex) & ".pty")
                Rename(strTheProjectPath & "\" & PanelTypeName(myIndex) & "TMP.pty", strTheProjectPath & "\" & PanelTypeName(myIndex) & ".pty")
            End If

            ' The Notes array is updated too, so PaintPage shows the saved text when the page is
            ' revisited.
            Notes(myIndex, 0) = txtNote_1.Text
            Notes(myIndex, 1) = txtNote_2.Text
            Notes(myIndex, 2) = txtNote_3.Text


            FileOpen(FileNumTMP, strTheProjectPath & "\" & PanelTypeName(myIndex) & ".pty", OpenMode.Append)

            PrintLine(FileNumTMP, "[Notes]")
            PrintLine(FileNumTMP, "Notes_0=" & Notes(myIndex, 0))
            PrintLine(FileNumTMP, "Notes_1=" & Notes(myIndex, 1))
            PrintLine(FileNumTMP, "Notes_2=" & Notes(myIndex, 2))


            FileClose(FileNumTMP)

        Catch ex As Exception
            FileClose(FileNumber, FileTMPNumber, FileNumTMP)
            MsgBox(ex.ToString() & vbCr & ex.Message, MsgBoxStyle.Critical, "ProjectPanel")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid for type n with ItemCount + 1 rows, indices 0 to ItemCount. If
    ''' PanelOptionsView is Nothing, the grid is left as it is.
    ''' </summary>
    Private Sub FillOptionGrid(ByVal n As Integer)
        Dim u As Integer
        If PanelOptionsView Is Nothing Then Exit Sub
        With grdOption
            ' Setting the count to 0 first clears the previous type's rows.
            .RowCount = 0
            .RowCount = PanelOptionsView(n).ItemCount + 1

            For i As Integer = 1 To 3

                .Columns(i).DefaultCellStyle.WrapMode = DataGridViewTriState.True

            Next


            For u = 0 To PanelOptionsView(n).ItemCount

                ' The header holds the row's original index, so after sorting the headers show the
                ' order the rows were loaded in.
                .Rows.Item(u).HeaderCell.Value = u.ToString            'LineNumber
                grdOption.Item(1, u).Value = PanelOptionsView(n).PN(u)          'PartNumber 
                grdOption.Item(2, u).Value = PanelOptionsView(n).OC(u)          'OptionCode
                grdOption.Item(3, u).Value = PanelOptionsView(n).OD(u)          'OptionDescription
                grdOption.Item(4, u).Value = PanelOptionsView(n).UL(u)  'Charge
                grdOption.Item(5, u).Value = PanelOptionsView(n).IndexLevel(u)  'IndexLevel (Elevation)
                grdOption.Item(0, u).Value = PanelOptionsView(n).Side(u)   'Location

            Next u
            ' Sorting by column 0 groups the rows by side. AutoResizeRows then sets the wrapped
            ' heights that PaintAllPages copies for printing.
            .Sort(.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            .AutoResizeRows()

        End With
    End Sub

    ''' <summary>
    ''' Shows type Index in every control and sets CurrentPage. It writes the 1-based number into
    ''' lblM, which other handlers parse back to get the current index.
    ''' </summary>
    Public Sub PaintPage(ByVal Index As Short)
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        n = Index
        If showColorLegend = True Then
            ' Paint the color legend
            For i = 0 To 1
                ' The two fabric legend texts are shown with two leading spaces.
                ColorLegend_Text(i).Text = "  " & Fabric_Color_Legend(Index, i)
            Next
            ' Pass 0 fills the outside labels from slot 0 of the colour arrays, and pass 1 fills
            ' the inside labels from slot 1.
            For i = 0 To 1
                If i = 0 Then

                    For j = 0 To ColorLabelIndex
                        ' A label with empty text is hidden. A label with text takes the
                        ' visibility it was created with.
                        If OutsideColorTextLabel(n, i, j) <> "" Then
                            ColorText_Out(j).Visible = ShowColorLabel
                            ColorText_Out(j).Text = OutsideColorTextLabel(n, i, j)
                            ' The stored top replaces the stacked position CreateControls gave the
                            ' label.
                            ColorText_Out(j).Top = CInt(OutsideColorTextTop(n, i, j))
                        Else
                            ColorText_Out(j).Visible = False
                        End If
                    Next
                Else
                    For j = 0 To ColorLabelIndex

                        If InsideColorTextLabel(n, i, j) <> "" Then

                            ColorText_In(j).Visible = ShowColorLabel
                            ColorText_In(j).Text = InsideColorTextLabel(n, i, j)
                            ColorText_In(j).Top = CInt(InsideColorTextTop(n, i, j))
                        Else
                            ColorText_In(j).Visible = False

                        End If
                    Next
                End If

            Next
        End If

        Me.picPanelTypePreview.Image = PanelTypeDocument(n)
        Me.lblProjectName.Text = strTheProjectName
        Me.lblPanelType.Text = PanelTypeName(Index)
        Me.lblTypeDesc.Text = PanelTypeDescription(Index)
        Me.lblM.Text = CStr(Index + 1)
        Me.lblN.Text = CStr(TypeIndex)
        CurrentPage = Index
        ' Paint the option grid

        FillOptionGrid(Index)
        txtNote_1.Text = Notes(Index, 0)
        txtNote_2.Text = Notes(Index, 1)
        txtNote_3.Text = Notes(Index, 2)

    End Sub

    ''' <summary>
    ''' The static pageIndex keeps its value between calls and starts at 0, matching the page
    ''' PaintAllPages leaves shown. Each move checks the bounds against TypeIndex first. For
    ''' example, with four types, NextPage at index 3 only shows a message.
    ''' </summary>
    Private Sub NavigatePage(ByVal currentPage As String, ByVal pg As Short)
        Static pageIndex As Short

        Select Case currentPage

            Case "PrePage"
                If pageIndex <= 0 Then
                    MsgBox("This is the first page.", MsgBoxStyle.Information, "Print Preview")
                Else
                    pageIndex -= 1
                    Call PaintPage(pageIndex)
                End If
                Exit Sub

            Case "NextPage"
                If pageIndex = TypeIndex - 1 Then
                    MsgBox("This is the last page.", MsgBoxStyle.Information, "Print Preview")
                Else
                    pageIndex += 1
                    Call PaintPage(pageIndex)
                End If
                Exit Sub

            Case "Last"
                If pageIndex = TypeIndex - 1 Then
                    MsgBox("This is the last page.", MsgBoxStyle.Information, "Print Preview")
                Else
                    pageIndex = CShort(TypeIndex - 1)
                    Call PaintPage(pageIndex)
                End If
                Exit Sub

            Case "First"
                If pageIndex = 0 Then
                    MsgBox("This is the first page.", MsgBoxStyle.Information, "Print Preview")
                Else
                    pageIndex = 0
                    Call PaintPage(0)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Enter or Down moves focus to the next note box, and Up to the previous one. Page Down, Page
    ''' Up, Home and End turn pages through NavigatePage.
    ''' </summary>
    Private Sub TextBoxKeyDown(ByVal sender As System.Windows.Forms.TextBox, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim i As Short

        i = CShort(CInt(lblM.Text) - 1)

        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.Down Then
            If sender Is txtNote_1 Then
                txtNote_2.Focus()
            ElseIf sender Is txtNote_2 Then
                txtNote_3.Focus()
            End If
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Up Then
            If sender Is txtNote_2 Then
                txtNote_1.Focus()
            ElseIf sender Is txtNote_3 Then
                txtNote_2.Focus()
            End If
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Next Then
            Call NavigatePage("NextPage", i)
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Prior Then
            Call NavigatePage("PrePage", i)
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Home Then
            Call NavigatePage("First", i)
        ElseIf e.KeyCode = System.Windows.Forms.Keys.End Then
            Call NavigatePage("Last", i)
        End If

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub txtNote_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote_1.KeyDown
#Enable Warning IDE1006 ' Naming Styles

        Call TextBoxKeyDown(txtNote_1, e)
        ' Runs on KeyDown, before the key's character is added, so the width measured is that of
        ' the text already typed.
        Call MaxTextLength(Me.txtNote_1)
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub txtNote_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote_1.LostFocus
#Enable Warning IDE1006 ' Naming Styles
        ' Clearing the selection on leaving stops the text from showing as selected when the box
        ' is next focused.
        txtNote_1.SelectionLength = 0
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub txtNote_2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote_2.KeyDown
#Enable Warning IDE1006 ' Naming Styles
        Call TextBoxKeyDown(txtNote_2, e)
        Call MaxTextLength(Me.txtNote_2)
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub txtNote_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote_2.LostFocus
#Enable Warning IDE1006 ' Naming Styles
        txtNote_2.SelectionLength = 0
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub txtNote_3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote_3.KeyDown
#Enable Warning IDE1006 ' Naming Styles
        Call TextBoxKeyDown(txtNote_3, e)
        Call MaxTextLength(Me.txtNote_3)
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub txtNote_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote_3.LostFocus
#Enable Warning IDE1006 ' Naming Styles
        txtNote_3.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Allows up to 100 characters. Once the text measures wider than 375, the limit becomes the
    ''' current length, so no more can be typed. A 60-character text measuring 380 gets a limit of
    ''' 60, and the next key press after a deletion lifts the limit back to 100.
    ''' </summary>
    Private Sub MaxTextLength(ByVal sender As System.Windows.Forms.TextBox)

        sender.MaxLength = 100
        If TextSize(sender.Text, sender.Font.Name, sender.Font.Size).Width > 375 Then
            sender.MaxLength = Len(sender.Text)
        End If

    End Sub

    ''' <summary>
    ''' Measures with a new font of the same name and size only, so the style is ignored, using a
    ''' Graphics from the form. Both objects are disposed afterwards.
    ''' </summary>
    Private Function TextSize(ByVal txt As String, ByVal fnt_name As String, ByVal fnt_size As Single) As SizeF
        Dim theFont As New Font(fnt_name, fnt_size)
        Dim theGraphics As Graphics = Me.CreateGraphics()
        TextSize = theGraphics.MeasureString(txt, theFont)
        theGraphics.Dispose()
        theFont.Dispose()

    End Function

#Disable Warning IDE1006 ' Naming Styles
    Private Sub mnuWord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWord.Click
#Enable Warning IDE1006 ' Naming Styles
        If Wait = True Then Exit Sub
        Call Export2Word()
    End Sub

    Private Sub ExportToPDF()

        Cursor = Cursors.WaitCursor

        ' Writes one PDF per type to the project folder and replaces any existing file. An
        ' exception ends the loop with a message, and files already written remain.
        Try
            Dim i As Integer

            ' Inflating by -72 shrinks each edge by 72, so a page W wide and H high leaves an
            ' image area of W - 144 by H - 144.
            Dim r As RectangleF = C1Pdf.PageRectangle
            r.Inflate(-72, -72)
            For i = 0 To CInt(TypeIndex) - 1

                ' Clearing before each type makes every file hold only that type's image.
                C1Pdf.Clear()
                C1Pdf.DrawImage(PanelTypeDocument(i), r)
                If System.IO.File.Exists(strTheProjectPath & "\" & PanelTypeName(i) & ".pdf") Then
                    Kill(strTheProjectPath & "\" & PanelTypeName(i) & ".pdf")
                End If
                C1Pdf.Save(strTheProjectPath & "\" & PanelTypeName(i) & ".pdf")
            Next i

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to PDF")
        End Try

        Cursor = Cursors.Default

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub mnuPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPDF.Click
#Enable Warning IDE1006 ' Naming Styles
        If Wait = True Then Exit Sub
        Call ExportToPDF()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub mnuExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExcel.Click
#Enable Warning IDE1006 ' Naming Styles
        If Wait = True Then Exit Sub
        Call Export2Excel()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Click
#Enable Warning IDE1006 ' Naming Styles
        If Wait = True Then Exit Sub
        Call SaveNotes(CShort(CShort(lblM.Text) - 1))
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub mnuPageSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPageSetup.Click
#Enable Warning IDE1006 ' Naming Styles
        If Wait = True Then Exit Sub
        Call PageSetup()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Raises the flag, which ClosePrintPreview exposes, and closes the window as the toolbar's
        ' Exit does.
        ClosePreview = True
        Me.Close()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub mnuBitmap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBitmap.Click
#Enable Warning IDE1006 ' Naming Styles
        If Wait = True Then Exit Sub
        Call SaveAsBitmap()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
#Enable Warning IDE1006 ' Naming Styles
        If Wait = True Then Exit Sub
        ' Copies the bitmap of CurrentPage, the page PaintPage last showed.
        Call CopyToClipboard(CurrentPage)
        bCopy = True

    End Sub

    ''' <summary>
    ''' Paints each type through the live grid and copies its rows into OptionGridData, indexed by
    ''' type, column and row, along with its row heights and column widths. MyPrint_PrintPage passes
    ''' OptionGridRows(i) when drawing a type's grid.
    ''' </summary>
    Private Sub PaintAllPages()
        Dim i As Short
        Dim j As Integer

        For i = 0 To CShort(TypeIndex - 1)
            PaintPage(i)
            ' Uses the same count as FillOptionGrid, ItemCount + 1, so every filled row is copied.
            OptionGridRows(i) = PanelOptionsView(i).ItemCount + 1
            For j = 0 To OptionGridRows(i) - 1
                ' CStr turns an empty cell into an empty string, but ToString on column 1 needs
                ' the cell to hold a value.
                OptionGridData(i, 1, j) = grdOption.Item(1, j).Value.ToString            'PN
                OptionGridData(i, 2, j) = CStr(grdOption.Item(2, j).Value)      'Option Code
                OptionGridData(i, 3, j) = CStr(grdOption.Item(3, j).Value)      'Option Desc
                OptionGridData(i, 4, j) = CStr(grdOption.Item(4, j).Value)
                OptionGridData(i, 5, j) = CStr(grdOption.Item(5, j).Value)    'IndexLevel (Elevation)
                OptionGridData(i, 0, j) = CStr(grdOption.Item(0, j).Value)   'Side
                OptionGridRowHeight(i, j) = grdOption.Rows(j).Height
            Next j
            OptionGridColWidth(i, 0) = grdOption.Columns(0).Width
            OptionGridColWidth(i, 1) = grdOption.Columns(1).Width
            OptionGridColWidth(i, 2) = grdOption.Columns(2).Width
            OptionGridColWidth(i, 3) = grdOption.Columns(3).Width
            OptionGridColWidth(i, 4) = grdOption.Columns(4).Width
            OptionGridColWidth(i, 5) = grdOption.Columns(5).Width
        Next
        ' Returns to the first page so the view matches NavigatePage's starting index. With one
        ' type, page 0 is already shown.
        If TypeIndex > 1 Then PaintPage(0)

    End Sub
End Class
#Enable Warning IDE1006 ' Naming Styles
