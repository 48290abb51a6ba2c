' Writes one .sif part-list text file for each panel height from 18 to 72 in steps of 6, skipping
' any height that WidthOK rejects. Each file gets a title line and then part records. These come
' from the four panel slots in cPanel and Insidepanel, a power-kit decision tree driven by panel
' 0's raceway and beltline settings, light blocks, bezels, the 20 tile slots in cTile,
' top-position hardware, blank covers and the top cap. A closing total line taken from
' ListPriceTotal ends the file. Each record written here is a PN line, an optional PD line, then
' MC, QT, T3, T4 and T5 lines. The VZAR and ListPriceTotal fields are reset during each height, so
' values from one file do not carry into the next.
Imports DragButtonLib.v8.PBDragButton
Imports GALVIREX.v8.cHCPanel

Partial Public Class frmBuilder
    Inherits Form

    'These huggle objects are used to save the panel details into a text file.

    Private Function Save_SIF(FilePath As String) As Boolean
        Dim I As Integer
        ' Short index reused for two loops: first over the four panel slots, later over the 20
        ' tile slots.
        Dim intPanel As Short
        Dim strShowPamel As String
        ' Stays 0 unless panel 0 is Full or Open. A zero here suppresses the light-block record
        ' further down.
        Dim AdditionalLightBlocks As Double

        ' Left empty unless bool_TAG4 is set, in which case every T4 line in the file is written
        ' with an empty value.
        Dim strTag4 As String = ""
        Dim strSaveMainPan As String = ""
        Dim Line As String = ""
        Dim strConnector As String
        ' The type text is read once and used both as the file-name suffix and inside tile T5
        ' labels. With type "A" and height 24 the file is named "24A.sif".
        Dim strSaveType As String = cboTypes.Text

        Try


            ' This pre-pass deletes the file for every height in the range, including heights
            ' WidthOK will reject. The second loop only recreates files for accepted heights, so
            ' without this pass a stale file for a now-rejected height would stay in the folder.
            If boolReplaceExistFile Then
                'Bug Fix 2109
                For I = 18 To 72 Step 6


                    ' With FilePath "jobs", height 42 and type "A", this builds "jobs\42A.sif".
                    strShowPamel = FilePath + "\" + CStr(I) + strSaveType + ".sif"
                    'Kill output file in event it already exists
                    If Dir(strShowPamel) <> "" Then Kill(strShowPamel)

                Next
            End If

            'Getting an Addtional Light Blocks
            If (cPanel(0).Type = PanelTypes.PT_Full Or cPanel(0).Type = PanelTypes.PT_Open) Then
                ' Computed once, before the height loop, so the same additional quantity is
                ' written into every height's file.
                AdditionalLightBlocks = AdditionalLightBlock()
            End If

            ' Main loop that writes one file per height accepted by WidthOK. A height that fails
            ' is skipped without touching its file.
            For I = 18 To 72 Step 6
                'Bug Fix 2109
                If WidthOK(I) Then
                    ' The status bar shows which height's file is being written while the loop
                    ' runs.
                    Status_Text_Icon("Saving " & CStr(I) & strSaveType & ".sif, Please wait ...", My.Resources.Button_Green)

                    ' With bool_TAG4 set, height 30 and type "A", the tag becomes "30A". Otherwise
                    ' it keeps its earlier value.
                    If bool_TAG4 Then strTag4 = CStr(I) & strSaveType

                    strShowPamel = FilePath + "\" + CStr(I) + strSaveType + ".sif"

                    If strShowPamel = "" Then
                        MsgBox("No file path specified to save to.", MsgBoxStyle.Exclamation, "  No Save Path Specified")
                        Return False
                    End If

                    'Kill output file in event it already exists
                    If Dir(strShowPamel) <> "" Then Kill(strShowPamel)

                    'Open file for output 
                    FileClose(1)

                    ' Output mode creates the file from scratch. File number 1 is shared by every
                    ' PrintLine in this method, and the close just above frees that number before
                    ' it is opened again.
                    FileOpen(1, strShowPamel, OpenMode.Output)
                    ' The ST title line is the first line of every file, before any part record.
                    PrintLine(1, "ST=" & STITLE)


                    ' Walks the four panel slots. Only slots whose Insidepanel control is visible
                    ' produce records, so hidden add-on panels contribute nothing.
                    For intPanel = 0 To 3

                        If Insidepanel(intPanel).Visible Then
                            ''''''''''''''''''''''''1T main Panel
                            'to save the main panel part number
                            strSaveMainPan = FindPartNumber_Full(cPanel(intPanel).PartNumber, CStr(I))
                            ' The panel's stored part number is resolved for the current height
                            ' before writing. This first record of each panel has no PD line, and
                            ' its T5 comes from the panel slot index.
                            PrintLine(1, "PN=" & strSaveMainPan)
                            PrintLine(1, "MC=HHN")
                            PrintLine(1, "QT=1")
                            PrintLine(1, "T3=" & strTag3)
                            PrintLine(1, "T4=" & strTag4)
                            PrintLine(1, "T5=" & ConvertPanelTypeToStirng(intPanel))

                            ' Slot 0 gets only its main part record. Slots 1 to 3 also get
                            ' accessory records when their type is frameless glass or glass
                            ' topper, and other types add nothing more.
                            If intPanel > 0 Then

                                ' A frameless glass add-on always gets end cap, bottom rail and
                                ' rail kit records, plus an end-of-run record when its trim is
                                ' aluminum.
                                If cPanel(intPanel).Type = PanelTypes.PT_FramelessGlass Then
                                    'Bottom Rail End Cap
                                    PrintLine(1, "PN=" & FramelessGlassBottomRailEndCap(intPanel))
                                    PrintLine(1, "PD=Bottom Rail End Cap")
                                    PrintLine(1, "MC=HHN")
                                    PrintLine(1, "QT=1")
                                    PrintLine(1, "T3=" & strTag3)
                                    PrintLine(1, "T4=" & strTag4)
                                    PrintLine(1, "T5=Frameless Glass")

                                    'End of Run
                                    If cPanel(intPanel).PanelTrim = AluminumPanelTrim Then
                                        ' Written only for aluminum trim, so other trims get three
                                        ' frameless glass accessory records instead of four.
                                        PrintLine(1, "PN=" & FramelessGlassEndOfRun)
                                        PrintLine(1, "PD=End of Run")
                                        PrintLine(1, "MC=HHN")
                                        PrintLine(1, "QT=1")
                                        PrintLine(1, "T3=" & strTag3)
                                        PrintLine(1, "T4=" & strTag4)
                                        PrintLine(1, "T5=Frameless Glass")
                                    End If

                                    'Bottom Rail
                                    PrintLine(1, "PN=" & FramelessGlassBottomRail(CStr(I), intPanel))
                                    PrintLine(1, "PD=Bottom Rail")
                                    PrintLine(1, "MC=HHN")
                                    PrintLine(1, "QT=1")
                                    PrintLine(1, "T3=" & strTag3)
                                    PrintLine(1, "T4=" & strTag4)
                                    PrintLine(1, "T5=Frameless Glass")

                                    'Rail Kit
                                    PrintLine(1, "PN=" & FramelessGlassRailKit(intPanel))
                                    PrintLine(1, "PD=Rail Kit")
                                    PrintLine(1, "MC=HHN")
                                    PrintLine(1, "QT=1")
                                    PrintLine(1, "T3=" & strTag3)
                                    PrintLine(1, "T4=" & strTag4)
                                    PrintLine(1, "T5=Frameless Glass")


                                ElseIf cPanel(intPanel).Type = PanelTypes.PT_GlassTopper Then

                                    'Bottom Rail Kit
                                    PrintLine(1, "PN=" & GlassTopperBottomRailKit(CStr(I), intPanel))
                                    PrintLine(1, "PD=Bottom Rail Kit")
                                    PrintLine(1, "MC=HHN")
                                    PrintLine(1, "QT=1")
                                    PrintLine(1, "T3=" & strTag3)
                                    PrintLine(1, "T4=" & strTag4)
                                    PrintLine(1, "T5=Glass Topper")

                                    'Alignment Clip
                                    PrintLine(1, "PN=" & GlassTopperAlignmentClipKit)
                                    PrintLine(1, "PD=Alignment Clip Kit")
                                    PrintLine(1, "MC=HHN")
                                    PrintLine(1, "QT=1")
                                    PrintLine(1, "T3=" & strTag3)
                                    PrintLine(1, "T4=" & strTag4)
                                    PrintLine(1, "T5=Glass Topper")

                                End If

                            End If

                        End If

                    Next


                    ' Checked once per file, after the panel loop. When two panels are stacked on
                    ' the main panel and slots 1 and 2 are both glass stacks, a wildcard
                    ' placeholder record is written whose PD asks for the connector to be chosen
                    ' by hand.
                    If cPanel(0).StackOnCount = 2 Then

                        If cPanel(1).Type = PanelTypes.PT_GlassStack And cPanel(2).Type = PanelTypes.PT_GlassStack Then
                            PrintLine(1, "PN=" & "VZGS-*")
                            PrintLine(1, "PD=" & "Please manually specify glass to glass connector for a 2-high glass stack application. Refer to the Specification Guide.")
                            PrintLine(1, "MC=HHN")
                            PrintLine(1, "QT=1")
                            PrintLine(1, "T3=" & strTag3)
                            PrintLine(1, "T4=" & strTag4)
                            PrintLine(1, "T5=Glass to glass connector")
                        End If

                    End If


                    ' Reset for each height, then picked in priority order. A hardwire setting on
                    ' either raceway or beltline gives "C". Otherwise a raceway circuit type wins
                    ' over a beltline circuit type, and if neither matches the value stays empty.
                    strConnector = ""

                    If (cPanel(0).pRacewayPowerType = cHCPanel.BaseRacewayPowerType.Hardwire Or cPanel(0).pBeltlinePowerType = cHCPanel.BeltlinePowerType.Hardwire) Then
                        strConnector = "C"
                    ElseIf (cPanel(0).pRacewayPowerType = cHCPanel.BaseRacewayPowerType.Circuit_3 Or cPanel(0).pRacewayPowerType = cHCPanel.BaseRacewayPowerType.Circuit_4_2_2 Or cPanel(0).pRacewayPowerType = cHCPanel.BaseRacewayPowerType.Circuit_4_3_1) Then
                        ' The enum value is assigned to a String here, so the connector text is
                        ' that value converted to text, not a letter.
                        strConnector = cPanel(0).pRacewayPowerType
                    ElseIf (cPanel(0).pBeltlinePowerType = cHCPanel.BeltlinePowerType.Circuit_3 Or cPanel(0).pBeltlinePowerType = cHCPanel.BeltlinePowerType.Circuit_4_2_2 Or cPanel(0).pBeltlinePowerType = cHCPanel.BeltlinePowerType.Circuit_4_3_1) Then
                        strConnector = cPanel(0).pBeltlinePowerType
                    End If

                    ' The power kits depend on the raceway power code ("N", "C" or anything else),
                    ' then on the three position flags and on thresholds of pHeight. For example,
                    ' with code "N", beltline Hardwire, below-worksurface and beltline flags True,
                    ' standing False and pHeight 120, the 96 threshold is met and one hardwire kit
                    ' is added. At pHeight 90 nothing is added.
                    Select Case cPanel(0).pRacewayPower
                        Case "N"
                            Select Case cPanel(0).pBeltlinePowerType
                                Case cHCPanel.BeltlinePowerType.Hardwire
                                    ' Below-worksurface alone needs no height check. The combined
                                    ' flag sets below require at least 96 or 144.
                                    If cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = False And cPanel(0).pStandingHeight = False Then
                                        HardwirePowerKit(strTag4, "1")
                                    ElseIf cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = True And cPanel(0).pStandingHeight = False Then
                                        If cPanel(0).pHeight >= 96 Then
                                            HardwirePowerKit(strTag4, "1")
                                        End If
                                    ElseIf (cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = False And cPanel(0).pStandingHeight = True) Then
                                        If cPanel(0).pHeight >= 144 Then
                                            ' This below-worksurface plus standing combination is
                                            ' the only one in this branch that passes "2" as the
                                            ' count argument.
                                            HardwirePowerKit(strTag4, "2")
                                        End If
                                    ElseIf cPanel(0).pBelowWorksurface = False And cPanel(0).pBeltlineHeight = True And cPanel(0).pStandingHeight = True Then
                                        If cPanel(0).pHeight >= 144 Then
                                            HardwirePowerKit(strTag4, "1")
                                        End If
                                    End If

                                ' Circuit beltline types get a retrofit kit and, depending on the
                                ' flags, a vertical harness and a power connector. The beltline
                                ' plus standing combination gets a retrofit kit and harness but no
                                ' PowerConnector call.
                                Case cHCPanel.BeltlinePowerType.Circuit_3, cHCPanel.BeltlinePowerType.Circuit_4_2_2, cHCPanel.BeltlinePowerType.Circuit_4_3_1
                                    If cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = False And cPanel(0).pStandingHeight = False Then
                                        NonBeltlineRetrofitKit(CStr(I), strConnector, strTag4, "1")
                                        PowerConnector(strConnector, strTag4, CStr(I))
                                    ElseIf cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = True And cPanel(0).pStandingHeight = False Then
                                        If cPanel(0).pHeight >= 96 Then
                                            NonBeltlineRetrofitKit(CStr(I), strConnector, strTag4, "1")
                                            BelowWorksurfaceVerticalPowerHarness(strConnector, strTag4)
                                            PowerConnector(strConnector, strTag4, CStr(I))
                                        End If
                                    ElseIf (cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = False And cPanel(0).pStandingHeight = True) Then
                                        If cPanel(0).pHeight >= 144 Then
                                            NonBeltlineRetrofitKit(CStr(I), strConnector, strTag4, "2")
                                            StandingHeightVerticalPowerHarness(strConnector, strTag4)
                                            PowerConnector(strConnector, strTag4, CStr(I))
                                        End If
                                    ElseIf cPanel(0).pBelowWorksurface = False And cPanel(0).pBeltlineHeight = True And cPanel(0).pStandingHeight = True Then
                                        If cPanel(0).pHeight >= 144 Then
                                            NonBeltlineRetrofitKit(CStr(I), strConnector, strTag4, "1")
                                            BeltlineVerticalPowerHarness(strConnector, strTag4)
                                        End If
                                    End If
                            End Select
                        ' For code "C", any nonzero beltline power type takes this branch. It adds
                        ' a fifth flag combination, standing only, which is met only when pHeight
                        ' equals PH_58 exactly.
                        Case "C"
                            If cPanel(0).pBeltlinePowerType <> 0 Then
                                If cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = False And cPanel(0).pStandingHeight = False Then
                                    HardwirePowerKit(strTag4, "1")
                                ElseIf cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = True And cPanel(0).pStandingHeight = False Then
                                    If cPanel(0).pHeight >= 96 Then
                                        HardwirePowerKit(strTag4, "1")
                                    End If
                                ElseIf (cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = False And cPanel(0).pStandingHeight = True) Then
                                    If cPanel(0).pHeight >= 144 Then
                                        HardwirePowerKit(strTag4, "2")
                                    End If
                                ElseIf cPanel(0).pBelowWorksurface = False And cPanel(0).pBeltlineHeight = True And cPanel(0).pStandingHeight = True Then
                                    If cPanel(0).pHeight >= 144 Then
                                        HardwirePowerKit(strTag4, "1")
                                    End If
                                ElseIf cPanel(0).pBelowWorksurface = False And cPanel(0).pBeltlineHeight = False And cPanel(0).pStandingHeight = True Then
                                    If cPanel(0).pHeight = cHCPanel.PanelHeights.PH_58 Then
                                        HardwirePowerKit(strTag4, "1")
                                    End If
                                End If
                            End If
                        ' Any other raceway power code lands here. For nonzero beltline types it
                        ' pairs retrofit kits with one or two vertical harnesses per flag
                        ' combination.
                        Case Else
                            If cPanel(0).pBeltlinePowerType <> 0 Then
                                If cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = False And cPanel(0).pStandingHeight = False Then
                                    NonBeltlineRetrofitKit(CStr(I), strConnector, strTag4, "1")
                                    BelowWorksurfaceVerticalPowerHarness(strConnector, strTag4)
                                ElseIf cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = True And cPanel(0).pStandingHeight = False Then
                                    If cPanel(0).pHeight >= 96 Then
                                        NonBeltlineRetrofitKit(CStr(I), strConnector, strTag4, "1")
                                        BelowWorksurfaceVerticalPowerHarness(strConnector, strTag4)
                                    End If
                                ElseIf (cPanel(0).pBelowWorksurface = True And cPanel(0).pBeltlineHeight = False And cPanel(0).pStandingHeight = True) Then
                                    If cPanel(0).pHeight >= 144 Then
                                        NonBeltlineRetrofitKit(CStr(I), strConnector, strTag4, "2")
                                        BelowWorksurfaceVerticalPowerHarness(strConnector, strTag4)
                                        StandingHeightVerticalPowerHarness(strConnector, strTag4)
                                    End If
                                ElseIf cPanel(0).pBelowWorksurface = False And cPanel(0).pBeltlineHeight = True And cPanel(0).pStandingHeight = True Then
                                    If cPanel(0).pHeight >= 144 Then
                                        NonBeltlineRetrofitKit(CStr(I), strConnector, strTag4, "1")
                                        BeltlineVerticalPowerHarness(strConnector, strTag4)
                                        StandingHeightVerticalPowerHarness(strConnector, strTag4)
                                    End If
                                ElseIf cPanel(0).pBelowWorksurface = False And cPanel(0).pBeltlineHeight = False And cPanel(0).pStandingHeight = True Then
                                    ' For standing-only panels, an exact PH_58 height uses the
                                    ' beltline retrofit kit. Otherwise a retrofit kit is added
                                    ' only at 168 or more, and heights in between add nothing.
                                    If cPanel(0).pHeight = cHCPanel.PanelHeights.PH_58 Then
                                        BeltlinePowerRetrofitKit(CStr(I), strConnector, strTag4)
                                        StandingHeightVerticalPowerHarness(strConnector, strTag4)
                                    ElseIf cPanel(0).pHeight >= 168 Then
                                        NonBeltlineRetrofitKit(CStr(I), strConnector, strTag4, "1")
                                        StandingHeightVerticalPowerHarness(strConnector, strTag4)
                                    End If
                                End If
                            End If
                    End Select


                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''2T Half/Full light block
                    Dim Half As Integer = HalfLightBlock()
                    ' The half light block is written only when HalfLightBlock reports one or more
                    ' and the height is above 18. Its part number embeds the height: at 24 it
                    ' reads "VZAL-0024-1".
                    If Half >= 1 And I > 18 Then
                        PrintLine(1, "PN=VZAL-00" & I & "-1")
                        PrintLine(1, "PD=Elec Comp. light block")
                        PrintLine(1, "MC=HHN")
                        PrintLine(1, "QT=1")
                        PrintLine(1, "T3=" & strTag3)
                        PrintLine(1, "T4=" & strTag4)
                        PrintLine(1, "T5=Half Light Block")
                    End If

                    'if additional lightblock need to be added
                    If AdditionalLightBlocks >= 1 Then

                        ' At height 30 this reads "VZAL-0030", and QT carries the Double quantity
                        ' computed before the loop.
                        PrintLine(1, "PN=VZAL-00" & I)
                        PrintLine(1, "PD=Elec Comp. light block")
                        PrintLine(1, "MC=HHN")
                        PrintLine(1, "QT=" & AdditionalLightBlocks)
                        PrintLine(1, "T3=" & strTag3)
                        PrintLine(1, "T4=" & strTag4)
                        PrintLine(1, "T5=Light Block")
                    End If

                    'Adding Bezel
                    If cPanel(0).pRacewayCover_Outside = "G" Then
                        ' Outside and inside covers are checked separately, so when both are "G"
                        ' two identical bezel records are written.
                        PrintLine(1, "PN=" & cPanel(0).Single_Gang)
                        PrintLine(1, "PD=Bezel Kit")
                        PrintLine(1, "MC=HHN")
                        PrintLine(1, "QT=1")
                        PrintLine(1, "T3=" & strTag3)
                        PrintLine(1, "T4=" & strTag4)
                        PrintLine(1, "T5=Single Gang")
                    End If

                    If cPanel(0).pRacewayCover_Inside = "G" Then
                        PrintLine(1, "PN=" & cPanel(0).Single_Gang)
                        PrintLine(1, "PD=Bezel Kit")
                        PrintLine(1, "MC=HHN")
                        PrintLine(1, "QT=1")
                        PrintLine(1, "T3=" & strTag3)
                        PrintLine(1, "T4=" & strTag4)
                        PrintLine(1, "T5=Single Gang")
                    End If

                    ''''''''''''''''''''''''8T tile


                    For intPanel = 0 To 19


                        ' Each placed tile among the 20 slots gives one record, with its part
                        ' number resolved for the current height.
                        If cTile(intPanel).Placed Then
                            Dim AddPanel As String = FindPartNumber_Full(cTile(intPanel).PartNumber, CStr(I))
                            PrintLine(1, "PN=" & AddPanel)
                            PrintLine(1, "MC=HHN")
                            PrintLine(1, "QT=1")
                            PrintLine(1, "T3=" & strTag3)
                            PrintLine(1, "T4=" & strTag4)
                            ' T5 is either a color label or the type, then "I" or "O" for the
                            ' tile's side, then its level. An inside tile at level 2 with type "A"
                            ' gives "AI2".
                            If bool_TAG5_IsColor Then
                                PrintLine(1, "T5=" & FindTileColorLabel(cTile(intPanel).ButtonColor, intPanel))
                            Else
                                If cTile(intPanel).PanelLocation = PanelLocations.Inside Then
                                    PrintLine(1, "T5=" & strSaveType & "I" & cTile(intPanel).Level)
                                Else
                                    PrintLine(1, "T5=" & strSaveType & "O" & cTile(intPanel).Level)
                                End If
                            End If

                        End If
                    Next

                    ''''''''''''''''''''''''''9T. access panel hardware ''''''''''


                    For I2 As Integer = 0 To 3
                        ' One hardware record is written for each pair of a visible panel and a
                        ' placed open or glass tile that TileAtTopPositionOfPanelFrame reports at
                        ' the top of that panel's frame.
                        If cPanel(I2).Visible Then
                            For I1 As Integer = 0 To 19
                                If cTile(I1).Placed Then
                                    If cTile(I1).Type = HCPAD.TileTypes.Open Or
                                        cTile(I1).Type = HCPAD.TileTypes.Glass Then
                                        If TileAtTopPositionOfPanelFrame(I2, I1) Then
                                            PrintLine(1, "PN=VZTI-0000")
                                            PrintLine(1, "PD=Hardware Kit, Top Position Glass/Open")
                                            PrintLine(1, "MC=HHN")
                                            PrintLine(1, "QT=1")
                                            PrintLine(1, "T3=" & strTag3)
                                            PrintLine(1, "T4=" & strTag4)
                                            PrintLine(1, "T5=Hardware Kit, Top Position Glass/Open")
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    Next

                    ''''''''''''''''''''''''''''10T. VZAD-0000-R and VZAR-0000 '''''''''''
                    'Bug Fix 2109
                    Dim QuantityVZAR_R As Integer
                    ' VZAR is a shared field, zeroed here for each height. The data-cover count
                    ' starts from NeedVZAD_R before the raceway cover adjustments.
                    VZAR = 0
                    QuantityVZAR_R = NeedVZAD_R()

                    ' Blank covers are written only for heights above 18. At 18 no VZAD or VZAR
                    ' record is produced even when NeedVZAD_R returns a count.
                    If I > 18 Then
                        If cPanel(0).pRacewayCover_Outside = "H" Then
                            ' At height 24 both counts are set to 1, replacing the earlier value
                            ' rather than adding to it. At other heights each "H" cover adds 2.
                            ' For example, at 30 with NeedVZAD_R returning 1 and both covers "H",
                            ' VZAR ends at 4 and the data-cover count at 5. At 24 with both "H"
                            ' each ends at 1.
                            If I = 24 Then  '24 height only need 1 set VZAR --1 set VZAD-R
                                VZAR = 1
                                QuantityVZAR_R = 1
                            Else  ' other height need 2 sets VZAR -- 2 sets VZAD-R
                                VZAR += 2
                                QuantityVZAR_R += 2
                            End If
                        End If

                        If cPanel(0).pRacewayCover_Inside = "H" Then
                            If I = 24 Then  '24 height only need 1 set VZAR and 1 set VZAD-R
                                VZAR = 1
                                QuantityVZAR_R = 1
                            Else  ' other height need 2 sets VZAR --2 sets VZAD-R
                                VZAR += 2
                                QuantityVZAR_R += 2
                            End If
                        End If

                        ' The data blank cover record is written only when the count is positive,
                        ' so a zero count leaves it out of the file.
                        If QuantityVZAR_R > 0 Then

                            PrintLine(1, "PN=VZAD-0000-R")   'Raceway Data Blank Cover
                            PrintLine(1, "PD=elec Comp. Data blank cover")
                            PrintLine(1, "MC=HHN")
                            PrintLine(1, "QT=" & QuantityVZAR_R)
                            PrintLine(1, "T3=" & strTag3)
                            PrintLine(1, "T4=" & strTag4)
                            PrintLine(1, "T5=Data Blank Covers")
                        End If

                        ' Written only when at least one "H" cover raised the count, since VZAR
                        ' starts at zero for each height.
                        If VZAR > 0 Then
                            PrintLine(1, "PN=VZAR-0000") 'Raceway Receptacle Blank Cover
                            PrintLine(1, "PD=Elec Comp. Receptacle blank cover")
                            PrintLine(1, "MC=HHN")
                            PrintLine(1, "QT=" & VZAR)
                            PrintLine(1, "T3=" & strTag3)
                            PrintLine(1, "T4=" & strTag4)
                            PrintLine(1, "T5=Receptacle Covers")
                        End If

                    End If

                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''11T. TopCap
                    If cPanel(0).TopCap <> "N" Then
                        ' A top cap code of "N" means no record. Any other code resolves pTopcapPN
                        ' for the height and takes its T5 text from TopcapCaption.
                        Dim TopCapPN As String = FindPartNumber_Full(cPanel(0).pTopcapPN, CStr(I))
                        PrintLine(1, "PN=" & TopCapPN)
                        PrintLine(1, "MC=HHN")
                        PrintLine(1, "QT=1")
                        PrintLine(1, "T3=" & strTag3)
                        PrintLine(1, "T4=" & strTag4)
                        PrintLine(1, "T5=" & TopcapCaption(cPanel(0).TopCap))
                    End If

                    '''''''''''''''''''''''''''''''''''''''Total Price
                    PrintLine(1, "TL=" & ListPriceTotal.ToString)
                    ' The total is written as the last line and then reset, so the next height's
                    ' file does not include this one's total.
                    ListPriceTotal = 0
                    FileClose(1)

                End If

            Next
        Catch ex As Exception


            ' On any exception, file number 1 is closed, the message and stack text are shown, and
            ' False is returned. Files already finished for earlier heights stay on disk, and
            ' later heights are not written.
            FileClose(1)
            MsgBox(ex.Message + Chr(13) + ex.ToString(), vbInformation, "Saving sif Files  - Error")
            Return False
        End Try

        ' True is returned only after every accepted height has been written without an exception.
        Return True

    End Function

End Class
