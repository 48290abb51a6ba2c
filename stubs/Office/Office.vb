' Stand-in for Microsoft Word and Excel (not to be had here): the applications that
' CreateObject("Word.Application") / CreateObject("Excel.Application") start (found by their ProgId),
' and the Microsoft.Office.Interop.Word types TorraZo names, with only the members TorraZo's export
' forms call. Documents and workbooks take the pictures pasted from the clipboard; Save/SaveAs write
' them as PNG entries of a zip file to the named file, and Open reads such a file back.
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Namespace Microsoft.Office.Interop
    ''' <summary>The pictures of a document or workbook: zip entry name and PNG data.</summary>
    Public Class PictureFile
        Public ReadOnly Pictures As New List(Of KeyValuePair(Of String, Byte()))
        Public Property Name As String
        Public Property FullName As String

        Friend Sub Load(ByVal fileName As String)
            Using zip As ZipArchive = ZipFile.OpenRead(fileName)
                For Each en As ZipArchiveEntry In zip.Entries
                    Using s As Stream = en.Open(), m As New MemoryStream()
                        s.CopyTo(m)
                        Pictures.Add(New KeyValuePair(Of String, Byte())(en.FullName, m.ToArray()))
                    End Using
                Next
            End Using
            Named(fileName)
        End Sub

        ''' <summary>The name is the part after the last "\" or "/" (the code's paths mix both under Mono).</summary>
        Private Sub Named(ByVal fileName As String)
            FullName = fileName
            Name = fileName.Substring(fileName.LastIndexOfAny({"\"c, "/"c}) + 1)
        End Sub

        ''' <summary>Adds the clipboard's picture under the entry name.</summary>
        Friend Sub PasteAs(ByVal entry As String)
            Dim img As Drawing.Image = If(Clipboard.GetImage(), MonoClipboardImage())
            If img Is Nothing Then Throw New COMException("The clipboard holds no picture.")
            Using m As New MemoryStream()
                img.Save(m, Drawing.Imaging.ImageFormat.Png)
                Pictures.Add(New KeyValuePair(Of String, Byte())(entry, m.ToArray()))
            End Using
        End Sub

        ''' <summary>
        ''' Mono's X11 clipboard hands no picture back, not even to the process that put it there; its
        ''' own store (XplatUIX11.Clipboard) still holds the picture.
        ''' </summary>
        Private Shared Function MonoClipboardImage() As Drawing.Image
            Dim x11 As Type = GetType(Clipboard).Assembly.GetType("System.Windows.Forms.XplatUIX11")
            If x11 Is Nothing Then Return Nothing
            Dim store As Object = x11.GetField("Clipboard", Global.System.Reflection.BindingFlags.NonPublic Or Global.System.Reflection.BindingFlags.Static).GetValue(Nothing)
            Return CType(store.GetType().GetMethod("GetImage").Invoke(store, Nothing), Drawing.Image)
        End Function

        Public Sub Save()
            If FullName Is Nothing Then Throw New COMException(Name & " has not been saved to a file yet.")
            If File.Exists(FullName) Then File.Delete(FullName)
            Using zip As ZipArchive = ZipFile.Open(FullName, ZipArchiveMode.Create)
                For Each p In Pictures
                    Using s As Stream = zip.CreateEntry(p.Key).Open()
                        s.Write(p.Value, 0, p.Value.Length)
                    End Using
                Next
            End Using
        End Sub

        Public Sub SaveAs(ByVal FileName As String)
            Named(FileName)
            Save()
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Interop.Word
    Public Enum WdAlertLevel
        wdAlertsAll = -1
        wdAlertsMessageBox = -2
        wdAlertsNone = 0
    End Enum

    <ProgId("Word.Application")>
    Public Class Application
        Public Property DisplayAlerts As WdAlertLevel = WdAlertLevel.wdAlertsAll
        Public Property ActiveDocument As Document
        Public ReadOnly Property Documents As Documents

        Public Sub New()
            Documents = New Documents(Me)
        End Sub
    End Class

    Public Class Documents
        Private ReadOnly app As Application
        Private added As Integer

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Function Add() As Document
            added += 1
            app.ActiveDocument = New Document With {.Name = "Document" & added}
            Return app.ActiveDocument
        End Function

        Public Function Open(ByVal FileName As String) As Document
            app.ActiveDocument = New Document
            app.ActiveDocument.Load(FileName)
            Return app.ActiveDocument
        End Function
    End Class

    Public Class Document
        Inherits PictureFile

        Public Function Range() As Range
            Return New Range(Me)
        End Function

        Public ReadOnly Property Bookmarks As New Bookmarks(Me)
    End Class

    ''' <summary>The built-in bookmarks; the selection always ends at the end of the document here.</summary>
    Public Class Bookmarks
        Private ReadOnly doc As Document

        Friend Sub New(ByVal doc As Document)
            Me.doc = doc
        End Sub

        Public Function Item(ByVal Index As Object) As Bookmark
            If CStr(Index) <> "\EndOfSel" Then Throw New COMException("The requested member of the collection does not exist.")
            Return New Bookmark With {.Range = New Range(doc)}
        End Function
    End Class

    Public Class Bookmark
        Public Property Range As Range
    End Class

    Public Class Range
        Private ReadOnly doc As Document

        Friend Sub New(ByVal doc As Document)
            Me.doc = doc
        End Sub

        Public Sub Paste()
            doc.PasteAs("word/media/image" & (doc.Pictures.Count + 1) & ".png")
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Interop.Excel
    <ProgId("Excel.Application")>
    Public Class Application
        Public Property DisplayAlerts As Boolean = True
        Public Property ActiveWorkbook As Workbook
        Public ReadOnly Property Workbooks As Workbooks

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property ActiveCell As Range
            Get
                Return New Range(ActiveWorkbook.ActiveSheet, ActiveWorkbook.ActiveSheet.Selected)
            End Get
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application
        Private added As Integer

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Function Add() As Workbook
            added += 1
            app.ActiveWorkbook = New Workbook With {.Name = "Book" & added}
            Return app.ActiveWorkbook
        End Function

        Public Function Open(ByVal Filename As String) As Workbook
            app.ActiveWorkbook = New Workbook
            app.ActiveWorkbook.Load(Filename)
            Return app.ActiveWorkbook
        End Function
    End Class

    Public Class Workbook
        Inherits PictureFile

        Public ReadOnly Property ActiveSheet As Worksheet

        Public Sub New()
            ActiveSheet = New Worksheet(Me)
        End Sub
    End Class

    ''' <summary>One sheet, "Sheet1"; the n-th picture, pasted at a cell, is kept as the entry &lt;sheet&gt;/&lt;n&gt;_&lt;cell&gt;.png.</summary>
    Public Class Worksheet
        Private ReadOnly book As Workbook
        Friend Selected As String = "A1"
        Public Property Name As String = "Sheet1"

        Friend Sub New(ByVal book As Workbook)
            Me.book = book
        End Sub

        Public Function Range(ByVal Cell1 As Object) As Range
            Return New Range(Me, CStr(Cell1).Replace("$", "").ToUpperInvariant())
        End Function

        Public Sub PasteSpecial(Optional ByVal Format As Object = Nothing)
            book.PasteAs(Name & "/" & (book.Pictures.Count + 1) & "_" & Selected & ".png")
        End Sub
    End Class

    Public Class Range
        Private ReadOnly sheet As Worksheet
        Private ReadOnly cell As String

        Friend Sub New(ByVal sheet As Worksheet, ByVal cell As String)
            Me.sheet = sheet
            Me.cell = cell
        End Sub

        ''' <summary>The absolute form, e.g. "$B$3" for B3.</summary>
        Public ReadOnly Property Address As String
            Get
                Dim digits As Integer = cell.IndexOfAny("0123456789".ToCharArray())
                Return "$" & cell.Substring(0, digits) & "$" & cell.Substring(digits)
            End Get
        End Property

        Public Sub [Select]()
            sheet.Selected = cell
        End Sub
    End Class
End Namespace
