' A Windows Forms dialog that puts the pictures of chosen panel types into a Word document through
' COM interop. The user first creates a new document or opens an existing one, and its name flows
' through txtDoc into the shared DocName. OK then resizes each checked picture by the percentage
' in cmbSize and pastes it at the end of the Word selection through the clipboard. Save writes the
' active document to FilePath joined with DocName. The Word application object is created on first
' use and kept for later calls.
Imports System.IO
Imports Word = Microsoft.Office.Interop.Word
Imports SelreBex.v8

Partial Public Class frmExportToWord
    ''' <summary>
    ''' Number of checked panel types, counted afresh on each OK click.
    ''' </summary>
    Private selectedItem As Integer
    ''' <summary>
    ''' Folder of the target document, always ending in a separator so it can be joined directly to
    ''' DocName.
    ''' </summary>
    Private FilePath As String


    Dim cmm As New cComm

    ''' <summary>
    ''' The Load handler is wired here rather than with Handles, so the list is filled when the form
    ''' first loads.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf frmExportToWord_Load
    End Sub

    Private Sub bntClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntClose.Click
        Me.Close()
    End Sub

    Private Sub bntOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntOpen.Click
        Me.Cursor = Cursors.WaitCursor
        If BrowseWordFile() Then
            OpenExistingWordDoc()
            bntOk.Focus()
            Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' Re-enables bntOpen, which bntNew turns off, and then runs the same browse-and-open flow.
    ''' </summary>
    Private Sub bntExist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntExist.Click
        bntOpen.Enabled = True
        bntOpen_Click(bntOpen, e)
    End Sub

    ''' <summary>
    ''' Returns True only when a different file was picked and could be opened. Setting txtDoc here
    ''' also updates DocName through TextChanged, which OpenExistingWordDoc needs next.
    ''' </summary>
    Private Function BrowseWordFile() As Boolean
        Dim fs As Stream = Nothing
        Dim FileName As String
        Dim IX As Integer

        Dim oFd As OpenFileDialog
        oFd = New OpenFileDialog

        With oFd
            .Title = "Browse for Existing Document"
            .Filter = "All Microsoft Office Document Files (*.doc)|*.doc|All Files  (*.*)|*.*"
            .InitialDirectory = strTheProjectPath
            .DefaultExt = ".doc"

            If .ShowDialog = DialogResult.OK Then
                ' InStrRev gives the 1-based position of the last separator ("/" under Mono). For
                ' "C:\a\b.doc" it is 5, so FileName is "b.doc" and FilePath is "C:\a\", with the
                ' trailing separator that SaveDoc relies on when joining FilePath and DocName.
                IX = InStrRev(.FileName, Path.DirectorySeparatorChar)
                FileName = .FileName.Substring(IX)
                FilePath = New String(.FileName.ToCharArray, 0, IX)
                ' Picking the document already shown returns False, so it is not opened a second
                ' time.
                If FileName = txtDoc.Text Then
                    Me.Cursor = Cursors.Default
                    Return False
                Else
                    Try
                        fs = oFd.OpenFile()
                    Catch Ex As Exception
                        Application.DoEvents()
                        MsgBox(Ex.Message, vbOKOnly + vbExclamation, "Export to Word - Error")
                        Me.Cursor = Cursors.Default
                        Return False
                    End Try
                    ' The stream is opened only to check that the file can be read, and it is
                    ' closed at once.
                    If fs IsNot Nothing Then
                        txtDoc.Text = FileName
                        fs.Close()
                    End If
                    Return True
                End If
            Else
                Me.Cursor = Cursors.Default
                Return False
            End If
        End With
    End Function

    Private Sub bntOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntOk.Click
        Me.Cursor = Cursors.WaitCursor
        ' Nothing happens until a document name exists, which requires New or Open to have run
        ' first.
        If DocName <> "" Then
            PreDocName = DocName
            selectedItem = 0
            For i As Integer = 0 To lstPanelTypes.Items.Count - 1
                If lstPanelTypes.GetItemChecked(i) Then
                    selectedItem += 1
                End If
            Next i
            If selectedItem = 0 Then
                MsgBox("No panel type was selected to export.", vbOKOnly + vbInformation, "Export to Word")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ExportToWordApp()
            ' Puts back the unresized pictures that ExportToWordApp replaced, so the next export
            ' scales the originals and not an already scaled copy.
            For i As Integer = 0 To TypeIndex - 1
                PanelTypeDocument(i) = PanelTypeDocument_tmp(i)
            Next i
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ExportToWordApp()
        Dim sPercent As String
        Dim dPercent As Double
        Dim numOfPanelTypes As Integer
        Dim PanelTypeCount As Integer

        ' This is the last valid index of the list, not a count.
        numOfPanelTypes = lstPanelTypes.Items.Count - 1
        ' Drops the last character, which cmbSize_LostFocus makes a "%"; then "75%" gives "75",
        ' and the division after the check turns it into 0.75, the factor passed to ResizedBitmap.
        sPercent = New String(cmbSize.Text.ToCharArray, 0, Len(cmbSize.Text) - 1)
        If Not IsNumeric(sPercent) Then
            MsgBox("Please enter the picture size as a percentage.", vbOKOnly + vbInformation, "Export to Word")
            Exit Sub
        End If
        sPercent = sPercent / 100
        dPercent = sPercent / 100

        Try
            'Set document to word document
            wdDoc = wdApp.ActiveDocument
            ' wdDocRng is reassigned for each pasted picture in the loop below.
            wdDocRng = wdDoc.Range
            txtDoc.Text = wdDoc.Name
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "Export to Word - Error")
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        For i As Integer = 0 To numOfPanelTypes
            If lstPanelTypes.GetItemChecked(i) Then
                PanelTypeCount += 1

                ' The list position i also indexes the picture arrays, because the Load handler
                ' added the names in that same order.
                PanelTypeDocument(i) = cmm.ResizedBitmap(sPercent, PanelTypeDocument_tmp(i))

                'Copy Bitmap
                Clipboard.SetDataObject(PanelTypeDocument(i))

                'Move to end of range and paste
                Try
                    ' "\EndOfSel" is Word's predefined bookmark for the end of the current
                    ' selection, so the pictures are pasted one after another in list order. A
                    ' paste error stops the whole export.
                    wdDocRng = wdDoc.Bookmarks.Item("\EndOfSel").Range
                    wdDocRng.Paste()
                Catch ex As Exception
                    MsgBox(ex.Message, vbCritical + vbOKOnly, "Export to Word - Error")
                    Exit Sub
                End Try

            End If

        Next

        ' Reports the case where no item in the list was checked.
        If PanelTypeCount = 0 Then
            MsgBox("Select a panel type to export.", vbOKOnly + vbInformation, "Export to Word")
        End If
    End Sub

    Private Sub bntNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntNew.Click
        'Pointer to Waiting
        Me.Cursor = Cursors.WaitCursor
        'Disable OpenFileDialog Button
        bntOpen.Enabled = False

        ' bntOpen stays disabled afterwards, so switching to an existing file goes through
        ' bntExist.
        CreateNewWordDocument()
        bntOk.Focus()
        Application.DoEvents()
    End Sub

    Private Sub txtDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoc.TextChanged
        ' DocName is the trimmed text of this box, whether it was typed, set after browsing, or
        ' taken from Word.
        DocName = Trim(txtDoc.Text)
    End Sub

    Private Sub cmbSize_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSize.LostFocus
        ' Makes sure the text ends with "%", since ExportToWordApp strips its last character
        ' before reading the number.
        If cmbSize.Text.IndexOf("%") < 0 Then
            cmbSize.Text = cmbSize.Text & "%"
        End If
        cmbSize.Text = Trim(cmbSize.Text)

        'Update combobox items
        cmm.UpdateCombobox(cmbSize)
    End Sub

    Private Sub SaveDoc()
        Dim wdDoc As String
        Dim bl As Boolean

        If DocName > "" Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' The local wdDoc is a path string and hides the shared document object within
                ' this method.
                wdDoc = FilePath & DocName
                wdApp.DisplayAlerts = Word.WdAlertLevel.wdAlertsNone
                ' An existing file at this path plus ".doc" is saved in place. Otherwise the
                ' active document is saved under the joined path.
                bl = File.Exists(wdDoc & ".doc")
                If bl Then
                    ' TopMost is switched off while Word saves and switched back on afterwards.
                    Me.TopMost = False

                    wdApp.Activedocument.Save()

                    Application.DoEvents()
                    Me.TopMost = True
                Else
                    ' With DisplayAlerts set to none above, Word does not prompt during this call.
                    wdApp.ActiveDocument.Saveas(wdDoc)
                End If
                bntOk.Focus()
            Catch Ex As Exception
                MsgBox(Ex.Message, vbInformation + vbOKOnly, "Export to Word - Error")
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub bntSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSave.Click
        SaveDoc()
    End Sub

    ''' <summary>
    ''' One item per type, in the order of PanelTypeDocument: the export finds each picture by its
    ''' position in the list.
    ''' </summary>
    Private Sub frmExportToWord_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To TypeIndex - 1
            lstPanelTypes.Items.Add(PanelTypeName(i))
        Next
    End Sub

    ''' <summary>
    ''' Starts Word on first use and adds a new document, which SaveDoc puts in the project folder.
    ''' </summary>
    Private Sub CreateNewWordDocument()
        Try
            If wdApp Is Nothing Then wdApp = CreateObject("Word.Application")
            wdApp.Documents.Add()
            FilePath = strTheProjectPath & "\"
            txtDoc.Text = wdApp.ActiveDocument.Name
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "Export to Word - Error")
        End Try
    End Sub

    Private Sub OpenExistingWordDoc()
        Try
            If wdApp Is Nothing Then wdApp = CreateObject("Word.Application")
            ' Opens FilePath joined with DocName, both set by BrowseWordFile, and the opened file
            ' becomes the ActiveDocument that the export writes to.
            wdApp.Documents.Open(FilePath & DocName)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "Export to Word - Error")
        End Try
    End Sub

    Private Sub bntOk_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bntOk.MouseMove
        ' Keeps txtDoc in step with Word's active document. Any error, such as Word not being
        ' started yet, is ignored.
        On Error Resume Next
        txtDoc.Text = wdApp.ActiveDocument.Name
    End Sub
End Class
