' Handles the beltline power, acoustical level and raceway cover choices on the panel options
' form. It writes each choice onto cPanel(0) as a one-letter code and keeps the power and height
' controls consistent while the user edits. Each base raceway handler clears the other circuit
' families, then passes a circuit code to BeltlinePowerOption_ON so that only the matching
' beltline option stays enabled. It then calls WorkHeightEnabled according to whether no beltline
' power is selected. The EnabledChanged handlers finish that chain: a disabled height box is
' unchecked, and a disabled checked power option hands the selection to optNoBeltlinePower, whose
' own handler then resets the height boxes. BeltlinePowerOK and RacewayCoverOK reach the builder
' through Owner, so the form must be owned by a frmBuilder on the paths that use it.
Imports DragButtonLib.v8

Partial Public Class frmOptions_Panel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False after a warning when a beltline power option is selected but none of the three
    ''' height boxes is checked. Otherwise it copies the height flags and the chosen power option
    ''' into cPanel(0), shows the code on the builder's label and returns True. When no beltline
    ''' power is selected, no height is required. The letters stored here are the same codes that
    ''' BeltlinePowerOption_ON accepts; for example, the 4-circuit 2+2 NYC option stores
    ''' Circuit_4_2_2 and "W".
    ''' </summary>
    Private Function BeltlinePowerOK() As Boolean
        ' Owner is converted to frmBuilder on entry. The success path writes to its label, so the
        ' form must be owned by a builder for that path.
        Dim builder As frmBuilder = Owner
        Dim bHeightMissing As Boolean
        ' bHeightMissing becomes True only when all three heights are unchecked and no-power is
        ' not selected. For example, 3-circuit chosen with no height gives True, so the warning is
        ' shown and nothing is saved.
        If chkStandingHeight.Checked = False And chkBelowWorksurface.Checked = False And chkBeltlineHeight.Checked = False Then
            If optNoBeltlinePower.Checked = True Then
                bHeightMissing = False
            Else
                If optNoBeltlinePower.Checked = False Then bHeightMissing = True
            End If
        End If
        If bHeightMissing = True Then
            MsgBox("Please select a height for beltline power.", MsgBoxStyle.Exclamation, "Panel Power Option")
            Return False
        Else
            ' Nothing is written to cPanel(0) until the height check passes, so a False result
            ' leaves the panel record as it was.
            With cPanel(0)
                .pStandingHeight = chkStandingHeight.Checked
                .pBeltlineHeight = chkBeltlineHeight.Checked
                .pBelowWorksurface = chkBelowWorksurface.Checked
                ' The power options are tested in a fixed order and the first checked one wins. If
                ' none of the seven is checked, which includes the case where optNoBeltlinePower
                ' is selected, the final branch stores none with "N".
                If optBeltlinePower_3C.Checked = True Then
                    .pBeltlinePowerType = cHCPanel.BeltlinePowerType.Circuit_3
                    .pBeltlinePower = "3"
                Else
                    If optBeltlinePower_3CNYC.Checked = True Then
                        .pBeltlinePowerType = cHCPanel.BeltlinePowerType.Circuit_3
                        .pBeltlinePower = "Y"
                    Else
                        If optBeltlinePower_4C2plus2.Checked = True Then
                            .pBeltlinePowerType = cHCPanel.BeltlinePowerType.Circuit_4_2_2
                            .pBeltlinePower = "2"
                        Else
                            If optBeltlinePower_4C2plus2NYC.Checked = True Then
                                .pBeltlinePowerType = cHCPanel.BeltlinePowerType.Circuit_4_2_2
                                .pBeltlinePower = "W"
                            Else
                                If optBeltlinePower_4C3plus1.Checked = True Then
                                    .pBeltlinePowerType = cHCPanel.BeltlinePowerType.Circuit_4_3_1
                                    .pBeltlinePower = "4"
                                Else
                                    If optBeltlinePower_4C3plus1NYC.Checked = True Then
                                        .pBeltlinePowerType = cHCPanel.BeltlinePowerType.Circuit_4_3_1
                                        .pBeltlinePower = "V"
                                    Else
                                        If optBeltlinePower_Hardwire.Checked = True Then
                                            .pBeltlinePowerType = cHCPanel.BeltlinePowerType.Hardwire
                                            .pBeltlinePower = "C"
                                        Else
                                            .pBeltlinePowerType = cHCPanel.BeltlinePowerType.none
                                            .pBeltlinePower = "N"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' The label shows the one-letter code, not the enum value.
                builder.lblBeltlinePower.Text = .pBeltlinePower
            End With
            Return True
        End If
    End Function

    ''' <summary>
    ''' Stores "R" for standard or "A" for high acoustical on cPanel(0). If neither option is
    ''' checked, the stored level is left unchanged. Unlike BeltlinePowerOK there is no validation
    ''' and no result.
    ''' </summary>
    Private Sub AcousticalLevelOK()
        If optStandardAcoustical.Checked = True Then
            cPanel(0).pAcousticalLevel = "R"
        Else
            If optHighAcoustical.Checked = True Then cPanel(0).pAcousticalLevel = "A"
        End If

    End Sub

    ''' <summary>
    ''' Applies the inside and outside raceway cover choices to cPanel(0) and moves the tiles the
    ''' change affects. A side with a cover looks for a tile placed to the floor and clears it. A
    ''' side with no cover looks for the tile at the bottom: that tile drops one level and is
    ''' snapped again, or is cleared if it is a matched wood tile set. Each kind of removal is
    ''' confirmed first. Declining either prompt leaves every cover code and tile untouched.
    ''' </summary>
    Private Sub RacewayCoverOK()
        Dim b As frmBuilder = Owner
        ' Set only when that side has a cover. It keeps its default 0 otherwise, so every use also
        ' checks I_Bottom or O_Bottom.
        Dim I_BT_Index As Short
        Dim O_BT_Index As Short
        Dim iMsg As MsgBoxResult
        Dim I_Bottom As Boolean
        Dim O_Bottom As Boolean
        Dim I_RemB As Boolean
        Dim O_RemB As Boolean
        ' Set only when that side has no cover. It keeps its default 0 otherwise, so every use
        ' also checks I_RemB or O_RemB.
        Dim I_BT As Short
        Dim O_BT As Short
        Dim ITileSet As Boolean
        Dim OTileSet As Boolean

        ' Both tile lookups are treated as returning an index, with any value below 0 meaning no
        ' such tile.
        If optNoCover_Inside.Checked = False Then
            I_BT_Index = TileToFloor(PBDragButton.PanelLocations.Inside)
            If I_BT_Index > -1 Then
                I_Bottom = True
            End If
        Else
            I_BT = TileAtBottom(PBDragButton.PanelLocations.Inside)
            If I_BT > -1 Then
                I_RemB = True
            Else
                I_RemB = False
            End If

        End If

        If optNoCover_Outside.Checked = False Then
            O_BT_Index = TileToFloor(PBDragButton.PanelLocations.Outside)
            If O_BT_Index > -1 Then
                O_Bottom = True
            End If
        Else
            O_BT = TileAtBottom(PBDragButton.PanelLocations.Outside)
            If O_BT > -1 Then
                O_RemB = True
            Else
                O_RemB = False
            End If

        End If
        ' The first prompt concerns only floor tiles on covered sides. When there are none, the
        ' choice counts as OK without asking.
        If I_Bottom = True Or O_Bottom = True Then
            iMsg = MsgBox("Changing the no raceway cover option will result in the removal of the tile placed to the floor." & vbCr & vbCr & "Are you sure you want to change the raceway cover?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, STITLE)
        Else
            iMsg = MsgBoxResult.Ok
        End If
        If iMsg = MsgBoxResult.Ok Then
            ' I_BT is 0 by default when the inside has a cover, so it is I_RemB that limits this
            ' test to a no-cover inside that really has a bottom tile.
            If I_BT > -1 And I_RemB Then
                If cTile(I_BT).Type = HCPAD.TileTypes.MatchedWoodSet Then
                    ITileSet = True
                End If
            End If
            If O_BT > -1 And O_RemB Then
                If cTile(O_BT).Type = HCPAD.TileTypes.MatchedWoodSet Then
                    OTileSet = True
                End If
            End If
            ' A wood tile set is cleared outright instead of being lowered. Answering No exits
            ' before any cover code is written or any floor tile is cleared. The two prompts can
            ' both appear when one side has a cover and the other does not.
            If ITileSet = True Or OTileSet = True Then
                If MsgBox("Changing the raceway cover option will result in the removal of the Matched Natural Wood Tile Set." & vbCr & vbCr & "Are you sure you want to change the raceway cover to no raceway cover?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If OTileSet = True Then
                        mTileInfo.ClearTile(O_BT)
                    End If
                    If ITileSet = True Then
                        mTileInfo.ClearTile(I_BT)
                    End If
                Else
                    Exit Sub
                End If
            End If
            ' Cover codes are N for none, H for with holes, B for without holes and G for single
            ' gang. If no option on a side is checked, that side's stored code is kept.
            If optNoCover_Inside.Checked = True Then
                cPanel(0).pRacewayCover_Inside = "N"
            Else
                If optCoverWithHoles_Inside.Checked = True Then
                    cPanel(0).pRacewayCover_Inside = "H"
                Else
                    If optCoverWithoutHoles_Inside.Checked = True Then
                        cPanel(0).pRacewayCover_Inside = "B"
                    Else
                        If optSingleGangInside.Checked = True Then
                            cPanel(0).pRacewayCover_Inside = "G"
                        End If
                    End If
                End If
            End If
            If optNoCover_Outside.Checked = True Then
                cPanel(0).pRacewayCover_Outside = "N"
            Else
                If optCoverWithHoles_Outside.Checked = True Then
                    cPanel(0).pRacewayCover_Outside = "H"
                Else
                    If optCoverWithoutHoles_Outside.Checked = True Then
                        cPanel(0).pRacewayCover_Outside = "B"
                    Else
                        If optSingleGangOutside.Checked = True Then
                            cPanel(0).pRacewayCover_Outside = "G"
                        End If
                    End If
                End If
            End If
            ' Floor tiles are cleared only after the cover codes are stored, and only when the
            ' first prompt was accepted.
            If O_BT_Index > -1 And O_Bottom = True Then mTileInfo.ClearTile(O_BT_Index)
            If I_BT_Index > -1 And I_Bottom = True Then mTileInfo.ClearTile(I_BT_Index)
            ' A bottom tile on a no-cover side that was not a wood set has its Level reduced by
            ' one and is re-snapped by the builder; for example, tile 5 at level 2 goes to level
            ' 1. The OTileSet test excludes tiles that were already cleared above.
            If O_RemB = True And OTileSet = False Then
                cTile(O_BT).Level = cTile(O_BT).Level - 1
                b.SnapTileIntoPlace(O_BT, PBDragButton.PanelLocations.Outside)
            End If
            If I_RemB = True And ITileSet = False Then
                cTile(I_BT).Level = cTile(I_BT).Level - 1
                b.SnapTileIntoPlace(I_BT, PBDragButton.PanelLocations.Inside)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs for each of the seven power options on both checking and unchecking, so switching
    ''' between two of them runs it twice. It only ever calls WorkHeightEnabled(True), and leaves
    ''' the False case to optNoBeltlinePower's handler.
    ''' </summary>
    Private Sub optBeltlinePower_CheckedChanged(sender As Object, e As EventArgs) Handles optBeltlinePower_3C.CheckedChanged, optBeltlinePower_3CNYC.CheckedChanged, optBeltlinePower_4C2plus2.CheckedChanged, optBeltlinePower_4C2plus2NYC.CheckedChanged, optBeltlinePower_4C3plus1.CheckedChanged, optBeltlinePower_4C3plus1NYC.CheckedChanged, optBeltlinePower_Hardwire.CheckedChanged
        If optNoBeltlinePower.Checked = False Then
            WorkHeightEnabled(True)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when no power becomes selected. With optHardwire checked the heights stay enabled;
    ''' otherwise it passes False, and any height box that ends up disabled is unchecked by its
    ''' EnabledChanged handler.
    ''' </summary>
    Private Sub optNoBeltlinePower_CheckedChanged(sender As Object, e As EventArgs) Handles optNoBeltlinePower.CheckedChanged
        If optNoBeltlinePower.Checked = True Then
            If optHardwire.Checked = True Then
                WorkHeightEnabled(True)
            Else
                WorkHeightEnabled(False)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Checking standing height while the other two are both checked clears those two, so only
    ''' standing height stays checked.
    ''' </summary>
    Private Sub chkStandingHeight_CheckedChanged(sender As Object, e As EventArgs) Handles chkStandingHeight.CheckedChanged
        If chkStandingHeight.Checked = True Then
            If chkBeltlineHeight.Checked = True And chkBelowWorksurface.Checked = True Then
                chkBeltlineHeight.Checked = False
                chkBelowWorksurface.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes whether standing height can be used. Panels of height 34, 42 and 50 never allow
    ''' it. At other heights, a non-powered or hardwired base raceway allows it only while beltline
    ''' or below worksurface is checked; any other base raceway always allows it. For example, with
    ''' a non-powered raceway, unchecking beltline while below worksurface is also unchecked
    ''' disables standing height, and its EnabledChanged handler unchecks it.
    ''' </summary>
    Private Sub chkBeltlineHeight_CheckedChanged(sender As Object, e As EventArgs) Handles chkBeltlineHeight.CheckedChanged
        If optNonPoweredBaseRaceway.Checked = True Or optHardwire.Checked = True Then
            If chkBeltlineHeight.Checked = True Then
                If cPanel(0).pHeight = cHCPanel.PanelHeights.PH_34 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_42 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_50 Then
                    chkStandingHeight.Enabled = False
                Else
                    chkStandingHeight.Enabled = True
                End If
            Else
                If chkBelowWorksurface.Checked = False Then
                    chkStandingHeight.Enabled = False
                Else
                    If cPanel(0).pHeight = cHCPanel.PanelHeights.PH_34 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_42 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_50 Then
                        chkStandingHeight.Enabled = False
                    Else
                        chkStandingHeight.Enabled = True
                    End If
                End If

            End If
        Else
            If cPanel(0).pHeight = cHCPanel.PanelHeights.PH_34 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_42 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_50 Then
                chkStandingHeight.Enabled = False
            Else
                chkStandingHeight.Enabled = True
            End If
        End If

        ' Unchecking the other two here runs their own handlers again, and those recompute
        ' standing height's Enabled from the new state.
        If chkBeltlineHeight.Checked = True Then
            If chkStandingHeight.Checked = True And chkBelowWorksurface.Checked = True Then
                chkStandingHeight.Checked = False
                chkBelowWorksurface.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the beltline handler with the roles of beltline and below worksurface swapped. The
    ''' rule for enabling standing height is the same.
    ''' </summary>
    Private Sub chkBelowWorksurface_CheckedChanged(sender As Object, e As EventArgs) Handles chkBelowWorksurface.CheckedChanged
        If optNonPoweredBaseRaceway.Checked = True Or optHardwire.Checked = True Then
            If chkBelowWorksurface.Checked = True Then
                If cPanel(0).pHeight = cHCPanel.PanelHeights.PH_34 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_42 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_50 Then
                    chkStandingHeight.Enabled = False
                Else
                    chkStandingHeight.Enabled = True
                End If
            Else
                If chkBeltlineHeight.Checked = False Then
                    chkStandingHeight.Enabled = False
                Else
                    If cPanel(0).pHeight = cHCPanel.PanelHeights.PH_34 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_42 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_50 Then
                        chkStandingHeight.Enabled = False
                    Else
                        chkStandingHeight.Enabled = True
                    End If
                End If
            End If
        Else
            If cPanel(0).pHeight = cHCPanel.PanelHeights.PH_34 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_42 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_50 Then
                chkStandingHeight.Enabled = False
            Else
                chkStandingHeight.Enabled = True
            End If
        End If
        ' Checking below worksurface while both other heights are checked clears them, keeping the
        ' same rule as the other two height handlers.
        If chkBelowWorksurface.Checked = True Then
            If chkStandingHeight.Checked = True And chkBeltlineHeight.Checked = True Then
                chkBeltlineHeight.Checked = False
                chkStandingHeight.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' A disabled option is unchecked, so the form can end up with no power option checked at all.
    ''' In these handlers, a message box disabling the whole form (as under Mono) disables no option.
    ''' </summary>
    Private Sub optNoBeltlinePower_EnabledChanged(sender As Object, e As EventArgs) Handles optNoBeltlinePower.EnabledChanged
        If CType(sender, RadioButton).Enabled = False AndAlso Me.Enabled Then CType(sender, RadioButton).Checked = False
    End Sub

    Private Sub chkBeltlineHeight_EnabledChanged(sender As Object, e As EventArgs) Handles chkStandingHeight.EnabledChanged, chkBelowWorksurface.EnabledChanged, chkBeltlineHeight.EnabledChanged
        ' Covers all three height boxes, so any path that disables one, such as WorkHeightEnabled,
        ' also unchecks it, and BeltlinePowerOK then saves that flag as False.
        If CType(sender, CheckBox).Enabled = False AndAlso Me.Enabled Then CType(sender, CheckBox).Checked = False
    End Sub

    ''' <summary>
    ''' A checked power option that becomes disabled moves the selection to no beltline power, whose
    ''' CheckedChanged handler then resets the height boxes. An unchecked option that is disabled
    ''' changes nothing.
    ''' </summary>
    Private Sub optBeltlinePower_3C_EnabledChanged(sender As Object, e As EventArgs) Handles optBeltlinePower_3C.EnabledChanged, optBeltlinePower_3CNYC.EnabledChanged, optBeltlinePower_4C2plus2.EnabledChanged, optBeltlinePower_4C2plus2NYC.EnabledChanged, optBeltlinePower_4C3plus1.EnabledChanged, optBeltlinePower_4C3plus1NYC.EnabledChanged, optBeltlinePower_Hardwire.EnabledChanged
        If CType(sender, RadioButton).Enabled = False AndAlso Me.Enabled Then
            If CType(sender, RadioButton).Checked = True Then
                optNoBeltlinePower.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows each of the three base raceway circuit groups according to its flag. All flags default
    ''' to False, so a call with no arguments hides all three.
    ''' </summary>
    Private Sub SetBaseRacewayPower(Optional p3 As Boolean = False, Optional p4plus2 As Boolean = False, Optional p4plus1 As Boolean = False)
        grp3circuit.Visible = p3
        grp4circuit2pluse2.Visible = p4plus2
        grp4circuit3pluse1.Visible = p4plus1
    End Sub

    ''' <summary>
    ''' Acts on Full or Open panels only. It enables and shows the beltline power options allowed by
    ''' the given code and disables and hides the rest. "N" allows all seven, "C" allows only
    ''' hardwire, each circuit code ("3", "Y", "2", "W", "4", "V") allows only its own matching
    ''' option, and any other code allows none. optNoBeltlinePower is never changed here, so it
    ''' remains available as the fallback selection.
    ''' </summary>
    Private Sub BeltlinePowerOption_ON(baseRacewayPower As String)

        If cPanel(0).Type = cHCPanel.PanelTypes.PT_Full Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Open Then
            Select Case baseRacewayPower
                Case "N"

                    optBeltlinePower_3C.Enabled = True
                    optBeltlinePower_3CNYC.Enabled = True
                    optBeltlinePower_4C2plus2.Enabled = True
                    optBeltlinePower_4C2plus2NYC.Enabled = True
                    optBeltlinePower_4C3plus1.Enabled = True
                    optBeltlinePower_4C3plus1NYC.Enabled = True
                    optBeltlinePower_Hardwire.Enabled = True
                    optBeltlinePower_3C.Visible = True
                    optBeltlinePower_3CNYC.Visible = True
                    optBeltlinePower_4C2plus2.Visible = True
                    optBeltlinePower_4C2plus2NYC.Visible = True
                    optBeltlinePower_4C3plus1.Visible = True
                    optBeltlinePower_4C3plus1NYC.Visible = True
                    optBeltlinePower_Hardwire.Visible = True

                Case "C"

                    optBeltlinePower_3C.Enabled = False
                    optBeltlinePower_3CNYC.Enabled = False
                    optBeltlinePower_4C2plus2.Enabled = False
                    optBeltlinePower_4C2plus2NYC.Enabled = False
                    optBeltlinePower_4C3plus1.Enabled = False
                    optBeltlinePower_4C3plus1NYC.Enabled = False
                    optBeltlinePower_Hardwire.Enabled = True
                    optBeltlinePower_3C.Visible = False
                    optBeltlinePower_3CNYC.Visible = False
                    optBeltlinePower_4C2plus2.Visible = False
                    optBeltlinePower_4C2plus2NYC.Visible = False
                    optBeltlinePower_4C3plus1.Visible = False
                    optBeltlinePower_4C3plus1NYC.Visible = False
                    optBeltlinePower_Hardwire.Visible = True

                Case "3"

                    optBeltlinePower_3C.Enabled = True
                    optBeltlinePower_3CNYC.Enabled = False
                    optBeltlinePower_4C2plus2.Enabled = False
                    optBeltlinePower_4C2plus2NYC.Enabled = False
                    optBeltlinePower_4C3plus1.Enabled = False
                    optBeltlinePower_4C3plus1NYC.Enabled = False
                    optBeltlinePower_Hardwire.Enabled = False
                    optBeltlinePower_3C.Visible = True
                    optBeltlinePower_3CNYC.Visible = False
                    optBeltlinePower_4C2plus2.Visible = False
                    optBeltlinePower_4C2plus2NYC.Visible = False
                    optBeltlinePower_4C3plus1.Visible = False
                    optBeltlinePower_4C3plus1NYC.Visible = False
                    optBeltlinePower_Hardwire.Visible = False

                Case "Y"

                    optBeltlinePower_3C.Enabled = False
                    optBeltlinePower_3CNYC.Enabled = True
                    optBeltlinePower_4C2plus2.Enabled = False
                    optBeltlinePower_4C2plus2NYC.Enabled = False
                    optBeltlinePower_4C3plus1.Enabled = False
                    optBeltlinePower_4C3plus1NYC.Enabled = False
                    optBeltlinePower_Hardwire.Enabled = False
                    optBeltlinePower_3C.Visible = False
                    optBeltlinePower_3CNYC.Visible = True
                    optBeltlinePower_4C2plus2.Visible = False
                    optBeltlinePower_4C2plus2NYC.Visible = False
                    optBeltlinePower_4C3plus1.Visible = False
                    optBeltlinePower_4C3plus1NYC.Visible = False
                    optBeltlinePower_Hardwire.Visible = False

                Case "2"

                    optBeltlinePower_3C.Enabled = False
                    optBeltlinePower_3CNYC.Enabled = False
                    optBeltlinePower_4C2plus2.Enabled = True
                    optBeltlinePower_4C2plus2NYC.Enabled = False
                    optBeltlinePower_4C3plus1.Enabled = False
                    optBeltlinePower_4C3plus1NYC.Enabled = False
                    optBeltlinePower_Hardwire.Enabled = False
                    optBeltlinePower_3C.Visible = False
                    optBeltlinePower_3CNYC.Visible = False
                    optBeltlinePower_4C2plus2.Visible = True
                    optBeltlinePower_4C2plus2NYC.Visible = False
                    optBeltlinePower_4C3plus1.Visible = False
                    optBeltlinePower_4C3plus1NYC.Visible = False
                    optBeltlinePower_Hardwire.Visible = False

                Case "W"

                    optBeltlinePower_3C.Enabled = False
                    optBeltlinePower_3CNYC.Enabled = False
                    optBeltlinePower_4C2plus2.Enabled = False
                    optBeltlinePower_4C2plus2NYC.Enabled = True
                    optBeltlinePower_4C3plus1.Enabled = False
                    optBeltlinePower_4C3plus1NYC.Enabled = False
                    optBeltlinePower_Hardwire.Enabled = False
                    optBeltlinePower_3C.Visible = False
                    optBeltlinePower_3CNYC.Visible = False
                    optBeltlinePower_4C2plus2.Visible = False
                    optBeltlinePower_4C2plus2NYC.Visible = True
                    optBeltlinePower_4C3plus1.Visible = False
                    optBeltlinePower_4C3plus1NYC.Visible = False
                    optBeltlinePower_Hardwire.Visible = False

                Case "4"

                    optBeltlinePower_3C.Enabled = False
                    optBeltlinePower_3CNYC.Enabled = False
                    optBeltlinePower_4C2plus2.Enabled = False
                    optBeltlinePower_4C2plus2NYC.Enabled = False
                    optBeltlinePower_4C3plus1.Enabled = True
                    optBeltlinePower_4C3plus1NYC.Enabled = False
                    optBeltlinePower_Hardwire.Enabled = False
                    optBeltlinePower_3C.Visible = False
                    optBeltlinePower_3CNYC.Visible = False
                    optBeltlinePower_4C2plus2.Visible = False
                    optBeltlinePower_4C2plus2NYC.Visible = False
                    optBeltlinePower_4C3plus1.Visible = True
                    optBeltlinePower_4C3plus1NYC.Visible = False
                    optBeltlinePower_Hardwire.Visible = False

                Case "V"

                    optBeltlinePower_3C.Enabled = False
                    optBeltlinePower_3CNYC.Enabled = False
                    optBeltlinePower_4C2plus2.Enabled = False
                    optBeltlinePower_4C2plus2NYC.Enabled = False
                    optBeltlinePower_4C3plus1.Enabled = False
                    optBeltlinePower_4C3plus1NYC.Enabled = True
                    optBeltlinePower_Hardwire.Enabled = False
                    optBeltlinePower_3C.Visible = False
                    optBeltlinePower_3CNYC.Visible = False
                    optBeltlinePower_4C2plus2.Visible = False
                    optBeltlinePower_4C2plus2NYC.Visible = False
                    optBeltlinePower_4C3plus1.Visible = False
                    optBeltlinePower_4C3plus1NYC.Visible = True
                    optBeltlinePower_Hardwire.Visible = False

                ' Any other code leaves every power option disabled, so a checked one falls back
                ' to no beltline power through its EnabledChanged handler.
                Case Else

                    optBeltlinePower_3C.Enabled = False
                    optBeltlinePower_3CNYC.Enabled = False
                    optBeltlinePower_4C2plus2.Enabled = False
                    optBeltlinePower_4C2plus2NYC.Enabled = False
                    optBeltlinePower_4C3plus1.Enabled = False
                    optBeltlinePower_4C3plus1NYC.Enabled = False
                    optBeltlinePower_Hardwire.Enabled = False
                    optBeltlinePower_3C.Visible = False
                    optBeltlinePower_3CNYC.Visible = False
                    optBeltlinePower_4C2plus2.Visible = False
                    optBeltlinePower_4C2plus2NYC.Visible = False
                    optBeltlinePower_4C3plus1.Visible = False
                    optBeltlinePower_4C3plus1NYC.Visible = False
                    optBeltlinePower_Hardwire.Visible = False

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Sets which height boxes follow E, by panel height. On 34 only below worksurface does; on 42
    ''' and 50 beltline does as well; at other heights all three can, though with a non-powered or
    ''' hardwired base raceway standing height is enabled only once one of the other two is checked.
    ''' Panels other than Full or Open are left as they are.
    ''' </summary>
    Private Sub WorkHeightEnabled(E As Boolean)

        If cPanel(0).Type = cHCPanel.PanelTypes.PT_Full Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Open Then
            If cPanel(0).pHeight = cHCPanel.PanelHeights.PH_34 Then
                chkBelowWorksurface.Enabled = E
                ' At height 34 these two boxes are disabled even when E is True, and the
                ' EnabledChanged handler unchecks them.
                chkBeltlineHeight.Enabled = False
                chkStandingHeight.Enabled = False

            ElseIf cPanel(0).pHeight = cHCPanel.PanelHeights.PH_42 Or cPanel(0).pHeight = cHCPanel.PanelHeights.PH_50 Then
                chkBelowWorksurface.Enabled = E
                chkBeltlineHeight.Enabled = E
                chkStandingHeight.Enabled = False
            Else
                ' With a powered base raceway, standing height follows E. Otherwise it depends on
                ' whether either of the other two boxes is checked at this moment, which is read
                ' before their Enabled is set just below.
                If optNonPoweredBaseRaceway.Checked = False And optHardwire.Checked = False Then
                    chkStandingHeight.Enabled = E
                Else
                    If chkBelowWorksurface.Checked = False And chkBeltlineHeight.Checked = False Then
                        chkStandingHeight.Enabled = False
                    Else
                        chkStandingHeight.Enabled = True
                    End If
                End If
                chkBelowWorksurface.Enabled = E
                chkBeltlineHeight.Enabled = E
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets all four variants of the 4-circuit 2+2 base raceway (plain, NYC, Arch, NYCA) to C. The
    ''' handlers below pass False to clear a whole family when another family is chosen.
    ''' </summary>
    Private Sub BaseRaceway_4C2plus2_Checked(C As Boolean)
        optBaseRaceway_4C2plus2.Checked = C
        optBaseRaceway_4C2plus2NYC.Checked = C
        optBaseRaceway_4C2plus2Arch.Checked = C
        optBaseRaceway_4C2plus2NYCA.Checked = C
    End Sub

    ''' <summary>
    ''' Sets all four variants of the 4-circuit 3+1 base raceway to C.
    ''' </summary>
    Private Sub BaseRaceway_4C3plus1_Checked(C As Boolean)
        optBaseRaceway_4C3plus1.Checked = C
        optBaseRaceway_4C3plus1NYC.Checked = C
        optBaseRaceway_4C3plus1Arch.Checked = C
        optBaseRaceway_4C3plus1NYCA.Checked = C
    End Sub

    ''' <summary>
    ''' Sets all four variants of the 3-circuit base raceway to C.
    ''' </summary>
    Private Sub BaseRaceway_3C_Checked(C As Boolean)
        optBaseRaceway_3C.Checked = C
        optBaseRaceway_3CNYC.Checked = C
        optBaseRaceway_3CArch.Checked = C
        optBaseRaceway_3CNYCA.Checked = C
    End Sub

    ''' <summary>
    ''' Choosing the 3-circuit base raceway clears both 4-circuit families and limits beltline power
    ''' to code "3". BeltlinePowerOption_ON runs before optNoBeltlinePower is tested, because
    ''' disabling a checked beltline option switches the selection to no power. For example, if
    ''' beltline 4-circuit 3+1 was checked, it falls back to no power and WorkHeightEnabled(False)
    ''' is then called.
    ''' </summary>
    Private Sub optBaseRaceway_3C_CheckedChanged(sender As Object, e As EventArgs) Handles optBaseRaceway_3C.CheckedChanged
        If optBaseRaceway_3C.Checked = True Then
            BaseRaceway_4C2plus2_Checked(False)
            BaseRaceway_4C3plus1_Checked(False)
            BeltlinePowerOption_ON("3")
            If optNoBeltlinePower.Checked = True Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sequence for the 4-circuit 2+2 family: the other two families are cleared and beltline
    ''' power is limited to code "2".
    ''' </summary>
    Private Sub optBaseRaceway_4C2plus2_CheckedChanged(sender As Object, e As EventArgs) Handles optBaseRaceway_4C2plus2.CheckedChanged
        If optBaseRaceway_4C2plus2.Checked = True Then
            BaseRaceway_3C_Checked(False)
            BaseRaceway_4C3plus1_Checked(False)
            BeltlinePowerOption_ON("2")
            If optNoBeltlinePower.Checked = True Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sequence for the 4-circuit 3+1 family, limiting beltline power to code "4".
    ''' </summary>
    Private Sub optBaseRaceway_4C3plus1_CheckedChanged(sender As Object, e As EventArgs) Handles optBaseRaceway_4C3plus1.CheckedChanged
        If optBaseRaceway_4C3plus1.Checked = True Then
            BaseRaceway_3C_Checked(False)
            BaseRaceway_4C2plus2_Checked(False)
            BeltlinePowerOption_ON("4")
            If optNoBeltlinePower.Checked = True Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' NYC 3-circuit clears the 4-circuit families just as the plain 3-circuit handler does, but
    ''' limits beltline power to code "Y".
    ''' </summary>
    Private Sub optBaseRaceway_3CNYC_CheckedChanged(sender As Object, e As EventArgs) Handles optBaseRaceway_3CNYC.CheckedChanged
        If optBaseRaceway_3CNYC.Checked = True Then
            BaseRaceway_4C2plus2_Checked(False)
            BaseRaceway_4C3plus1_Checked(False)
            BeltlinePowerOption_ON("Y")
            If optNoBeltlinePower.Checked = True Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

End Class
