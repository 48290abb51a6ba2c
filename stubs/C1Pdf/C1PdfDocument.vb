' Stand-in for ComponentOne's C1.Win.Pdf C1PdfDocument, C1.Win.Document C1PdfDocumentSource and the
' C1.Pdf enums (not to be had here): the members TorraZo's preview designers set and ExportToPDF calls.
' Clear/DrawImage/Save write a real one-page PDF through PDFsharp.
Imports System.Drawing
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace C1.Pdf
    Public Enum PdfPathState
        None = 0
    End Enum
    Public Enum Duplex
        [Default] = 0
    End Enum
    Public Enum PageMode
        Automatic = 0
        UseNone = 1
    End Enum
    Public Enum PrintScaling
        None = 0
        AppDefault = 1
    End Enum
End Namespace

Namespace C1.Win.Pdf
    Public Class DocumentInfo
        Public Property Author As String
        Public Property CreationDate As Date
        Public Property Creator As String
        Public Property Keywords As String
        Public Property Producer As String
        Public Property Subject As String
        Public Property Title As String
    End Class

    Public Class ViewerPreferences
        Public Property DisplayDocTitle As Boolean
        Public Property Duplex As Global.C1.Pdf.Duplex
        Public Property HideWindowUI As Boolean
        Public Property NonFullScreenPageMode As Global.C1.Pdf.PageMode
        Public Property NumCopies As Integer
        Public Property PickTrayByPDFSize As Nullable(Of Boolean)
        Public Property PrintPageRange As String
        Public Property PrintScaling As Global.C1.Pdf.PrintScaling
    End Class

    ''' <summary>
    ''' A one-page Letter document (points) whose images are kept until Save.
    ''' </summary>
    Public Class C1PdfDocument
        Public Property CurrentFontIndex As Integer
        Public Property CustomCallback As Object
        Public ReadOnly Property DocumentInfo As New DocumentInfo
        Public Property PathState As Global.C1.Pdf.PdfPathState
        Public Property PdfVersion As String
        Public Property RefDC As Object
        Public Property RotateAngle As Single
        Public Property StopPathClip As Boolean
        Public Property UseFontShaping As Boolean
        Public ReadOnly Property ViewerPreferences As New ViewerPreferences
        Public ReadOnly Property PageRectangle As New RectangleF(0, 0, 612, 792)

        Private ReadOnly images As New List(Of KeyValuePair(Of Image, RectangleF))

        Public Sub Clear()
            images.Clear()
        End Sub

        ''' <summary>Stretches the image to fill the rectangle.</summary>
        Public Sub DrawImage(ByVal img As Image, ByVal rc As RectangleF)
            images.Add(New KeyValuePair(Of Image, RectangleF)(img, rc))
        End Sub

        ''' <summary>
        ''' This writes only the kept images, on a single page. DocumentInfo, ViewerPreferences,
        ''' RotateAngle and the other settings are not written to the file, whereas C1PdfDocument
        ''' carries the document info and viewer preferences into the PDF.
        ''' </summary>
        Public Sub Save(ByVal fileName As String)
            Using doc As New PdfDocument()
                Dim page As PdfPage = doc.AddPage()
                page.Width = XUnit.FromPoint(PageRectangle.Width)
                page.Height = XUnit.FromPoint(PageRectangle.Height)
                Using g As XGraphics = XGraphics.FromPdfPage(page)
                    For Each it In images
                        Dim png As New MemoryStream()
                        it.Key.Save(png, Imaging.ImageFormat.Png)
                        png.Position = 0
                        Using x As XImage = XImage.FromStream(png)
                            g.DrawImage(x, it.Value.X, it.Value.Y, it.Value.Width, it.Value.Height)
                        End Using
                    Next
                End Using
                doc.Save(fileName)
            End Using
        End Sub
    End Class
End Namespace

Namespace C1.Win.Document
    Public Class C1PdfDocumentSource
        Inherits System.ComponentModel.Component

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class
End Namespace
