' Loads a saved panel-type file, stored in INI form, into the builder form and its shared panel,
' tile, color and note arrays. Load_PTY checks the path and signature, then reads a version of 3
' or later section by section: base frame, stack-on frames, tiles, palette and notes. Each value
' read is pushed straight into controls and helper routines. Older files go through OpenOldType
' and are then passed to Save_PTY. Parsing errors from any step end in the single Catch handler.
Imports System.IO
Imports SelreBex.v8.cComm
Imports System.Drawing.Printing

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region " menu: Files "
    ''' <summary>
    ''' Returns True only when a version 3 or later file loads fully. It returns False on a refused
    ''' path, an invalid signature, no free tile, an old-format conversion that fails, or any
    ''' exception; for old-format files it returns Save_PTY's result instead.
    ''' </summary>
    Private Function Load_PTY(ByVal FilePath As String) As Boolean
        Dim oldfile As Boolean = False
        Dim fileversion As String
        Dim e As System.Windows.Forms.MouseEventArgs = Nothing
        Dim i As Integer
        Dim ii As Short
        Dim FrameCount As Short
        Dim ShowOPT As Boolean = False
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Clearing first means tiles and frames from the previous design never mix with the
            ' ones read below.
            Call ClearFrame() ' clear all tile info and system.
            ' The option window stays suppressed during the load. It is restored when frame 0 is
            ' read or the load is refused or fails, so it stays off if frame 0 is not visible or
            ' the file takes the old-format branch.
            If ShowOptionWindow = True Then
                ShowOPT = ShowOptionWindow
                ShowOptionWindow = False
            End If
            ' Each refusal below restores the option-window flag and cursor itself, because these
            ' returns skip the lines at the end of the Try.
            If FilePath = "" Then
                MsgBox("No file path specified to load from.", MsgBoxStyle.Exclamation, "  No Load Path Specified")
                ShowOptionWindow = ShowOPT
                Me.Cursor = Cursors.Default
                Return False
            End If
            ' Dir$ returns an empty string when nothing matches the path, so a missing file is
            ' refused before any INI read.
            If Dir$(FilePath) = "" Then
                MsgBox(FilePath & vbCr & "This file could not be located to load.", MsgBoxStyle.Exclamation, "  File Not Found")
                ShowOptionWindow = ShowOPT
                Me.Cursor = Cursors.Default
                Return False
            End If
            ' The [PanelBuilder Info] Name key must equal pName exactly; any other value,
            ' including a missing key, rejects the file.
            If cmm.INI_Read("PanelBuilder Info", "Name", FilePath, "") <> pName Then
                MsgBox(FilePath & vbCr & "The selected file is not a valid " & pName & " save file.", MsgBoxStyle.Exclamation, "  Invalid Save File")
                ShowOptionWindow = ShowOPT
                Me.Cursor = Cursors.Default
                Return False
            End If
            fileversion = cmm.INI_Read("PanelBuilder Info", "Version", FilePath, "")
            ' Only the first character of the stored version is kept, so "3.2" becomes "3" and
            ' compares as 3.
            fileversion = New String(fileversion.ToCharArray(0, 1))
            If cmm.ConvertStrToInt(fileversion) < 3 Then ' verion less than 3 does not have strTag3 field will vary depend on the call to findfiled in INI_READ() call that use ReturnOnFail = False.
                oldfile = True
            End If
            ' Tag 3 is read before the format branch, so both the new-format path and OpenOldType
            ' see strTag3 set.
            strTag3 = cmm.INI_Read("SIF Tag 3", "Tag 3", FilePath, "")
            If oldfile = False Then
                lblBaseHeight.Text = cmm.INI_Read("Panels", "Base Height", FilePath, "")
                lblTotalHeight.Text = cmm.INI_Read("Panels", "Total Height", FilePath, "")
                lblStackHeight.Text = cmm.INI_Read("Panels", "Total Stack Height", FilePath, "")
                ' Keys in this With block without a frame prefix belong to the base frame;
                ' frame-specific keys are built as "<frame>_<name>".
                With cPanel(0)
                    .TopCap = cmm.INI_Read("Panels", "pTopTrim", FilePath, "")
                    ' Trim counters are read only when a top cap is set; "N" means none and just
                    ' clears the trim picture.
                    If .TopCap <> "N" Then
                        .TopTrimOptionComplete = cmm.ConvertStrToBool(cmm.INI_Read("Panels", 0 & "_trON_Complete", FilePath, ""))
                        .TopTrimON_Counter = cmm.ConvertStrToInt(cmm.INI_Read("Panels", 0 & "_trON_Counter", FilePath, ""))
                        .TopTrim_Gtable_Counter = cmm.ConvertStrToInt(cmm.INI_Read("Panels", 0 & "_trGtable_Counter", FilePath, ""))
                        ' ReDim to the counter gives slots 0..counter, and only 1..counter are
                        ' filled. For example, a counter of 3 reads "0_1_trON_G_Counter" through
                        ' "0_3_trON_G_Counter" and leaves slot 0 unused.
                        If .TopTrim_Gtable_Counter > 0 Then
                            ReDim .TopTrimON_Level(.TopTrim_Gtable_Counter)
                            For i = 1 To cPanel(0).TopTrim_Gtable_Counter
                                .TopTrimON_Level(i) = cmm.ConvertStrToInt(cmm.INI_Read("Panels", 0 & "_" & i & "_trON_G_Counter", FilePath, ""))
                            Next
                        End If
                    Else
                        picTopTrimOption.Image = Nothing
                    End If
                    .pRacewayPower = cmm.INI_Read("Panels", "pRacewayPower", FilePath, "")
                    ' fileversion is reused here as a scratch string. An empty value maps to the
                    ' enum's none, and any other value goes through CInt, so non-numeric text
                    ' throws into the Catch.
                    fileversion = cmm.INI_Read("Panels", "pRacewayPowerType", FilePath, "")
                    If fileversion = "" Then
                        .pRacewayPowerType = cHCPanel.BaseRacewayPowerType.none
                    Else
                        .pRacewayPowerType = CInt(fileversion)
                    End If
                    .pBeltlinePower = cmm.INI_Read("Panels", "pBeltlinePower", FilePath, "")
                    ' A missing beltline power defaults to "N" before the label shows it.
                    If .pBeltlinePower = "" Then
                        .pBeltlinePower = "N"
                    End If
                    lblBeltlinePower.Text = .pBeltlinePower
                    fileversion = cmm.INI_Read("Panels", "pBeltlinePowerType", FilePath, "")
                    If fileversion = "" Then
                        .pBeltlinePowerType = cHCPanel.BeltlinePowerType.none
                    Else
                        .pBeltlinePowerType = CInt(fileversion)
                    End If
                    .pBeltlineHeight = cmm.ConvertStrToBool(cmm.INI_Read("Panels", "pBeltlineHeight", FilePath, ""))
                    .pStandingHeight = cmm.ConvertStrToBool(cmm.INI_Read("Panels", "pStandingHeight", FilePath, ""))
                    .pBelowWorksurface = cmm.ConvertStrToBool(cmm.INI_Read("Panels", "pBelowWorksurface", FilePath, ""))
                    .pRacewayCover_Inside = cmm.INI_Read("Panels", "pRacewayCover_Inside", FilePath, "")
                    .pRacewayCover_Outside = cmm.INI_Read("Panels", "pRacewayCover_Outside", FilePath, "")
                    .pAcousticalLevel = cmm.INI_Read("Panels", "pAcousticalLevel", FilePath, "")
                    ' Up to four frames are read, 0 the base and 1 to 3 stack-ons. A frame is
                    ' skipped unless its "_Visible" key is exactly the text "True".
                    For FrameCount = 0 To 3
                        If cmm.INI_Read("Panels", FrameCount & "_Visible", FilePath, "") = "True" Then
                            ' This inner With rebinds the leading-dot members to the current
                            ' frame, which is why the base frame is written out as cPanel(0)
                            ' inside it.
                            With cPanel(FrameCount)
                                .Type = ConvertPanelType_STR_PT(cmm.ConvertStrToInt(cmm.INI_Read("Panels", FrameCount & "_pType", FilePath, "")))
                                .pHeight = ConvertPanelHeight_STR_PH(cmm.INI_Read("Panels", FrameCount & "_pHeightSTR", FilePath, ""))
                                If FrameCount = 0 Then
                                    ' The base type picks the option tab: Full or Open uses
                                    ' TabG_5, sliding door uses TabG_12, and every other type uses
                                    ' TabG_7 with the glass or NRW sub-tab.
                                    If cPanel(0).Type = cHCPanel.PanelTypes.PT_Full Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Open Then
                                        TabG_5.Checked = True
                                    ElseIf cPanel(0).Type = cHCPanel.PanelTypes.PT_SlidingDoor Then
                                        TabG_12.Checked = True
                                    Else
                                        TabG_7.Checked = True
                                        If cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass Then
                                            Tab_Page7.SelectedTab = tbglasspanel
                                        Else
                                            Tab_Page7.SelectedTab = tbglassNRW
                                        End If
                                    End If
                                    cPanel(0).PartNumber = FindPartNumber_Panel(cPanel(0).Type, ConvertPanelHeight_PH_STR(cPanel(0).pHeight), "xx")
                                    Call SetBaseFrameInfo()
                                    Call SetListPanelPartnumber(0, cPanel(0).PartNumber)
                                    ' Restoring the flag only here ties the option window to a
                                    ' visible base frame; the rest of the load keeps whatever
                                    ' value this sets.
                                    ShowOptionWindow = ShowOPT
                                Else
                                    ' Stack-on frames are registered on the base frame first. The
                                    ' image, height, label and part-number calls after it index by
                                    ' cPanel(0).StackOnCount, not by FrameCount.
                                    cPanel(0).StackOn_Add(cPanel(FrameCount).pHeight, cPanel(FrameCount).Type)
                                    ' A missing glass mounting option falls back to
                                    ' GlassTopperMountingOptions.N, and a present one goes through
                                    ' CInt.
                                    fileversion = cmm.INI_Read("Panels", FrameCount & "_pGlassMountingOption", FilePath, "")
                                    If fileversion <> "" Then
                                        .pGlassMountingOption = CInt(fileversion)
                                    Else
                                        .pGlassMountingOption = cHCPanel.GlassTopperMountingOptions.N
                                    End If
                                    .PanelTrim = cmm.INI_Read("Panels", FrameCount & "_pPanelTrim", FilePath, "")
                                    .InsertThickness = cmm.INI_Read("Panels", FrameCount & "_pInsertThickness", FilePath, "")
                                    .PartNumber = FindPartNumber_Panel(cPanel(FrameCount).Type, cPanel(FrameCount).pHeightSTR, "xx")
                                    Call SetExFrameImage(cPanel(cPanel(0).StackOnCount).Type)
                                    Call SetPanelFrameHeights(cPanel(0).StackOnCount, cPanel(cPanel(0).StackOnCount).pHeight)
                                    Call SetStackOnLabel(cPanel(0).StackOnCount) 'set name label
                                    Call SetListPanelPartnumber(cPanel(0).StackOnCount, cPanel(cPanel(0).StackOnCount).PartNumber)
                                End If
                                ' The on-counter and G-table levels follow the same scheme as the
                                ' top trim, with keys like "2_1_pONGtableCounter" for frame 2,
                                ' level 1, and slot 0 unused.
                                .FrameON_Counter = cmm.ConvertStrToInt(cmm.INI_Read("Panels", FrameCount & "_pONCounter", FilePath, ""))
                                .GTable_Counter = cmm.ConvertStrToInt(cmm.INI_Read("Panels", FrameCount & "_pGtableCounter", FilePath, ""))
                                If .GTable_Counter > 0 Then
                                    ReDim .FrameON_Level(.GTable_Counter)
                                    For i = 1 To cPanel(FrameCount).GTable_Counter
                                        .FrameON_Level(i) = cmm.ConvertStrToInt(cmm.INI_Read("Panels", FrameCount _
                                                & "_" & CStr(i) & "_pONGtableCounter", FilePath, ""))
                                    Next
                                End If
                                .Complete = cmm.ConvertStrToBool(cmm.INI_Read("Panels", FrameCount & "_pComplete", FilePath, ""))
                                ' The completion flag drives the complete or incomplete icon on
                                ' that frame's option label.
                                If .Complete = True Then
                                    lblFrameOPT(FrameCount).Image = My.Resources.Complete
                                Else
                                    lblFrameOPT(FrameCount).Image = My.Resources.Incomplete
                                End If
                            End With
                        End If
                    Next FrameCount

                    ' Sliding-door settings are read only for a sliding-door base. The locking and
                    ' insert values use CInt, so if either key is empty the load ends in the
                    ' Catch.
                    If cPanel(0).Type = cHCPanel.PanelTypes.PT_SlidingDoor Then
                        cPanel(0).pSlidingDoorHandRight = cmm.ConvertStrToBool(cmm.INI_Read("Panels", "pSlidingDoorHandRight", FilePath, ""))
                        cPanel(0).pSlidingDoorLocking = CInt(cmm.INI_Read("Panels", "pSlidingDoorLocking", FilePath, ""))
                        cPanel(0).pSlidingDoorInsert = CInt(cmm.INI_Read("Panels", "pSlidingDoorInsert", FilePath, ""))
                    End If
                    Call SetPanelOptionLabel()
                End With

                strPanelTypeName = cmm.INI_Read("PanelBuilder Info", "Panel Type", FilePath, "")
                cboTypes.Text = strPanelTypeName
                txtPanelTypeDescription.Text = cmm.INI_Read("PanelBuilder Info", "Panel Type Description", FilePath, "")
                ' The total height is parsed back from the label text set above, so the label must
                ' hold a string ConvertPanelHeight_STR_PH accepts.
                cPanel(0).pHeightTotal = ConvertPanelHeight_STR_PH(lblTotalHeight.Text)
                ' The file holds 20 tile slots, Tile_0 to Tile_19, and only those marked "True"
                ' for tPlaced are recreated. Each gets the next free runtime index ii, so file
                ' slot i and index ii can differ, for example file slot 5 landing in ii 0.
                For i = 0 To 19
                    If cmm.INI_Read("Tiles", "Tile_" & i & "_tPlaced", FilePath, "") = "True" Then
                        ii = FindAvailableTileIndex()
                        ' FindAvailableTileIndex signals that no tile is free by returning 100,
                        ' which aborts the whole load.
                        If ii = 100 Then
                            MsgBox("Ran out of tiles to place", MsgBoxStyle.Critical, "  No More Tiles To Place")
                            Me.Cursor = Cursors.Default
                            Return False
                        End If
                        With cTile(ii)
                            .Index = ii
                            .Type = ConvertTileType_Num_TT(cmm.ConvertStrToInt(cmm.INI_Read("Tiles", "Tile_" & i & "_tType", FilePath, "")))
                            .TileHeight = ConvertTileHeight_STR_TH((Trim(cmm.INI_Read("Tiles", "Tile_" & i & "_tHeightSTR", FilePath, ""))))
                            .PanelLocation = ConvertLocation_STR_PL(cmm.INI_Read("Tiles", "Tile_" & i & "_tLocationSTR", FilePath, ""))
                            .Level = cmm.INI_Read("Tiles", "Tile_" & i & "_tLevel", FilePath, "")
                            .StackOnLevel = cmm.INI_Read("Tiles", "Tile_" & i & "_tStackOnLevel", FilePath, "")
                            ' Colors are stored as OLE color integers and converted back with
                            ' ColorTranslator.FromOle; an empty value goes through ConvertStrToInt
                            ' before conversion.
                            .ButtonColor = ColorTranslator.FromOle(cmm.ConvertStrToInt(cmm.INI_Read("Tiles", "Tile_" & i & "_tColor", FilePath, "")))
                            .ACADColor = cmm.INI_Read("Tiles", "Tile_" & i & "_tColor_ACAD", FilePath, "")
                            .PartNumber = cmm.INI_Read("Tiles", "Tile_" & i & "_tPartNumber", FilePath, "")
                            .Placed = True
                            ' PlacedLeft and PlacedTop use CShort directly, so an empty or
                            ' non-numeric position throws and ends the load in the Catch.
                            .PlacedLeft = CShort(cmm.INI_Read("Tiles", "Tile_" & i & "_tPlace_Left", FilePath, ""))
                            .PlacedLevel = cmm.INI_Read("Tiles", "Tile_" & i & "_tPlace_Level", FilePath, "")
                            .PlacedLocation = ConvertLocation_STR_PL(cmm.INI_Read("Tiles", "Tile_" & i & "_tPlace_LocationSTR", FilePath, ""))
                            .PlacedTop = CShort(cmm.INI_Read("Tiles", "Tile_" & i & "_tPlace_Top", FilePath, ""))
                            .Place_Type = ConvertTileType_Num_TT(cmm.ConvertStrToInt(cmm.INI_Read("Tiles", "Tile_" & i & "_tPlace_Type", FilePath, "")))
                            .Technology = cmm.ConvertStrToBool(cmm.INI_Read("Tiles", "Tile_" & i & "_tTechnology", FilePath, ""))
                            .Preconfigured = cmm.ConvertStrToBool(cmm.INI_Read("Tiles", "Tile_" & i & "_tPreconfigured", FilePath, ""))
                            .Complete = cmm.ConvertStrToBool(cmm.INI_Read("Tiles", "Tile_" & i & "_tComplete", FilePath, ""))
                            ' Only preconfigured matched wood sets are recolored. TH_56 and TH_64
                            ' pass the button color four times, TH_40 and TH_48 three times plus
                            ' Color.Empty, and TH_24 and TH_32 twice plus two Color.Empty. All
                            ' other types and heights get no call.
                            If .Preconfigured = True Then
                                Select Case .Type
                                    Case HCPAD.TileTypes.MatchedWoodSet
                                        Select Case .TileHeight
                                            Case HCPAD.TileHeights.TH_56, HCPAD.TileHeights.TH_64
                                                PreconfiguredTileSetColor(ii, cTile(ii).ButtonColor, cTile(ii).ButtonColor, cTile(ii).ButtonColor, cTile(ii).ButtonColor)
                                            Case HCPAD.TileHeights.TH_40, HCPAD.TileHeights.TH_48
                                                PreconfiguredTileSetColor(ii, cTile(ii).ButtonColor, cTile(ii).ButtonColor, cTile(ii).ButtonColor, System.Drawing.Color.Empty)
                                            Case HCPAD.TileHeights.TH_24, HCPAD.TileHeights.TH_32
                                                PreconfiguredTileSetColor(ii, cTile(ii).ButtonColor, cTile(ii).ButtonColor, System.Drawing.Color.Empty, System.Drawing.Color.Empty)
                                        End Select
                                    Case Else
                                End Select
                            End If
                            ' The tile is shown and raised only after every field is set, so
                            ' SnapTileIntoPlace positions a fully loaded tile at its
                            ' PanelLocation.
                            .Visible = True
                            .BringToFront()
                            Call SnapTileIntoPlace(ii, .PanelLocation)
                        End With
                    End If
                Next i
                ' Palette entries are read for slots 1 to 10; slot 0 is not touched.
                For i = 1 To 10
                    ColorColor(i) = ColorTranslator.FromOle(cmm.ConvertStrToInt(cmm.INI_Read("Color", "Color_" & CStr(i) & "_Color", FilePath, "")))
                    ColorText(i) = cmm.INI_Read("Color", "Color_" & CStr(i) & "_Text", FilePath, "")
                Next i
                For i = 0 To 2
                    Text_Note(i) = cmm.INI_Read("Notes", "Notes_" & CStr(i), FilePath, "")
                Next
                ' Clearing both flags marks the loaded type as saved and unchanged.
                newType = False
                typeChanged = False
            Else
                newType = False
                ' An old-format file is converted by OpenOldType and then passed straight to
                ' Save_PTY with the same path and True, whose result becomes the return value. If
                ' the conversion fails, the load returns False.
                If OpenOldType(FilePath) Then
                    Me.Cursor = Cursors.Default
                    Return Save_PTY(FilePath, True)
                End If
                Me.Cursor = Cursors.Default
                Return False
            End If

            ' Highlighting the loaded type in the list happens only on the new-format success
            ' path.
            cmm.HightlightPanelTypeList(lstTypesList, ".pty", strPanelTypeName)

            Me.Cursor = Cursors.Default
            Return True

        Catch ex As Exception
            ShowOptionWindow = ShowOPT
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information, "Open File - Error")
            Return False
        End Try

    End Function


#End Region

End Class
