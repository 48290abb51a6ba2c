''' <summary>
''' The builder's icon and bitmap, and the option rows of a panel type shown in its preview.
''' </summary>
Public Class cPanelBuilder
    Public PanelIcon As Icon
    Public PanelBitmap As Bitmap

    ''' <summary>
    ''' One row per option: part number, option code and description, unit/level text and side
    ''' ("In", "Out" or " "). ItemCount is the last index, not a count.
    ''' </summary>
    Public Structure PanelOptionPreviewType
        Dim PN() As String
        Dim OC() As String
        Dim OD() As String
        Dim UL() As String
        Dim Side() As String
        Dim IndexLevel() As Integer
        Dim ItemCount As Integer
    End Structure
End Class
