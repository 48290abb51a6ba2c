Imports DragButtonLib.v8.PBDragButton

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Tile palette"
    ''' <summary>
    ''' The tile type of a palette box, from its name without "Ex_" and the Tag digit.
    ''' </summary>
    Private Function PaletteTileType(ByVal name As String) As HWPAD.TileTypes
        ' Cuts the three-character "Ex_" prefix and the one trailing Tag digit from the box name,
        ' so "Ex_Acoustic0" (length 12) gives Substring(3, 8) = "Acoustic". Every palette suffix
        ' is a single digit, so one trailing character is always enough. A name shorter than four
        ' characters gives a negative length, and Substring then throws
        ' ArgumentOutOfRangeException.
        Select Case name.Substring(3, name.Length - 4)
            Case "Acoustic" : Return HWPAD.TileTypes.Acoustic
            Case "DblGlazed" : Return HWPAD.TileTypes.Glazed_DblClear
            Case "SngGlazed" : Return HWPAD.TileTypes.Glazed_SnglClear
            Case "FabHard" : Return HWPAD.TileTypes.Fabric_Hard
            Case "Fabric" : Return HWPAD.TileTypes.Fabric
            Case "Markerboard" : Return HWPAD.TileTypes.Markerboard
            Case "Monolithic" : Return HWPAD.TileTypes.Monolithic_Removable
            Case "OffModularAco" : Return HWPAD.TileTypes.Off_Mdl_Acoustic
            Case "OffModularFab" : Return HWPAD.TileTypes.Off_Mdl_Fabric
            Case "OffModularPerfo" : Return HWPAD.TileTypes.Off_Mdl_Perforated
            Case "OffModularPnt" : Return HWPAD.TileTypes.Off_Mdl_Painted
            Case "OffModularTrans" : Return HWPAD.TileTypes.Off_Mdl_Translucent
            Case "OffModularWood" : Return HWPAD.TileTypes.Off_Mdl_Wood
            Case "Open" : Return HWPAD.TileTypes.Open_PT
            Case "Painted" : Return HWPAD.TileTypes.Painted
            Case "Perforated" : Return HWPAD.TileTypes.Perforated
            Case "PortedFab" : Return HWPAD.TileTypes.Technolegy_Fab
            Case "PortedSlat" : Return HWPAD.TileTypes.Technolegy_Slat
            Case "Slat" : Return HWPAD.TileTypes.Slat
            Case "Special" : Return HWPAD.TileTypes.Special
            Case "Translucent" : Return HWPAD.TileTypes.Translucent
            Case "Wood" : Return HWPAD.TileTypes.Wood
        End Select
        ' Among the handled palette boxes, only the WoodSet4 to WoodSet9 names strip to a key with
        ' no Case ("WoodSet"), so they land here. Any other unmatched key would also become
        ' Wood_Sets rather than fail.
        Return HWPAD.TileTypes.Wood_Sets
    End Function

    ''' <summary>
    ''' One handler serves every palette box. The box that was pressed is known only through sender,
    ''' and its Name and Tag carry the tile kind and variant.
    ''' </summary>
    Private Sub Ex_Tiles_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _
        Ex_Acoustic0.MouseDown, Ex_Acoustic2.MouseDown, Ex_Acoustic3.MouseDown, Ex_DblGlazed2.MouseDown, Ex_FabHard2.MouseDown, Ex_Fabric0.MouseDown,
        Ex_Fabric1.MouseDown, Ex_Fabric2.MouseDown, Ex_Fabric3.MouseDown, Ex_Markerboard0.MouseDown, Ex_Markerboard2.MouseDown,
        Ex_Markerboard3.MouseDown, Ex_Monolithic4.MouseDown, Ex_Monolithic5.MouseDown, Ex_Monolithic6.MouseDown, Ex_Monolithic7.MouseDown,
        Ex_OffModularAco0.MouseDown, Ex_OffModularFab0.MouseDown, Ex_OffModularPerfo0.MouseDown, Ex_OffModularPnt0.MouseDown,
        Ex_OffModularTrans0.MouseDown, Ex_OffModularWood0.MouseDown, Ex_Open1.MouseDown, Ex_Open2.MouseDown, Ex_Painted0.MouseDown,
        Ex_Painted2.MouseDown, Ex_Painted3.MouseDown, Ex_Perforated0.MouseDown, Ex_Perforated2.MouseDown, Ex_PortedFab2.MouseDown,
        Ex_PortedFab3.MouseDown, Ex_PortedSlat2.MouseDown, Ex_Slat2.MouseDown, Ex_Slat3.MouseDown, Ex_SngGlazed2.MouseDown, Ex_Special0.MouseDown,
        Ex_Special2.MouseDown, Ex_Special3.MouseDown, Ex_Translucent0.MouseDown, Ex_Translucent2.MouseDown, Ex_Translucent3.MouseDown,
        Ex_Wood0.MouseDown, Ex_Wood1.MouseDown, Ex_Wood2.MouseDown, Ex_Wood3.MouseDown, Ex_WoodSet4.MouseDown, Ex_WoodSet5.MouseDown,
        Ex_WoodSet6.MouseDown, Ex_WoodSet7.MouseDown, Ex_WoodSet8.MouseDown, Ex_WoodSet9.MouseDown
        ' Only a left press starts a new tile. Presses are ignored while mReadCatalog.RunCatalog
        ' is set, so no drag can begin during a catalog read.
        If e.Button = MouseButtons.Left AndAlso Not mReadCatalog.RunCatalog Then
            ' Passes the box's Tag as a string, the original mouse args, and the tile type worked
            ' out from the box's Name to newTile_MouseDown.
            newTile_MouseDown(CStr(CType(sender, Control).Tag), e, PaletteTileType(CType(sender, Control).Name))
        End If
    End Sub

    Private Sub Ex_Tiles_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _
        Ex_Acoustic0.MouseMove, Ex_Acoustic2.MouseMove, Ex_Acoustic3.MouseMove, Ex_DblGlazed2.MouseMove, Ex_FabHard2.MouseMove, Ex_Fabric0.MouseMove,
        Ex_Fabric1.MouseMove, Ex_Fabric2.MouseMove, Ex_Fabric3.MouseMove, Ex_Markerboard0.MouseMove, Ex_Markerboard2.MouseMove,
        Ex_Markerboard3.MouseMove, Ex_Monolithic4.MouseMove, Ex_Monolithic5.MouseMove, Ex_Monolithic6.MouseMove, Ex_Monolithic7.MouseMove,
        Ex_OffModularAco0.MouseMove, Ex_OffModularFab0.MouseMove, Ex_OffModularPerfo0.MouseMove, Ex_OffModularPnt0.MouseMove,
        Ex_OffModularTrans0.MouseMove, Ex_OffModularWood0.MouseMove, Ex_Open1.MouseMove, Ex_Open2.MouseMove, Ex_Painted0.MouseMove,
        Ex_Painted2.MouseMove, Ex_Painted3.MouseMove, Ex_Perforated0.MouseMove, Ex_Perforated2.MouseMove, Ex_PortedFab2.MouseMove,
        Ex_PortedFab3.MouseMove, Ex_PortedSlat2.MouseMove, Ex_Slat2.MouseMove, Ex_Slat3.MouseMove, Ex_SngGlazed2.MouseMove, Ex_Special0.MouseMove,
        Ex_Special2.MouseMove, Ex_Special3.MouseMove, Ex_Translucent0.MouseMove, Ex_Translucent2.MouseMove, Ex_Translucent3.MouseMove,
        Ex_Wood0.MouseMove, Ex_Wood1.MouseMove, Ex_Wood2.MouseMove, Ex_Wood3.MouseMove, Ex_WoodSet4.MouseMove, Ex_WoodSet5.MouseMove,
        Ex_WoodSet6.MouseMove, Ex_WoodSet7.MouseMove, Ex_WoodSet8.MouseMove, Ex_WoodSet9.MouseMove
        ' In Windows Forms the control that received MouseDown captures the mouse. Moves during a
        ' drag that began on a palette box therefore still arrive here, even over the design, and
        ' are forwarded for IntcurrentTile. Outside a drag the handler only sets a hand cursor
        ' over the box.
        If Dragging Then TileMouseMove(IntcurrentTile) Else CType(sender, Control).Cursor = Cursors.Hand
    End Sub

    Private Sub Ex_Tiles_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _
        Ex_Acoustic0.MouseUp, Ex_Acoustic2.MouseUp, Ex_Acoustic3.MouseUp, Ex_DblGlazed2.MouseUp, Ex_FabHard2.MouseUp, Ex_Fabric0.MouseUp,
        Ex_Fabric1.MouseUp, Ex_Fabric2.MouseUp, Ex_Fabric3.MouseUp, Ex_Markerboard0.MouseUp, Ex_Markerboard2.MouseUp, Ex_Markerboard3.MouseUp,
        Ex_Monolithic4.MouseUp, Ex_Monolithic5.MouseUp, Ex_Monolithic6.MouseUp, Ex_Monolithic7.MouseUp, Ex_OffModularAco0.MouseUp,
        Ex_OffModularFab0.MouseUp, Ex_OffModularPerfo0.MouseUp, Ex_OffModularPnt0.MouseUp, Ex_OffModularTrans0.MouseUp, Ex_OffModularWood0.MouseUp,
        Ex_Open1.MouseUp, Ex_Open2.MouseUp, Ex_Painted0.MouseUp, Ex_Painted2.MouseUp, Ex_Painted3.MouseUp, Ex_Perforated0.MouseUp,
        Ex_Perforated2.MouseUp, Ex_PortedFab2.MouseUp, Ex_PortedFab3.MouseUp, Ex_PortedSlat2.MouseUp, Ex_Slat2.MouseUp, Ex_Slat3.MouseUp,
        Ex_SngGlazed2.MouseUp, Ex_Special0.MouseUp, Ex_Special2.MouseUp, Ex_Special3.MouseUp, Ex_Translucent0.MouseUp, Ex_Translucent2.MouseUp,
        Ex_Translucent3.MouseUp, Ex_Wood0.MouseUp, Ex_Wood1.MouseUp, Ex_Wood2.MouseUp, Ex_Wood3.MouseUp, Ex_WoodSet4.MouseUp, Ex_WoodSet5.MouseUp,
        Ex_WoodSet6.MouseUp, Ex_WoodSet7.MouseUp, Ex_WoodSet8.MouseUp, Ex_WoodSet9.MouseUp
        ' The release of a palette drag also arrives at the pressed box because of mouse capture,
        ' so it is forwarded here to finish the tile. Without a drag under way, a release does
        ' nothing.
        If Dragging Then TileMouseUp(IntcurrentTile, False)
    End Sub
#End Region

#Region "Type name and description"
    ''' <summary>
    ''' Enter takes the typed name as the type's name and saves the type.
    ''' </summary>
    Private Sub cboTypes_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboTypes.KeyDown
        ' Only Enter with non-empty text saves, so a type is never saved under an empty name.
        ' Other keys leave the combo's own editing untouched.
        If e.KeyCode = Keys.Enter AndAlso cboTypes.Text <> "" Then
            ' The name is stored before SaveFiles runs, so the save happens under the name just
            ' typed.
            strPanelTypeName = cboTypes.Text
            SaveFiles()
        End If
    End Sub

    Private Sub cboTypes_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cboTypes.MouseMove
        Status_Text_Icon("Type the panel type name, Enter to save.", Nothing)
    End Sub

    Private Sub txtPanelTypeDescription_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtPanelTypeDescription.Leave
        ' typeChanged is set only when the text really differs, so tabbing through the box does
        ' not mark the type as changed. The assignment that follows is harmless when the text is
        ' equal.
        If cPanel(0).TypeDescription <> txtPanelTypeDescription.Text Then typeChanged = True
        cPanel(0).TypeDescription = txtPanelTypeDescription.Text
        ' Clears the tooltip that the hover handler below set from the description text.
        SetToolTips(sender, "", "")
    End Sub

    Private Sub txtPanelTypeDescription_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles txtPanelTypeDescription.MouseHover
        SetToolTips(sender, txtPanelTypeDescription.Text, "")
    End Sub

    ''' <summary>
    ''' The builder shows again when the print preview closes; Timer_Tick stops reading the print
    ''' flags then.
    ''' </summary>
    Private Sub frmBuilder_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' Both conditions are needed, because the form also becomes visible in other cases.
        ' Resetting printPreview first means the notes are re-read once per preview, not on every
        ' later show.
        If Visible AndAlso printPreview Then
            printPreview = False
            ' The preview may have saved new notes into the .pty of the type the builder holds.
            For x As Integer = 0 To 2
                ' Reads keys Notes_0, Notes_1 and Notes_2 from the "Notes" section of <project
                ' path>\<type name>.pty into Text_Note. A missing key gives "".
                Text_Note(x) = cmm.INI_Read("Notes", "Notes_" & x, strTheProjectPath & "\" & strPanelTypeName & ".pty", "")
            Next
        End If
    End Sub
#End Region

#Region "Stack-on palette and panel menus"
    ''' <summary>
    ''' A stack-on goes on a base frame, at most 7 high: one FTC and one topper, nothing above a
    ''' canopy, and no topper or canopy on a grooved top cap or none.
    ''' </summary>
    Private Function StackOnAllowed(ByVal kind As Integer) As Boolean
        ' Rules shared by every kind: nothing can be added without a base frame type, once seven
        ' stack-ons are present, or after a canopy. For example, StackOnCount = 7 returns False
        ' for any kind.
        If cPanel(0).Type = cHWPanel.PanelTypes.PT_None OrElse cPanel(0).StackOnCount >= 7 OrElse boolCanopyAdded Then Return False
        ' Kind 2 is limited to one, guarded by boolFTCAdded. The top-cap and topper rules below do
        ' not apply to it.
        If kind = 2 Then Return Not boolFTCAdded
        ' Kinds 3 and up cannot go on a grooved top cap or on no top cap.
        If kind >= 3 AndAlso (cPanel(0).TopCap = mPanelInfo.GroovedTopCap OrElse cPanel(0).TopCap = mPanelInfo.NoneTopCap) Then Return False
        ' Kinds 0 and 1 pass, as do kinds 5 and 6. Kinds 3 and 4 pass only while no topper has
        ' been added, so for example kind 4 with boolTopperAdded returns False.
        Return kind >= 5 OrElse kind < 3 OrElse Not boolTopperAdded
    End Function

    Private Sub Expl_Stackon_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Expl_Stackon0.MouseMove, Expl_Stackon1.MouseMove,
            Expl_Stackon2.MouseMove, Expl_Stackon3.MouseMove, Expl_Stackon4.MouseMove, Expl_Stackon5.MouseMove, Expl_Stackon6.MouseMove
        ' Re-evaluated on every move, so the cursor and status text follow the current stack.
        ' Ok_Stackon keeps the latest answer for use elsewhere in the form.
        Ok_Stackon = StackOnAllowed(mComm.ConvertStrToInt(CStr(CType(sender, Control).Tag)))
        ' The No cursor tells the user before they click that the press will be ignored.
        CType(sender, Control).Cursor = If(Ok_Stackon, Cursors.Hand, Cursors.No)
        Status_Text_Icon(If(Ok_Stackon, "Click to add this stack-on.", "This stack-on can not be added."), Nothing)
    End Sub

    Private Sub Expl_Stackon_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Expl_Stackon0.MouseDown, Expl_Stackon1.MouseDown,
            Expl_Stackon2.MouseDown, Expl_Stackon3.MouseDown, Expl_Stackon4.MouseDown, Expl_Stackon5.MouseDown, Expl_Stackon6.MouseDown
        Dim kind As Integer = mComm.ConvertStrToInt(CStr(CType(sender, Control).Tag))
        ' The rules are checked again here instead of trusting Ok_Stackon, because the stack may
        ' have changed since the last move. A refused or right-button press adds nothing.
        If e.Button = MouseButtons.Left AndAlso StackOnAllowed(kind) Then AddStackOn(kind, True)
    End Sub

    ''' <summary>
    ''' A click on a frame face picks the panel and face the panel menu works on; the rest of the
    ''' drawing picks the base frame.
    ''' </summary>
    Private Sub Panel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles InsidePanel_0.MouseDown, InsidePanel_1.MouseDown,
            InsidePanel_2.MouseDown, InsidePanel_3.MouseDown, InsidePanel_4.MouseDown, InsidePanel_5.MouseDown, InsidePanel_6.MouseDown,
            InsidePanel_7.MouseDown, OutsidePanel_0.MouseDown, OutsidePanel_1.MouseDown, OutsidePanel_2.MouseDown, OutsidePanel_3.MouseDown,
            OutsidePanel_4.MouseDown, OutsidePanel_5.MouseDown, OutsidePanel_6.MouseDown, OutsidePanel_7.MouseDown, InsideBaseRail.MouseDown,
            OutsideBaseRail.MouseDown, pnlDesign.MouseDown, pnlSideLabel.MouseDown, pnlTopCap.MouseDown, pnlType.MouseDown
        ' The control's Name decides both which panel is picked and which face is picked.
        Dim name As String = CType(sender, Control).Name
        ' Only InsidePanel_n and OutsidePanel_n names contain "Panel_", so only they take the
        ' index from their Tag. The base rails, pnlDesign, pnlSideLabel, pnlTopCap and pnlType all
        ' select index 0.
        selectedPanelIndex = If(name.Contains("Panel_"), mComm.ConvertStrToInt(CStr(CType(sender, Control).Tag)), 0)
        ' Inside/Outside follows the name prefix. The base rails therefore still set a face even
        ' though their index is 0, and the remaining controls get None_TL.
        If name.StartsWith("Inside") Then
            PopUpLocation = PanelLocations.Inside
        ElseIf name.StartsWith("Outside") Then
            PopUpLocation = PanelLocations.Outside
        Else
            PopUpLocation = PanelLocations.None_TL
        End If
    End Sub

    ''' <summary>
    ''' The menu item in both menus opens the properties of whichever panel was last picked by
    ''' Panel_MouseDown or lblFrame_MouseDown.
    ''' </summary>
    Private Sub mnuProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuProperties.Click, mnuCProperties.Click
        UpdateFrameProperty(selectedPanelIndex)
    End Sub

    Private Sub mnuOptionsSIFOptionsBaseTag_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOptionsSIFOptionsBaseTag.Click
        ' The check state is flipped by hand here. It is then copied to the flag and saved to
        ' settings at once, so the choice survives a restart.
        mnuOptionsSIFOptionsBaseTag.Checked = Not mnuOptionsSIFOptionsBaseTag.Checked
        bool_TAG5_OnBaseFrame = mnuOptionsSIFOptionsBaseTag.Checked
        My.Settings.BaseTAG = bool_TAG5_OnBaseFrame
        My.Settings.Save()
    End Sub
#End Region

#Region "Frame labels, NRC option and colour menus"
    ''' <summary>
    ''' Set on every label press by lblFrame_MouseDown. It stays True after a press on picNRCOption
    ''' until the next such press, and mnuCatalogView_Panel_MouseDown reads it to choose between the
    ''' NRC cover and the frame.
    ''' </summary>
    Private NRCEditing As Boolean

    ''' <summary>
    ''' A click on a frame's part number or option mark, or on the NRC option mark, picks the panel
    ''' the panel menu works on; an option mark also offers the catalog view in that menu.
    ''' </summary>
    Private Sub lblFrame_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblFrame0PN.MouseDown, lblFrame1PN.MouseDown,
            lblFrame2PN.MouseDown, lblFrame3PN.MouseDown, lblFrame4PN.MouseDown, lblFrame5PN.MouseDown, lblFrame6PN.MouseDown, lblFrame7PN.MouseDown,
            pnlPartnumber0.MouseDown, pnlPartnumber1.MouseDown, pnlPartnumber2.MouseDown, pnlPartnumber3.MouseDown, pnlPartnumber4.MouseDown,
            pnlPartnumber5.MouseDown, pnlPartnumber6.MouseDown, pnlPartnumber7.MouseDown, lblFrame0OPT.MouseDown, lblFrame1OPT.MouseDown,
            lblFrame2OPT.MouseDown, lblFrame3OPT.MouseDown, lblFrame4OPT.MouseDown, lblFrame5OPT.MouseDown, lblFrame6OPT.MouseDown,
            lblFrame7OPT.MouseDown, picNRCOption.MouseDown
        Dim name As String = CType(sender, Control).Name
        ' The index always comes from the Tag, including for picNRCOption. The catalog view uses
        ' this index even when it reads the NRC part number of panel 0.
        selectedPanelIndex = mComm.ConvertStrToInt(CStr(CType(sender, Control).Tag))
        NRCEditing = (name = "picNRCOption")
        ' A part-number press clears OptionEditing, so mnuPopupPanel_Opened then hides the catalog
        ' view item. An OPT or NRC press sets it, so the item shows.
        OptionEditing = NRCEditing OrElse name.EndsWith("OPT")
    End Sub

    Private Sub lblFrameOPT_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblFrame0OPT.MouseMove, lblFrame1OPT.MouseMove,
            lblFrame2OPT.MouseMove, lblFrame3OPT.MouseMove, lblFrame4OPT.MouseMove, lblFrame5OPT.MouseMove, lblFrame6OPT.MouseMove, lblFrame7OPT.MouseMove
        ' Also set on hover-move, so the menu shows the catalog item even when it opens from this
        ' label. MouseLeave clears the flag again.
        OptionEditing = True
        If cPanel(mComm.ConvertStrToInt(CStr(CType(sender, Control).Tag))).Complete Then
            Status_Text_Icon("Right click for changing options.", Nothing)
        Else
            Status_Text_Icon("Option incomplete. Right click for Options.", Nothing)
        End If
    End Sub

    Private Sub lblFrameOPT_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles lblFrame0OPT.MouseHover, lblFrame1OPT.MouseHover,
            lblFrame2OPT.MouseHover, lblFrame3OPT.MouseHover, lblFrame4OPT.MouseHover, lblFrame5OPT.MouseHover, lblFrame6OPT.MouseHover, lblFrame7OPT.MouseHover
        Dim i As Integer = mComm.ConvertStrToInt(CStr(CType(sender, Control).Tag))
        ' The colour option is shown only for a panel whose FrameON_Counter is above 0.
        If cPanel(i).FrameON_Counter > 0 Then ShowPanelColorOption(i, sender, cPanel(i).PartNumber)
    End Sub

    Private Sub lblFrameOPT_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles lblFrame0OPT.MouseLeave, lblFrame1OPT.MouseLeave,
            lblFrame2OPT.MouseLeave, lblFrame3OPT.MouseLeave, lblFrame4OPT.MouseLeave, lblFrame5OPT.MouseLeave, lblFrame6OPT.MouseLeave, lblFrame7OPT.MouseLeave
        ' Clearing the flag on leave stops a later menu opened elsewhere from offering the catalog
        ' view.
        OptionEditing = False
        ToolTip.ToolTipTitle = Nothing
    End Sub

    Private Sub lblFramePN_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles lblFrame0PN.MouseHover, lblFrame1PN.MouseHover,
            lblFrame2PN.MouseHover, lblFrame3PN.MouseHover, lblFrame4PN.MouseHover, lblFrame5PN.MouseHover, lblFrame6PN.MouseHover, lblFrame7PN.MouseHover,
            pnlPartnumber0.MouseHover, pnlPartnumber1.MouseHover, pnlPartnumber2.MouseHover, pnlPartnumber3.MouseHover, pnlPartnumber4.MouseHover,
            pnlPartnumber5.MouseHover, pnlPartnumber6.MouseHover, pnlPartnumber7.MouseHover
        Dim i As Integer = mComm.ConvertStrToInt(CStr(CType(sender, Control).Tag))
        ' The tooltip shows the label's part-number text, with the panel type as a readable
        ' string, and an Info icon.
        SetToolTips(sender, lblFramePN(i).Text, mPanelInfo.ConvertPanelType_PT_STR(cPanel(i).Type), ToolTipIcon.Info)
    End Sub

    Private Sub picNRCOption_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles picNRCOption.MouseHover
        ' The NRC mark always refers to the base frame, index 0, and shows its NRC part number.
        ' The final True marks it as the NRC case.
        ShowPanelColorOption(0, sender, cPanel(0).NRCPartnumber, True)
    End Sub

    Private Sub lblDoorSwingIndicator_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblDoorSwingIndicator.MouseMove
        Status_Text_Icon("Door swing " & cPanel(0).DoorSwing.ToString & ", handle " & cPanel(0).DoorHandle.ToString, Nothing)
    End Sub

    ''' <summary>
    ''' Created once and kept for the form's lifetime, so the Paint handler does not create a font
    ''' on every repaint.
    ''' </summary>
    Private ReadOnly maxHeightFont As New Font("Arial", 7)

    ''' <summary>
    ''' The dashed guide of the highest a type may stand: 120" (2 pixels an inch) above the base rail.
    ''' </summary>
    Private Sub pnlDesign_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnlDesign.Paint
        ' No guide is drawn in print preview or before a base frame type exists. OrElse
        ' short-circuits, so .Type is never read when cPanel(0) is Nothing.
        If printPreview OrElse cPanel(0) Is Nothing OrElse cPanel(0).Type = cHWPanel.PanelTypes.PT_None Then Exit Sub
        ' 240 pixels is 120 inches at 2 pixels an inch. Adding pnlType.Top to OutsideBaseRail.Top
        ' gives the base rail's top in pnlDesign coordinates; for example, 50 + 400 - 240 puts the
        ' line at y = 210.
        Dim y As Integer = pnlType.Top + OutsideBaseRail.Top - 240
        Using p As New Pen(Color.CornflowerBlue) With {.DashStyle = Drawing2D.DashStyle.Dash}
            e.Graphics.DrawLine(p, 0, y, pnlDesign.Width, y)
        End Using
        ' The label is drawn 13 pixels above the line, so it sits just over the dashes, at x = 1.
        e.Graphics.DrawString("Max Height 120""", maxHeightFont, Brushes.Fuchsia, 1, y - 13)
    End Sub

    Private Sub mnuPopupPanel_Opened(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPopupPanel.Opened
        ' Clear All and Match depend only on whether any tile is placed, so they share one enabled
        ' state.
        mnuCClearAll.Enabled = CheckIfTilesPlaced()
        mnuCMatch.Enabled = mnuCClearAll.Enabled
        ' Both remove items need at least one stack-on.
        mnuCRemoveTop.Enabled = cPanel(0).StackOnCount > 0
        mnuCRemoveAll.Enabled = mnuCRemoveTop.Enabled
        ' OptionEditing is read once and then cleared, so a later opening from a frame face hides
        ' the catalog item unless an OPT or NRC label sets the flag again.
        mnuCatalogView_Panel.Visible = OptionEditing
        OptionEditing = False
    End Sub

    ''' <summary>
    ''' Reads the options of the frame, or of the NRC cover, from the catalog and shows the frame.
    ''' </summary>
    Private Sub mnuCatalogView_Panel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mnuCatalogView_Panel.MouseDown
        Dim i As Integer = selectedPanelIndex
        ' With NRCEditing, the reader gets panel 0's NRC part number; otherwise it gets the picked
        ' panel's part number. NRCEditing is also passed through as its own argument.
        mReadCatalog.GetCatalogReader(i, If(NRCEditing, cPanel(0).NRCPartnumber, cPanel(i).PartNumber), "36", True, NRCEditing, True)
        ' The catalog is read first, then the frame view is shown, then the property grid is
        ' refreshed for the same index.
        CatalogView_Panel(i, True, True, "36", NRCEditing)
        UpdateFrameProperty(i)
    End Sub

    Private Sub mnuPopupTile_Opened(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPopupTile.Opened
        ' Special and markerboard tiles have no catalog options.
        mnuCatalogView_Tile.Enabled = cTile(IntcurrentTile).Type <> HWPAD.TileTypes.Special AndAlso cTile(IntcurrentTile).Type <> HWPAD.TileTypes.Markerboard
    End Sub

    Private Sub mnuTileProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTileProperties.Click, mnuCatalogView_Tile.Click
        ' Clearing first means an unplaced tile leaves the grid empty rather than showing the
        ' previous object.
        ElementPropertyGrid.SelectedObject = Nothing
        ' A new cPadProperty is built for each opening, from strsifTag3 and the current tile
        ' index.
        If cTile(IntcurrentTile).Placed Then ElementPropertyGrid.SelectedObject = New cPadProperty(strsifTag3, IntcurrentTile)
        ElementPropertyGrid.BringToFront()
        ' Switches the docking tab so the grid is visible after either menu item.
        C1DockingTab1.SelectedTab = c1dtpProperties1
    End Sub

    Private Sub mnuTileToDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTileToDefault.Click
        ' The drawn colour and the ACAD colour are both taken from the default swatch, so the two
        ' stay matched.
        cTile(IntcurrentTile).ButtonColor = picStatusBarColor.BackColor
        cTile(IntcurrentTile).ACADColor = cColor.FindACAD_Color(picStatusBarColor.BackColor)
        ' Marks the type as changed so the tile colour is part of the saved type.
        typeChanged = True
    End Sub

    Private Sub mnuDefaultToTile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDefaultToTile.Click
        ' The reverse of mnuTileToDefault: the tile's colour becomes the default. It is stored in
        ' the FabricColor setting and saved at once.
        picStatusBarColor.BackColor = cTile(IntcurrentTile).ButtonColor
        My.Settings.FabricColor = picStatusBarColor.BackColor
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The colour of the face (PopUpLocation) of the panel last clicked.
    ''' </summary>
    Private Function PanelFaceColor() As Color
        ' Any location other than Inside, including None_TL, returns the outside colour.
        Return If(PopUpLocation = PanelLocations.Inside, cPanel(selectedPanelIndex).InsidePanel_Color, cPanel(selectedPanelIndex).OutsidePanel_Color)
    End Function

    Private Sub mnuPanelToDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPanelToDefault.Click
        Dim i As Integer = selectedPanelIndex
        ' The model colour and the drawn face are set together so the two stay in step. Only an
        ' Inside or Outside pick changes anything.
        If PopUpLocation = PanelLocations.Inside Then cPanel(i).InsidePanel_Color = picStatusBarColor.BackColor : Insidepanel(i).BackColor = picStatusBarColor.BackColor
        If PopUpLocation = PanelLocations.Outside Then cPanel(i).OutsidePanel_Color = picStatusBarColor.BackColor : Outsidepanel(i).BackColor = picStatusBarColor.BackColor
        typeChanged = True
    End Sub

    Private Sub mnuDefultToPanel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDefultToPanel.Click
        ' Uses PanelFaceColor, so a None_TL pick copies the outside colour into the default.
        picStatusBarColor.BackColor = PanelFaceColor()
        My.Settings.FabricColor = picStatusBarColor.BackColor
        My.Settings.Save()
    End Sub

    Private Sub mnuPanelColorEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPanelColorEdit.Click
        ' Opens the colour editor on the colour of the picked face. typeChanged is set once
        ' EditTileColor returns.
        EditTileColor(PanelFaceColor(), False, True)
        typeChanged = True
    End Sub
#End Region

End Class
