Imports System.IO
Imports System.Reflection
Imports LORRARIO.v8
Imports SelreBex.v8
Imports Xunit

''' <summary>
''' The Premise panel builder (008) started as 004 starts it, cPBHW.LaunchPanelBuilder, on a project
''' folder named in its INI file.
''' </summary>
<Collection("Lorrario")>
Public Class LorrarioTests
    Private ReadOnly prj As String = Path.Combine(Path.GetTempPath(), "lo" & Guid.NewGuid().ToString("N"), "Demo.PRJ")
    Private Shared ReadOnly LeftClick As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)

    Public Sub New()
        For Each d In {"3DSYM", "DRAWINGS", "SIFFILES"}
            Directory.CreateDirectory(Path.Combine(prj, d))
        Next
        File.WriteAllLines(New cComm().iniPath("LORRARIO"), {"[LORRARIO]", "Project Path=" & prj, "Project Name=Demo",
            "3DSym Path=" & prj & "\3DSYM", "SIF Path=" & prj & "\SIFFILES", "Catalog Code=HAN"})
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
            Call New cPBHW().LaunchPanelBuilder(True, False, "R1")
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
        Return mDeclare.cTile.Take(15).Where(Function(t) t.Placed).Select(Function(t) t.Type.ToString & "/" & t.PanelLocation.ToString & "/" & t.Level).ToArray()
    End Function

    <Fact>
    Public Sub LauncherOpensTheBuilderOnTheProjectOfTheIni()
        File.WriteAllText(Path.Combine(prj, "Old.pty"), "")
        Launch(Sub(f)
                   Dim b = Assert.IsType(Of frmBuilder)(f)
                   Assert.Equal({"Old.pty"}, b.lstTypesList.Items.Cast(Of String))
                   b.Close()
               End Sub)
        Assert.True(New cPBHW().PanelClosed)
    End Sub

    <Fact>
    Public Sub ChoosingABaseFrameAsksForOptionsAndGivesThePartNumber()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.picSuperBase32, "OnMouseDown", LeftClick)
                   Assert.Equal("NJNN-32xx-SN", b.lblFrame0PN.Text)
                   Assert.Equal(cHWPanel.PanelTypes.PT_Super, mDeclare.cPanel(0).Type)
                   b.Close()
               End Sub,
               Sub(o) CType(o, frmOptions_Panel).cmdOK.PerformClick())
    End Sub

    <Fact>
    Public Sub NrcCoverKeepsItsPartNumber()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.picSuperBase32, "OnMouseDown", LeftClick)
                   Assert.Equal({"NJNN-32xx-SE", "NRC-xx-PNPN"}, {b.lblFrame0PN.Text, b.lblNRCPartnumber.Text})
                   b.Close()
               End Sub,
               Sub(o)
                   Dim dlg = CType(o, frmOptions_Panel)
                   dlg.cboBaseRacewayPower.Text = mPanelInfo.strCircuit3NRC
                   dlg.cboNoBaseRacewayCove.Text = mPanelInfo.strPowerTwo
                   dlg.cmdOK.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub TileThatDoesNotFillAFreeFrameIsNotPlaced()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.picSuperBase32, "OnMouseDown", LeftClick)
                   Dim top As Integer = mDeclare.panelTop + b.OutsidePanel_0.Top
                   Drop(b.Ex_Painted2, mDeclare.outsidepanelleft, top)
                   Drop(b.Ex_Painted0, mDeclare.outsidepanelleft + 4, top + 6)
                   Drop(b.Ex_Fabric0, mDeclare.outsidepanelleft, top)
                   Assert.Equal({"Painted/Outside/1"}, Placed())
                   b.Close()
               End Sub,
               Sub(o) CType(o, frmOptions_Panel).cmdOK.PerformClick(),
               UiDriver.Click("No"))
    End Sub

    <Fact>
    Public Sub SavedTypeOpensAgainWithItsFrameOptionsAndTiles()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.picSuperBase32, "OnMouseDown", LeftClick)
                   Dim top As Integer = mDeclare.panelTop + b.OutsidePanel_0.Top
                   Drop(b.Ex_Painted0, mDeclare.outsidepanelleft, top)
                   Drop(b.Ex_Fabric0, mDeclare.insidepanelleft, top)
                   b.txtPanelTypeDescription.Text = "Desk"
                   Raise(b.txtPanelTypeDescription, "OnLeave", EventArgs.Empty)
                   b.cboTypes.Text = "T1"
                   Raise(b.cboTypes, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   b.Close()
               End Sub,
               Sub(o)
                   Dim dlg = CType(o, frmOptions_Panel)
                   dlg.optTopCap_Wood.Checked = True
                   dlg.cboBaseRacewayPower.Text = mPanelInfo.strCircuit3
                   dlg.cmdOK.PerformClick()
               End Sub)
        For Each saved In {"T1.pty", "3DSYM/T1.msb", "SIFFILES/T1.Jpeg", "SIFFILES/24T1.sif"}
            Assert.True(File.Exists(Path.Combine(prj, saved)), saved)
        Next
        Assert.Contains("PN=NJNN-3224-WP", File.ReadAllLines(Path.Combine(prj, "SIFFILES/24T1.sif")))
        Assert.Contains("PW=24", File.ReadAllLines(Path.Combine(prj, "3DSYM/T1.msb")))

        ' The builder reopens the type it was closed on.
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Assert.Equal({"T1", "Desk", "NJNN-32xx-WP"}, {b.cboTypes.Text, b.txtPanelTypeDescription.Text, b.lblFrame0PN.Text})
                   Assert.Equal({"W", "PW_3Circuit"}, {mDeclare.cPanel(0).TopCap, mDeclare.cPanel(0).Base_PowerType.ToString})
                   Assert.Equal({"Painted/Outside/1", "Fabric/Inside/1"}, Placed())
                   b.Close()
               End Sub)
    End Sub
End Class

<CollectionDefinition("Lorrario", DisableParallelization:=True)>
Public Class LorrarioCollection
End Class
