''' <summary>
''' Price line of a panel or tile.
''' </summary>
Public Class cPriceLineInfoStructure
    Public Structure PriceLine
        Dim PartNumber As String
    End Structure
End Class
