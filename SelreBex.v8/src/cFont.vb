''' <summary>
''' The builders' forms are laid out for 120 DPI; a larger display font setting does not fit them.
''' </summary>
Public Class cFont
    Public Function UsingLargFont() As Boolean
        Dim dpi As Single
        Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            dpi = g.DpiX
        End Using
        If dpi <= 120 Then Return False
        MsgBox("The display font size is set to " & CInt(dpi * 100 / 96) & "%." & vbCrLf & "Please set it to 125% or less.", MsgBoxStyle.Exclamation, "  Large Fonts")
        Return True
    End Function
End Class
