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
    ''' <summary>
    ''' Each test instance gets its own project from NewProject, which is given the product and the
    ''' catalog code.
    ''' </summary>
    Private ReadOnly prj As String = NewProject("GALVIREX", "HHN")

    ''' <summary>Launches the builder; each step gets the next new modal window, the builder first.</summary>
    Private Shared Sub Launch(ParamArray steps As Action(Of Form)())
        ' Close asks to save while mDeclare.typeChanged is set, and that module state outlives a
        ' test, so a reset of it is handed to Answering with the launch.
        Answering(Sub() Call New cPBHC().LaunchPanelBuilder(True, False, "R1"), Sub() mDeclare.typeChanged = False, steps)
    End Sub

    ''' <summary>Drags a tile out of a palette box and lets go of it with its corner at x, y.</summary>
    Private Shared Sub Drop(box As PictureBox, x As Integer, y As Integer)
        ' Mouse down on a palette box gives the current tile, numbered by
        ' mTileInfo.IntcurrentTile; it is moved to x, y, and mouse up places it where it lies.
        Raise(box, "OnMouseDown", LeftClick)
        mDeclare.cTile(mTileInfo.IntcurrentTile).Location = New Point(x, y)
        Raise(box, "OnMouseUp", LeftClick)
    End Sub

    Private Shared Function Placed() As String()
        ' Each placed tile as type, face and level, such as Fabric/Outside/2.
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
        ' An empty .pty file in the project is enough for it to be listed as a type.
        File.WriteAllText(Path.Combine(prj, "Old.pty"), "")
        Launch(Sub(f)
                   Dim b = Assert.IsType(Of frmBuilder)(f)
                   Assert.Equal({"Old.pty"}, b.lstTypesList.Items.Cast(Of String))
                   b.mnuClose.PerformClick()
               End Sub)
        ' PanelClosed, read through a new cPBHC, reports that the builder was closed.
        Assert.True(New cPBHC().PanelClosed)
    End Sub

    <Fact>
    Public Sub EachKindOfBaseFrameIsDrawnAtItsHeightAndNumberedFromItsOptions()
        Dim seen As New List(Of String)
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   ' The base frame tab is shown as soon as the builder opens.
                   Assert.True(b.TabG_12.Visible)
                   ' 58" full, 34" open, 58" glass, 74" glass without raceway, 74" sliding door (right, clear, locking)
                   For Each pic In {b.Ex_BaseFrame_3, b.Ex_OpenBaseFrame_0, b.Ex_GlassFrame_RC2, b.Ex_GlassFrame_NRC4, b.Ex_SlidingDoor1}
                       ' The glass frame without raceway is picked by a click, the others by a
                       ' mouse down.
                       Raise(pic, If(pic Is b.Ex_GlassFrame_NRC4, "OnClick", "OnMouseDown"), LeftClick)
                       ' Part number label and face height; for example, the 58 inch full frame
                       ' gives VZFF-58xx-NYNHYA 144.
                       seen.Add(b.lblFrame0PN.Text & " " & b.OutsidePanel_0.Height)
                   Next
                   ' Cleared so that Close does not ask to save the changed type.
                   mDeclare.typeChanged = False
                   b.mnuClose.PerformClick()
               End Sub,
               Sub(o)
                   ' Beltline power with no height is refused by a message, which leaves the choices as they were.
                   Dim dlg = CType(o, frmOptions_Panel)
                   dlg.opt3CircuitPowerBaseRacewayOptions.Checked = True
                   dlg.optBaseRaceway_3CNYC.Checked = True
                   dlg.optBeltlinePower_3CNYC.Checked = True
                   Options(o)
                   dlg.chkBeltlineHeight.Checked = True
                   ' The four OK answers that follow take the refusal message and then the options
                   ' dialogs of the next three frames as they stand.
                   dlg.cmdOK.PerformClick()
               End Sub, UiDriver.Click("OK"), UiDriver.Click("OK"), UiDriver.Click("OK"), UiDriver.Click("OK"),
               Sub(o)
                   Dim dlg = CType(o, frmOptions_Panel)
                   ' The sliding door has its own options; right, clear and locking give its part
                   ' number VUZF-74xx-GRLZ.
                   dlg.optRight.Checked = True : dlg.optClearGlass.Checked = True : dlg.optLocking.Checked = True
                   dlg.cmdOK.PerformClick()
               End Sub)
        Assert.Equal({"VZFF-58xx-NYNHYA 144", "VZFF-34xx-NNOONA 73", "VZGF-58xx-NNHH1 144", "VZGF-74xx-NNNN1 192", "VUZF-74xx-GRLZ 192"}, seen)
    End Sub

    <Fact>
    Public Sub StacksGoOnUpTo90InchesWithTheirMountingOptionsAndComeOff()
        Dim seen As New List(Of String)
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   ' The stacks go on the 58 inch full frame.
                   Raise(b.Ex_BaseFrame_3, "OnMouseDown", LeftClick)
                   ' Tag of the palette button (0 stack 16", 1 glass stack 16", 6 topper 8", 4 frameless glass 12");
                   ' -1 removes the top frame, -2 all of them. The topper at 90" is refused.
                   For Each k In {0, 1, 6, -1, 6, -1, 4, -2}
                       If k = -1 Then b.mnuRemoveTop.PerformClick()
                       If k = -2 Then b.mnuRemoveAll.PerformClick()
                       If k >= 0 Then
                           ' The palette button is found by name from its tag number.
                           Dim pic = b.Controls.Find("Ex_AddFrame_" & k, True)(0)
                           Raise(pic, "OnMouseMove", LeftClick)
                           Raise(pic, "OnMouseDown", LeftClick)
                       End If
                       ' Total height, part number of the top frame (index StackOnCount of cPanel)
                       ' and the base's TopCap; for example, a 16 inch stack on 58 gives 74
                       ' VZFS-16xx-A HS.
                       seen.Add(b.lblTotalHeight.Text & " " & mDeclare.cPanel(mDeclare.cPanel(0).StackOnCount).PartNumber & " " & mDeclare.cPanel(0).TopCap)
                   Next
                   mDeclare.typeChanged = False
                   b.mnuClose.PerformClick()
               End Sub,
               Sub(o)
                   ' Steel top trim, then the options shared with the other tests.
                   CType(o, frmOptions_Panel).optTopTrimSteel.Checked = True
                   Options(o)
               End Sub,
               Sub(o)
                   ' Mounting options of the 8 inch topper placed after the first removal, with
                   ' option D accepted.
                   Dim m = CType(o, frmMountingOptions)
                   m.optD.Checked = True
                   m.cmdOK.PerformClick()
               End Sub,
               Sub(o)
                   ' Mounting options of the frameless glass stack; closing this dialog still
                   ' leaves the stack on, at 86.
                   CType(o, frmMountingOptions).optD.Checked = True
                   UiDriver.Click("Close")(o)
               End Sub)
        ' Traced: 58+16=74, +16=90, the topper refused at 90 keeps 90, a removal gives 74, the
        ' topper 82, a removal 74, frameless glass 86, and removing all gives 58.
        Assert.Equal({"74 VZFS-16xx-A HS", "90 VZGS-16xx-1 HG", "90 VZGS-16xx-1 HG", "74 VZFS-16xx-A HS", "82 VZSG-08xx-1D4 N", "74 VZFS-16xx-A N", "86 VZGK-12xx-AS4 N",
                      "58 VZFF-58xx-NYNHNA N"}, seen)
    End Sub

    <Fact>
    Public Sub NewEmptiesTheTypeAndCloseLeavesWithoutAsking()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.Ex_BaseFrame_1, "OnMouseDown", LeftClick)
                   ' The 42 inch full frame with these options.
                   Assert.Equal("VZFF-42xx-NYNHNA", b.lblFrame0PN.Text)
                   b.mnuNew.PerformClick()
                   ' New hides the face and empties cPanel(0) without closing the builder.
                   Assert.False(b.OutsidePanel_0.Visible)
                   Assert.Equal(cHCPanel.PanelTypes.PT_None, mDeclare.cPanel(0).Type)
                   b.mnuClose.PerformClick()
               End Sub, AddressOf Options)
    End Sub

    <Fact>
    Public Sub TypeSavedByEnterOpensAgainWithItsFrameTilesAndOptionsAndIsDeletedFromTheList()
        ' Save writes these four files, and the Delete key below removes all of them.
        Dim saved = {"T1.pty", "3DSYM/T1.msb", "SIFFILES/T1.Jpeg", "SIFFILES/24T1.sif"}.Select(Function(n) Path.Combine(prj, n))
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.Ex_BaseFrame_1, "OnMouseDown", LeftClick)
                   Raise(b.Ex_AddFrame_0, "OnMouseMove", LeftClick)
                   Raise(b.Ex_AddFrame_0, "OnMouseDown", LeftClick)
                   ' A fabric tile on the outside face at level 2, above a 16 inch stack.
                   Drop(b.Ex_Fabric_1, mDeclare.outsidepanelleft, mDeclare.Tile_Level2)
                   b.cboTypes.Text = "T1"
                   b.txtPanelTypeDescription.Text = "Desk"
                   ' Enter released in the type box saves the type named there.
                   Raise(b.cboTypes, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                   Assert.All(saved, Sub(n) Assert.True(File.Exists(n), n))
                   ' In the .sif file the xx of the frame's part number is the width, so
                   ' VZFF-42xx-NYNHNA becomes VZFF-4224-NYNHNA for width 24.
                   Assert.Contains("PN=VZFF-4224-NYNHNA", File.ReadAllLines(Path.Combine(prj, "SIFFILES/24T1.sif")))
                   b.mnuNew.PerformClick()
                   b.lstTypesList.SelectedIndex = 0
                   ' A loaded type is unchanged, though the name box had the focus.
                   b.cboTypes.Focus()
                   ' A double click loads the selected type back into the emptied builder.
                   Raise(b.lstTypesList, "OnDoubleClick", EventArgs.Empty)
                   Assert.False(mDeclare.typeChanged)
                   Assert.Equal({"T1", "Desk", "VZFF-42xx-NYNHNA", "VZFS-16xx-A", "58"}, {b.cboTypes.Text, b.txtPanelTypeDescription.Text, b.lblFrame0PN.Text, b.lblFrame1PN.Text, b.lblTotalHeight.Text})
                   Assert.Equal({"Fabric/Outside/2"}, Placed())
                   ' The tile comes back at the top of level 2.
                   Assert.Equal(mDeclare.Tile_Level2, mDeclare.cTile(0).Top)
                   ' Open asks for a file through the dialog step below; the title then names the
                   ' project Demo and the type.
                   b.mnuOpen.PerformClick()
                   Assert.EndsWith("[Demo - T1.pty]", b.Text)
                   b.lstTypesList.SelectedIndex = 0
                   ' Delete asks first; the Yes step confirms, the list is emptied and the type's
                   ' files are removed.
                   Raise(b.lstTypesList, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                   Assert.Empty(b.lstTypesList.Items)
                   b.mnuClose.PerformClick()
               End Sub, AddressOf Options,
               Sub(d)
                   ' The editable combo box of the file dialog is its file name box.
                   UiDriver.FindAll(d).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path.GetDirectoryName(prj) & "\Demo.PRJ/T1.pty"
                   UiDriver.Click("Open")(d)
               End Sub, UiDriver.Click("Yes"))
        Assert.All(saved, Sub(n) Assert.False(File.Exists(n), n))
    End Sub

    <Fact>
    Public Sub TilesOfEachKindGoOnAFaceWhereTheyFitAndAreCopiedMatchedColouredAndCleared()
        Dim kinds As New List(Of String), steps As New List(Of String)
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.Ex_BaseFrame_1, "OnMouseDown", LeftClick)
                   For Each box In {b.Ex_Fabric_1, b.Ex_Fab_Green1, b.Ex_Laminate1, b.Ex_Special_1, b.Ex_Steel1, b.Ex_WoodSet_2, b.Ex_Wood_1, b.Ex_Glass1, b.EX_Open1, b.Ex_Technology_2, b.Ex_Fab_Green_Tech3}
                       ' Each kind goes inside at level 3; glass and open tiles also fill the
                       ' outside face, and technology tiles take names ending in _L or _R.
                       Drop(box, mDeclare.insidepanelleft, mDeclare.Tile_Level3)
                       kinds.Add(String.Join(" ", Placed()))
                       ' Deleting the current tile empties the face for the next kind, or both
                       ' faces for glass and open.
                       b.mnuDeleteTile.PerformClick()
                   Next
                   ' Of these four drops only two stay: outside at level 2 and inside at level 4.
                   Drop(b.Ex_Fabric_1, mDeclare.outsidepanelleft, mDeclare.Tile_Level2)
                   Drop(b.Ex_Fabric_1, mDeclare.outsidepanelleft, mDeclare.Tile_Level3)
                   Drop(b.Ex_Fabric_1, mDeclare.outsidepanelleft, mDeclare.Tile_Level4 - 30)
                   Drop(b.Ex_Fabric_1, mDeclare.insidepanelleft, mDeclare.Tile_Level4)
                   steps.Add(String.Join(" ", Placed()))
                   ' Match moves the outside tile to level 4, where the inside one is.
                   b.mnuMatch.PerformClick()
                   steps.Add(String.Join(" ", Placed()))
                   ' Ctrl and a click on the outside face at level 2 insert a copy of tile 1.
                   mTileInfo.IntcurrentTile = 1
                   b.mnuInsertTile.PerformClick()
                   ' Ctrl is typed on the face, which has the focus; the form sees it first.
                   Dim ctrl = Message.Create(b.OutsidePanel_0.Handle, &H100, New IntPtr(Keys.ControlKey), IntPtr.Zero)
                   GetType(Control).GetMethod("ProcessKeyMessage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.OutsidePanel_0, {ctrl})
                   ' Mouse events on the face use its own coordinates, so level 2 is taken less
                   ' the face's Top and panelTop, the reverse of the drop positions.
                   Dim at As New MouseEventArgs(MouseButtons.Left, 1, 10, mDeclare.Tile_Level2 - b.OutsidePanel_0.Top - mDeclare.panelTop, 0)
                   Raise(b.OutsidePanel_0, "OnMouseMove", at)
                   Raise(b.OutsidePanel_0, "OnMouseDown", at)
                   ' Ctrl let go on the form ends the insert.
                   Raise(b, "OnKeyUp", New KeyEventArgs(Keys.ControlKey))
                   mTileInfo.IntcurrentTile = 0
                   b.mnuDeleteTile.PerformClick()
                   ' Deleting tile 0 leaves the inside tile and the inserted copy at outside level
                   ' 2.
                   steps.Add(String.Join(" ", Placed()))
                   mTileInfo.IntcurrentTile = 1
                   ' Edit Colour opens the colour picker, whose step below picks swatch 3.
                   b.mnuEditColor.PerformClick()
                   Assert.Equal(mDeclare.ColorColor(3), mDeclare.cTile(1).ButtonColor)
                   ' The option icon's tooltip lists the options of a tile that has them under its header.
                   mDeclare.cTile(1).TileON_Counter = 1 : mDeclare.cTile(1).TileOptions = "AB"
                   Raise(mDeclare.cTile(1).picOption, "OnMouseHover", EventArgs.Empty)
                   Assert.Contains(vbCr & "AB ", mDeclare.cTile(1).ToolTip.GetToolTip(mDeclare.cTile(1).picOption))
                   ' Clear All removes every tile.
                   b.mnuClearAll.PerformClick()
                   steps.Add(String.Join(" ", Placed()))
                   mDeclare.typeChanged = False
                   b.mnuClose.PerformClick()
               End Sub, AddressOf Options,
               Sub(picker)
                   Raise(picker.Controls.Find("txtColor_3", True)(0), "OnClick", EventArgs.Empty)
                   UiDriver.Click("OK")(picker)
               End Sub)
        Assert.Equal({"Fabric/Inside/3", "Fabric_Green/Inside/3", "Laminate/Inside/3", "Special/Inside/3", "Steel/Inside/3", "MatchedWoodSet/Inside/3", "Wood/Inside/3",
                     "Glass/Inside/3 Glass/Outside/3", "Open/Inside/3 Open/Outside/3", "Technology_Fab_L/Inside/3", "Technology_FabGreen_R/Inside/3"}, kinds)
        Assert.Equal({"Fabric/Outside/2 Fabric/Inside/4", "Fabric/Outside/4 Fabric/Inside/4", "Fabric/Inside/4 Fabric/Outside/2", ""}, steps)
    End Sub

    <Fact>
    Public Sub A72InchTileReachesFromThe74InchFrameIntoItsStackAndGoesBackWithoutOne()
        Dim seen As New List(Of String)
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   ' A 74 inch frame; a 72 inch laminate at level 8 is refused, leaving nothing
                   ' placed.
                   Raise(b.Ex_BaseFrame_5, "OnMouseDown", LeftClick)
                   Drop(b.Ex_Laminate8, mDeclare.outsidepanelleft, mDeclare.Tile_Level8)
                   seen.Add(String.Join(" ", Placed()))
                   Raise(b.Ex_AddFrame_0, "OnMouseMove", LeftClick)
                   Raise(b.Ex_AddFrame_0, "OnMouseDown", LeftClick)
                   ' With a 16 inch stack added, the same tile fits from level 9 and gets part
                   ' number VZTI-72xx-DNN.
                   Drop(b.Ex_Laminate8, mDeclare.outsidepanelleft, mDeclare.Tile_Level9)
                   seen.Add(String.Join(" ", Placed()) & " " & mDeclare.cTile(0).PartNumber)
                   mDeclare.typeChanged = False
                   b.mnuClose.PerformClick()
               End Sub, AddressOf Options)
        Assert.Equal({"", "Laminate/Outside/9 VZTI-72xx-DNN"}, seen)
    End Sub

    ''' <summary>The builder hides behind TorraZo's preview (its ShowDialog ends) and shows again when the preview closes.</summary>
    <Fact>
    Public Sub PreviewAndPrintOfSavedTypesHideTheBuilderUntilThePreviewCloses()
        Dim b As frmBuilder = Nothing
        Launch(Sub(f)
                   b = CType(f, frmBuilder)
                   Raise(b.Ex_BaseFrame_1, "OnMouseDown", LeftClick)
                   For Each name In {"T1", "T2"}
                       b.cboTypes.Text = name
                       b.mnuSave.PerformClick()
                   Next
                   ' Print preview ends the builder's ShowDialog, so Launch returns while the
                   ' builder form lives on in b.
                   b.mnuPrintPreview.PerformClick()
               End Sub, AddressOf Options)
        Dim shown As New List(Of String)
        ' Nothing stands for the preview already opened inside Launch, and Print then opens a
        ' second one; the driver answers the type selection with only T1.pty checked.
        For Each job In New Action() {Nothing, Sub() b.mnuPrint.PerformClick()}
            Using New UiDriver(Sub(d)
                                   Dim s = CType(d, TorraZo.v8.frmPrintSelection)
                                   For i = 0 To s.chklstPanelType.Items.Count - 1
                                       s.chklstPanelType.SetItemChecked(i, CStr(s.chklstPanelType.Items(i)) = "T1.pty")
                                   Next
                                   s.bntOK.PerformClick()
                               End Sub)
                job?.Invoke()
            End Using
            Assert.False(b.Visible)
            ' The note saved with the preview names the pass, so the last pass writes "seen 1".
            SaveNoteAndClosePreview("seen " & shown.Count)
            WaitFor(Function() b.Visible)
            ' The builder holds T2, the last saved, after the preview, and T1 after the print
            ' pass.
            shown.Add(b.cboTypes.Text)
        Next
        Assert.Equal({"T2", "T1"}, shown)
        ' The builder's Save keeps the note the preview saved for T1, the type it holds.
        Using New UiDriver(UiDriver.Click("Yes"))
            b.mnuSave.PerformClick()
        End Using
        Assert.Contains("Notes_0=seen 1", File.ReadAllLines(Path.Combine(prj, "T1.pty")))
        b.mnuClose.PerformClick()
        Assert.True(New cPBHC().PanelClosed)
    End Sub

    <Fact>
    Public Sub HardwirePowerIsShownAndKeptWhenTheOptionsOpenAgain()
        Dim standing As New List(Of Boolean)
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.Ex_BaseFrame_3, "OnMouseDown", LeftClick)
                   b.mnuPanelOptions.PerformClick()
                   ' Choosing hardwire sets the panel's raceway power code to C.
                   Assert.Equal("C", mDeclare.cPanel(0).pRacewayPower)
                   mDeclare.typeChanged = False
                   b.mnuClose.PerformClick()
               End Sub,
               Sub(o)
                   ' On a 58" panel with a non-powered base, standing height waits for beltline or below worksurface.
                   Dim dlg = CType(o, frmOptions_Panel)
                   dlg.optNonPoweredBaseRaceway.Checked = True
                   dlg.optBeltlinePower_3C.Checked = True
                   ' Read before and after the beltline height is checked, giving False and then
                   ' True.
                   standing.Add(dlg.chkStandingHeight.Enabled)
                   dlg.chkBeltlineHeight.Checked = True
                   standing.Add(dlg.chkStandingHeight.Enabled)
                   dlg.optHardwire.Checked = True
                   dlg.cmdOK.PerformClick()
               End Sub,
               Sub(o)
                   ' The reopened dialog still shows hardwire chosen.
                   Assert.True(CType(o, frmOptions_Panel).optHardwire.Checked)
                   CType(o, frmOptions_Panel).cmdOK.PerformClick()
               End Sub)
        Assert.Equal({False, True}, standing)
    End Sub

    <Fact>
    Public Sub CloseAsksToSaveAChangedType()
        Launch(Sub(f)
                   Dim b = CType(f, frmBuilder)
                   Raise(b.Ex_BaseFrame_1, "OnMouseDown", LeftClick)
                   ' Yes to saving the untitled type, then Save As cancelled: the builder stays open.
                   b.mnuClose.PerformClick()
                   Assert.True(b.Visible)
                   b.cboTypes.Text = "C1"
                   ' Once the type is named, Close asks again and the second Cancel keeps the
                   ' builder open; the last Yes saves C1.pty on the third Close.
                   b.mnuClose.PerformClick()
                   Assert.True(b.Visible)
                   b.mnuClose.PerformClick()
               End Sub, AddressOf Options, UiDriver.Click("Yes"), UiDriver.Click("Cancel"), UiDriver.Click("Cancel"), UiDriver.Click("Yes"))
        ' The saved file takes its name from the type box.
        Assert.True(File.Exists(Path.Combine(prj, "C1.pty")))
        Assert.True(New cPBHC().PanelClosed)
    End Sub
End Class

''' <summary>
''' Parallel runs are off, since the tests share the mDeclare module state and the open forms.
''' </summary>
<CollectionDefinition("Galvirex", DisableParallelization:=True)>
Public Class GalvirexCollection
End Class
