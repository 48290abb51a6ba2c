Imports System.IO
Imports PBProject.v8
Imports SelreBex.v8
Imports Xunit

Public Class PBProjectTests

    Private Shared Function NewFolder() As String
        ' The folder name is a GUID in "N" format (32 hex digits with no dashes), so every call
        ' makes a new empty folder.
        Dim d As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    <Fact>
    Public Sub NewProjectCreatesFoldersAndIniKeys()
        ' A project folder in a parent's name does not stop a new project.
        Dim root As String = Directory.CreateDirectory(Path.Combine(NewFolder(), "Old.prj", "sub")).FullName, ini As String = Path.Combine(root, "p.ini")
        Using host As New Form, pb As New PBProject.v8.PBProject
            ' The project control is put on a shown form before LoadProject. Then myDocument
            ' points the new-project flow at root.
            host.Controls.Add(pb) : host.Show()
            pb.LoadProject(ini, "GALVIREX", Nothing)
            pb.myDocument = root
            ' The second time, the name is taken: the project's own message, and the name is cleared.
            For Each answers In {3, 4}
                Using drv As New UiDriver({UiDriver.Click("OK"),
                                           Sub(f)
                                               UiDriver.FindAll(f).OfType(Of TextBox).First().Text = "Job1"
                                               UiDriver.Click("OK")(f)
                                           End Sub,
                                           UiDriver.Click("Yes"), UiDriver.Click("OK")}.Take(answers).ToArray())
                    CType(pb.Controls.Find("cmdNewProject", True)(0), Button).PerformClick()
                    ' Done is checked after each click, to show the driver got through the answers
                    ' it was given.
                    Assert.True(drv.Done)
                End Using
            Next
            ' Joining the two values makes one check cover both: the name and the path must each
            ' be empty.
            Assert.Equal("", pb.ProjectName & pb.ProjectPath)
        End Using
        Dim prj As String = Path.Combine(root, "Job1.prj")
        For Each d In {"3DSYM", "DRAWINGS", "SIFFILES"}
            Assert.True(Directory.Exists(Path.Combine(prj, d)), d)
        Next
        Dim c As New cComm
        Assert.Equal("Job1.prj", c.INI_Read("GALVIREX", "Project Name", ini, ""))
        ' Project Name holds only the folder name, Job1.prj. 3DSym Path holds the full path with
        ' backslashes.
        Assert.Equal(root & "\Job1.prj\3DSYM", c.INI_Read("GALVIREX", "3DSym Path", ini, ""))
    End Sub

    <Fact>
    Public Sub EmptyProjectNameIsAskedAgainAndCancelCreatesNothing()
        Dim root As String = NewFolder()
        Using host As New Form, pb As New PBProject.v8.PBProject
            host.Controls.Add(pb) : host.Show()
            pb.LoadProject(Path.Combine(root, "p.ini"), "GALVIREX", Nothing)
            pb.myDocument = root
            Dim blankOk As Action(Of Form) = Sub(f)
                                                 ' The name is two spaces. The test's name says a
                                                 ' blank name is asked for again; that second request
                                                 ' gets Cancel, and the final Yes answers the prompt
                                                 ' that follows.
                                                 UiDriver.FindAll(f).OfType(Of TextBox).First().Text = "  "
                                                 UiDriver.Click("OK")(f)
                                             End Sub
            Using drv As New UiDriver(UiDriver.Click("OK"), blankOk, UiDriver.Click("Cancel"), UiDriver.Click("Yes"))
                CType(pb.Controls.Find("cmdNewProject", True)(0), Button).PerformClick()
                Assert.True(drv.Done)
            End Using
        End Using
        ' After the cancel, root still has no subfolders.
        Assert.Empty(Directory.GetDirectories(root))
    End Sub
End Class

