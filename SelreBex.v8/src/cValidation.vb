Public Class cValidation
    ''' <summary>
    ''' The name with every character that a file name cannot hold, and the dot that starts the
    ''' extension, replaced by "_".
    ''' </summary>
    Public Shared Function ValidPanelTypeName(ByVal name As String) As String
        Dim s As String = Trim(name)
        For Each c As Char In "\/:*?""<>|."
            s = s.Replace(c, "_"c)
        Next
        Return s
    End Function
End Class
