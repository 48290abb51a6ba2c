' Loads a saved panel layout from a key/value file into the builder form, rebuilding the base
' panel, up to three stacked panels and the placed tiles, and opens other saved types chosen in
' the project list. It also builds option preview entries from the panels and tiles on screen,
' starts printing and print preview, and computes top positions for tile color labels. State is
' shared through mDeclare (panel and tile arrays, current type name, selection arrays, change
' flags) and mPanelBuilder, so the preview and label routines only see what an earlier load or
' edit put into those arrays. Printing and previewing both stop while the current type is new or
' has unsaved changes.
Imports SelreBex.v8
Imports TorraZo.v8
Imports DragButtonLib.v8

Partial Public Class frmBuilder
    Inherits Form

    ''' <summary>
    ''' Reads the "Panels", "PanelBuilder Info" and "Tiles" sections of filePath and returns True
    ''' once every visible panel and placed tile is rebuilt. It returns False if no free tile slot
    ''' is left or any step throws; the exception text goes to a message box. Missing keys come back
    ''' as "" and go to the converters, so CShort("") on a blank level or position throws
    ''' InvalidCastException, which ends the load with False and leaves earlier tiles on screen.
    ''' </summary>
    Private Function OpenOldType(ByVal filePath As String) As Boolean
        Dim i As Integer
        Dim tileIndex As Short
        ' showOptions is never changed here, so loading the base panel always sets
        ' ShowOptionWindow to False.
        Dim showOptions As Boolean = False
        Try
            ' The height labels take the file text unchanged. lblTotalHeight must be filled before
            ' it is parsed into pHeightTotal after the panel loop.
            lblBaseHeight.Text = cmm.INI_Read("Panels", "Base Height", filePath, "")
            lblTotalHeight.Text = cmm.INI_Read("Panels", "Total Height", filePath, "")
            lblStackHeight.Text = cmm.INI_Read("Panels", "Total Stack Height", filePath, "")
            lblBaseHeight.Text = cmm.INI_Read("Panels", "Base Height", filePath, "")
            lblTotalHeight.Text = cmm.INI_Read("Panels", "Total Height", filePath, "")
            lblStackHeight.Text = cmm.INI_Read("Panels", "Total Stack Height", filePath, "")
            ' Raceway, trim, height flags and acoustical settings are stored on panel 0 only, not
            ' on each stacked panel.
            With mDeclare.cPanel(0)
                .TopCap = cmm.INI_Read("Panels", "pTopTrim", filePath, "")
                .pRacewayPower = cmm.INI_Read("Panels", "pRacewayPower", filePath, "")
                .pRacewayCover_Inside = cmm.INI_Read("Panels", "pRacewayCover_Inside", filePath, "")
                .pRacewayCover_Outside = cmm.INI_Read("Panels", "pRacewayCover_Outside", filePath, "")
                .pBeltlineHeight = cmm.ConvertStrToBool(cmm.INI_Read("Panels", "pBeltlineHeight", filePath, ""))
                .pStandingHeight = cmm.ConvertStrToBool(cmm.INI_Read("Panels", "pStandingHeight", filePath, ""))
                .pBelowWorksurface = cmm.ConvertStrToBool(cmm.INI_Read("Panels", "pBelowWorksurface", filePath, ""))
                lblBeltlinePower.Text = .pBeltlinePower
                .pAcousticalLevel = cmm.INI_Read("Panels", "pAcousticalLevel", filePath, "")
            End With
            ' Called once, after panel 0's option fields are assigned from the file.
            SetPanelOptionLabel()
            ' Panel keys carry the slot number as a prefix, e.g. "2_Visible" and "2_pHeightSTR".
            ' Slot 0 is the base panel and visible slots 1 to 3 become stack-ons. Only the exact
            ' text "True" marks a slot visible.
            For i = 0 To 3
                If cmm.INI_Read("Panels", i & "_Visible", filePath, "") = "True" Then
                    With mDeclare.cPanel(i)
                        ' The type is stored as a number and the height as text, so each goes
                        ' through its own converter.
                        .Type = mPanelInfo.ConvertPanelType_STR_PT(cmm.ConvertStrToInt(cmm.INI_Read("Panels", i & "_pType", filePath, "")))
                        .pHeight = mPanelInfo.ConvertPanelHeight_STR_PH(cmm.INI_Read("Panels", i & "_pHeightSTR", filePath, ""))
                    End With
                    ' For the base panel, Full and Open types check TabG_5 and every other type
                    ' checks TabG_7. Then the base frame is set and the part number is looked up
                    ' from type and height.
                    If i = 0 Then
                        If mDeclare.cPanel(0).Type = cHCPanel.PanelTypes.PT_Full Or mDeclare.cPanel(0).Type = cHCPanel.PanelTypes.PT_Open Then
                            TabG_5.Checked = True
                        Else
                            TabG_7.Checked = True
                        End If
                        SetBaseFrameInfo()
                        ' The height is turned back into its string form because
                        ' FindPartNumber_Panel takes text. "xx" is passed as the third argument.
                        mDeclare.cPanel(0).PartNumber = mPanelInfo.FindPartNumber_Panel(mDeclare.cPanel(0).Type, mPanelInfo.ConvertPanelHeight_PH_STR(mDeclare.cPanel(0).pHeight), "xx")
                        SetListPanelPartnumber(0, mDeclare.cPanel(0).PartNumber)
                        mDeclare.ShowOptionWindow = showOptions
                    Else
                        ' After StackOn_Add, the calls address the new stack-on as
                        ' cPanel(StackOnCount), not cPanel(i). They depend on StackOn_Add placing
                        ' it at that index, which matters when a slot is skipped, e.g. slot 1
                        ' hidden and slot 2 visible.
                        mDeclare.cPanel(0).StackOn_Add(mDeclare.cPanel(i).pHeight, mDeclare.cPanel(i).Type)
                        SetExFrameImage(mDeclare.cPanel(mDeclare.cPanel(0).StackOnCount).Type)
                        SetPanelFrameHeights(mDeclare.cPanel(0).StackOnCount, mDeclare.cPanel(mDeclare.cPanel(0).StackOnCount).pHeight)
                        SetStackOnLabel(mDeclare.cPanel(0).StackOnCount)
                        SetListPanelPartnumber(mDeclare.cPanel(0).StackOnCount, mDeclare.cPanel(mDeclare.cPanel(0).StackOnCount).PartNumber)
                    End If
                End If
            Next
            ' Setting cboTypes.Text and then calling DoEvents lets queued UI messages run before
            ' the total height is parsed from the label.
            mDeclare.strPanelTypeName = cmm.INI_Read("PanelBuilder Info", "Panel Type", filePath, "")
            cboTypes.Text = mDeclare.strPanelTypeName
            Application.DoEvents()
            mDeclare.cPanel(0).pHeightTotal = mPanelInfo.ConvertPanelHeight_STR_PH(lblTotalHeight.Text)
            ' The file holds tile records Tile_0 to Tile_19. Each record with tPlaced = "True" is
            ' loaded into whatever slot FindAvailableTileIndex returns, so a file number and its
            ' slot index can differ.
            For i = 0 To 19
                If cmm.INI_Read("Tiles", "Tile_" & i & "_tPlaced", filePath, "") = "True" Then
                    tileIndex = mTileInfo.FindAvailableTileIndex()
                    ' A result of 100 is treated as no free slot. The load stops with False and
                    ' tiles placed so far stay where they are.
                    If tileIndex = 100 Then
                        MsgBox("Ran out of tiles.", MsgBoxStyle.Critical, "  No More Tiles")
                        OpenOldType = False
                        Exit Function
                    End If
                    With mDeclare.cTile(tileIndex)
                        .Index = tileIndex
                        ' Type, height and locations go through converters. Level, stack-on level
                        ' and placement coordinates use CShort, which throws on blank or
                        ' non-numeric text.
                        .Type = mTileInfo.ConvertTileType_Num_TT(cmm.ConvertStrToInt(cmm.INI_Read("Tiles", "Tile_" & i & "_tType", filePath, "")))
                        .TileHeight = mTileInfo.ConvertTileHeight_STR_TH(Trim(cmm.INI_Read("Tiles", "Tile_" & i & "_tHeightSTR", filePath, "")))
                        .PanelLocation = mPanelInfo.ConvertLocation_STR_PL(cmm.INI_Read("Tiles", "Tile_" & i & "_tLocationSTR", filePath, ""))
                        .Level = CShort(cmm.INI_Read("Tiles", "Tile_" & i & "_tLevel", filePath, ""))
                        .StackOnLevel = CShort(cmm.INI_Read("Tiles", "Tile_" & i & "_tStackOnLevel", filePath, ""))
                        ' Colors are stored as OLE color integers and turned into Color values
                        ' with ColorTranslator.FromOle.
                        .ButtonColor = ColorTranslator.FromOle(cmm.ConvertStrToInt(cmm.INI_Read("Tiles", "Tile_" & i & "_tColor", filePath, "")))
                        .ACADColor = cmm.INI_Read("Tiles", "Tile_" & i & "_tColor_ACAD", filePath, "")
                        .PartNumber = cmm.INI_Read("Tiles", "Tile_" & i & "_tPartNumber", filePath, "")
                        .Placed = True
                        .PlacedLeft = CShort(cmm.INI_Read("Tiles", "Tile_" & i & "_tPlace_Left", filePath, ""))
                        .PlacedLevel = CShort(cmm.INI_Read("Tiles", "Tile_" & i & "_tPlace_Level", filePath, ""))
                        .PlacedLocation = mPanelInfo.ConvertLocation_STR_PL(cmm.INI_Read("Tiles", "Tile_" & i & "_tPlace_LocationSTR", filePath, ""))
                        .PlacedTop = CShort(cmm.INI_Read("Tiles", "Tile_" & i & "_tPlace_Top", filePath, ""))
                        .Place_Type = mTileInfo.ConvertTileType_Num_TT(cmm.ConvertStrToInt(cmm.INI_Read("Tiles", "Tile_" & i & "_tPlace_Type", filePath, "")))
                        .Technology = cmm.ConvertStrToBool(cmm.INI_Read("Tiles", "Tile_" & i & "_tTechnology", filePath, ""))
                        .Preconfigured = cmm.ConvertStrToBool(cmm.INI_Read("Tiles", "Tile_" & i & "_tPreconfigured", filePath, ""))
                        ' The set colors are read in reverse key order: Set1Color from SetColor4
                        ' down to Set4Color from SetColor1. The matching ACAD colors are then
                        ' looked up from those Color values, not read from the file.
                        .Set1Color = ColorTranslator.FromOle(cmm.ConvertStrToInt(cmm.INI_Read("Tiles", "Tile_" & i & "_SetColor4", filePath, "")))
                        .Set2Color = ColorTranslator.FromOle(cmm.ConvertStrToInt(cmm.INI_Read("Tiles", "Tile_" & i & "_SetColor3", filePath, "")))
                        .Set3Color = ColorTranslator.FromOle(cmm.ConvertStrToInt(cmm.INI_Read("Tiles", "Tile_" & i & "_SetColor2", filePath, "")))
                        .Set4Color = ColorTranslator.FromOle(cmm.ConvertStrToInt(cmm.INI_Read("Tiles", "Tile_" & i & "_SetColor1", filePath, "")))
                        .Set1ACADColor = mDeclare.cColor.FindACAD_Color(.Set1Color)
                        .Set2ACADColor = mDeclare.cColor.FindACAD_Color(.Set2Color)
                        .Set3ACADColor = mDeclare.cColor.FindACAD_Color(.Set3Color)
                        .Set4ACADColor = mDeclare.cColor.FindACAD_Color(.Set4Color)
                        ' The tile is shown and raised above other controls before
                        ' SnapTileIntoPlace positions it by its panel location.
                        .Visible = True
                        .BringToFront()
                        SnapTileIntoPlace(tileIndex, .PanelLocation)
                    End With
                End If
            Next
            ' The cursor is reset only on the success path. The early tile-exhaustion exit and the
            ' Catch leave it unchanged.
            Me.Cursor = Cursors.Default
            OpenOldType = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Open File Error")
            OpenOldType = False
        End Try
    End Function

    ''' <summary>
    ''' Opens the .pty file named by the selected list item, found in the project folder. If the
    ''' load fails, cboTypes is cleared. With no selection the user is prompted and nothing loads.
    ''' </summary>
    Private Sub OpenPanelTypeSelected()
        Dim typeName As String
        Dim typePath As String
        Dim selIndex As Integer = lstTypesList.SelectedIndex
        If Not selIndex < 0 Then
            typeName = CStr(lstTypesList.Items(selIndex))
            typePath = mDeclare.strTheProjectPath & "\" & typeName
            ' The list holds file names with the extension, while strPanelTypeName has none. For
            ' example, current name "A" and item "A.pty" mean the type is already open, so nothing
            ' reloads.
            If typeName = mDeclare.strPanelTypeName & ".pty" Then Exit Sub
            If Load_PTY(typePath) Then
                ' The loaded item is selected again in single-selection mode, then extended
                ' multi-selection is restored. DoEvents lets the list update before
                ' PicturePanelType runs.
                lstTypesList.SelectionMode = SelectionMode.One
                lstTypesList.SelectedIndex = selIndex
                lstTypesList.SelectionMode = SelectionMode.MultiExtended
                Application.DoEvents()
                PicturePanelType()
            Else
                cboTypes.Text = ""
            End If
        Else
            MsgBox("Please select a panel type to open.")
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking an item opens that panel type.
    ''' </summary>
    Private Sub lstTypesList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstTypesList.DoubleClick
        OpenPanelTypeSelected()
    End Sub

    ''' <summary>
    ''' Resizes SelectedTypes to the list length without Preserve, which discards earlier entries.
    ''' Each selected item's text is stored at its own list index and unselected positions stay
    ''' Nothing. The return value is the number selected, not an index. For example, five items with
    ''' 1 and 3 selected give entries at 1 and 3 and return 2. An empty list gives an empty array
    ''' and returns 0.
    ''' </summary>
    Private Function MultiselectedIndex() As Integer
        Dim i As Integer
        Dim selCount As Integer
        Dim lastIndex As Integer = lstTypesList.Items.Count - 1
        ReDim mDeclare.SelectedTypes(lastIndex)
        For i = 0 To lastIndex
            If lstTypesList.GetSelected(i) Then
                selCount += 1
                mDeclare.SelectedTypes(i) = CStr(lstTypesList.Items(i))
            End If
        Next
        Return selCount
    End Function

    ''' <summary>
    ''' Builds entry m of PanelOptionPreview. Visible outside panels with FrameON_Counter &gt; 0 are
    ''' added first, then placed tiles with TileON_Counter &gt; 0, in slot order. Each accepted item
    ''' adds one slot to all six parallel arrays (PN, OC, OD, UL, Side, IndexLevel), and ReDim
    ''' Preserve keeps earlier entries.
    ''' </summary>
    Private Sub SetupPanelOptionStructure(ByVal m As Integer)
        Dim itemIndex As Integer = -1
        ' Panel entries get IndexLevel = p + 11: panel 0 gives 11 and panel 3 gives 14. Tile
        ' entries use the tile's own Level.
        Dim levelOffset As Integer = 10
        Dim p As Integer
        Dim t As Integer
        For p = 0 To 3
            If mDeclare.Outsidepanel(p).Visible Then
                If mDeclare.cPanel(p).FrameON_Counter > 0 Then
                    itemIndex += 1
                    ReDim Preserve mPanelBuilder.PanelOptionPreview(m)
                    ReDim Preserve mPanelBuilder.PanelOptionPreview(m).PN(itemIndex)
                    ReDim Preserve mPanelBuilder.PanelOptionPreview(m).OC(itemIndex)
                    ReDim Preserve mPanelBuilder.PanelOptionPreview(m).OD(itemIndex)
                    ReDim Preserve mPanelBuilder.PanelOptionPreview(m).UL(itemIndex)
                    ReDim Preserve mPanelBuilder.PanelOptionPreview(m).Side(itemIndex)
                    ReDim Preserve mPanelBuilder.PanelOptionPreview(m).IndexLevel(itemIndex)
                    With mPanelBuilder.PanelOptionPreview(m)
                        .PN(itemIndex) = mDeclare.cPanel(p).PartNumber
                        ' Panel entries get a single space for Side. Tile entries get the text
                        ' form of their panel location.
                        .Side(itemIndex) = " "
                        .IndexLevel(itemIndex) = p + levelOffset + 1
                    End With
                    ' OC, OD and UL start empty for every entry, panel or tile.
                    mPanelBuilder.PanelOptionPreview(m).OC(itemIndex) = ""
                    mPanelBuilder.PanelOptionPreview(m).OD(itemIndex) = ""
                    mPanelBuilder.PanelOptionPreview(m).UL(itemIndex) = ""
                End If
            End If
        Next
        ' Tiles are appended after the panel entries, so itemIndex continues from the last panel
        ' entry.
        For t = 0 To 19
            With mDeclare.cTile(t)
                If .Placed Then
                    If .TileON_Counter > 0 Then
                        itemIndex += 1
                        ReDim Preserve mPanelBuilder.PanelOptionPreview(m)
                        ReDim Preserve mPanelBuilder.PanelOptionPreview(m).PN(itemIndex)
                        ReDim Preserve mPanelBuilder.PanelOptionPreview(m).OC(itemIndex)
                        ReDim Preserve mPanelBuilder.PanelOptionPreview(m).OD(itemIndex)
                        ReDim Preserve mPanelBuilder.PanelOptionPreview(m).UL(itemIndex)
                        ReDim Preserve mPanelBuilder.PanelOptionPreview(m).Side(itemIndex)
                        ReDim Preserve mPanelBuilder.PanelOptionPreview(m).IndexLevel(itemIndex)
                        mPanelBuilder.PanelOptionPreview(m).PN(itemIndex) = .PartNumber
                        mPanelBuilder.PanelOptionPreview(m).Side(itemIndex) = mTileInfo.ConvertTileLocation_Str(.PanelLocation)
                        mPanelBuilder.PanelOptionPreview(m).IndexLevel(itemIndex) = .Level
                        mPanelBuilder.PanelOptionPreview(m).OC(itemIndex) = ""
                        mPanelBuilder.PanelOptionPreview(m).OD(itemIndex) = ""
                        mPanelBuilder.PanelOptionPreview(m).UL(itemIndex) = ""
                    End If
                End If
            End With
        Next
        ' itemIndex starts at -1, so ItemCount holds the last index, not a count. Two panels and
        ' one tile give 2, and no items give -1.
        mPanelBuilder.PanelOptionPreview(m).ItemCount = itemIndex
    End Sub

    ''' <summary>
    ''' Printing only goes ahead for a saved, unchanged type. cPrint.DoPrint gets the project path
    ''' and a resource and returns a list index. A negative index skips SetPrintVariables. Otherwise
    ''' the totals and selections come from cPrint.
    ''' </summary>
    Private Sub DoPrint()
        If Not newType And Not mDeclare.typeChanged Then
            mDeclare.SelectedListIndex = cPrint.DoPrint(mDeclare.strTheProjectPath, My.Resources.GALVIREX)
            If Not mDeclare.SelectedListIndex < 0 Then SetPrintVariables(cPrint.TotalPanelTypeToPrint, cPrint.SelectedTypesToPrint)
        Else
            MsgBox("To print, You must save this panel type.", MsgBoxStyle.Information, mDeclare.STITLE)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless outside panel 0 or 1 is visible, and refuses unsaved types. Unlike
    ''' DoPrint, it builds the selection itself: SelectedTypes is sized to the list, with only the
    ''' current type's file name at its own index. If no item matches, every entry stays Nothing.
    ''' </summary>
    Private Sub DoPrintPreview()
        If mDeclare.Outsidepanel(0).Visible Or mDeclare.Outsidepanel(1).Visible Then
            If newType Or mDeclare.typeChanged Then
                MsgBox("To preview, You must save this panel type.", MsgBoxStyle.Information, "Panel Type Preview")
                Exit Sub
            End If
            ReDim mDeclare.SelectedTypes(lstTypesList.Items.Count - 1)
            Dim i As Integer
            Dim typeFile As String = mDeclare.strPanelTypeName & ".pty"
            For i = 0 To lstTypesList.Items.Count - 1
                If typeFile = CStr(lstTypesList.Items(i)) Then
                    mDeclare.SelectedTypes(i) = typeFile
                    Exit For
                End If
            Next
            ' SelectedListIndex is set to 1 here instead of coming from a print dialog. The total
            ' passed is the list's last index, Count - 1.
            mDeclare.SelectedListIndex = 1
            Application.DoEvents()
            SetPrintVariables(lstTypesList.Items.Count - 1, mDeclare.SelectedTypes)
        End If
    End Sub

    ''' <summary>
    ''' Returns "insideList|outsideList". Each part is a comma-separated list of label top positions
    ''' for placed tiles on that side, in tile slot order. With no placed tiles the result is just
    ''' "|".
    ''' </summary>
    Private Function ColorTextLabelTop() As String
        ' Each of the 20 tiles gives at most four labels, so each side holds up to 80 labels.
        Dim insideTops(20 * 4 - 1) As Integer
        Dim outsideTops(20 * 4 - 1) As Integer
        Dim insideList As String = ""
        Dim outsideList As String = ""
        Dim t As Integer
        Dim outsideCount As Integer
        Dim insideCount As Integer
        ' Lists follow slot order 0 to 19, not the tiles' vertical order on screen.
        For t = 0 To 19
            If mDeclare.cTile(t).Placed Then
                If mDeclare.cTile(t).Preconfigured Then
                    ' Only the Outside location goes to the outside list. Every other location is
                    ' counted as inside.
                    If mDeclare.cTile(t).PanelLocation = PBDragButton.PanelLocations.Outside Then
                        ' Comparing a Color to Nothing tests against the default, empty Color. A
                        ' preconfigured tile gets its first label at Top - 60 only if Set1Color is
                        ' set.
                        If mDeclare.cTile(t).Set1Color <> Nothing Then
                            outsideTops(outsideCount) = mDeclare.cTile(t).Top - 60
                            If outsideList = "" Then
                                outsideList = CStr(outsideTops(outsideCount))
                            Else
                                outsideList = outsideList & "," & CStr(outsideTops(outsideCount))
                            End If
                            outsideCount += 1
                        End If
                        ' Only MatchedWoodSet tiles get more labels below the first. Other
                        ' preconfigured types give at most the Set1 label.
                        If mDeclare.cTile(t).Type = HCPAD.TileTypes.MatchedWoodSet Then
                            ' For heights TH_24, TH_40 and TH_56 the Set2 label is 24 below the
                            ' previous entry, otherwise 48. For example, Top 300, TH_40 and all
                            ' four colors set give 240, 264, 312, 360.
                            If mDeclare.cTile(t).TileHeight = HCPAD.TileHeights.TH_24 Or mDeclare.cTile(t).TileHeight = HCPAD.TileHeights.TH_40 Or mDeclare.cTile(t).TileHeight = HCPAD.TileHeights.TH_56 Then
                                ' Without a Set1 label for this tile, outsideCount - 1 points at
                                ' the previous tile's entry. An empty list starts from Top - 60.
                                If mDeclare.cTile(t).Set2Color <> Nothing Then
                                    outsideTops(outsideCount) = If(outsideCount = 0, mDeclare.cTile(t).Top - 60, outsideTops(outsideCount - 1)) + 24
                                    If outsideList = "" Then
                                        outsideList = CStr(outsideTops(outsideCount))
                                    Else
                                        outsideList = outsideList & "," & CStr(outsideTops(outsideCount))
                                    End If
                                    outsideCount += 1
                                End If
                            Else
                                If mDeclare.cTile(t).Set2Color <> Nothing Then
                                    outsideTops(outsideCount) = If(outsideCount = 0, mDeclare.cTile(t).Top - 60, outsideTops(outsideCount - 1)) + 48
                                    If outsideList = "" Then
                                        outsideList = CStr(outsideTops(outsideCount))
                                    Else
                                        outsideList = outsideList & "," & CStr(outsideTops(outsideCount))
                                    End If
                                    outsideCount += 1
                                End If
                            End If
                            ' Set3 and Set4 each go 48 below the latest entry on this side, which
                            ' may belong to this tile or an earlier one.
                            If mDeclare.cTile(t).Set3Color <> Nothing Then
                                outsideTops(outsideCount) = outsideTops(outsideCount - 1) + 48
                                If outsideList = "" Then
                                    outsideList = CStr(outsideTops(outsideCount))
                                Else
                                    outsideList = outsideList & "," & CStr(outsideTops(outsideCount))
                                End If
                                outsideCount += 1
                            End If
                            If mDeclare.cTile(t).Set4Color <> Nothing Then
                                outsideTops(outsideCount) = outsideTops(outsideCount - 1) + 48
                                If outsideList = "" Then
                                    outsideList = CStr(outsideTops(outsideCount))
                                Else
                                    outsideList = outsideList & "," & CStr(outsideTops(outsideCount))
                                End If
                                outsideCount += 1
                            End If
                        End If
                    Else
                        ' The inside branch repeats the outside rules on insideTops and
                        ' insideList, with the same offsets.
                        If mDeclare.cTile(t).Set1Color <> Nothing Then
                            insideTops(insideCount) = mDeclare.cTile(t).Top - 60
                            If insideList = "" Then
                                insideList = CStr(insideTops(insideCount))
                            Else
                                insideList = insideList & "," & CStr(insideTops(insideCount))
                            End If
                            insideCount += 1
                        End If
                        ' As on the outside, only MatchedWoodSet tiles add Set2 to Set4 labels
                        ' here.
                        If mDeclare.cTile(t).Type = HCPAD.TileTypes.MatchedWoodSet Then
                            If mDeclare.cTile(t).TileHeight = HCPAD.TileHeights.TH_24 Or mDeclare.cTile(t).TileHeight = HCPAD.TileHeights.TH_40 Or mDeclare.cTile(t).TileHeight = HCPAD.TileHeights.TH_56 Then
                                If mDeclare.cTile(t).Set2Color <> Nothing Then
                                    insideTops(insideCount) = If(insideCount = 0, mDeclare.cTile(t).Top - 60, insideTops(insideCount - 1)) + 24
                                    If insideList = "" Then
                                        insideList = CStr(insideTops(insideCount))
                                    Else
                                        insideList = insideList & "," & CStr(insideTops(insideCount))
                                    End If
                                    insideCount += 1
                                End If
                            Else
                                If mDeclare.cTile(t).Set2Color <> Nothing Then
                                    insideTops(insideCount) = If(insideCount = 0, mDeclare.cTile(t).Top - 60, insideTops(insideCount - 1)) + 48
                                    If insideList = "" Then
                                        insideList = CStr(insideTops(insideCount))
                                    Else
                                        insideList = insideList & "," & CStr(insideTops(insideCount))
                                    End If
                                    insideCount += 1
                                End If
                            End If
                            If mDeclare.cTile(t).Set3Color <> Nothing Then
                                insideTops(insideCount) = insideTops(insideCount - 1) + 48
                                If insideList = "" Then
                                    insideList = CStr(insideTops(insideCount))
                                Else
                                    insideList = insideList & "," & CStr(insideTops(insideCount))
                                End If
                                insideCount += 1
                            End If
                            If mDeclare.cTile(t).Set4Color <> Nothing Then
                                insideTops(insideCount) = insideTops(insideCount - 1) + 48
                                If insideList = "" Then
                                    insideList = CStr(insideTops(insideCount))
                                Else
                                    insideList = insideList & "," & CStr(insideTops(insideCount))
                                End If
                                insideCount += 1
                            End If
                        End If
                    End If
                Else
                    ' A tile that is not preconfigured always gets exactly one label at Top - 60,
                    ' whatever its set colors.
                    If mDeclare.cTile(t).PanelLocation = PBDragButton.PanelLocations.Outside Then
                        outsideTops(outsideCount) = mDeclare.cTile(t).Top - 60
                        If outsideList = "" Then
                            outsideList = CStr(outsideTops(outsideCount))
                        Else
                            outsideList = outsideList & "," & CStr(outsideTops(outsideCount))
                        End If
                        outsideCount += 1
                    Else
                        insideTops(insideCount) = mDeclare.cTile(t).Top - 60
                        If insideList = "" Then
                            insideList = CStr(insideTops(insideCount))
                        Else
                            insideList = insideList & "," & CStr(insideTops(insideCount))
                        End If
                        insideCount += 1
                    End If
                End If
            End If
        Next
        ' The inside list always comes first, e.g. "100,148|240,264" or "|240" when no inside
        ' labels exist.
        Return insideList & "|" & outsideList
    End Function

End Class
