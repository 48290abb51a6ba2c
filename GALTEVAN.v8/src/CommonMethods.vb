''' <summary>
''' Provides two array-resizing helpers: one builds a fresh 2D string array and writes it back
''' through ByRef, and the other makes a 1D array of the same element type.
''' </summary>
Public Class CommonMethods

    ''' <summary>
    ''' Array.Copy copies elements in flat, row-major order. rows*cols must therefore be at least
    ''' original.Length, or the copy throws.
    ''' </summary>
    Public Shared Function ResizeArray(ByRef original As String(,), _
                      ByVal cols As Integer, _
                      ByVal rows As Integer) As String(,)
        ' New 2D array.
        Dim newArray(rows - 1, cols - 1) As String

        ' Copy one element at a time.
        Array.Copy(original, newArray, original.Length)

        ' Return the result.
        original = newArray
        Return original
    End Function

    Public Shared Function ResizeArray(ByVal oldArray As Array, ByVal newSize As Integer) As Array

        Dim oldSize As Integer = oldArray.Length

        Dim elementType As System.Type = oldArray.GetType.GetElementType

        Dim newArray As Array = Array.CreateInstance(elementType, newSize)

        ' Shrinking keeps only the leading elements. For example, a 5-element array resized to 3
        ' keeps indexes 0 to 2, and a growing array leaves new slots at their default value.
        Dim preserveLength As Integer = System.Math.Min(oldSize, newSize)

        If preserveLength > 0 Then

            System.Array.Copy(oldArray, newArray, preserveLength)

        End If

        Return newArray

    End Function

End Class
