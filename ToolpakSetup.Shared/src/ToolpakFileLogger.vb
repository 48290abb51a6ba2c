' Implements a minimal logger that appends timestamped lines to a log file in the user's temp
' folder; the path repair uses it through LogRepair. A shared lock serializes writes within the
' process. Once the file grows past 1 MiB it is deleted, so the log starts over small.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Microsoft.Extensions.Logging

Friend Class ToolpakFileLogger
    Implements ILogger

    Private Shared ReadOnly LogFilePath As String = Path.Combine(Path.GetTempPath(), "Mitavan Library Platform", "VelopackLog.txt")
    Private Shared ReadOnly LockObj As New Object()

    Public Function BeginScope(Of TState)(state As TState) As IDisposable Implements ILogger.BeginScope
        Return Nothing
    End Function

    Public Function IsEnabled(logLevel As LogLevel) As Boolean Implements ILogger.IsEnabled
        Return True
    End Function

    Sub Log(Of TState)(logLevel As LogLevel, eventId As EventId, state As TState, ex As Exception, formatter As Func(Of TState, Exception, String)) Implements ILogger.Log
        If formatter Is Nothing Then Return
        Dim message = formatter(state, ex)
        If String.IsNullOrEmpty(message) Then Return
        Dim line = $"{DateTime.Now:yyyy-MM-dd HH:mm:ss} [{logLevel}] {message}"
        If ex IsNot Nothing Then
            line &= Environment.NewLine & ex.ToString()
        End If

        ' The lock is shared across instances, which matters because LogRepair creates a new
        ' logger for each call.
        SyncLock LockObj
            Dim folder = Path.GetDirectoryName(LogFilePath)
            If Not String.IsNullOrEmpty(folder) AndAlso Not Directory.Exists(folder) Then
                Directory.CreateDirectory(folder)
            End If

            ' This check runs before each append: a file over 1,048,576 bytes is deleted, and the
            ' new line starts a fresh log.
            If File.Exists(LogFilePath) AndAlso New FileInfo(LogFilePath).Length > 1024 * 1024 Then
                File.Delete(LogFilePath) ' limit file size
            End If

            File.AppendAllText(LogFilePath, line & Environment.NewLine)
        End SyncLock
    End Sub

    Public Shared Sub LogRepair(message As String)
        Dim logger As New ToolpakFileLogger()
        ' The message is passed as the state and the formatter returns it unchanged, so an empty
        ' message writes nothing.
        logger.Log(LogLevel.Information, New EventId(2026, "ToolpakAutoCADPathRepair"), message, Nothing, Function(s, e) s.ToString())
    End Sub

End Class