Public Class PBProjectOpenTests

    ''' <summary>
    ''' The .msb holds "PW= 36 ", "PW=48" and "PW=36", while the widths list expects {"36", "48"}.
    ''' So widths are trimmed, repeats are dropped, and first-seen order is kept. The 20x10 JPEG
    ''' gives picPanelType an image.
    ''' </summary>
    Private Shared Function ProjectFolder(root As String) As String
        Dim prj As String = Path.Combine(root, "Site.PRJ")
        For Each d In {"3DSYM", "DRAWINGS", "SIFFILES"}
            Directory.CreateDirectory(Path.Combine(prj, d))
        Next
        File.WriteAllLines(Path.Combine(prj, "3DSYM", "T1.msb"), {"PN=T1", "PW= 36 ", "PW=48", "PW=36"})
        Using bmp As New Bitmap(20, 10)
            bmp.Save(Path.Combine(prj, "SIFFILES", "T1.Jpeg"), Imaging.ImageFormat.Jpeg)
        End Using
        Return prj
    End Function

    ''' <summary>
    ''' The answers are queued before btnOpenProject is clicked, and the result says whether the
    ''' driver got through them.
    ''' </summary>
    Private Shared Function Open(pb As PBProject.v8.PBProject, ParamArray steps As Action(Of Form)()) As Boolean
        Using drv As New UiDriver(steps)
            CType(pb.Controls.Find("btnOpenProject", True)(0), Button).PerformClick()
            Return drv.Done
        End Using
    End Function

    <Fact>
    Public Sub OpenProjectListsTypesAndShowsPictureAndWidths()
        Dim root As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim prj As String = ProjectFolder(root), ini As String = Path.Combine(root, "p.ini")
        Using host As New Form, pb As New PBProject.v8.PBProject
            host.Controls.Add(pb) : host.Show()
            pb.LoadProject(ini, "LORRARIO", Nothing)
            pb.myDocument = prj
            Assert.True(Open(pb, UiDriver.Click("OK"), UiDriver.Click("Yes")))
            Assert.Equal("Site.PRJ", pb.ProjectName)
            Assert.Equal({"T1.msb"}, pb.lstTypesBuilt.Items.Cast(Of String))
            pb.lstTypesBuilt.SelectedIndex = 0
            Assert.Equal("T1", pb.CurrentSelectedType)
            Assert.Equal({"36", "48"}, pb.lstTypeWidths.Items.Cast(Of String))
            Assert.NotNull(CType(pb.Controls.Find("picPanelType", True)(0), PictureBox).Image)
            Assert.Equal("Site.PRJ", New cComm().INI_Read("LORRARIO", "Project Name", ini, ""))

            ' A folder that is not a project is refused and the open project stays.
            pb.ProjectPath = ""
            pb.myDocument = root
            Assert.True(Open(pb, UiDriver.Click("OK"), UiDriver.Click("OK")))
            Assert.Equal("Site.PRJ", pb.ProjectName)
        End Using
    End Sub

    <Fact>
    Public Sub LastProjectLoadsFromIniAndCloseRaisesTheFlag()
        Dim root As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim prj As String = ProjectFolder(root), ini As String = Path.Combine(root, "p.ini")
        Dim c As New cComm
        ' Path and name are stored in the INI before LoadProject, so the control loads that
        ' project. UpdateTypeList then fills the list from prj\3DSYM.
        c.INI_Write("GALVIREX", "Project Path", prj, ini)
        c.INI_Write("GALVIREX", "Project Name", "Site.PRJ", ini)
        Using host As New Form, pb As New PBProject.v8.PBProject
            host.Controls.Add(pb) : host.Show()
            pb.LoadProject(ini, "GALVIREX", Nothing)
            pb.UpdateTypeList()
            Assert.Equal(prj & "\3DSYM", pb.the3DSym_Dir)
            Assert.Equal({"T1.msb"}, pb.lstTypesBuilt.Items.Cast(Of String))
            CType(pb.Controls.Find("cmdCloseProject", True)(0), Button).PerformClick()
            Assert.True(pb.ClosePanelBuilder)
        End Using
        ' A stored project that no longer exists is forgotten.
        Directory.Delete(prj, True)
        Using pb As New PBProject.v8.PBProject
            pb.LoadProject(ini, "GALVIREX", Nothing)
            ' The default "x" is not returned, so the key is still present but now holds "". In
            ' the INI round-trip test, INI_Read returns the default only for a missing key.
            Assert.Equal("", c.INI_Read("GALVIREX", "Project Path", ini, "x"))
        End Using
    End Sub
End Class
