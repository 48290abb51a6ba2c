' Prints a DataGridView, together with surface, legend, panel-type and note sections, onto the
' pages of a PrintDocument, moving a shared drawing cursor held in CurrentX and CurrentY. The
' constructor reads the page size and margins. Calculate measures the columns and splits the
' visible ones into blocks that fit the printable width. Each Draw method starts from XPosition,
' draws at the cursor and then moves CurrentY down past what it drew. DrawDataGridView prints rows
' from the shared CurrentRow until a page fills, and it goes on to the next column block when the
' rows run out. It returns False only after the last block, and its True or False result tells
' whether another page is needed. PageNumber and CurrentRow are Shared, so they carry over from
' page to page and each new instance resets them.
Imports System.Drawing.Printing

Public Class cPrintPreview
    Private TheDataGridView As DataGridView

    Private ThePrintDocument As System.Drawing.Printing.PrintDocument

    Private IsCenterOnPage As Boolean
    Private IsWithPaging As Boolean

    ''' <summary>
    ''' Shared across all instances. DrawPageNumber increments it only when paging is on, and
    ''' Calculate does its measuring only while it is still 0.
    ''' </summary>
    Private Shared PageNumber As Integer

    ''' <summary>
    ''' PaperSize reports hundredths of an inch; the constructor swaps width and height for
    ''' landscape, so PageWidth is always the horizontal extent of the page.
    ''' </summary>
    Private PageWidth As Integer
    Private PageHeight As Integer

    Private LeftMargin As Integer
    Private TopMargin As Integer
    Private RightMargin As Integer
    Private BottomMargin As Integer

    ''' <summary>
    ''' Drawing cursor used by every Draw method: each section draws at it and moves CurrentY down
    ''' past itself, so the order of calls sets the vertical layout of the page.
    ''' </summary>
    Public CurrentY As Single
    Public CurrentX As Single

    Private RowHeaderHeight As Single
    ''' <summary>
    ''' Calculate adds each row's height plus 2 once for every visible column, so it ends up with
    ''' visible columns × rows entries.
    ''' </summary>
    Private RowsHeight As ArrayList

    ''' <summary>
    ''' Measured print width per grid column, indexed like TheDataGridView.Columns; hidden columns
    ''' hold 0 so that Calculate's lookups by column index stay aligned.
    ''' </summary>
    Private ColumnsWidth As ArrayList
    ''' <summary>
    ''' Sum of the measured widths of the visible columns; Calculate compares it with the printable
    ''' width to decide whether the columns must be split into blocks.
    ''' </summary>
    Private TheDataGridViewWidth As Single

    'Print Page Informations
    Private TheTypeViewWidth As Single = 500
    ''' <summary>
    ''' mColumnPoints holds one two-element array per column block, {first column index, exclusive
    ''' end index}; mColumnPointsWidth holds that block's measured width at the same position.
    ''' </summary>
    Private mColumnPoints, mColumnPointsWidth As ArrayList
    ''' <summary>
    ''' Index of the column block being printed; DrawRows advances it after a block's last row and
    ''' wraps it back to 0 after the last block.
    ''' </summary>
    Private mColumnPoint As Integer

    'Define Font
    Private Fnt As New Font("Arial", 8.25, FontStyle.Regular, GraphicsUnit.Point)

    ''' <summary>
    ''' Shared index of the next grid row to print, so a page break inside DrawRows resumes at this
    ''' row on the next page.
    ''' </summary>
    Shared CurrentRow As Integer = 0

    Public Sub New(ByRef aDataGridView As DataGridView, ByRef aPrintDocument As System.Drawing.Printing.PrintDocument, CenterOnPage As Boolean, WithPaging As Boolean)
        TheDataGridView = aDataGridView
        ThePrintDocument = aPrintDocument
        IsCenterOnPage = CenterOnPage
        IsWithPaging = WithPaging

        ' PageNumber and CurrentRow are Shared, so they are reset here to make each new instance
        ' start from the first page and the first row.
        PageNumber = 0

        RowsHeight = New ArrayList
        ColumnsWidth = New ArrayList

        'Initial Print Columns Point and their Width
        mColumnPoints = New ArrayList()
        mColumnPointsWidth = New ArrayList()

        'Calculate Page size
        If Not ThePrintDocument.DefaultPageSettings.Landscape Then
            PageWidth = ThePrintDocument.DefaultPageSettings.PaperSize.Width
            PageHeight = ThePrintDocument.DefaultPageSettings.PaperSize.Height
        Else
            PageHeight = ThePrintDocument.DefaultPageSettings.PaperSize.Width
            PageWidth = ThePrintDocument.DefaultPageSettings.PaperSize.Height
        End If

        LeftMargin = ThePrintDocument.DefaultPageSettings.Margins.Left
        TopMargin = ThePrintDocument.DefaultPageSettings.Margins.Top
        RightMargin = ThePrintDocument.DefaultPageSettings.Margins.Right
        BottomMargin = ThePrintDocument.DefaultPageSettings.Margins.Bottom

        CurrentRow = 0

        CurrentY = 0
        CurrentX = 0

    End Sub
    ''' <summary>
    ''' Builds ColumnsWidth and the column blocks. It must run before XPosition or any Draw method,
    ''' because those index mColumnPointsWidth(mColumnPoint), and it does nothing once a numbered
    ''' page has been drawn.
    ''' </summary>
    Public Sub Calculate(ByVal g As Graphics)
        If PageNumber = 0 Then 'just make this code snippet run once

            'Define a string size holder
            Dim TheSize As New SizeF
            Dim aFont As Font
            Dim ColWidth As Single
            Dim rowindex As Integer
            Dim ColumnIndex As Integer
            Dim ColumnWidth As Single
            Dim columnPoint As Integer
            Dim columnPointWidth As Integer
            Dim columnStartPoint As Integer
            Dim tmpWidth As Single
            Dim widthTotal As Single

            TheDataGridViewWidth = 0
            For ColumnIndex = 0 To TheDataGridView.Columns.Count - 1

                If TheDataGridView.Columns(ColumnIndex).Visible Then

                    aFont = TheDataGridView.ColumnHeadersDefaultCellStyle.Font

                    If aFont Is Nothing Then
                        aFont = TheDataGridView.DefaultCellStyle.Font
                    End If

                    ' A column's width starts as the larger of its header text width and its
                    ' on-screen width, then grows to fit the widest trimmed cell text.
                    TheSize = g.MeasureString(TheDataGridView.Columns(ColumnIndex).HeaderText, aFont)
                    ColWidth = TheSize.Width
                    ColumnWidth = TheDataGridView.Columns(ColumnIndex).Width

                    If ColWidth < ColumnWidth Then
                        ColWidth = ColumnWidth
                    End If

                    ' Overwritten for each visible column, so it ends as the last visible header's
                    ' text height; DrawHeader later replaces it with ColumnHeadersHeight.
                    RowHeaderHeight = TheSize.Height

                    For rowindex = 0 To TheDataGridView.Rows.Count - 1

                        aFont = TheDataGridView.Rows(rowindex).DefaultCellStyle.Font

                        If aFont Is Nothing Then
                            aFont = TheDataGridView.DefaultCellStyle.Font
                        End If

                        RowsHeight.Add(TheDataGridView.Rows(rowindex).Height + 2)

                        ' Empty cells are not measured, so TheSize then still holds the previous
                        ' measurement when it is compared below.
                        If TheDataGridView.Rows(rowindex).Cells(ColumnIndex).Value <> Nothing Then
                            TheSize = g.MeasureString(TheDataGridView.Rows(rowindex).Cells(ColumnIndex).Value.ToString().Trim(), aFont)
                        End If

                        If TheSize.Width > ColWidth Then
                            ColWidth = TheSize.Width
                        End If
                    Next

                    ' Adds 8 units of padding per column, e.g. widest text 92 gives a print width
                    ' of 100.
                    ColWidth = ColWidth + 8

                    ColumnsWidth.Add(ColWidth)

                    'add column width to grid view only visible
                    If TheDataGridView.Columns(ColumnIndex).Visible Then
                        TheDataGridViewWidth += ColWidth
                    End If
                Else
                    'keep the list aligned with the column indexes
                    ColumnsWidth.Add(0.0F)
                End If
            Next

            ' The first block starts at the first visible column; if no column is visible the
            ' start stays 0.
            columnStartPoint = 0
            For columnPoint = 0 To TheDataGridView.Columns.Count - 1
                If TheDataGridView.Columns(columnPoint).Visible Then
                    columnStartPoint = columnPoint
                    Exit For
                End If
            Next

            'add print width which is the last columns to print
            columnPointWidth = TheDataGridView.Columns.Count
            ' columnPointWidth becomes one past the last visible column, the exclusive end of the
            ' single block used when everything fits; with no visible column it stays
            ' Columns.Count.
            For columnPoint = TheDataGridView.Columns.Count - 1 To 0 Step -1
                If TheDataGridView.Columns(columnPoint).Visible Then
                    columnPointWidth = columnPoint + 1
                    Exit For
                End If
            Next

            tmpWidth = TheDataGridViewWidth
            ' Printable width between the side margins, e.g. 850 - 100 - 100 = 650.
            widthTotal = CSng(PageWidth) - CSng(LeftMargin) - RightMargin

            ' Columns are packed greedily from left to right: a column that overflows starts a new
            ' block, unless it is the block's first column, so an over-wide column gets a block of
            ' its own. Example with widthTotal 650 and widths 300, 250, 200: the running totals
            ' are 300, 550 and 750. At column 2 the block {0, 2} with width 550 is stored, and a
            ' new block starts at 2 with 200.
            If TheDataGridViewWidth > widthTotal Then
                tmpWidth = 0

                For columnPoint = 0 To TheDataGridView.Columns.Count - 1
                    If TheDataGridView.Columns(columnPoint).Visible Then
                        tmpWidth += Me.ColumnsWidth(columnPoint)
                        If tmpWidth > widthTotal AndAlso columnPoint <> columnStartPoint Then
                            tmpWidth -= Me.ColumnsWidth(columnPoint)
                            mColumnPoints.Add({columnStartPoint, columnPointWidth})
                            mColumnPointsWidth.Add(tmpWidth)
                            columnStartPoint = columnPoint
                            tmpWidth = Me.ColumnsWidth(columnPoint)
                        End If
                    End If
                    ' Updated for every column, visible or not. When the next overflow closes a
                    ' block, it still holds the overflowing column's index, which is the previous
                    ' block's exclusive end.
                    columnPointWidth = columnPoint + 1
                Next

            End If

            ' Stores the final block, or the only block when the grid fits. In the example this is
            ' {2, 3} with width 200; on the split path the end is Columns.Count because the loop
            ' leaves columnPointWidth there.
            mColumnPoints.Add({columnStartPoint, columnPointWidth})
            mColumnPointsWidth.Add(tmpWidth)
            mColumnPoint = 0
        End If
    End Sub
    ''' <summary>
    ''' Centring uses the current column block's width, so the surface, legend, panel and notes
    ''' sections move with mColumnPoint too. Example: 100 + (850 - 100 - 100 - 550) / 2 = 150.
    ''' </summary>
    Private Function XPosition() As Single
        'function handle the column x-position
        Return IIf(IsCenterOnPage, CSng(LeftMargin) + (CSng(PageWidth) - CSng(RightMargin) - LeftMargin - mColumnPointsWidth(mColumnPoint)) / 2.0, CSng(LeftMargin))
    End Function
    ''' <summary>
    ''' Only this method and the constructor reset CurrentY, so it has to be called at the start of
    ''' every page. With paging on, the label is drawn right-aligned 20 units inside the right
    ''' margin, and CurrentY moves below it.
    ''' </summary>
    Public Sub DrawPageNumber(ByVal g As Graphics)
        'Draw top page number with text
        Me.CurrentY = TopMargin
        If IsWithPaging Then
            PageNumber += 1
            Dim pageNumberStr As String
            pageNumberStr = "Page " + PageNumber.ToString()
            g.DrawString(pageNumberStr, Me.Fnt, Brushes.Black, PageWidth - RightMargin - g.MeasureString(pageNumberStr, Me.Fnt).Width - 20, Me.CurrentY)
            Me.CurrentY += g.MeasureString(pageNumberStr, Me.Fnt).Height
        End If
    End Sub
    ''' <summary>
    ''' Draws the surface image at the block's left edge inside a frame TheTypeViewWidth wide and 5
    ''' units taller than the image, then moves CurrentY past the frame. Nothing is drawn or moved
    ''' when showSurface is False.
    ''' </summary>
    Public Sub DrawSurfaceImage(ByVal g As Graphics, showSurface As Boolean)
        If showSurface Then
            Me.CurrentX = XPosition()
            g.DrawImage(mPublic.surfaceImage, Me.CurrentX, Me.CurrentY)

            Dim rect As New Rectangle(CInt(Me.CurrentX), CInt(Me.CurrentY), CInt(TheTypeViewWidth), mPublic.surfaceImage.Height + 5)
            g.DrawRectangle(Pens.Black, rect)

            Me.CurrentY += mPublic.surfaceImage.Height + 5
        End If
    End Sub
    ''' <summary>
    ''' Draws a 40-unit frame with the first two legend texts inside it. CurrentY advances by 3,
    ''' plus each line's height plus 1, which need not add up to the frame's 40; the Using block
    ''' disposes the font afterwards.
    ''' </summary>
    Public Sub DrawFabricLedgend(ByVal g As Graphics, showLedgend As Boolean)
        If showLedgend Then
            Me.CurrentX = XPosition()

            Using Fnt2 As New Font("Vrinda", 11.25, FontStyle.Regular, GraphicsUnit.Point)

            Dim rect As New Rectangle(CInt(Me.CurrentX), CInt(Me.CurrentY), CInt(TheTypeViewWidth), 40)

            g.DrawRectangle(Pens.Black, rect)

            Me.CurrentY += 3

            For i As Integer = 0 To 1
                g.DrawString(mPublic.ColorLegend_Text(i).Text, Fnt2, Brushes.Black, Me.CurrentX, Me.CurrentY)
                Me.CurrentY = Me.CurrentY + (g.MeasureString(mPublic.ColorLegend_Text(i).Text, Fnt2).Height + 1)
            Next
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Frames a panel-type image with room for the info lines below it (image height + 70) and then
    ''' hands over to DrawPanelInfo. If the image for Index is Nothing, the whole section, info
    ''' included, is skipped and the cursor is left unchanged.
    ''' </summary>
    Public Sub DrawPanelType(ByVal g As Graphics, ByVal Index As Integer, showType As Boolean)
        If mPublic.PanelTypeDocument(Index) Is Nothing Then Exit Sub

        Me.CurrentX = XPosition()

        Dim rect As New Rectangle(CInt(Me.CurrentX), CInt(Me.CurrentY), CInt(TheTypeViewWidth), mPublic.PanelTypeDocument(Index).Height + 20 + 50)
        g.DrawRectangle(Pens.Black, rect)

        If IsCenterOnPage Then
            ' Centres the image in the frame, e.g. a 500-unit frame and a 300-unit image put the
            ' image 100 units right of the frame edge.
            Me.CurrentX = Me.CurrentX + ((TheTypeViewWidth - mPublic.PanelTypeDocument(Index).Width) / 2)
        Else
            Me.CurrentX = Me.CurrentX + 5
        End If
        Me.CurrentY += 1

        g.DrawImage(mPublic.PanelTypeDocument(Index), Me.CurrentX, Me.CurrentY + 2)

        ' CurrentY ends at 1 + image height + 15 below the frame top, which is where the info text
        ' starts.
        Me.CurrentY = Me.CurrentY + mPublic.PanelTypeDocument(Index).Height + 15

        DrawPanelInfo(g, Index, showType)

    End Sub
    ''' <summary>
    ''' Writes the panel name, description and project name as three lines, 5 units in from the
    ''' block's left edge. When showType is True it also writes a one-based "Type n of" label right
    ''' of the image on the first line, reading PanelTypeDocument(Index).Width, so the image must
    ''' exist then.
    ''' </summary>
    Public Sub DrawPanelInfo(ByVal g As Graphics, ByVal Index As Integer, showType As Boolean)

        Me.CurrentX = XPosition()

        If showType Then
            g.DrawString("Type " & Index + 1 & " of " & TypeIndex, Me.Fnt, Brushes.Black, Me.CurrentX + mPublic.PanelTypeDocument(Index).Width + 30, Me.CurrentY)
        End If

        Me.CurrentX += 5
        g.DrawString("Panel Type: " & mPublic.PanelTypeName(Index), Me.Fnt, Brushes.Black, Me.CurrentX, Me.CurrentY)
        ' All three lines advance by the measured height of the panel name, with 1, 1 and 5 extra
        ' units, so the gap after the project line is the largest.
        Me.CurrentY = Me.CurrentY + (g.MeasureString(mPublic.PanelTypeName(Index), Me.Fnt).Height + 1)

        g.DrawString("Type Description: " & mPublic.PanelTypeDescription(Index), Me.Fnt, Brushes.Black, Me.CurrentX, Me.CurrentY)
        Me.CurrentY = Me.CurrentY + (g.MeasureString(mPublic.PanelTypeName(Index), Me.Fnt).Height + 1)

        g.DrawString("Project Name: " & mPublic.strTheProjectName, Me.Fnt, Brushes.Black, Me.CurrentX, Me.CurrentY)
        Me.CurrentY = Me.CurrentY + (g.MeasureString(mPublic.PanelTypeName(Index), Me.Fnt).Height + 5)
    End Sub
    ''' <summary>
    ''' Prints three note lines for index, 20 units apart, with a rule TheTypeViewWidth long under
    ''' the first two. The 5-unit gap is added even when showNote is False.
    ''' </summary>
    Public Sub DrawNotes(ByVal g As Graphics, showNote As Boolean, index As Integer)
        Me.CurrentY += 5
        If showNote Then

            Me.CurrentX = XPosition()

            'draw line time
            For j = 0 To 2
                g.DrawString(Notes(index, j), Me.Fnt, Brushes.Black, Me.CurrentX, Me.CurrentY)
                Me.CurrentY += 20
                If j <> 2 Then
                    g.DrawLine(Pens.Black, Me.CurrentX, Me.CurrentY, Me.CurrentX + TheTypeViewWidth, Me.CurrentY)
                    Me.CurrentY += 1
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Draws the current block's header cells at the cursor, falling back to the grid's default
    ''' style for an empty color or a missing font. Cell widths come from
    ''' mPublic.OptionGridColWidth, not from Calculate's measurements, while XPosition still centres
    ''' on the measured block width.
    ''' </summary>
    Private Sub DrawHeader(ByVal g As Graphics, index As Integer)
        'draw columns to preview
        Try

            Dim theFont As Font
            Dim theBrush As Brush
            Dim aColor As Color
            Dim rectf As RectangleF
            Dim strFormat As New StringFormat()
            strFormat.Trimming = StringTrimming.Word
            strFormat.FormatFlags = StringFormatFlags.NoClip Or StringFormatFlags.NoWrap Or StringFormatFlags.LineLimit
            ' A block is {first column, exclusive end}, hence the loop bound columnEnd - 1 below.
            Dim columnStart As Integer = mColumnPoints(mColumnPoint).GetValue(0)
            Dim columnEnd As Integer = mColumnPoints(mColumnPoint).GetValue(1)
            Dim columnValue As Integer
            Dim colObject As DataGridViewColumn
            Dim columnWidth As Single
            Dim rec As RectangleF

            CurrentX = XPosition()
            ' The grid's configured header height replaces the text height measured in Calculate,
            ' both for the fill and for the cursor step.
            RowHeaderHeight = TheDataGridView.ColumnHeadersHeight

            'set color color font
            aColor = TheDataGridView.ColumnHeadersDefaultCellStyle.ForeColor

            If aColor.IsEmpty Then
                aColor = TheDataGridView.DefaultCellStyle.ForeColor
            End If

            theBrush = New SolidBrush(aColor)

            'set backcolor font
            aColor = TheDataGridView.ColumnHeadersDefaultCellStyle.BackColor

            If aColor.IsEmpty Then
                aColor = TheDataGridView.DefaultCellStyle.BackColor
            End If

            Dim theHeaderBackColor = New SolidBrush(aColor)

            Dim pen = New Pen(TheDataGridView.GridColor, 1)

            theFont = TheDataGridView.ColumnHeadersDefaultCellStyle.Font

            If theFont Is Nothing Then
                theFont = TheDataGridView.DefaultCellStyle.Font
            End If

            For columnValue = columnStart To columnEnd - 1
                If Not TheDataGridView.Columns(columnValue).Visible Then
                    Continue For
                End If

                colObject = TheDataGridView.Columns(columnValue)
                columnWidth = mPublic.OptionGridColWidth(index, columnValue)
                'alignment
                If TheDataGridView.ColumnHeadersDefaultCellStyle.Alignment.ToString().Contains("Right") Then
                    strFormat.Alignment = StringAlignment.Far
                ElseIf TheDataGridView.ColumnHeadersDefaultCellStyle.Alignment.ToString().Contains("Center") Then
                    strFormat.Alignment = StringAlignment.Center
                Else
                    strFormat.Alignment = StringAlignment.Near
                End If

                rectf = New RectangleF(CurrentX, CurrentY, columnWidth, RowHeaderHeight)
                g.FillRectangle(theHeaderBackColor, rectf)

                'draw header text
                rec = New RectangleF(CurrentX, CurrentY, columnWidth, RowHeaderHeight)

                g.DrawString(colObject.HeaderText, theFont, theBrush, rec, strFormat)

                If TheDataGridView.ColumnHeadersBorderStyle <> DataGridViewHeaderBorderStyle.None Then
                    g.DrawRectangle(Pens.Black, CurrentX, CurrentY, columnWidth, RowHeaderHeight)
                End If

                Me.CurrentX += columnWidth
            Next

            theBrush.Dispose()
            theHeaderBackColor.Dispose()
            pen.Dispose()

            ' Moves the cursor below the header so DrawRows starts its first row directly under
            ' it.
            Me.CurrentY += RowHeaderHeight

        Catch ex As Exception
            ' On an exception the message is shown and CurrentY is not advanced past the header.
            MsgBox(ex.ToString(), MsgBoxStyle.Information, "draw grid header")
        End Try
    End Sub
    ''' <summary>
    ''' Prints rows of the current column block, starting at the shared CurrentRow, and repeats the
    ''' block's header at the top of every page. It returns True when the page filled mid-block or
    ''' more blocks remain, and False only after the last row of the last block. Cell text, widths
    ''' and heights come from mPublic's stored grid data for index, and gridRows bounds the rows.
    ''' </summary>
    Private Function DrawRows(g As Graphics, index As Integer, gridCols As Integer, gridRows As Integer) As Boolean
        'draw data
        DrawHeader(g, index)

        Dim pen = New Pen(TheDataGridView.GridColor, 1)
        Dim cellFont As Font
        Dim rectf As RectangleF
        Dim strFormat As New StringFormat()
        strFormat.Trimming = StringTrimming.Word
        strFormat.FormatFlags = StringFormatFlags.LineLimit Or StringFormatFlags.NoWrap
        Dim columnValue As Integer
        Dim columnStart As Integer
        Dim columnEnd As Integer
        Dim columnWidth As Single
        Dim aColor As Color
        Dim theBrush As Brush
        Dim rowBackColor As Color
        Dim rowBrush As Brush
        Dim altRowBrush As Brush
        Dim CurrentXTmp As Single
        Dim stringValue As String
        Dim rec As RectangleF

        While CurrentRow < gridRows

            'set cell font
            cellFont = TheDataGridView.DefaultCellStyle.Font

            'set cell font color
            aColor = TheDataGridView.DefaultCellStyle.ForeColor
            theBrush = New SolidBrush(aColor)

            'set rowfont
            rowBackColor = Color.White
            rowBrush = New SolidBrush(rowBackColor)
            altRowBrush = New SolidBrush(rowBackColor)

            CurrentXTmp = XPosition()

            ' The row background spans the block's measured width, while the cells drawn over it
            ' use OptionGridColWidth, so the two widths can differ.
            rectf = New RectangleF(CurrentXTmp, Me.CurrentY, mColumnPointsWidth(mColumnPoint), mPublic.OptionGridRowHeight(index, CurrentRow))

            If (CurrentRow Mod 2 = 0) Then
                g.FillRectangle(rowBrush, rectf)
            Else
                g.FillRectangle(altRowBrush, rectf)
            End If

            columnStart = mColumnPoints(mColumnPoint).GetValue(0)
            columnEnd = mColumnPoints(mColumnPoint).GetValue(1) - 1

            For columnValue = columnStart To columnEnd
                If Not TheDataGridView.Columns(columnValue).Visible Then
                    Continue For
                End If

                'if alignment align text
                If TheDataGridView.Columns(columnValue).DefaultCellStyle.Alignment.ToString().Contains("Right") Then
                    strFormat.Alignment = StringAlignment.Far
                ElseIf TheDataGridView.Columns(columnValue).DefaultCellStyle.Alignment.ToString().Contains("Center") Then
                    strFormat.Alignment = StringAlignment.Center
                Else
                    strFormat.Alignment = StringAlignment.Near
                End If

                columnWidth = mPublic.OptionGridColWidth(index, columnValue)

                rec = New RectangleF(CurrentXTmp, Me.CurrentY, columnWidth, mPublic.OptionGridRowHeight(index, CurrentRow))

                ' Cell text comes from OptionGridData by column and row, not from the
                ' DataGridView's own cells.
                stringValue = mPublic.OptionGridData(index, columnValue, CurrentRow)

                g.DrawString(stringValue, cellFont, theBrush, rec, strFormat)

                If TheDataGridView.CellBorderStyle <> DataGridViewCellBorderStyle.None Then
                    g.DrawRectangle(pen, CurrentXTmp, Me.CurrentY, columnWidth, mPublic.OptionGridRowHeight(index, CurrentRow))
                End If

                CurrentXTmp += columnWidth
            Next

            theBrush.Dispose()
            rowBrush.Dispose()
            altRowBrush.Dispose()

            Me.CurrentY += mPublic.OptionGridRowHeight(index, CurrentRow)

            ' The row that crosses the limit is printed in full, and the next row waits for a new
            ' page. Example: height 1100 and margins of 100 give a limit of 900; a row ending at
            ' 905 returns True with CurrentRow pointing at the row after it.
            If CInt(Me.CurrentY) > PageHeight - TopMargin - BottomMargin Then
                CurrentRow += 1
                pen.Dispose()
                Return True
            End If
            CurrentRow += 1
        End While

        ' All rows of this block are done, so rows restart at 0 and the next column block is
        ' selected; the next page prints the following columns for every row again.
        CurrentRow = 0
        pen.Dispose()
        mColumnPoint += 1

        ' After the last block the index wraps to 0 and False ends the run; otherwise True asks
        ' for a page for the next block.
        If mColumnPoint = mColumnPoints.Count Then
            mColumnPoint = 0
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Called once per page for the grid; the result tells whether another page is needed. Any
    ''' exception is shown in a message box and returns False, which ends the grid pages.
    ''' </summary>
    Public Function DrawDataGridView(ByRef g As Graphics, index As Integer, GridCols As Integer, GridRows As Integer) As Boolean
        'Drawing the  gridview function 
        Try
            Dim DrawMore As Boolean
            DrawMore = DrawRows(g, index, GridCols, GridRows)
            Return DrawMore
        Catch ex As Exception
            MsgBox(ex.Message.ToString() + ControlChars.Cr + ex.ToString(), MsgBoxStyle.Information, "Error print grid")
            Return False
        End Try
    End Function

End Class
