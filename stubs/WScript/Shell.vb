' Stands in for the Windows Script Host COM object "WScript.Shell": CreateShortcut(...) and the shortcut's Save, as 009
' calls them. CreateObject("WScript.Shell") finds this class by its ProgId among the program folder's assemblies.
' Save writes a Shell Link (.lnk) file: header, the description/working folder/icon strings, the target path block.
<Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class Shell
    Public Function CreateShortcut(path As String) As Shortcut
        Return New Shortcut With {.FullName = path}
    End Function
End Class

Public Class Shortcut
    Public Property FullName As String
    Public Property TargetPath As String = ""
    Public Property WorkingDirectory As String = ""
    Public Property Description As String = ""
    Public Property IconLocation As String = ",0"

    Public Sub Save()
        Dim comma = IconLocation.LastIndexOf(","c)
        Using w As New IO.BinaryWriter(IO.File.Create(FullName))
            w.Write(&H4C)
            w.Write(New Guid("00021401-0000-0000-C000-000000000046").ToByteArray())
            w.Write(&H4 Or &H10 Or &H40 Or &H80 Or &H200) ' name, working dir, icon, unicode, target in env block
            w.Write(New Byte(31) {}) ' attributes, times, size
            w.Write(CInt(IconLocation.Substring(comma + 1)))
            w.Write(1) ' show normal
            w.Write(New Byte(11) {}) ' hot key, reserved
            For Each s In {Description, WorkingDirectory, IconLocation.Substring(0, comma)}
                w.Write(CShort(s.Length))
                w.Write(Text.Encoding.Unicode.GetBytes(s))
            Next
            Dim ansi = Text.Encoding.Default.GetBytes(TargetPath), uni = Text.Encoding.Unicode.GetBytes(TargetPath)
            Array.Resize(ansi, 260)
            Array.Resize(uni, 520)
            w.Write(&H314)
            w.Write(&HA0000001)
            w.Write(ansi)
            w.Write(uni)
            w.Write(0)
        End Using
    End Sub
End Class
