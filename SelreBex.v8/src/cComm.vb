Imports System.IO
Imports System.Text

''' <summary>
''' Common helpers of the panel builders: plain-text INI files, string conversion, panel type files
''' and lists, bitmaps and the splash/about box.
''' </summary>
Public Class cComm
    ''' <summary>
    ''' Set by ConfirmFileOverwrite: True replaces the existing type, False saves under a new name.
    ''' </summary>
    Public ReplaceExistingFile As Boolean

#Region "INI files"
    ' The system's ANSI code page; where that is UTF-8, without a byte order mark.
    Private Shared ReadOnly IniEncoding As Encoding = If(Encoding.Default.CodePage = 65001, New UTF8Encoding(False), Encoding.Default)

    ''' <summary>
    ''' Returns Default when the file, the section or the key is missing. Names match without regard
    ''' to letter case.
    ''' </summary>
    Public Function INI_Read(ByVal Section As String, ByVal Key As String, ByVal FilePath As String, ByVal [Default] As String) As String
        If Not File.Exists(FilePath) Then Return [Default]
        Dim inSection As Boolean = False
        For Each ln As String In File.ReadAllLines(FilePath, IniEncoding)
            Dim t As String = ln.Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                inSection = SameName(t.Substring(1, t.Length - 2), Section)
            ElseIf inSection AndAlso t.IndexOf("=") > 0 Then
                If SameName(t.Substring(0, t.IndexOf("=")), Key) Then Return t.Substring(t.IndexOf("=") + 1).Trim()
            End If
        Next
        Return [Default]
    End Function

    ''' <summary>
    ''' Writes key=value into the section, replacing the key's old line. The file and the section are
    ''' created when missing.
    ''' </summary>
    Public Sub INI_Write(ByVal Section As String, ByVal Key As String, ByVal Value As String, ByVal FilePath As String)
        Dim lines As New List(Of String)
        If File.Exists(FilePath) Then lines.AddRange(File.ReadAllLines(FilePath, IniEncoding))
        Dim sectionAt As Integer = -1, insertAt As Integer = -1
        For i As Integer = 0 To lines.Count - 1
            Dim t As String = lines(i).Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                If sectionAt >= 0 Then Exit For
                If SameName(t.Substring(1, t.Length - 2), Section) Then sectionAt = i : insertAt = i + 1
            ElseIf sectionAt >= 0 Then
                If t.IndexOf("=") > 0 AndAlso SameName(t.Substring(0, t.IndexOf("=")), Key) Then
                    lines(i) = Key & "=" & Value
                    File.WriteAllLines(FilePath, lines, IniEncoding)
                    Return
                End If
                If t <> "" Then insertAt = i + 1
            End If
        Next
        If sectionAt < 0 Then
            lines.Add("[" & Section & "]")
            lines.Add(Key & "=" & Value)
        Else
            lines.Insert(insertAt, Key & "=" & Value)
        End If
        File.WriteAllLines(FilePath, lines, IniEncoding)
    End Sub

    Private Function SameName(ByVal a As String, ByVal b As String) As Boolean
        Return String.Equals(a.Trim(), b.Trim(), StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' The product's settings file, &lt;CommonApplicationData&gt;\ProjectMatrix\&lt;iniName&gt;.ini; the folder is
    ''' created when missing.
    ''' </summary>
    Public Function iniPath(ByVal iniName As String) As String
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ProjectMatrix")
        Directory.CreateDirectory(folder)
        Return Path.Combine(folder, iniName & ".ini")
    End Function
#End Region

#Region "Converting a string"
    Public Function ConvertStrToInt(ByVal str As String) As Integer
        If Not IsNumeric(str) Then Return 0
        Return CInt(str)
    End Function
    Public Function ConvertStrToDbl(ByVal str As String) As Double
        If Not IsNumeric(str) Then Return 0
        Return CDbl(str)
    End Function
    ''' <summary>
    ''' Numeric text is True unless it is zero; "True"/"False" in any letter case convert, anything
    ''' else is False.
    ''' </summary>
    Public Function ConvertStrToBool(ByVal str As String) As Boolean
        If IsNumeric(str) Then Return CBool(str)
        Select Case UCase(str)
            Case "FALSE", "TRUE" : Return CBool(str)
            Case Else : Return False
        End Select
    End Function
    Public Function LastChar(ByVal s As String) As String
        Return s.Substring(s.Length - 1)
    End Function
    ''' <summary>
    ''' One tooltip row: the option padded to 15 characters, a tab and the description.
    ''' </summary>
    Public Function OptionsOnToolTip(ByVal ONCounter As Integer, ByVal sON As String, ByVal sOD As String) As String
        If ONCounter <= 0 Then Return ""
        Return sON & Space(Math.Abs(15 - sON.Length)) & vbTab & sOD & vbCr
    End Function
#End Region

