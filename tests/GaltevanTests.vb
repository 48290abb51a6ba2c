Imports System.IO
Imports System.Reflection
Imports AcadHost
Imports GALTEVAN.v8
Imports SelreBex.v8
Imports Xunit
Imports HW = LORRARIO.v8

''' <summary>
''' GALTEVAN (006) loaded into the AutoCAD stand-in host; each job is started by the typed lines the host runs, on a
''' project folder with one type T1 (widths 24 and 36) as the builders write it.
''' </summary>
<Collection("Galtevan")>
Public Class GaltevanTests
    Implements IDisposable
    ''' <summary>
    ''' Shared, so the library is loaded into the host only once, though xUnit builds a new instance
    ''' of the class for each test.
    ''' </summary>
    Private Shared loaded As Boolean
    ''' <summary>
    ''' Each instance gets a fresh temp folder; the project folder itself is named Job.prj, the
    ''' Project Name written into both INI files.
    ''' </summary>
    Private ReadOnly prj As String = Path.Combine(Path.GetTempPath(), "gt" & Guid.NewGuid().ToString("N"), "Job.prj")
    Private ReadOnly dwg As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")

    Public Sub New()
        If Not loaded Then Host.Load(Path.Combine(AppContext.BaseDirectory, "GALTEVAN.v8.dll"))
        loaded = True
        For Each d In {"3DSYM", "DRAWINGS", "SIFFILES"}
            Directory.CreateDirectory(Path.Combine(prj, d))
        Next
        ' Type T1 with one PW line per width; the place test finds a 24T1 block and misses a 36T1
        ' one from these widths.
        File.WriteAllLines(Path.Combine(prj, "3DSYM", "T1.msb"), {"PN=T1", "PW=24", "PW=36"})
        File.WriteAllText(Path.Combine(prj, "T1.pty"), "")
        Using bmp As New Bitmap(20, 10)
            bmp.Save(Path.Combine(prj, "SIFFILES", "T1.Jpeg"), Imaging.ImageFormat.Jpeg)
        End Using
        ' Both products point at this project; HHN is the catalog code the plan test expects at
        ' the end of the PP command.
        Ini("GALVIREX", "HHN")
        Ini("LORRARIO", "HAN")
    End Sub

    Private Sub Ini(product As String, code As String)
        File.WriteAllLines(New cComm().iniPath(product), {"[" & product & "]", "Project Path=" & prj, "Project Name=Job.prj", "Catalog Code=" & code})
    End Sub

    ''' <summary>Runs the typed lines and gives what reached the console.</summary>
    Private Shared Function Run(ParamArray lines As String()) As String
        ' Sent commands are read from console output, so the console is swapped for a StringWriter
        ' and restored in Finally even when a line throws.
        Dim out As New StringWriter, was = Console.Out
        Console.SetOut(out)
        Try
            For Each l In lines
                Host.Execute(l)
            Next
        Finally
            Console.SetOut(was)
        End Try
        Return out.ToString()
    End Function

    Private Shared Function Windows() As frmProjectBuilt()
        Return Application.OpenForms.OfType(Of frmProjectBuilt).ToArray()
    End Function

    ''' <summary>Starts the command and waits for its project window.</summary>
    Private Shared Function Start(command As String) As frmProjectBuilt
        Run(command)
        ' The window appears after the command returns, so this polls for a visible one before
        ' Single checks that there is only one.
        WaitFor(Function() Windows().Any(Function(w) w.Visible))
        Return Windows().Single()
    End Function

    Private Shared Function Bytes(i As Icon) As Byte()
        Dim m As New MemoryStream
        i.Save(m)
        Return m.ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToArray comes first, because closing a form removes it from OpenForms while the loop
        ' runs.
        For Each f In Application.OpenForms.OfType(Of Form).Where(Function(x) TypeOf x Is frmProjectBuilt OrElse TypeOf x Is frm2Dplan).ToArray()
            f.Close()
        Next
        ' Puts PROGRAM back to acad for later tests and removes the registry key the assign test
        ' sets; False lets a missing key pass.
        Host.Execute("SETVAR PROGRAM acad")
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKey("Software\\LanleVel, Inc.", False)
    End Sub

    <Fact>
    Public Sub EachCommandOpensItsProjectWindowOnceUntilItIsClosed()
        For Each c In {"GALVIREX Compose", "LORRARIO Premise"}
            Dim cmd = c.Split(" "c)
            Dim w = Start(cmd(0))
            Assert.Equal("ProjectPanel for " & cmd(1), w.Text)
            Assert.Equal(Bytes(New ProjectPanel.v8.PanelBuilder().PanelBuilderIcon(cmd(0))), Bytes(w.Icon))
            Run("GALVIREX", "LORRARIO")
            Assert.Single(Windows())
            Run("CLICK cmdCloseProject")
            WaitFor(Function() Windows().Length = 0)
        Next
    End Sub

    <Fact>
    Public Sub PlanSendsThePlanSymbolWithTheSyladsCodeAndReturnsToTheSameWindow()
        File.Copy(Path.Combine(AppContext.BaseDirectory, "BuildPNL.ini"), Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ProjectMatrix", "BuildPNL.ini"), True)
        Dim w = Start("GALVIREX")
        Run("CLICK cmdPlan")
        Assert.False(w.Visible)
        Assert.Contains("SendStringToExecute: PP -HC124P_ HHN\r", Run("PICK lstPlan_Name 24"" Wide Plan", "CLICK cmdPlace"))
        Run("CLICK cmdReturn")
        Assert.True(w.Visible)
        Assert.Same(w, Windows().Single())
    End Sub

    <Fact>
    Public Sub DesignOpensTheBuilderAndTheWindowComesBackWithTheNewType()
        Dim w = Start("LORRARIO"), opened As Form = Nothing
        Using New UiDriver(Sub(f)
                               opened = f
                               Dim b = CType(f, HW.frmBuilder)
                               ' The inner driver answers the options dialog that the mouse down
                               ' on the base frame picture opens.
                               Using New UiDriver(Sub(o) CType(o, HW.frmOptions_Panel).cmdOK.PerformClick())
                                   Raise(b.picSuperBase32, "OnMouseDown", LeftClick)
                               End Using
                               ' panelTop plus the face's Top gives the form y of the face; one
                               ' tile is dropped at the outside left edge and one at the inside
                               ' left edge.
                               Dim top = HW.mDeclare.panelTop + b.OutsidePanel_0.Top
                               For Each x In {HW.mDeclare.outsidepanelleft, HW.mDeclare.insidepanelleft}
                                   LorrarioTests.Drop(b.Ex_Painted0, x, top)
                               Next
                               ' Enter in the type box saves the type as T2 before the builder is
                               ' closed.
                               b.cboTypes.Text = "T2"
                               Raise(b.cboTypes, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                               b.Close()
                           End Sub)
            Run("CLICK cmdDesign")
        End Using
        Assert.IsType(Of HW.frmBuilder)(opened)
        WaitFor(Function() w.Visible)
        Assert.Equal({"T1.msb", "T2.msb"}, CType(w.Controls.Find("lstTypesBuilt", True)(0), ListBox).Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub BuildWritesTheListAndTheWindowReturnsWhenTheBuildIsDone()
        Dim tmp = New cComm().GetUserWinTemp & "PPTEMP00.TMP", flag = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "LanleVel", "PSPlaceA.ini")
        File.Delete(tmp)
        Directory.CreateDirectory(Path.GetDirectoryName(flag))
        ' Build=False keeps the window hidden once the build starts; writing Build=True below lets
        ' it show again.
        File.WriteAllLines(flag, {"[BuildPanel]", "Build=False"})
        Dim w = Start("GALVIREX")
        Assert.Contains("SendStringToExecute: BuildMultAssyNew " & tmp & "\r", Run("PICK lstTypesBuilt T1.msb", "CLICK cmdBuild"))
        ' The list is INI text: a Count, then one numbered full path per chosen type.
        Assert.Equal({"[List]", "Count=1", "1=" & prj & "\3DSYM\T1.msb"}, File.ReadAllLines(tmp))
        WaitFor(Function() Not w.Visible)
        File.WriteAllLines(flag, {"[BuildPanel]", "Build=True"})
        WaitFor(Function() w.Visible)
    End Sub

    <Fact>
    Public Sub PlaceAndElevatedSendTheExistingBlockAndAMissingOneIsReported()
        Ini("GALVIREX", "TLE")
        File.WriteAllLines(dwg, {"BLOCK 24T1", "END", "BLOCK T1_ELE", "END"})
        Start("GALVIREX")
        ' Block names are the width before the type name, so 24 and T1 give 24T1; Place sends PPN
        ' under acad and WSPPN under prjwrksp, and Elevated sends T1_ELE.
        Dim sent = Run("OPEN " & dwg, "PICK lstTypesBuilt T1.msb", "PICK lstTypeWidths 24", "CLICK cmdPlace", "SETVAR PROGRAM prjwrksp", "CLICK cmdPlace", "CLICK cmdElevated")
        Assert.Contains("PPN 24T1 N\r", sent)
        Assert.Contains("WSPPN 24T1 N\r", sent)
        Assert.Contains("WSPPN T1_ELE N\r", sent)
        Dim msg As Object = Nothing
        Using New UiDriver(Sub(f)
                               ' The message box text is read from its private msgbox_text field
                               ' before OK is clicked.
                               msg = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
                               UiDriver.Click("OK")(f)
                           End Sub)
            ' The drawing has no 36T1 block, so nothing is sent and the message is shown instead.
            Assert.DoesNotContain("SendStringToExecute", Run("PICK lstTypeWidths 36", "CLICK cmdPlace"))
        End Using
        Assert.Equal("Block - (36T1) does not exist." & vbCr & "Please build panel type first.", msg)
    End Sub

    <Fact>
    Public Sub AssignReplacesThePlaceholdersByTheTypesSymbols()
        ' PH is the placeholder, AAT1 the symbol with attribute definitions and AAT1-3 its 3D
        ' form; PH is inserted with IText "aa desk", with "a", and with only a Room.
        File.WriteAllLines(dwg, {"BLOCK PH", "POINT 1,1,0", "END", "BLOCK AAT1", "POINT 0,0,0", "ATTDEF Mfg HHN", "ATTDEF Enterprise E-7", "ATTDEF PartNum P-100", "ATTDEF IText AA", "END",
                                 "BLOCK AAT1-3", "POINT 0,0,0", "END", "INSERT PH 10,20,0 90", "ATTRIB IText aa desk", "POINT 5,5,0", "INSERT PH 30,20,0", "ATTRIB IText a",
                                 "INSERT PH 50,20,0", "ATTRIB Room R102"})
        Start("GALVIREX")
        Run("OPEN " & dwg, "PICK lstTypesBuilt T1.msb")
        ' A queued answer for the selection prompt, taking all objects; it is queued again before
        ' each Assign.
        Host.Lines.Add("ALL")
        ' A point is passed over, and a one-letter IText names no symbol; later messages are cancelled.
        Dim msg As Object = Nothing
        Using New UiDriver(Sub(f)
                               msg = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
                               UiDriver.Click("OK")(f)
                           End Sub)
            Run("CLICK cmdAssign")
            Assert.Equal("Block - AT1 not found." & vbCr & "Please build panel type first.", msg)
            ' The symbol name is IText's first word upper-cased plus the type name: "aa desk"
            ' gives AAT1, which replaces the PH insert at the same point and 90 degree turn, while
            ' "a" gives AT1, which is missing.
            Assert.Matches("POINT 5,5,0 0\nINSERT PH 30,20,0 0 0 #\d+\n  ATTRIB IText a\n(.|\n)*INSERT AAT1 10,20,0 90 0 #", Run("DUMP"))
            Host.Lines.Add("ALL")
            ' Under prjwrksp, Assign builds block ppb_AAT1 holding AAT1 on layer ps2D and AAT1-3
            ' on the frozen ps3D, and inserts it with the attributes copied from AAT1's
            ' definitions.
            Dim drawing = Run("SETVAR PROGRAM prjwrksp", "CLICK cmdAssign", "DUMP")
            Assert.Contains("acedCmd: ._BLOCKICON ppb_AAT1", drawing)
            Assert.Contains("LAYER ps3D 3 FROZEN", drawing)
            Assert.Contains("  INSERT AAT1 0,0,0 0 ps2D #", drawing)
            Assert.Contains("  INSERT AAT1-3 0,0,0 0 ps3D #", drawing)
            Assert.Matches("INSERT ppb_AAT1 10,20,0 90 0 #\d+\n  ATTRIB Mfg HHN\n  ATTRIB Enterprise E-7\n  ATTRIB PartNum P-100\n  ATTRIB IText AA\n", drawing)
            ' An insert with no IText is left as it was.
            Assert.Contains("INSERT PH 50,20,0 0 0 #", drawing)
            ' The 3D placement option in the registry makes Assign insert AAT1-3 itself.
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\\LanleVel, Inc.").SetValue("psPlacementOptions", "3D")
            Host.Lines.Add("ALL")
            Assert.Contains("INSERT AAT1-3 10,20,0 90 0 #", Run("CLICK cmdAssign", "DUMP"))
        End Using
    End Sub
End Class

''' <summary>
''' One collection with parallel runs off, since the tests share the host, the console, the open
''' forms and the registry.
''' </summary>
<CollectionDefinition("Galtevan", DisableParallelization:=True)>
Public Class GaltevanCollection
End Class
