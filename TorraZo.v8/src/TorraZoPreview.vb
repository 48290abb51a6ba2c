' Implements a user control that previews project panel types one page per index, from 0 to
' mPublic.TypeIndex - 1, and prints, exports, copies or saves them. PaintPage fills the picture,
' labels, color-text labels, option grid and note boxes from the shared arrays in mPublic.
' PaintAllPages walks every page so that each grid's cells, row heights and column widths are
' stored in mPublic. SetupThePrinting must run before the PrintPage handler, since it builds the
' cPrintPreview helper the handler draws with, and Next_Type and more carry progress between
' PrintPage calls. GetPageLayout records the base panel heights that ChangePagelayout grows from,
' so it must run before any menu toggle changes the layout.
Imports System.Drawing.Printing
Imports System.ComponentModel

<ToolboxBitmap(GetType(TorraZoPreview), "PM.bmp")>
Partial Public Class TorraZoPreview
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' These declarations hide the inherited Control events of the same names, so handlers attached
    ''' through this type receive only what RaiseEvent sends here; this file raises only Click and
    ''' Clicked.
    ''' </summary>
    Public Event MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event Resize(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    Public Event Click(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event Clicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs)
    ''' <summary>
    ''' Display flags for the preview and printout. Each is mirrored by a checked menu item, and its
    ''' Show method writes it to the INI file under the section Print.
    ''' </summary>
    Private boolShowSurfaceColor As Boolean = True
    Private booShowFabricColorLegend As Boolean = True
    Private boolShowNote As Boolean
    Private boolShowPageNum As Boolean
    Private boolShowCharge As Boolean
    Private bCopy As Boolean

    ''' <summary>
    ''' WithEvents lets MyPrint_PrintPage handle this document's PrintPage. The one instance is
    ''' reused for every preview and print, and SetupThePrinting and PageSetup replace its settings.
    ''' </summary>
    Private WithEvents myPrintDocument As New System.Drawing.Printing.PrintDocument()
    ''' <summary>
    ''' Rebuilt on every successful SetupThePrinting, bound to grdOption and myPrintDocument; the
    ''' PrintPage handler draws through it.
    ''' </summary>
    Private MyPrint As cPrintPreview
    ''' <summary>
    ''' Index of the panel type at which the next PrintPage call resumes; it is reset to 0 when a
    ''' job ends or fails.
    ''' </summary>
    Private Next_Type As Integer
    ''' <summary>
    ''' When True, most menu and toolbar handlers return without acting.
    ''' </summary>
    Private Wait As Boolean = False
    ''' <summary>
    ''' Base heights taken from the designer layout by GetPageLayout; ChangePagelayout adds the
    ''' heights of hidden panels to them.
    ''' </summary>
    Private OptionGridHeight As Integer
    Private typeHeight As Integer
    ''' <summary>
    ''' True when the last DrawDataGridView call left grid rows unprinted, so the next page
    ''' continues the same type's grid and skips its header parts.
    ''' </summary>
    Private more As Boolean
    ''' <summary>
    ''' Orientation carried from one print or page-setup dialog to the next.
    ''' </summary>
    Private PageLandscape As Boolean = False
    ''' <summary>
    ''' Set by PageSetup so that SetupThePrinting keeps the page settings chosen there instead of
    ''' printer defaults with 40 margins.
    ''' </summary>
    Private PageSetupChosen As Boolean
    ''' <summary>
    ''' Toggled by SetFormSize and exposed read-only through MinimazeForm.
    ''' </summary>
    Private Minimazed As Boolean = False
    Private cmm As New SelreBex.v8.cComm
    Public ReadOnly Property MinimazeForm() As Boolean
        Get
            Return Minimazed
        End Get
    End Property
    ''' <summary>
    ''' Pass-throughs to images and sizes held in mPublic; this control only reads them.
    ''' </summary>
    Public Function SurfaceLegendImage() As Bitmap
        Return mPublic.surfaceImage
    End Function
    Public Function FormHeight() As Integer
        Return mPublic.FormPreviewHeight
    End Function
    Public Function FormWidth() As Integer
        Return mPublic.FormPreviewWidth
    End Function
    Private pasted As Boolean
    Private ClosePreview As Boolean
    ''' <summary>
    ''' Hidden from the designer property grid. The exit menu and the toolbar item tagged "X" set
    ''' it; this control never acts on it.
    ''' </summary>
    <Browsable(False)>
    Public Property ClosePrintPreview() As Boolean
        Get
            Return ClosePreview
        End Get
        Set(ByVal Value As Boolean)
            ClosePreview = Value
        End Set
    End Property
    ''' <summary>
    ''' Removes from pnlType every label whose name ends in an index from 0 to ColorLabelIndex, both
    ''' the Out and In sets, so that SetControlArray can rebuild them without duplicate names.
    ''' </summary>
    Private Sub RemoveControls()
        Dim C As Control
        For i As Integer = 0 To mPublic.ColorLabelIndex
            For Each C In pnlType.Controls
                If C.Name = "lblColorText_Out" & i.ToString Then
                    pnlType.Controls.Remove(C)
                End If
            Next
        Next
        For i As Integer = 0 To mPublic.ColorLabelIndex
            For Each C In pnlType.Controls
                If C.Name = "lblColorText_In" & i.ToString Then
                    pnlType.Controls.Remove(C)
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Builds two columns of color-text labels: the Out labels at x 40 and the In labels at x 370,
    ''' both stacked down from y 102. Each label is stored by index in mPublic.ColorText_Out or
    ''' ColorText_In, which ReDim sizes to ColorLabelIndex + 1. For example, with ColorLabelIndex =
    ''' 2 it makes lblColorText_Out0 to Out2 and lblColorText_In0 to In2. createControl sets their
    ''' starting visibility, and PaintPage later sets Text, Top and Visible through the arrays.
    ''' </summary>
    Private Sub CreateControls(ByVal createControl As Boolean)
        Dim p As Point
        Dim i As Integer
        Dim C As Label
        p = New Point(0, 102)
        ReDim mPublic.ColorText_Out(mPublic.ColorLabelIndex)
        ReDim mPublic.ColorText_In(mPublic.ColorLabelIndex)
        For i = 0 To mPublic.ColorLabelIndex
            C = New Label
            With C
                .Name = "lblColorText_Out" + i.ToString
                .Text = "C" & i.ToString
                .AutoSize = True
                .BackColor = Color.White
                .Location = New Point(p.X + 40, p.Y)
                ' Moves down by the label's current height plus a 1-pixel gap. PaintPage
                ' overwrites Top for every label it shows.
                p.Y += .Height + 1
                Controls.Add(C)
                ' Setting Parent moves the label from the user control into pnlType, so its
                ' Location is now relative to pnlType.
                .Parent = pnlType
                .Visible = createControl
                .Anchor = AnchorStyles.None
                .BringToFront()
            End With
            mPublic.ColorText_Out(i) = C
        Next
        p = New Point(0, 102)
        For i = 0 To mPublic.ColorLabelIndex
            Dim CC As New Label
            With CC
                .Name = "lblColorText_In" + i.ToString
                .Text = "C" & i.ToString
                .AutoSize = True
                .BackColor = Color.White
                .Location = New Point(p.X + 370, p.Y)
                p.Y += .Height + 1
                Me.Controls.Add(CC)
                .Parent = pnlType
                .Anchor = AnchorStyles.None
                .Visible = createControl
                .BringToFront()
            End With
            mPublic.ColorText_In(i) = CC
        Next
    End Sub
    ''' <summary>
    ''' Runs from the constructor. It rebuilds the color-text labels and then binds the two fabric
    ''' legend labels into ColorLegend_Text, through which PaintPage writes the legend text.
    ''' </summary>
    Sub SetControlArray()
        RemoveControls()
        CreateControls(mPublic.ShowColorLabel)
        mPublic.ColorLegend_Text(0) = lblFabricColorLegend1
        mPublic.ColorLegend_Text(1) = lblFabricColorLegend2
    End Sub
    ''' <summary>
    ''' The print dialog must be accepted first; on cancel no preview opens. Pages are rendered by
    ''' MyPrint_PrintPage while the modal dialog is shown.
    ''' </summary>
    Private Sub DoPrintPreview()
        If Wait Then Exit Sub
        If Not SetupThePrinting() Then Exit Sub
        Dim myPrintPreviewDialog As New PrintPreviewDialog()
        With myPrintPreviewDialog
            .Document = myPrintDocument
            .Document.DefaultPageSettings = myPrintDocument.DefaultPageSettings
            .Document.DocumentName = myPrintDocument.DocumentName
            .Width = 700
            .Height = 800
            .Icon = mPublic.iconicon
            .StartPosition = FormStartPosition.CenterScreen
            .MinimizeBox = False
            .TopMost = True
            .Text = "Print Preview"
            .ShowDialog()
            ' Release the dialog once its modal session has closed.
            .Dispose()
        End With
    End Sub
    Private Sub mnuPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        DoPrintPreview()
    End Sub
    ''' <summary>
    ''' Runs the same printer dialog as the preview, then prints the whole job at once.
    ''' </summary>
    Private Sub DoPrint()
        If Wait Then Exit Sub
        If Not SetupThePrinting() Then Exit Sub
        PrintPanelTypeDoc()

    End Sub
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        DoPrint()
    End Sub
    ''' <summary>
    ''' Print runs the full PrintPage sequence before returning. After it, each of the first
    ''' TypeIndex entries of PanelTypeDocument is reassigned from PanelTypeDocument_tmp.
    ''' </summary>
    Private Sub PrintPanelTypeDoc()
        myPrintDocument.Print()
        For i As Short = 0 To mPublic.TypeIndex - 1
            mPublic.PanelTypeDocument(i) = mPublic.PanelTypeDocument_tmp(i)
        Next i
    End Sub
    ''' <summary>
    ''' Shows the printer dialog and applies its choices to myPrintDocument. It then asks whether to
    ''' center the report and builds MyPrint to match. It returns False only when the dialog is not
    ''' confirmed, and callers then stop.
    ''' </summary>
    Private Function SetupThePrinting() As Boolean
        Dim MyPrintDialog As New PrintDialog()
        With MyPrintDialog
            .AllowCurrentPage = False
            .UseEXDialog = True
            .AllowPrintToFile = False
            .AllowSelection = False
            .AllowSomePages = True
            .PrintToFile = False
            .ShowHelp = False
            .ShowNetwork = False
            ' Seed the dialog with the last orientation; read it back after OK so the next call
            ' remembers it.
            .PrinterSettings.DefaultPageSettings.Landscape = PageLandscape
            If Not (.ShowDialog() = DialogResult.OK) Then Return False
            PageLandscape = .PrinterSettings.DefaultPageSettings.Landscape
        End With

        With myPrintDocument
            .DocumentName = "Project Panel"
            .PrinterSettings = MyPrintDialog.PrinterSettings
            ' Without an earlier page setup, the printer's default page settings are taken with
            ' 40-unit margins all round. After a page setup, only the orientation from this dialog
            ' is applied on top of it.
            If Not PageSetupChosen Then
                .DefaultPageSettings = MyPrintDialog.PrinterSettings.DefaultPageSettings
                .DefaultPageSettings.Margins = New Margins(40, 40, 40, 40)
            Else
                .DefaultPageSettings.Landscape = PageLandscape
            End If
        End With

        ' The answer sets the third cPrintPreview argument; the fourth is True either way.
        If MsgBox("Do you want the report to be centered on the page?", MsgBoxStyle.YesNo, "Centered On the Page?") = MsgBoxResult.Yes Then
            MyPrint = New cPrintPreview(grdOption, myPrintDocument, True, True)
        Else
            MyPrint = New cPrintPreview(grdOption, myPrintDocument, False, True)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Runs once per physical page, and each call prints exactly one page. Inside the loop, every
    ''' path either exits the Sub or reaches the last type. Example with TypeIndex 3, where type 1's
    ''' grid needs two pages: call 1 prints type 0 and sets Next_Type to 1; call 2 prints type 1
    ''' with more = True and stops; call 3 prints the rest of that grid without its header parts and
    ''' sets Next_Type to 2; call 4 prints type 2 and ends the job.
    ''' </summary>
    Private Sub MyPrint_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles myPrintDocument.PrintPage
        Dim I As Integer
        Try
            For I = Next_Type To mPublic.TypeIndex - 1
                With MyPrint
                    ' Calculate is called before any drawing on this page.
                    .Calculate(e.Graphics)
                    .DrawPageNumber(e.Graphics)
                    If Not more Then ' the data grid view not finished paint at the last page, no need to paint header, legend ...
                        If boolShowSurfaceColor Then .DrawSurfaceImage(e.Graphics, boolShowSurfaceColor)
                        If booShowFabricColorLegend Then .DrawFabricLedgend(e.Graphics, booShowFabricColorLegend)
                        .DrawPanelType(e.Graphics, I, boolShowPageNum)
                        .DrawNotes(e.Graphics, boolShowNote, I)
                    End If
                    ' Passes the row count that PaintAllPages stored for this type. The result
                    ' decides whether the same type continues on the next page.
                    more = .DrawDataGridView(e.Graphics, I, 5, mPublic.OptionGridRows(I))

                    If more Then
                        e.HasMorePages = True
                        Exit Sub
                    End If

                    ' Another type follows, so start a fresh page with the drawing position back
                    ' at the origin.
                    If I < mPublic.TypeIndex - 1 Then
                        e.HasMorePages = True
                        Next_Type += 1
                        MyPrint.CurrentX = 0
                        MyPrint.CurrentY = 0

                        Exit Sub
                    End If
                End With
            Next I
            ' The job is complete; Next_Type returns to 0 so the next job starts at the first
            ' type. With TypeIndex 0 the loop is skipped and the job ends after this page.
            e.HasMorePages = False
            Next_Type = 0
        Catch ex As Exception
            Next_Type = 0
            more = False
            e.HasMorePages = False
            MessageBox.Show(ex.Message & vbCr & ex.ToString, "Print error")
        End Try
    End Sub
    ''' <summary>
    ''' Prints straight from a dialog bound to the shared document without rebuilding MyPrint, so it
    ''' depends on an earlier SetupThePrinting.
    ''' </summary>
    Private Sub PrinterSetup()
        Dim MyPrintDialog As New PrintDialog()
        With MyPrintDialog
            .Document = myPrintDocument
            If .ShowDialog() = DialogResult.OK Then
                myPrintDocument.Print()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Starts from fresh page and printer settings with printer choice disabled. On OK it stores
    ''' them in the document and records the orientation and PageSetupChosen for SetupThePrinting.
    ''' </summary>
    Private Sub PageSetup()
        Dim MyPageSetupDialog As New PageSetupDialog()
        With MyPageSetupDialog
            .PageSettings = New PageSettings()
            .PrinterSettings = New PrinterSettings()
            .AllowPrinter = False
            If .ShowDialog() = DialogResult.OK Then
                myPrintDocument.DefaultPageSettings = .PageSettings
                myPrintDocument.PrinterSettings = .PrinterSettings
                .Document = myPrintDocument
                PageSetupChosen = True
                PageLandscape = .PageSettings.Landscape
            End If
        End With
    End Sub
    ''' <summary>
    ''' Opens the export form modally, then lets pending messages run so the preview repaints once
    ''' the form closes.
    ''' </summary>
    Private Sub Export2Word()
        Dim FRM As New frmExportToWord
        FRM.ShowDialog()
        Application.DoEvents()

    End Sub
    Private Sub Export2Excel()
        Dim FRM As New frmExportToExcel
        FRM.ShowDialog()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Each Show method applies its flag to one element's visibility and writes the flag to the INI
    ''' file, so the choice survives restarts.
    ''' </summary>
    Private Sub ShowPageNum()
        pnlPage.Visible = boolShowPageNum
        cmm.INI_Write("Print", "Page Label", boolShowPageNum, mPublic.strINIPath)
    End Sub
    Private Sub showNoteTextBox()
        pnlNote.Visible = boolShowNote
        cmm.INI_Write("Print", "Note TextBox", boolShowNote, mPublic.strINIPath)
    End Sub
    ''' <summary>
    ''' Column 4 of the option grid is the column this flag hides or shows.
    ''' </summary>
    Private Sub ShowCharges()
        grdOption.Columns(4).Visible = boolShowCharge
        cmm.INI_Write("Print", "Charge", boolShowCharge, mPublic.strINIPath)
    End Sub
    Private Sub ShowSurfaceColorLegend()
        pnlSurface.Visible = boolShowSurfaceColor
        cmm.INI_Write("Print", "Surface Color", boolShowSurfaceColor, mPublic.strINIPath)
    End Sub
    Private Sub ShowFabricColorLegend()
        pnlLegend.Visible = booShowFabricColorLegend
        cmm.INI_Write("Print", "Fabric Color", booShowFabricColorLegend, mPublic.strINIPath)
    End Sub
    ''' <summary>
    ''' Stacks pnlSurface, pnlLegend and pnlType from the top. pnlType also takes the height of any
    ''' legend panel that is hidden. For example, with typeHeight 300, pnlLegend 40 high, surface
    ''' shown and fabric hidden, pnlType starts at pnlSurface.Bottom and is 340 high.
    ''' </summary>
    Private Sub ChangePagelayout()
        'surface and fabric color legend show or not => change the size of type image
        If boolShowSurfaceColor Then 'fabric color legend empty
            If booShowFabricColorLegend Then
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
            If booShowFabricColorLegend Then 'surface color empty
                pnlLegend.Top = 0
                pnlType.Top = pnlLegend.Bottom
                pnlType.Height = typeHeight + pnlSurface.Height
            Else
                pnlType.Top = 0
                pnlType.Height = typeHeight + pnlLegend.Height + pnlSurface.Height
            End If
        End If
        'note box show or not
        pnlTypeInfo.Top = pnlPicture.Bottom
        pnlNote.Top = pnlPreview.Bottom - 2
        ' When the note box is hidden, the options panel moves up to the note panel's top and
        ' grows by the note height minus 6. For example, OptionGridHeight 200 with pnlNote 60 high
        ' gives 254.
        pnlOptions.Height = IIf(boolShowNote, OptionGridHeight, OptionGridHeight + pnlNote.Height - 6)
        pnlOptions.Top = IIf(boolShowNote, pnlNote.Bottom, pnlNote.Top)
    End Sub
    ''' <summary>
    ''' Asks for a folder and writes one file per panel type, named after PanelTypeName with the
    ''' extension .bmp. An existing file of that name is deleted first. Cancelling returns before
    ''' any file is touched. An exception stops the loop, and files already written stay.
    ''' </summary>
    Private Sub SaveAsBitmap()
        Dim path As String = mPublic.strTheProjectPath
        Dim F As New frmSaveAsBmp(mPublic.strTheProjectPath)

        With F
            .ShowDialog()
            If .DialogResult = DialogResult.OK Then
                path = .SaveTo
            Else
                Exit Sub
            End If
        End With
        Try
            For i As Integer = 0 To mPublic.TypeIndex - 1
                Dim fileName As String = path & "\" & mPublic.PanelTypeName(i) & ".bmp"
                If IO.File.Exists(fileName) Then
                    IO.File.Delete(fileName)
                End If
                mPublic.PanelTypeDocument(i).Save(fileName)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Save panel type as bitmap")
        End Try

    End Sub
    ''' <summary>
    ''' Rewrites this panel type's .pty file so it ends with one fresh [Notes] section. If a [Notes]
    ''' line exists, the lines before it are copied to a TMP file, the original is deleted and the
    ''' TMP file renamed over it, so everything from [Notes] on is dropped. The three note boxes are
    ''' then stored in mPublic.Notes and appended as Notes_0 to Notes_2.
    ''' </summary>
    Private Sub SaveNotes(ByVal myIndex As Short)
        Dim intFN As Integer
        Dim intFNTMP As Integer
        Dim intReadFile As Integer
        Dim strKey As String
        Dim blnExitNote As Boolean
        intReadFile = FreeFile()
        ' FreeFile returns the same number until that number is opened, so the offsets keep the
        ' three numbers distinct: FreeFile 1 gives read 1, temp 100 and append 2.
        intFNTMP = FreeFile() + 99 'TEMP filenum
        intFN = FreeFile() + 1
        pnlPreview.Focus()

        Try
            blnExitNote = False
            ' A first pass only checks whether a notes section exists, so a file without one is
            ' appended to in place.
            FileOpen(intReadFile, mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(myIndex) & ".pty", OpenMode.Input)
            Do While Not EOF(intReadFile)
                strKey = LineInput(intReadFile)
                If strKey = "[Notes]" Then
                    blnExitNote = True
                    Exit Do
                End If
            Loop
            FileClose(intReadFile)
            If blnExitNote Then
                FileOpen(intReadFile, mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(myIndex) & ".pty", OpenMode.Input)
                FileOpen(intFNTMP, mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(myIndex) & "TMP.pty", OpenMode.Output)
                Do While Not EOF(intReadFile)
                    strKey = LineInput(intReadFile)
                    If strKey <> "[Notes]" Then
                        PrintLine(intFNTMP, strKey)
                    Else
                        Exit Do
                    End If
                Loop
                FileClose(intFNTMP)
                FileClose(intReadFile)
                Kill(mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(myIndex) & ".pty")
                Rename(mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(myIndex) & "TMP.pty", mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(myIndex) & ".pty")
            End If
            mPublic.Notes(myIndex, 0) = txtNote_1.Text
            mPublic.Notes(myIndex, 1) = txtNote_2.Text
            mPublic.Notes(myIndex, 2) = txtNote_3.Text

            FileOpen(intFN, mPublic.strTheProjectPath & "\" & mPublic.PanelTypeName(myIndex) & ".pty", OpenMode.Append)
            PrintLine(intFN, "[Notes]")
            PrintLine(intFN, "Notes_0=" & mPublic.Notes(myIndex, 0))
            PrintLine(intFN, "Notes_1=" & mPublic.Notes(myIndex, 1))
            PrintLine(intFN, "Notes_2=" & mPublic.Notes(myIndex, 2))
            FileClose(intFN)
        Catch ex As Exception
            ' On any failure the three file numbers are closed and the error is shown.
            FileClose(intReadFile, intFNTMP, intFN)
            MsgBox(ex.ToString & vbCr & ex.Message, MsgBoxStyle.Critical, "ProjectPanel")
        End Try

    End Sub
    ''' <summary>
    ''' Loads panel type n into grdOption with ItemCount + 1 rows, indices 0 through ItemCount
    ''' inclusive. Each row header shows the item's original index and column 0 holds Side. The grid
    ''' is then sorted ascending on column 0, and the headers keep the original indices. Wrapping in
    ''' columns 1 to 3 with AutoResizeRows lets long text set the row heights that PaintAllPages
    ''' records.
    ''' </summary>
    Private Sub FillOptionGrid(ByVal n As Integer)

        Dim i As Integer
        ' Without option data the grid keeps whatever rows it already has.
        If mPublic.PanelOptionsView Is Nothing Then Exit Sub
        With grdOption
            ' Clearing to zero rows first drops every old row before the new count is set.
            .RowCount = 0
            .RowCount = mPublic.PanelOptionsView(n).ItemCount + 1
            For j As Integer = 1 To 3
                .Columns(j).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Next
            For i = 0 To mPublic.PanelOptionsView(n).ItemCount
                .Rows(i).HeaderCell.Value = i.ToString
                grdOption.Item(1, i).Value = mPublic.PanelOptionsView(n).PN(i)
                grdOption.Item(2, i).Value = mPublic.PanelOptionsView(n).OC(i)
                grdOption.Item(3, i).Value = mPublic.PanelOptionsView(n).OD(i)
                grdOption.Item(4, i).Value = mPublic.PanelOptionsView(n).UL(i)
                grdOption.Item(5, i).Value = mPublic.PanelOptionsView(n).IndexLevel(i)
                grdOption.Item(0, i).Value = mPublic.PanelOptionsView(n).Side(i)
            Next

            .Sort(.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            .AutoResizeRows()
        End With

    End Sub
    ''' <summary>
    ''' Shows page Index in every on-screen element and sets mPublic.CurrentPage, which the copy and
    ''' export members read. On Error Resume Next skips any failing statement and runs the rest.
    ''' lblM holds the 1-based page number, and the navigation handlers read it back. The closing
    ''' DoEvents lets the picture and grid repaint before the caller continues.
    ''' </summary>
    Public Sub PaintPage(ByVal Index As Short)
        On Error Resume Next
        Dim i As Integer = Index
        Dim k As Integer
        Dim j As Integer
        For k = 0 To 1
            mPublic.ColorLegend_Text(k).Text = "  " & mPublic.Fabric_Color_Legend(Index, k)
        Next k
        ' k = 0 selects the outside labels and k = 1 the inside labels. A label with empty text is
        ' hidden, and the others are shown only when ShowColorLabel is set.
        For k = 0 To 1
            If k = 0 Then
                For j = 0 To mPublic.ColorLabelIndex
                    If mPublic.OutsideColorTextLabel(i, k, j) <> "" Then
                        mPublic.ColorText_Out(j).Text = mPublic.OutsideColorTextLabel(i, k, j)
                        mPublic.ColorText_Out(j).Visible = mPublic.ShowColorLabel
                        mPublic.ColorText_Out(j).Top = mPublic.OutsideColorTextTop(i, k, j)
                    Else
                        mPublic.ColorText_Out(j).Visible = False
                    End If
                Next j
            Else
                For j = 0 To mPublic.ColorLabelIndex
                    If mPublic.InsideColorTextLabel(i, k, j) <> "" Then
                        mPublic.ColorText_In(j).Text = mPublic.InsideColorTextLabel(i, k, j)
                        mPublic.ColorText_In(j).Visible = mPublic.ShowColorLabel
                        mPublic.ColorText_In(j).Top = mPublic.InsideColorTextTop(i, k, j)
                    Else
                        mPublic.ColorText_In(j).Visible = False
                    End If
                Next j
            End If
        Next k

        picPanelTypePreview.Image = mPublic.PanelTypeDocument(i)

        lblProjectName.Text = mPublic.strTheProjectName
        lblPanelType.Text = mPublic.PanelTypeName(i)
        lblTypeDesc.Text = mPublic.PanelTypeDescription(i)
        lblM.Text = CStr(i + 1)
        lblN.Text = CStr(mPublic.TypeIndex)
        mPublic.CurrentPage = Index
        FillOptionGrid(Index)
        txtNote_1.Text = mPublic.Notes(Index, 0)
        txtNote_2.Text = mPublic.Notes(Index, 1)
        txtNote_3.Text = mPublic.Notes(Index, 2)
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Page index that NavigatePage moves and passes to PaintPage.
    ''' </summary>
    Private c As Short
    ''' <summary>
    ''' Moves c within 0 to TypeIndex - 1 and repaints. A move already at the limit only shows a
    ''' message. For example, with TypeIndex 4 and c = 3, "NextPage" and "Last" both report the last
    ''' page and repaint nothing.
    ''' </summary>
    Private Sub NavigatePage(ByVal currentPage As String, ByVal pg As Short)
        'modfiy page property
        Select Case currentPage
            Case "PrePage"
                If c <= 0 Then
                    MsgBox("This is the first page.", MsgBoxStyle.Information, "Print Preview")
                    Exit Sub
                Else
                    c -= 1
                End If
                PaintPage(c)
            Case "NextPage"
                If c = mPublic.TypeIndex - 1 Then
                    MsgBox("This is the last page.", MsgBoxStyle.Information, "Print Preview")
                    Exit Sub
                Else
                    c += 1
                End If
                PaintPage(c)
            Case "Last"
                If c = mPublic.TypeIndex - 1 Then
                    MsgBox("This is the last page.", MsgBoxStyle.Information, "Print Preview")
                    Exit Sub
                Else
                    c = mPublic.TypeIndex - 1
                End If
                PaintPage(c)

            Case "First"
                If c = 0 Then
                    MsgBox("This is the first page.", MsgBoxStyle.Information, "Print Preview")
                    Exit Sub
                Else
                    c = 0
                End If
                PaintPage(0)
        End Select

    End Sub
    ''' <summary>
    ''' Enter or Down moves to the next note box and Up to the previous one; PageDown, PageUp, Home
    ''' and End navigate pages. Other keys fall through to normal typing.
    ''' </summary>
    Private Sub TextBoxKeyDown(ByVal sender As TextBox, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim currentPage As Short = CInt(lblM.Text) - 1
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If sender Is txtNote_1 Then
                txtNote_2.Focus()
            ElseIf sender Is txtNote_2 Then
                txtNote_3.Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If sender Is txtNote_2 Then
                txtNote_1.Focus()
            ElseIf sender Is txtNote_3 Then
                txtNote_2.Focus()
            End If
        ElseIf e.KeyCode = Keys.PageDown Then
            NavigatePage("NextPage", currentPage)
        ElseIf e.KeyCode = Keys.PageUp Then
            NavigatePage("PrePage", currentPage)
        ElseIf e.KeyCode = Keys.Home Then
            NavigatePage("First", currentPage)
        ElseIf e.KeyCode = Keys.End Then
            NavigatePage("Last", currentPage)
        End If

    End Sub
    ''' <summary>
    ''' The length limit is recomputed after each key is handled.
    ''' </summary>
    Private Sub txtNote_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote_1.KeyDown
        Call TextBoxKeyDown(txtNote_1, e)
        MaxTextLength(txtNote_1)
    End Sub
    ''' <summary>
    ''' Clearing the selection on leave stops the text from staying highlighted.
    ''' </summary>
    Private Sub txtNote_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote_1.LostFocus
        txtNote_1.SelectionLength = 0
    End Sub
    Private Sub txtNote_2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote_2.KeyDown
        Call TextBoxKeyDown(txtNote_2, e)
        MaxTextLength(txtNote_2)
    End Sub
    Private Sub txtNote_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote_2.LostFocus
        txtNote_2.SelectionLength = 0
    End Sub
    Private Sub txtNote_3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote_3.KeyDown
        Call TextBoxKeyDown(txtNote_3, e)
        MaxTextLength(txtNote_3)
    End Sub

    Private Sub txtNote_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNote_3.LostFocus
        txtNote_3.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Allows up to 100 characters. Once the measured text is wider than 375 pixels, MaxLength is
    ''' fixed at the current length so nothing more can be typed. For example, 60 characters
    ''' measuring 380 wide give MaxLength 60. It runs on KeyDown, before the pressed key's character
    ''' is inserted.
    ''' </summary>
    Private Sub MaxTextLength(ByVal sender As TextBox)
        sender.MaxLength = 100
        If TextSize(sender.Text, sender.Font.Name, sender.Font.Size).Width > 375 Then
            sender.MaxLength = Len(sender.Text)
        End If
    End Sub
    ''' <summary>
    ''' Measures the text with a Graphics object from this control and a new font built from only
    ''' the name and size, so style is not included. Both are disposed before the size is returned.
    ''' </summary>
    Private Function TextSize(ByVal txt As String, ByVal fnt_name As String, ByVal fnt_size As Single) As SizeF
        Dim stxt As SizeF
        Dim fnt As New Font(fnt_name, fnt_size)
        Dim gr As Graphics
        gr = Me.CreateGraphics
        stxt = gr.MeasureString(txt, fnt)
        gr.Dispose()
        fnt.Dispose()
        Return stxt
    End Function
    Private Sub mnuWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWord.Click
        If Wait Then Exit Sub
        Export2Word()
    End Sub
    Private Sub mnuPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPDF.Click
    End Sub
    Private Sub mnuExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExcel.Click
        If Wait Then Exit Sub
        Export2Excel()
    End Sub
    ''' <summary>
    ''' Saves the notes of the page shown in lblM.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        If Wait Then Exit Sub
        SaveNotes(CShort(lblM.Text) - 1)
    End Sub
    Private Sub mnuPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPageSetup.Click
        If Wait Then Exit Sub
        PageSetup()
    End Sub

    ''' <summary>
    ''' Only sets the close flag; this control never acts on it.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ClosePreview = True

    End Sub
    Private Sub mnuBitmap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBitmap.Click
        If Wait Then Exit Sub
        SaveAsBitmap()
    End Sub
    ''' <summary>
    ''' Shows every page in turn so the option grid fills, sorts and auto-sizes, with a 500 ms pause
    ''' per page. It then copies the cells into OptionGridData(page, column, row) and also stores
    ''' the row heights and column widths per page. With TypeIndex 3 the pauses alone add 1.5
    ''' seconds. It finishes on page 0, and On Error Resume Next carries on past any failing
    ''' statement.
    ''' </summary>
    Public Sub PaintAllPages()
        On Error Resume Next
        Dim i As Short
        For i = 0 To mPublic.TypeIndex - 1
            PaintPage(i)
            Application.DoEvents()
            System.Threading.Thread.Sleep(500)
            Dim j As Integer
            ' Matches the ItemCount + 1 rows that FillOptionGrid created for this page.
            mPublic.OptionGridRows(i) = mPublic.PanelOptionsView(i).ItemCount + 1
            For j = 0 To CInt(mPublic.OptionGridRows(i)) - 1
                ' Column 1 is stored as text; the other cells are stored as the grid holds them.
                mPublic.OptionGridData(i, 1, j) = grdOption.Item(1, j).Value.ToString
                mPublic.OptionGridData(i, 2, j) = grdOption.Item(2, j).Value
                mPublic.OptionGridData(i, 3, j) = grdOption.Item(3, j).Value
                mPublic.OptionGridData(i, 4, j) = grdOption.Item(4, j).Value
                mPublic.OptionGridData(i, 5, j) = grdOption.Item(5, j).Value
                mPublic.OptionGridData(i, 0, j) = grdOption.Item(0, j).Value
                mPublic.OptionGridRowHeight(i, j) = grdOption.Rows(j).Height
            Next j
            mPublic.OptionGridColWidth(i, 0) = grdOption.Columns(0).Width
            mPublic.OptionGridColWidth(i, 1) = grdOption.Columns(1).Width
            mPublic.OptionGridColWidth(i, 2) = grdOption.Columns(2).Width
            mPublic.OptionGridColWidth(i, 3) = grdOption.Columns(3).Width
            mPublic.OptionGridColWidth(i, 4) = grdOption.Columns(4).Width
            mPublic.OptionGridColWidth(i, 5) = grdOption.Columns(5).Width

        Next i

        PaintPage(0)

    End Sub
    ''' <summary>
    ''' Each toggle flips its menu check, copies it into the flag, persists the flag and reflows the
    ''' panels.
    ''' </summary>
    Private Sub mnuFab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFab.Click
        If Wait Then Exit Sub
        With mnuFab
            .Checked = Not .Checked
            booShowFabricColorLegend = .Checked
            Call ShowFabricColorLegend()
            Call ChangePagelayout()
        End With
    End Sub
    Private Sub mnuSurface_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSurface.Click
        If Wait Then Exit Sub
        With mnuSurface
            .Checked = Not .Checked
            boolShowSurfaceColor = .Checked
            Call ShowSurfaceColorLegend()
            Call ChangePagelayout()
        End With
    End Sub
    ''' <summary>
    ''' Showing or hiding the page number does not change the panel layout.
    ''' </summary>
    Private Sub mnuPageNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPageNumber.Click
        If Wait Then Exit Sub
        With mnuPageNumber
            .Checked = Not .Checked
            boolShowPageNum = .Checked
            Call ShowPageNum()
        End With
    End Sub
    Private Sub mnuNoteBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNoteBox.Click
        If Wait Then Exit Sub
        With mnuNoteBox
            .Checked = Not .Checked
            boolShowNote = .Checked
            Call showNoteTextBox()
            Call ChangePagelayout()
        End With
    End Sub
    Private Sub mnuCharge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCharge.Click
        If Wait Then Exit Sub
        With mnuCharge
            .Checked = Not .Checked
            boolShowCharge = .Checked
            Call ShowCharges()
        End With
    End Sub
    ''' <summary>
    ''' Raises Clicked for every item, with the toolbar as sender, before dispatching on the item's
    ''' Tag, so each item needs a Tag. The current page comes from lblM.
    ''' </summary>
    Private Sub tbrPrint_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tbrPrint.ItemClicked
        Dim currentpag As Integer
        If Wait Then Exit Sub
        sender = tbrPrint
        RaiseEvent Clicked(sender, e)
        currentpag = CInt(lblM.Text) - 1
        Select Case e.ClickedItem.Tag.ToString
            Case "Save"
                SaveNotes(CShort(lblM.Text) - 1)
            Case "WordApp"
                Export2Word()
            Case "PDF"
            Case "ExcelApp"
                Export2Excel()
            Case "X"
                ClosePreview = True
            Case "Target"
                SetFormSize()
            Case "Preview"
                DoPrintPreview()
            Case "Print"
                DoPrint()
        End Select

    End Sub
    ''' <summary>
    ''' Only acts while Target is visible. It flips Minimazed and swaps the arrow image to match.
    ''' </summary>
    Private Sub SetFormSize()
        If Not Target.Visible Then Exit Sub
        If Not Minimazed Then
            Me.Minimazed = True
            Me.Target.Image = My.Resources.arrowGreenDown
        Else
            Minimazed = False
            Me.Target.Image = My.Resources.arrowGreenup
        End If
    End Sub
    ''' <summary>
    ''' Replaces the clipboard contents with the current page's image under the "Bitmap" format.
    ''' </summary>
    Private Sub CopyToClipboard()
        Clipboard.Clear()
        Clipboard.SetData("Bitmap", mPublic.PanelTypeDocument(mPublic.CurrentPage))
    End Sub
    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click, Copy.Click
        If Wait Then Exit Sub
        Me.CopyToClipboard()
        bCopy = True
    End Sub
    ''' <summary>
    ''' Sets PasteToAutoCAD, copies the current image and raises Click with the PastToACAD item as
    ''' sender. This control never resets the flag.
    ''' </summary>
    Private Sub pastToACAD_Click(sender As Object, e As EventArgs) Handles mnuPasteToACAD.Click, PastToACAD.Click
        PasteToAutoCAD = True
        Me.CopyToClipboard()
        sender = PastToACAD
        RaiseEvent Click(sender, e)
    End Sub
    Public Property PasteToAutoCAD() As Boolean
        Get
            Return pasted
        End Get
        Set(ByVal Value As Boolean)
            pasted = Value
        End Set
    End Property
    ''' <summary>
    ''' Image of the page last shown by PaintPage.
    ''' </summary>
    Public ReadOnly Property PanelTypeToExport() As Bitmap
        Get
            Return mPublic.PanelTypeDocument(mPublic.CurrentPage)
        End Get
    End Property
    Private Sub Last_Click(sender As Object, e As EventArgs) Handles Last.Click
        NavigatePage("Last", CInt(lblM.Text) - 1)
    End Sub
    Private Sub First_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles First.Click
        If Wait Then Exit Sub
        NavigatePage("First", CInt(lblM.Text) - 1)
    End Sub
    Private Sub PrePage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrePage.Click
        If Wait Then Exit Sub
        NavigatePage("PrePage", CInt(lblM.Text) - 1)
    End Sub
    Private Sub NextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextPage.Click
        If Wait Then Exit Sub
        NavigatePage("NextPage", CInt(lblM.Text) - 1)
    End Sub

    ''' <summary>
    ''' Loads every display flag from the INI file, defaulting to "True", and applies it to its menu
    ''' check and panel. It then reflows the layout. When mPublic.showColorLegend is off, both
    ''' legend menus are hidden and both legends forced off. The Show methods then write those False
    ''' values to the INI file.
    ''' </summary>
    Public Sub GetPageLayout()
        ' show surface locetion print
        pnlSurface.BackgroundImage = SurfaceLegendImage() '= image of surface and vertice position
        pnlSurface.Visible = True
        'get option grid size
        OptionGridHeight = pnlOptions.Height
        typeHeight = pnlType.Height 'type height
        If mPublic.showColorLegend Then
            mnuSurface.Visible = True
            mnuFab.Visible = True
            boolShowSurfaceColor = cmm.INI_Read("Print", "Surface Color", mPublic.strINIPath, "True")
            mnuSurface.Checked = boolShowSurfaceColor
            booShowFabricColorLegend = cmm.INI_Read("Print", "Fabric Color", mPublic.strINIPath, "True")
            mnuFab.Checked = booShowFabricColorLegend
        Else
            mnuSurface.Visible = False
            mnuFab.Visible = False
            boolShowSurfaceColor = False
            booShowFabricColorLegend = False
        End If

        Call ShowSurfaceColorLegend() 'show surface color legend
        Call ShowFabricColorLegend() ' show fabric legend

        boolShowPageNum = cmm.INI_Read("Print", "Page Label", mPublic.strINIPath, "True")
        mnuPageNumber.Checked = boolShowPageNum
        Call ShowPageNum() 'show page number

        boolShowNote = cmm.INI_Read("Print", "Note TextBox", mPublic.strINIPath, "True")
        mnuNoteBox.Checked = boolShowNote
        Call showNoteTextBox() 'show empty note box

        boolShowCharge = cmm.INI_Read("Print", "Charge", mPublic.strINIPath, "True")
        mnuCharge.Checked = boolShowCharge
        Call ShowCharges() 'show charge
        Application.DoEvents()
        Call ChangePagelayout()

    End Sub


    ''' <summary>
    ''' The color-text labels are built after InitializeComponent because they are parented to
    ''' pnlType.
    ''' </summary>
    Public Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.
        SetControlArray()

    End Sub

    ''' <summary>
    ''' Fills the note boxes with page 0's notes. Any error, such as Notes not yet holding data, is
    ''' ignored and the boxes stay as they are.
    ''' </summary>
    Private Sub TorraZoPreview_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            txtNote_1.Text = mPublic.Notes(0, 0)
            txtNote_2.Text = mPublic.Notes(0, 1)
            txtNote_3.Text = mPublic.Notes(0, 2)
        Catch ex As Exception

        End Try
    End Sub

End Class
