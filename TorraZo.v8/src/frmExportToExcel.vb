' Exports the pictures of checked panel types into an Excel worksheet, driving Excel through COM
' automation. The user first creates a workbook with bntNew or browses to an existing one with
' bntExist and bntOpen, which run BrowseExcelFile and then OpenExcelWorkbook. These set FilePath
' and, through txtBook's TextChanged handler, the shared BookName. bntOk then runs
' ExportToExcelApp, which scales each checked picture by the cmbSize percentage and pastes it at
' Excel's active cell, one row lower for each picture, after which bntOk puts the unscaled
' pictures back from PanelTypeDocument_tmp. bntSave then saves the active workbook in place or
' saves it as FilePath plus BookName.
Imports SelreBex.v8
Imports System.IO


Public Class frmExportToExcel
    Dim ExcelError As Boolean
    ''' <summary>
    ''' Folder of the current workbook, including its trailing separator; it is set by
    ''' BrowseExcelFile or CreateNewExcelWorkbook and read when opening and saving.
    ''' </summary>
    Dim FilePath As String
    ''' <summary>
    ''' Count of checked panel types, rebuilt on each bntOk click.
    ''' </summary>
    Dim selectedItem As Integer
    Private cmm As New cComm

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf frmExportExcel_Load
    End Sub

    Private Sub bntClose_Click(sender As Object, e As System.EventArgs) Handles bntClose.Click
        Me.Close()
    End Sub
    Private Sub bntNew_Click(sender As Object, e As System.EventArgs) Handles bntNew.Click
        Me.Cursor = Cursors.WaitCursor
        ' bntOpen stays disabled after a new workbook is made until bntExist enables it again.
        bntOpen.Enabled = False
        CreateNewExcelWorkbook()
        bntOk.Focus()
        ' Lets the form repaint before the wait cursor is cleared.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Turns an absolute cell address into a plain one by removing every "$", for example "$B$3"
    ''' becomes "B3".
    ''' </summary>
    Private Function GetSelectedRange(tmp As String) As String
        Dim index As Integer
        While True
            index = tmp.IndexOf("$")
            If index >= 0 Then
                tmp = tmp.Remove(index, 1)
            Else
                Exit While
            End If
        End While
        Return tmp
    End Function
    Private Sub bntOpen_Click(sender As Object, e As System.EventArgs) Handles bntOpen.Click
        Me.Cursor = Cursors.WaitCursor
        ' The workbook is opened only when the browse returned True, that is when a file was
        ' picked, it differs from the current book and it could be opened.
        If BrowseExcelFile() = True Then
            OpenExcelWorkbook()
            bntOk.Focus()
            System.Windows.Forms.Application.DoEvents()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub bntExist_Click(sender As Object, e As System.EventArgs) Handles bntExist.Click
        bntOpen.Enabled = True
        ' Calls the Open handler directly once the button is enabled, so one click browses and
        ' opens.
        bntOpen_Click(bntOpen, e)
    End Sub
    Private Function BrowseExcelFile() As Boolean
        Dim result As Boolean
        Dim fileToOpen As Stream = Nothing
        Dim BookName As String
        Dim index As Integer

        Dim openFileDialog1 As New OpenFileDialog()
        With openFileDialog1
            .Title = "Browse for Excel file..."
            .Filter = "All Microsoft Office Excel Files (*.xls)|*.xls|All Files  (*.*)|*.*"
            .InitialDirectory = strTheProjectPath
            .DefaultExt = ".xls"

            If .ShowDialog() = DialogResult.OK Then
                index = InStrRev(.FileName, Path.DirectorySeparatorChar)
                BookName = .FileName.Substring(index)
                ' InStrRev is 1-based, so for "C:\a\b.xls" it returns 5: BookName is "b.xls" and
                ' FilePath keeps the trailing separator ("/" under Mono), "C:\a\".
                FilePath = New String(.FileName.ToCharArray(0, index))
                ' Picking the book that txtBook already names returns False, so that book is not
                ' opened a second time.
                If BookName = txtBook.Text Then
                    result = False
                Else
                    Try
                        ' Opening the stream only checks that the file can be read; it is closed
                        ' again at once.
                        fileToOpen = openFileDialog1.OpenFile()
                    Catch Ex As Exception
                        Application.DoEvents()
                        MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "Export to Excel - Error")
                        result = False
                        Return result
                    End Try
                    If (fileToOpen IsNot Nothing) Then
                        ' Setting txtBook fires txtbook_TextChanged, which sets the BookName that
                        ' OpenExcelWorkbook then uses.
                        txtBook.Text = BookName
                        fileToOpen.Close()
                    End If
                    result = True
                End If
            Else
                result = False
            End If
        End With
        Return result
    End Function
    Private Sub bntOk_Click(sender As Object, e As System.EventArgs) Handles bntOk.Click
        ' With no workbook chosen, the click does nothing and shows no message.
        If BookName = "" Then
            'no workbook selected
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer
        'make shure a panel type was selected
        selectedItem = 0
        For i = 0 To lstPanelTypes.Items.Count - 1
            If lstPanelTypes.GetItemChecked(i) = True Then selectedItem += 1
        Next
        If selectedItem = 0 Then 'there are no slected panel types
            MsgBox("No panel type was selected.", 64, "Export to Excel")
            Me.Cursor = Cursors.Default
        Else
            ExportToExcelApp()
            ' ExportToExcelApp leaves scaled copies in PanelTypeDocument; this loop puts the
            ' originals back, so each export scales from the unscaled picture.
            For i = 0 To TypeIndex - 1
                PanelTypeDocument(i) = PanelTypeDocument_tmp(i)
            Next
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub ExportToExcelApp()
        Dim strhd As String = ""
        Dim strtl As String = ""
        Dim size As String
        Dim ind As Integer
        Dim ListCount = lstPanelTypes.Items.Count - 1
        Dim AmountSelected As Integer

        ' Drops the last character, which is taken to be "%"; cmbSize_LostFocus appends one when
        ' it is missing. Example: "75%" becomes "75", then 0.75 after the check.
        size = New String(cmbSize.Text.ToCharArray(0, Len(cmbSize.Text) - 1))
        If Not IsNumeric(size) Then
            MsgBox("Please enter the picture size as a percentage.", 64, "Export to Excel")
            Exit Sub
        End If
        ' The quotient is stored back in the String size, so "75" becomes 0.75 before it reaches
        ' ResizedBitmap.
        size = size / 100

        Try
            ' Target workbook, sheet and cell are read from whatever is active in Excel at the
            ' time of the click, and BookName is overwritten with that workbook's name.
            XlBook = xlAPP.ActiveWorkbook
            XlSheet = XlBook.ActiveSheet
            BookName = XlBook.Name
            SheetName = XlSheet.Name()
            SelectedRange = GetSelectedRange(xlAPP.ActiveCell.Address)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Excel - Error")
            Exit Sub
        End Try
        For i As Integer = 0 To ListCount
            If lstPanelTypes.GetItemChecked(i) = True Then
                AmountSelected += 1
                PanelTypeDocument(i) = cmm.ResizedBitmap(size, PanelTypeDocument_tmp(i))
                ' The scaled bitmap travels by clipboard and is pasted with PasteSpecial at the
                ' selected cell.
                Clipboard.SetDataObject(PanelTypeDocument(i))

                Try
                    ' Splits the address into letters and digits, so "B3" gives strhd "B" and
                    ' strtl "3".
                    ind = SelectedRange.Length - 1
                    For j As Integer = 0 To ind
                        If Not IsNumeric(SelectedRange.Substring(j, 1)) Then
                            strhd += SelectedRange.Substring(j, 1)
                            strhd = strhd.Trim
                        Else
                            strtl += SelectedRange.Substring(j, 1)
                            strtl = strtl.Trim
                        End If
                    Next
                    XlSheet.Range(SelectedRange).Select()
                    XlSheet.PasteSpecial("Bitmap")
                    ' Moves one row down in the same column for the next picture, for example "B3"
                    ' becomes "B4".
                    SelectedRange = strhd & CInt(strtl) + 1
                    ' Both parts are cleared so that the next address is split afresh.
                    strhd = Nothing
                    strtl = Nothing
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Excel - Error")
                    Exit Sub
                End Try
            End If
        Next
        If AmountSelected = 0 Then
            MsgBox("Select a panel type to export", 64, "Export to Excel")
        End If
    End Sub
    Private Sub bntSave_Click(sender As Object, e As System.EventArgs) Handles bntSave.Click
        If BookName > "" Then
            Me.Cursor = Cursors.WaitCursor
            Try
                Dim PathName As String
                PathName = FilePath & BookName
                ' Stops Excel from showing prompts while saving.
                xlAPP.DisplayAlerts = False
                If IO.File.Exists(PathName & ".xls") Then
                    ' TopMost is turned off while Excel saves and turned on again afterwards, so
                    ' the form does not stay above Excel during the save.
                    TopMost = False
                    xlAPP.ActiveWorkbook.Save()
                    System.Windows.Forms.Application.DoEvents()
                    TopMost = True
                Else
                    ' With no file named PathName plus ".xls", the workbook is saved as PathName.
                    xlAPP.ActiveWorkbook.SaveAs(PathName)
                End If
                bntOk.Focus()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "Export to Excel - Error")
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub txtbook_TextChanged(sender As Object, e As System.EventArgs) Handles txtBook.TextChanged
        ' BookName follows the text box on every change, so each place that sets txtBook also sets
        ' BookName.
        BookName = Trim(txtBook.Text)
    End Sub

    Private Sub cmbSize_LostFocus(sender As Object, e As System.EventArgs) Handles cmbSize.LostFocus
        ' Appends "%" when it is missing, because ExportToExcelApp drops the last character before
        ' reading the number.
        If cmbSize.Text.IndexOf("%") < 0 Then cmbSize.Text = cmbSize.Text & "%"
        cmbSize.Text = Trim(cmbSize.Text)
        cmm.UpdateCombobox(cmbSize)
    End Sub

    ''' <summary>
    ''' One item per type, in the order of PanelTypeDocument: the export finds each picture by its
    ''' position in the list.
    ''' </summary>
    Private Sub frmExportExcel_Load(sender As Object, e As System.EventArgs)
        For i As Integer = 0 To TypeIndex - 1
            lstPanelTypes.Items.Add(PanelTypeName(i))
        Next
    End Sub
    ''' <summary>
    ''' Starts Excel on first use and adds a new workbook, which Save puts in the project folder.
    ''' </summary>
    Private Sub CreateNewExcelWorkbook()
        Try
            ' One Excel instance is started on first use and reused on later calls.
            If xlAPP Is Nothing Then xlAPP = CreateObject("Excel.Application")
            xlAPP.Workbooks.Add()
            FilePath = strTheProjectPath & "\"
            ' Setting txtBook also sets BookName through the TextChanged handler.
            txtBook.Text = xlAPP.ActiveWorkbook.Name
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Excel - Error")
        End Try
    End Sub
    ''' <summary>
    ''' Opens FilePath plus BookName, both set by BrowseExcelFile, in the shared Excel instance and
    ''' starts Excel first if it is not running.
    ''' </summary>
    Private Sub OpenExcelWorkbook()
        Try
            If xlAPP Is Nothing Then xlAPP = CreateObject("Excel.Application")
            xlAPP.Workbooks.Open(FilePath & BookName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Export to Excel - Error")
        End Try
    End Sub

    Private Sub bntOk_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles bntOk.MouseMove
        ' Errors are ignored, for example when Excel has not been started and xlAPP is Nothing.
        On Error Resume Next
        ' Moving the pointer over OK copies Excel's active workbook name into txtBook, so a
        ' workbook switched inside Excel is picked up before the click.
        txtBook.Text = xlAPP.ActiveWorkbook.Name
    End Sub
End Class
