''' <summary>
''' Holds small validation and string helpers.
''' </summary>
Public Class CommonValid

    ''' <summary>
    ''' This is true only for a string that is neither Nothing nor empty.
    ''' </summary>
    Public Shared Function str(ByVal v As String) As Boolean
        If Not v Is Nothing AndAlso Not v = "" Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Nothing is returned unchanged. Any other string gets a backslash appended unless it already
    ''' ends in a backslash or a forward slash.
    ''' </summary>
    Public Shared Function strEndsWthBackslash(ByVal v As String) As String
        Dim lastChar As String
        If Not v Is Nothing Then
            lastChar = v.Substring(v.Length - 1)
            If lastChar <> "\" AndAlso lastChar <> "/" Then
                Return String.Format("{0}{1}", v, "\")
            End If
        End If
        Return v
    End Function

    ''' <summary>
    ''' This is true only for values strictly above zero, so zero, negative values and NaN all give
    ''' False.
    ''' </summary>
    Public Shared Function dbl(ByVal v As Double) As Boolean
        If v > 0 Then
            Return True
        End If
        Return False
    End Function


End Class