#Region "Panel type files and lists"
    ''' <summary>
    ''' Asks whether an existing type is replaced (Yes) or saved under a new name (No). Cancel
    ''' returns False.
    ''' </summary>
    Public Function ConfirmFileOverwrite(ByVal typeName As String, ByVal title As String) As Boolean
        Select Case MsgBox("Panel type " & typeName & " already exists." & vbCrLf & "Yes replaces it, No saves it under a new name.", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, title)
            Case MsgBoxResult.Yes
                ReplaceExistingFile = True
            Case MsgBoxResult.No
                ReplaceExistingFile = False
            Case Else
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Deletes the type's .pty in the project folder, its .msb in the 3DSYM folder, and its .Jpeg and
    ''' .sif files (&lt;type&gt;.sif and one &lt;width&gt;&lt;type&gt;.sif per width) in the SIFFILES folder.
    ''' </summary>
    Public Sub DeleteFiles(ByVal typeName As String, ByVal projectPath As String, ByVal sym3DDir As String, ByVal sifDir As String)
        Dim files As New List(Of String) From {projectPath & "\" & typeName & ".pty", sym3DDir & "\" & typeName & ".msb", sifDir & "\" & typeName & ".Jpeg"}
        If Directory.Exists(sifDir) Then
            For Each f As String In Directory.GetFiles(sifDir, "*.sif")
                Dim n As String = Path.GetFileNameWithoutExtension(f)
                If n.EndsWith(typeName, StringComparison.OrdinalIgnoreCase) AndAlso IsNumeric("0" & n.Substring(0, n.Length - typeName.Length)) Then files.Add(f)
            Next
        End If
        For Each f As String In files
            If File.Exists(f) Then File.Delete(f)
        Next
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the files of every type selected in the list (items are named
    ''' type &amp; ext) and removes them from the list. True when something was deleted.
    ''' </summary>
    Public Function DeletPanelTypeSelected(ByVal lst As ListBox, ByVal projectPath As String, ByVal sym3DDir As String, ByVal sifDir As String, ByVal ext As String) As Boolean
        If lst.SelectedItems.Count = 0 Then Return False
        If MsgBox("Delete the " & lst.SelectedItems.Count & " selected panel type(s)?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "  Confirm Delete") <> MsgBoxResult.Yes Then Return False
        For Each item As Object In New ArrayList(lst.SelectedItems)
            Dim typeName As String = CStr(item)
            If typeName.EndsWith(ext, StringComparison.OrdinalIgnoreCase) Then typeName = typeName.Substring(0, typeName.Length - ext.Length)
            DeleteFiles(typeName, projectPath, sym3DDir, sifDir)
            lst.Items.Remove(item)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Selects the list entry typeName &amp; ext, and only that one.
    ''' </summary>
    Public Sub HightlightPanelTypeList(ByVal lst As ListBox, ByVal ext As String, ByVal typeName As String)
        lst.ClearSelected()
        For i As Integer = 0 To lst.Items.Count - 1
            If String.Equals(CStr(lst.Items(i)), typeName & ext, StringComparison.OrdinalIgnoreCase) Then
                lst.SetSelected(i, True)
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Bitmaps, lists, folders and windows"
    ''' <summary>
    ''' A copy of bmp scaled by the factor given as text, e.g. "0.85".
    ''' </summary>
    Public Function ResizedBitmap(ByVal scale As String, ByVal bmp As Bitmap) As Bitmap
        Dim f As Double = Val(scale)
        Return New Bitmap(bmp, Math.Max(1, CInt(bmp.Width * f)), Math.Max(1, CInt(bmp.Height * f)))
    End Function

    ''' <summary>
    ''' Adds the box's text (already "NN%") to its items when it is not there yet.
    ''' </summary>
    Public Sub UpdateCombobox(ByVal cbo As ComboBox)
        If cbo.Text <> "" AndAlso Not cbo.Items.Contains(cbo.Text) Then cbo.Items.Add(cbo.Text)
    End Sub

    ''' <summary>
    ''' The user's temp folder, ending with the folder separator.
    ''' </summary>
    Public Function GetUserWinTemp() As String
        Return Path.GetTempPath()
    End Function

    ''' <summary>
    ''' False: a startup splash that closes itself after two seconds. True: a modal About box with
    ''' the two lines of text.
    ''' </summary>
    Public Sub ShowSplash(ByVal aboutMode As Boolean, ByVal bmp As Bitmap, ByVal line1 As String, ByVal line2 As String)
        Dim frm As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.CenterScreen, .ShowInTaskbar = False, .TopMost = True, .BackColor = Color.White}
        Dim pic As New PictureBox With {.Image = bmp, .SizeMode = PictureBoxSizeMode.AutoSize}
        frm.Controls.Add(pic)
        Dim lbl As New Label With {.Text = line1 & vbCrLf & line2, .AutoSize = True, .Top = pic.Bottom + 4, .Left = 8}
        frm.Controls.Add(lbl)
        frm.ClientSize = New Size(Math.Max(pic.Width, lbl.Right + 8), lbl.Bottom + 8)
        If aboutMode Then
            AddHandler pic.Click, Sub() frm.Close()
            AddHandler lbl.Click, Sub() frm.Close()
            frm.KeyPreview = True
            AddHandler frm.KeyDown, Sub() frm.Close()
            frm.ShowDialog()
            frm.Dispose()
        Else
            Dim tmr As New Timer With {.Interval = 2000}
            AddHandler tmr.Tick, Sub()
                                     tmr.Dispose()
                                     frm.Close()
                                 End Sub
            frm.Show()
            frm.Refresh()
            tmr.Start()
        End If
    End Sub

    Public Sub ShowProjectPath(ByVal projectPath As String)
        MsgBox(projectPath, MsgBoxStyle.Information, "  Project Path")
    End Sub
#End Region
End Class
