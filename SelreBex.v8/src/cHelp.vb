''' <summary>
''' Opens a help file for the calling window.
''' </summary>
Public Class cHelp
    Public CallingHandle As IntPtr
    Public HelpFile As String

    Public Sub OpenHelp()
        If Not IO.File.Exists(HelpFile) Then
            MsgBox("Help file not found:" & vbCrLf & HelpFile, MsgBoxStyle.Information, "  Help")
            Return
        End If
        Help.ShowHelp(Control.FromHandle(CallingHandle), HelpFile)
    End Sub
End Class
