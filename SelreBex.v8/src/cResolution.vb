''' <summary>
''' True (with a message) when the screen is smaller than 1024 x 768.
''' </summary>
Public Class cResolution
    Public Function CheckScreenResolution() As Boolean
        Dim b As Rectangle = Screen.PrimaryScreen.Bounds
        If b.Width >= 1024 AndAlso b.Height >= 768 Then Return False
        MsgBox("The screen resolution is " & b.Width & " x " & b.Height & "." & vbCrLf & "Please set it to 1024 x 768 or more.", MsgBoxStyle.Exclamation, "  Screen Resolution")
        Return True
    End Function
End Class
