Imports System.IO
Imports System.Reflection
Imports GALVIREX.v8
Imports SelreBex.v8
Imports Xunit

''' <summary>
''' The Compose panel builder (007) started as 004 starts it, cPBHC.LaunchPanelBuilder, on a project
''' folder named in its INI file.
''' </summary>
<Collection("Galvirex")>
Public Class GalvirexTests
    Private ReadOnly prj As String = Path.Combine(Path.GetTempPath(), "ga" & Guid.NewGuid().ToString("N"), "Demo.PRJ")
    Private Shared ReadOnly LeftClick As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)

    Public Sub New()
        For Each d In {"3DSYM", "DRAWINGS", "SIFFILES"}
            Directory.CreateDirectory(Path.Combine(prj, d))
        Next
        File.WriteAllLines(New cComm().iniPath("GALVIREX"), {"[GALVIREX]", "Project Path=" & prj, "Project Name=Demo",
            "3DSym Path=" & prj & "\3DSYM", "SIF Path=" & prj & "\SIFFILES", "Catalog Code=HHN"})
    End Sub

    ''' <summary>Launches the builder; each step gets the next new modal window, the builder first.</summary>
    Private Shared Sub Launch(ParamArray steps As Action(Of Form)())
        Dim todo As New Queue(Of Action(Of Form))(steps), seen As New HashSet(Of Form), err As Exception = Nothing
        Dim idle As EventHandler =
            Sub(s, e)
                Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal AndAlso Not seen.Contains(x))
                If f Is Nothing OrElse todo.Count = 0 Then Return
                seen.Add(f)
                Try
                    todo.Dequeue()(f)
                Catch ex As Exception
                    err = If(err, ex)
                    todo.Clear()
                    mDeclare.typeChanged = False
                    f.Close()
                End Try
            End Sub
        AddHandler Application.Idle, idle
        Try
            Call New cPBHC().LaunchPanelBuilder(True, False, "R1")
        Finally
            RemoveHandler Application.Idle, idle
        End Try
        If err IsNot Nothing Then Throw New Exception("step failed", err)
        Assert.Empty(todo)
    End Sub

    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>Drags a tile out of a palette box and lets go of it with its corner at x, y.</summary>
    Private Shared Sub Drop(box As PictureBox, x As Integer, y As Integer)
        Raise(box, "OnMouseDown", LeftClick)
        mDeclare.cTile(mTileInfo.IntcurrentTile).Location = New Point(x, y)
        Raise(box, "OnMouseUp", LeftClick)
    End Sub

    Private Shared Function Placed() As String()
        Return mDeclare.cTile.Where(Function(t) t.Placed).Select(Function(t) t.Type.ToString & "/" & t.PanelLocation.ToString & "/" & t.Level).ToArray()
    End Function

    ''' <summary>Options dialog of a 42" full frame: 3-circuit NYC power, outside cover with knockouts, high acoustics.</summary>
    Private Shared Sub Options(o As Form)
        Dim dlg = CType(o, frmOptions_Panel)
        dlg.opt3CircuitPowerBaseRacewayOptions.Checked = True
        dlg.optBaseRaceway_3CNYC.Checked = True
        dlg.optCoverWithHoles_Outside.Checked = True
        dlg.optHighAcoustical.Checked = True
        dlg.cmdOK.PerformClick()
    End Sub

    <Fact>
    Public Sub LauncherOpensTheBuilderOnTheProjectOfTheIni()
        File.WriteAllText(Path.Combine(prj, "Old.pty"), "")
        Launch(Sub(f)
                   Dim b = Assert.IsType(Of frmBuilder)(f)
                   Assert.Equal({"Old.pty"}, b.lstTypesList.Items.Cast(Of String))
                   b.mnuClose.PerformClick()
               End Sub)
        Assert.True(New cPBHC().PanelClosed)
    End Sub

    <Fact>
    Public Sub NewEmptiesTheTypeAndCloseLeavesWithoutAsking()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.Ex_BaseFrame_1, "OnMouseDown", LeftClick)
                   Assert.Equal("VZFF-42xx-NYNHNA", b.lblFrame0PN.Text)
                   b.mnuNew.PerformClick()
                   Assert.False(b.OutsidePanel_0.Visible)
                   Assert.Equal(cHCPanel.PanelTypes.PT_None, mDeclare.cPanel(0).Type)
                   b.mnuClose.PerformClick()
               End Sub, AddressOf Options)
    End Sub

    <Fact>
    Public Sub SavedTypeOpensAgainWithItsFrameTilesAndOptions()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.Ex_BaseFrame_1, "OnMouseDown", LeftClick)
                   Raise(b.Ex_AddFrame_0, "OnMouseMove", LeftClick)
                   Raise(b.Ex_AddFrame_0, "OnMouseDown", LeftClick)
                   Drop(b.Ex_Fabric_1, mDeclare.outsidepanelleft, mDeclare.Tile_Level2)
                   b.cboTypes.Text = "T1"
                   b.mnuSave.PerformClick()
                   b.mnuNew.PerformClick()
                   b.lstTypesList.SelectedIndex = 0
                   Raise(b.lstTypesList, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal({"T1", "VZFF-42xx-NYNHNA", "VZFS-16xx-A", "58"}, {b.cboTypes.Text, b.lblFrame0PN.Text, b.lblFrame1PN.Text, b.lblTotalHeight.Text})
                   Assert.Equal({"Fabric/Outside/2"}, Placed())
                   Assert.Equal(mDeclare.Tile_Level2, mDeclare.cTile(0).Top)
                   b.mnuClose.PerformClick()
               End Sub, AddressOf Options)
        For Each saved In {"T1.pty", "3DSYM/T1.msb", "SIFFILES/T1.Jpeg", "SIFFILES/24T1.sif"}
            Assert.True(File.Exists(Path.Combine(prj, saved)), saved)
        Next
        Assert.Contains("PN=VZFF-4224-NYNHNA", File.ReadAllLines(Path.Combine(prj, "SIFFILES/24T1.sif")))
    End Sub

    <Fact>
    Public Sub TileDroppedOnAnotherTileOrOffTheFrameGoesBack()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.Ex_BaseFrame_1, "OnMouseDown", LeftClick)
                   Drop(b.Ex_Fabric_1, mDeclare.outsidepanelleft, mDeclare.Tile_Level2)
                   Drop(b.Ex_Fabric_1, mDeclare.outsidepanelleft, mDeclare.Tile_Level3)
                   Drop(b.Ex_Fabric_1, mDeclare.outsidepanelleft, mDeclare.Tile_Level4 - 30)
                   Drop(b.Ex_Fabric_1, mDeclare.insidepanelleft, mDeclare.Tile_Level4)
                   Assert.Equal({"Fabric/Outside/2", "Fabric/Inside/4"}, Placed())
                   mDeclare.typeChanged = False
                   b.mnuClose.PerformClick()
               End Sub, AddressOf Options)
    End Sub
End Class

<CollectionDefinition("Galvirex", DisableParallelization:=True)>
Public Class GalvirexCollection
End Class
