Imports Microsoft.Win32
Imports ToolpakSetup.Shared
Imports Xunit

' Each test seeds one AutoCAD 2025 profile of its own (Mono keeps the registry in files) and deletes it afterwards.
Public Class ToolpakSetupTests
    Implements IDisposable
    ''' <summary>
    ''' The key under LocalMachine marks the release as present. Profile is a profile of the tests'
    ''' own, kept under it in CurrentUser.
    ''' </summary>
    Const Product = "SOFTWARE\Autodesk\AutoCAD\R25.0\ACAD-8101:409", Profile = Product & "\Profiles\ToolpakSetupTests"
    ''' <summary>
    ''' These flags record whether SOFTWARE\Autodesk already existed in each hive, so Dispose only
    ''' removes trees the tests created.
    ''' </summary>
    Private ReadOnly hadKeys As Boolean() = {Registry.LocalMachine.OpenSubKey("SOFTWARE\Autodesk") IsNot Nothing, Registry.CurrentUser.OpenSubKey("SOFTWARE\Autodesk") IsNot Nothing}
    Private ReadOnly ctx As ToolpakSetupContext = ToolpakSetupContext.CreateZalvovex()
    Private ReadOnly base As String = IO.Path.Combine(IO.Path.GetTempPath(), "ToolpakSetupTests", "current")
    ''' <summary>
    ''' Target is lower-cased because the repaired values come back in lower case, as the assertions
    ''' show.
    ''' </summary>
    Private ReadOnly target As String = IO.Path.Combine(base, "R25").ToLowerInvariant()

    Sub New()
        Registry.LocalMachine.CreateSubKey(Product).Close()
        ' The ACAD value holds a folder that belongs elsewhere, an older install entry, and an
        ' app-1.0.0 entry beside base. TRUSTEDPATHS holds another folder and an older entry as
        ' well.
        Registry.CurrentUser.CreateSubKey(Profile & "\General").SetValue("ACAD", "C:\Acad\Support;C:\Program Files (x86)\LanleVel\Zalvovex Toolpak\R25;" & IO.Path.Combine(IO.Path.GetDirectoryName(base), "app-1.0.0", "R25") & ";")
        Registry.CurrentUser.CreateSubKey(Profile & "\Variables").SetValue("TRUSTEDPATHS", "C:\Other\;C:\Old\ZalvovexToolpak\app-1.0.0\R25\")
    End Sub

    Private Function Values() As String()
        Return {Registry.CurrentUser.OpenSubKey(Profile & "\General").GetValue("ACAD"), Registry.CurrentUser.OpenSubKey(Profile & "\Variables").GetValue("TRUSTEDPATHS")}
    End Function

    <Fact>
    Public Sub RepairPutsTheR25PathInPlaceOfOldEntriesAndARepeatChangesNothing()
        ' The second pass must give the same values. Old entries are replaced by one target entry,
        ' the other folders keep their place, and the trusted entry ends with a backslash.
        For i = 1 To 2
            ToolpakAcadPathRepair.RepairAutoCADPaths(ctx, base, True)
            Assert.Equal({"c:\acad\support;" & target & ";", "c:\other\;" & target & "\"}, Values())
        Next
    End Sub

    <Fact>
    Public Sub RemoveStripsTheEntriesUnderTheInstallRoot()
        ToolpakAcadPathRepair.RepairAutoCADPaths(ctx, base, True)
        ' A sibling folder whose name begins with the root's name stays.
        Dim general = Registry.CurrentUser.OpenSubKey(Profile & "\General", True)
        ' The added folder is base followed by "Old", such as ...\currentOld\R25. It survives
        ' removal, so matching goes by whole folder names, not by a text prefix.
        general.SetValue("ACAD", general.GetValue("ACAD") & base & "Old\R25;")
        ToolpakAcadPathRepair.RemoveSearchPaths(ctx, base)
        Assert.Equal({"c:\acad\support;" & base.ToLowerInvariant() & "old\r25;", "c:\other\"}, Values())
    End Sub

    <Fact>
    Public Sub ShortcutIsCreatedAndRemovedAndNoAutoCadRuns()
        IO.Directory.CreateDirectory(base)
        ' An empty setup file is made in base before the shortcut is created.
        IO.File.WriteAllText(IO.Path.Combine(base, ctx.SetupExeFileName), "")
        Dim link = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Programs), ctx.FixPathsShortcutName)
        ToolpakAcadPathRepair.EnsureFixPathsShortcut(ctx, base)
        Assert.True(IO.File.Exists(link))
        ToolpakAcadPathRepair.RemoveFixPathsShortcut(ctx)
        Assert.False(IO.File.Exists(link))
        Dim acad As Process = Nothing
        ' With no such process running, the check returns False and leaves acad as Nothing.
        Assert.False(ToolpakAcadProcess.IsAcadRunning(acad))
        Assert.Null(acad)
    End Sub

    <Fact>
    Public Sub DialogShowsProductAndVersionAndAFailedRepairIsLogged()
        Dim seen = ""
        Using New UiDriver(Sub(f)
                               ' Label4 holds the product name and heading, and Label2 holds the
                               ' version line.
                               seen = f.Text & "|" & f.Controls("Label4").Text & "|" & f.Controls("Label2").Text
                               f.Close()
                           End Sub)
            ToolpakSetupUi.ShowComplete(ctx, "1.2.3")
        End Using
        Assert.Equal("Zalvovex Toolpak|Zalvovex Toolpak" & vbCrLf & "Installation Complete|Version: 1.2.3", seen)
        ' A ";" in the install folder splits the written entry, so the check that reads it back fails and logs.
        Dim log = IO.Path.Combine(IO.Path.GetTempPath(), "Mitavan Library Platform", "VelopackLog.txt")
        ' The log's length is taken first, so the search only covers text added by this failed
        ' repair.
        Dim before = If(IO.File.Exists(log), IO.File.ReadAllText(log).Length, 0)
        Assert.Throws(Of Exception)(Sub() ToolpakAcadPathRepair.RepairAutoCADPaths(ctx, base & ";x", True))
        Assert.Contains("Zalvovex Toolpak path repair failed", IO.File.ReadAllText(log).Substring(before))
    End Sub

    <Fact>
    Public Sub SilentSetupRunsVelopackThenRepairsAndExitsWithZero()
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Zalvovex Toolpak Setup.exe")
        ' The built setup program runs under mono with --silent, using base as its working folder.
        ' The test expects exit code 0 and the shortcut file in base.
        Dim run = Process.Start(New ProcessStartInfo("mono", """" & exe & """ --silent") With {.UseShellExecute = False, .WorkingDirectory = IO.Directory.CreateDirectory(base).FullName})
        run.WaitForExit()
        Assert.Equal(0, run.ExitCode)
        Assert.True(IO.File.Exists(IO.Path.Combine(base, ctx.FixPathsShortcutName)))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit creates the class once per test, so this cleanup runs after every test. It deletes
        ' the parent of base, which is the whole ToolpakSetupTests temp folder.
        Registry.CurrentUser.DeleteSubKeyTree(Profile, False)
        If Not hadKeys(0) Then Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Autodesk", False)
        If Not hadKeys(1) Then Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Autodesk", False)
        If IO.Directory.Exists(base) Then IO.Directory.Delete(IO.Path.GetDirectoryName(base), True)
    End Sub
End Class
