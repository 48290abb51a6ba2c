''' <summary>
''' Provides shared functionality for Toolpak Setup
''' </summary>
Public Module ToolpakAcadProcess

    ''' <summary>
    ''' Checks to see if AutoCAD is currently running. <br/>
    ''' Note that the runningProcess parameter must either be 'ByVal' type -or- 'ByRef' type and supplied with Nothing <br/>
    ''' </summary>
    ''' <param name="runningProcess">The process that AutoCAD is running as, or Nothing if AutoCAD is not running</param>
    ''' <returns>True if AutoCAD is running, false otherwise</returns>
    Public Function IsAcadRunning(ByRef runningProcess As Process) As Boolean
        ' Processes are matched by the name acad, without extension, and any count above zero
        ' means AutoCAD is running.
        Dim processArray As Process() = Process.GetProcessesByName("acad")

        If processArray.Length > 0 Then
            ' Only the first match is returned, so when several sessions are open the others are
            ' not reported to the caller.
            runningProcess = processArray.FirstOrDefault
            Return True
        Else
            runningProcess = Nothing
            Return False
        End If
    End Function

    ''' <summary>
    ''' Kills any currently running AutoCAD process
    ''' </summary>
    Public Sub KillAcad()
        For Each acadProcess As Process In Process.GetProcessesByName("acad")
            acadProcess.Kill()
            ' The loop waits after each kill, so it returns only after every session has exited.
            acadProcess.WaitForExit()
        Next
    End Sub

End Module
