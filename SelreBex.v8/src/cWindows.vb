''' <summary>
''' Reports whether the operating system is 64-bit by returning Environment.Is64BitOperatingSystem
''' unchanged.
''' </summary>
Public Class cWindows
    Public Shared Function Is64BitOperatingSystem() As Boolean
        Return Environment.Is64BitOperatingSystem
    End Function
End Class
