Imports System.IO
Imports System.Reflection
Imports Velopack
Imports NuGet.Versioning

Public Module ToolpakSetupRunner

    ''' <summary>
    ''' Runs the normal (online / Velopack) setup workflow.
    ''' The caller passes a Boolean variable for the isSilent parameter, which matters when the setup
    ''' is run from the uninstaller with the silent switch.
    ''' </summary>
    Public Sub Run(context As ToolpakSetupContext, ByRef isSilent As Boolean)
        If context Is Nothing Then Throw New ArgumentNullException(NameOf(context))

        Try
            ' Velopack must be built and run before anything else, so hook launches for
            ' install, restart and uninstall are handled before the repair or any UI runs.
            VelopackApp.Build().
                OnFirstRun(Sub(v) OnVelopackInstall(context, v)).
                OnRestarted(Sub(v) OnVelopackInstall(context, v)).
                OnBeforeUninstallFastCallback(Sub(v) OnUninstall(context, v)).
                Run()

            ' Kill any running Acad.exe to prevent write permission issues
            If Not isSilent Then
                Dim acadProcess As Process = Nothing
                If ToolpakAcadProcess.IsAcadRunning(acadProcess) Then ToolpakAcadProcess.KillAcad()
            End If

            ' Fix AutoCAD search paths so the shared startup script and DLLs load correctly.
            ToolpakAcadPathRepair.RepairAutoCADPaths(context, Application.StartupPath, isSilent)

            ' Create/refresh the Fix-Paths desktop shortcut.
            ToolpakAcadPathRepair.EnsureFixPathsShortcut(context, Application.StartupPath)

            If Not isSilent Then
                Dim displayVersion As String = GetDisplayVersion()
                ToolpakSetupUi.ShowComplete(context, displayVersion)

                Environment.Exit(0)
            End If

        Catch ex As Exception
            ' In silent mode the exception goes to the caller instead of a dialog.
            If isSilent Then
                'Pass error object to command-line and silently exit
                Throw
            Else
                ' This shows the full exception text, including the stack trace, then exits
                ' with code 1.
                MessageBox.Show(ex.ToString(), context.ProductDisplayName & " Setup", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Environment.Exit(1)
            End If
        End Try

        'All good, so close the setup and return to the command line
        If isSilent Then Environment.Exit(0)
    End Sub

    ''' <summary>
    ''' FirstRun and Restarted both route here, so repair always runs silently and shows no
    ''' dialog during install or update.
    ''' </summary>
    Private Sub OnVelopackInstall(context As ToolpakSetupContext, version As SemanticVersion)
        ' Kill any running Acad.exe to prevent write permission issues
        Dim acadProcess As Process = Nothing
        If ToolpakAcadProcess.IsAcadRunning(acadProcess) Then ToolpakAcadProcess.KillAcad()
        ' Ensure AutoCAD search paths are correct after install or update.
        ToolpakAcadPathRepair.RepairAutoCADPaths(context, Application.StartupPath, True)
        ToolpakAcadPathRepair.EnsureFixPathsShortcut(context, Application.StartupPath)
    End Sub

    Private Sub OnUninstall(context As ToolpakSetupContext, version As SemanticVersion)
        ' Always strip the search path entries that were added for this product.
        ' Removes both current and legacy install roots from the registry.
        ToolpakAcadPathRepair.RemoveSearchPaths(context, Application.StartupPath)
        ' Legacy roots are cleaned after the current startup path. A Nothing
        ' LegacyInstallRoots would throw here and abort the uninstall cleanup.
        For Each legacyRoot As String In context.LegacyInstallRoots
            ToolpakAcadPathRepair.RemoveSearchPaths(context, legacyRoot)
        Next
        ToolpakAcadPathRepair.RemoveFixPathsShortcut(context)
    End Sub

    Private Function GetDisplayVersion() As String
        If File.Exists(Path.Combine(Application.StartupPath, "SquirrelVer")) Then
            Return File.ReadAllText(Path.Combine(Application.StartupPath, "SquirrelVer")).Trim()
        Else
            Return Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End If
    End Function

End Module
