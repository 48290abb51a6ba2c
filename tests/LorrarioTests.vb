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
    ''' <summary>
    ''' Each test instance gets its own new project folder. The Collection attribute, together with
    ''' the collection defined at the end of this file, keeps these tests from running side by side.
    ''' That matters because they all read and write the shared mDeclare state.
    ''' </summary>
    Private ReadOnly prj As String = NewProject("LORRARIO", "HAN")

    ''' <summary>Launches the builder; each step gets the next new modal window, the builder first.</summary>
    Private Shared Sub Launch(ParamArray steps As Action(Of Form)())
        ' Answering gets three things: the launch itself, an action that clears
        ' mDeclare.typeChanged, and the steps in the order their windows are expected to open. A
        ' test that opens extra dialogs passes one step per dialog after the builder step.
        Answering(Sub() Call New cPBHW().LaunchPanelBuilder(True, False, "R1"), Sub() mDeclare.typeChanged = False, steps)
    End Sub

    ''' <summary>Drags a tile out of a palette box and lets go of it with its corner at x, y.</summary>
    Friend Shared Sub Drop(box As PictureBox, x As Integer, y As Integer)
        ' Between the mouse-down and the mouse-up, the tile at mTileInfo.IntcurrentTile is moved
        ' to x, y. So the mouse-up judges the drop at that point, not where the palette box sits.
        Raise(box, "OnMouseDown", LeftClick)
        mDeclare.cTile(mTileInfo.IntcurrentTile).Location = New Point(x, y)
        Raise(box, "OnMouseUp", LeftClick)
    End Sub

    ''' <summary>
    ''' Only the first 15 tiles are scanned, in index order, and each placed one becomes
    ''' Type/PanelLocation/Level, such as "Painted/Outside/1". Tests compare whole arrays, so the
    ''' order of entries counts.
    ''' </summary>
    Private Shared Function Placed() As String()
        Return mDeclare.cTile.Take(15).Where(Function(t) t.Placed).Select(Function(t) t.Type.ToString & "/" & t.PanelLocation.ToString & "/" & t.Level).ToArray()
    End Function

    <Fact>
    Public Sub LauncherOpensTheBuilderOnTheProjectOfTheIni()
        ' An empty Old.pty must come back as the only listed type, which shows that the builder
        ' opened this very folder.
        File.WriteAllText(Path.Combine(prj, "Old.pty"), "")
        Launch(Sub(f)
                   Dim b = Assert.IsType(Of frmBuilder)(f)
                   Assert.Equal({"Old.pty"}, b.lstTypesList.Items.Cast(Of String))
                   b.Close()
               End Sub)
        ' The closed flag is read through a new cPBHW instance, not the one that did the launch.
        Assert.True(New cPBHW().PanelClosed)
    End Sub

    <Fact>
    Public Sub ChoosingADoorAsksForItsOptionsAndShowsPartNumberAndSwing()
        ' Raising the mouse-down on the door palette opens the options dialog modally. The second
        ' step answers it before the assertions that follow run. Left swing and knob there give
        ' the "L" indicator and the part number checked here.
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.picDoorPanel, "OnMouseDown", LeftClick)
                   Assert.Equal({"NDLS-80xx-KL", "L"}, {b.lblFrame0PN.Text, b.lblDoorSwingIndicator.Text})
                   Assert.True(b.lblDoorSwingIndicator.Visible)
                   Assert.True(b.lblFrame0OPT.Visible)
                   b.Close()
               End Sub,
               Sub(o)
                   Dim dlg = CType(o, frmOptions_Panel)
                   dlg.optLeftSwing.Checked = True
                   dlg.optKnob.Checked = True
                   dlg.cmdOK.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub NrcCoverOptionsAreReadFromTheCatalog()
        ' A message box shown from inside the dialog step is the next new modal window, so the
        ' final Click("OK") step answers it. The combo choices are still in place when cmdOK is
        ' pressed.
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.picSuperBase32, "OnMouseDown", LeftClick)
                   Assert.Equal({"NJNN-32xx-SE", "NRC-xx-PNPN"}, {b.lblFrame0PN.Text, b.lblNRCPartnumber.Text})
                   ' The right-click on the option icon followed by the catalog-view menu item
                   ' reads the cover options. With nothing chosen yet, row 1, slot 1 reads "?".
                   Raise(b.picNRCOption, "OnMouseDown", RightClick)
                   Raise(b.mnuCatalogView_Panel, "OnMouseDown", LeftClick)
                   Assert.Equal({"Cover", "?"}, {mDeclare.cPanel(0).NRCOption.PD, mDeclare.cPanel(0).NRCOption.ONs(1, 1)})
                   ' With its colour still open, the cover stays incomplete although its edge is set.
                   mDeclare.cPanel(0).NRCOptions = "E1"
                   Raise(b.picNRCOption, "OnMouseDown", RightClick)
                   Raise(b.mnuCatalogView_Panel, "OnMouseDown", LeftClick)
                   ' After NRCOptions is set to "E1", the second slot of row 1 takes it while the
                   ' first stays "?".
                   Assert.Equal({"?", "E1"}, {mDeclare.cPanel(0).NRCOption.ONs(1, 1), mDeclare.cPanel(0).NRCOption.ONs(1, 2)})
                   Assert.False(mDeclare.cPanel(0).NRCOptionComplete)
                   b.Close()
               End Sub,
               Sub(o)
                   Dim dlg = CType(o, frmOptions_Panel)
                   dlg.cboBaseRacewayPower.Text = mPanelInfo.strCircuit3NRC
                   dlg.cboNoBaseRacewayCove.Text = mPanelInfo.strPowerTwo
                   MsgBox("A message leaves the choices as they are.")
                   dlg.cmdOK.PerformClick()
               End Sub, UiDriver.Click("OK"))
    End Sub

    <Fact>
    Public Sub GlassPanelWithWoodTopCapKeepsItsNrcCoverWhenTheOptionsOpenAgain()
        ' The panel options dialog opens twice: once when the glazed panel is picked, and again
        ' from mnuPanelOptions. The third step therefore sees the combo value chosen in the second
        ' step.
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.picGlazedPanel64, "OnMouseDown", LeftClick)
                   b.mnuPanelOptions.PerformClick()
                   Assert.Equal(cHWPanel.NoRaceWayCover.NRC_PowerTwo, mDeclare.cPanel(0).Base_RacewayCover)
                   b.Close()
               End Sub,
               Sub(o)
                   Dim dlg = CType(o, frmOptions_Panel)
                   dlg.optTopCap_Wood.Checked = True
                   dlg.cboBaseRacewayPower.Text = mPanelInfo.strCircuit3NRC
                   dlg.cboNoBaseRacewayCove.Text = mPanelInfo.strPowerTwo
                   dlg.cmdOK.PerformClick()
               End Sub,
               Sub(o)
                   Assert.Equal(mPanelInfo.strPowerTwo, CType(o, frmOptions_Panel).cboNoBaseRacewayCove.Text)
                   CType(o, frmOptions_Panel).cmdOK.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub StackOnsGoOnTopWithinTheLimitsAndComeOffAgain()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.picSuperBase32, "OnMouseDown", LeftClick)
                   ' Stackon2 is clicked twice. Six clicks end up as only three stack-ons in
                   ' panels 1 to 3, and panel 4 stays PT_None.
                   For Each s In {b.Expl_Stackon2, b.Expl_Stackon2, b.Expl_Stackon3, b.Expl_Stackon4, b.Expl_Stackon5, b.Expl_Stackon0}
                       Raise(s, "OnMouseDown", LeftClick)
                   Next
                   ' One FTC, one topper, nothing above a canopy; the FTC brings its picked tiles.
                   Assert.Equal({"PT_StackOn", "PT_Topper", "PT_Canopy", "PT_None"}, mDeclare.cPanel.Skip(1).Take(4).Select(Function(p) p.Type.ToString))
                   ' The FTC pick step chose Wood_Fabric0, which places a wood tile outside and a
                   ' fabric tile inside, both at level 2.
                   Assert.Equal({"Wood/Outside/2", "Fabric/Inside/2"}, Placed())
                   b.mnuCRemoveTop.PerformClick()
                   ' Remove Top takes one stack-on off, so the count drops from 3 to 2. Remove All
                   ' then empties the count and the placed tiles.
                   Assert.Equal(2, mDeclare.cPanel(0).StackOnCount)
                   b.mnuCRemoveAll.PerformClick()
                   Assert.Equal(0, mDeclare.cPanel(0).StackOnCount)
                   Assert.Empty(Placed())
                   b.Close()
               End Sub,
               Sub(o) CType(o, frmOptions_Panel).cmdOK.PerformClick(),
               Sub(o)
                   Raise(CType(o, frmFTCPick).Wood_Fabric0, "OnMouseDown", LeftClick)
                   CType(o, frmFTCPick).cmdOk.PerformClick()
               End Sub,
               UiDriver.Click("No"))
    End Sub

    <Fact>
    Public Sub TilesGoOnlyWhereTheyFitAndTheMenusWorkOnThem()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.picSuperBase32, "OnMouseDown", LeftClick)
                   Dim top As Integer = mDeclare.panelTop + b.OutsidePanel_0.Top
                   ' Three drops are made, but only the first one is expected to be placed. The
                   ' second lands 4 and 6 pixels off the first, and the third lands on the same
                   ' corner as the first.
                   Drop(b.Ex_Painted2, mDeclare.outsidepanelleft, top)
                   Drop(b.Ex_Painted0, mDeclare.outsidepanelleft + 4, top + 6)
                   Drop(b.Ex_Fabric0, mDeclare.outsidepanelleft, top)
                   Assert.Equal({"Painted/Outside/1"}, Placed())
                   b.mnuCMatch.PerformClick()
                   Raise(mDeclare.cTile(1), "OnMouseDown", RightClick)
                   ' Setting the status-bar colour before To Default makes that colour, orange,
                   ' show up in the tile's properties.
                   b.picStatusBarColor.BackColor = Color.Orange
                   b.mnuTileToDefault.PerformClick()
                   b.mnuTileProperties.PerformClick()
                   Assert.Equal(Color.Orange, CType(b.ElementPropertyGrid.SelectedObject, cPadProperty).Color)
                   ' The option icon's tooltip lists the options set there under its header.
                   CType(b.ElementPropertyGrid.SelectedObject, cPadProperty).Options = "AB"
                   Raise(mDeclare.cTile(1).picOption, "OnMouseHover", EventArgs.Empty)
                   Assert.Contains(vbTab & "AB ", mDeclare.cTile(1).ToolTip.GetToolTip(mDeclare.cTile(1).picOption))
                   ' The right-click on the inside panel makes it the target of the colour edit.
                   ' The picker step clicks slot txtColor_3, so the frame fabric colour becomes
                   ' mDeclare.ColorColor(3).
                   Raise(b.InsidePanel_0, "OnMouseDown", RightClick)
                   b.mnuPanelColorEdit.PerformClick()
                   b.mnuCProperties.PerformClick()
                   Assert.Equal(mDeclare.ColorColor(3), CType(b.PanelPropertyGrid.SelectedObject, FrameFabricColor).Color)
                   ' With the inside panel as the last right-clicked target, Delete Tile leaves
                   ' the outside painted tile where it is. Only Clear All removes it.
                   b.mnuDeleteTile.PerformClick()
                   Assert.Equal({"Painted/Outside/1"}, Placed())
                   b.mnuCClearAll.PerformClick()
                   Assert.Empty(Placed())
                   b.Close()
               End Sub,
               Sub(o) CType(o, frmOptions_Panel).cmdOK.PerformClick(),
               Sub(p)
                   Raise(p.Controls.Find("txtColor_3", True)(0), "OnClick", EventArgs.Empty)
                   UiDriver.Click("OK")(p)
               End Sub,
               UiDriver.Click("No"))
    End Sub

    <Fact>
    Public Sub SavedTypeOpensAgainWithItsFrameOptionsAndTiles()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.picSuperBase32, "OnMouseDown", LeftClick)
                   Dim top As Integer = mDeclare.panelTop + b.OutsidePanel_0.Top
                   ' A painted tile goes outside and a fabric tile inside. Both are saved and come
                   ' back as level-1 tiles when the type reopens.
                   Drop(b.Ex_Painted0, mDeclare.outsidepanelleft, top)
                   Drop(b.Ex_Fabric0, mDeclare.insidepanelleft, top)
                   ' The SIF tag menu opens an input dialog, which the third step fills with
                   ' ROOM-12. That value ends up as T3 in the .sif file.
                   b.mnuSIFTAG3.PerformClick()
                   b.txtPanelTypeDescription.Text = "Desk"
                   ' The description is only checked after OnLeave is raised. Pressing Enter in
                   ' cboTypes with "T1" then writes the .pty, .msb, .Jpeg and .sif files listed
                   ' below.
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
               End Sub,
               Sub(i)
                   UiDriver.FindAll(i).OfType(Of TextBox).First().Text = "ROOM-12"
                   UiDriver.Click("OK")(i)
               End Sub)
        For Each saved In {"T1.pty", "3DSYM/T1.msb", "SIFFILES/T1.Jpeg", "SIFFILES/24T1.sif"}
            Assert.True(File.Exists(Path.Combine(prj, saved)), saved)
        Next
        ' The builder label shows NJNN-32xx-WP, while the saved .sif has NJNN-3224-WP. That
        ' matches the 24 in the .sif name and in PW=24.
        Assert.Contains("PN=NJNN-3224-WP", File.ReadAllLines(Path.Combine(prj, "SIFFILES/24T1.sif")))
        Assert.Contains("T3=ROOM-12", File.ReadAllLines(Path.Combine(prj, "SIFFILES/24T1.sif")))
        Assert.Contains("PW=24", File.ReadAllLines(Path.Combine(prj, "3DSYM/T1.msb")))

        ' The builder reopens the type it was closed on, with the notes the preview wrote.
        File.WriteAllText(Path.Combine(prj, "T1.pty"), File.ReadAllText(Path.Combine(prj, "T1.pty")).Replace("Notes_0=", "Notes_0=N1"))
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Assert.Equal({"T1", "Desk", "NJNN-32xx-WP"}, {b.cboTypes.Text, b.txtPanelTypeDescription.Text, b.lblFrame0PN.Text})
                   ' The wood top cap is read back as "W", and strCircuit3 as PW_3Circuit.
                   Assert.Equal({"W", "PW_3Circuit"}, {mDeclare.cPanel(0).TopCap, mDeclare.cPanel(0).Base_PowerType.ToString})
                   Assert.Equal({"Painted/Outside/1", "Fabric/Inside/1"}, Placed())
                   ' The steps after the builder answer, in order: the open dialog, given a path
                   ' in its editable combo; a "No" prompt; the save dialog, where the T1.pty entry
                   ' is renamed S2; and the delete confirmation.
                   b.mnuOpen.PerformClick()
                   ' Opened by name, saved as S2 from the type toolbar, then both selected and deleted from it.
                   Raise(b.PanelTypeTooBar, "OnItemClicked", New ToolStripItemClickedEventArgs(b.btnSavePanelType))
                   Assert.Contains("Notes_0=N1", File.ReadAllLines(Path.Combine(prj, "S2.pty")))
                   For Each item In {b.ToolStripButton6, b.mnuDeleteType}
                       Raise(b.PanelTypeTooBar, "OnItemClicked", New ToolStripItemClickedEventArgs(item))
                   Next
                   ' Selecting all and deleting empties the list, and the last assertion shows
                   ' that T1.pty is gone from disk.
                   Assert.Empty(b.lstTypesList.Items)
                   b.Close()
               End Sub,
               Sub(d)
                   UiDriver.FindAll(d).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path.GetDirectoryName(prj) & "\Demo.PRJ/T1.pty"
                   UiDriver.Click("Open")(d)
               End Sub,
               UiDriver.Click("No"),
               Sub(d)
                   UiDriver.FindAll(d).OfType(Of ComboBox).First(Function(c) c.Text = "T1.pty").Text = "S2"
                   UiDriver.Click("Save")(d)
               End Sub,
               UiDriver.Click("Yes"))
        Assert.False(File.Exists(Path.Combine(prj, "T1.pty")))
    End Sub

    <Fact>
    Public Sub BuilderComesBackWhenThePreviewCloses()
        ' The builder is kept in a variable outside the step so the test can keep using it after
        ' Launch returns.
        Dim b As frmBuilder = Nothing
        Launch(Sub(f)
                   b = CType(f, frmBuilder)
                   Raise(b.picSuperBase32, "OnMouseDown", LeftClick)
                   b.cboTypes.Text = "P1"
                   Raise(b.cboTypes, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   ' Print preview hides the builder. The steps that follow answer the options
                   ' dialog and an "OK" message.
                   b.mnuPrintPreview.PerformClick()
               End Sub,
               Sub(o) CType(o, frmOptions_Panel).cmdOK.PerformClick(),
               UiDriver.Click("OK"))
        ' The hidden builder ends its dialog; the host's message loop runs on under the preview.
        SaveNoteAndClosePreview("seen")
        ' The wait ends once the builder is visible again, after the preview has closed.
        WaitFor(Function() b.Visible)
        ' The builder's Save keeps the note the preview saved.
        Using New UiDriver(UiDriver.Click("Yes"))
            b.mnuSave.PerformClick()
        End Using
        Assert.Contains("Notes_0=seen", File.ReadAllLines(Path.Combine(prj, "P1.pty")))
        b.Close()
    End Sub
End Class

''' <summary>
''' Parallel runs are turned off for every class tagged with Collection("Lorrario").
''' </summary>
<CollectionDefinition("Lorrario", DisableParallelization:=True)>
Public Class LorrarioCollection
End Class
