Imports DragButtonLib.v8.PBDragButton

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Open and save"
    ''' <summary>
    ''' Opens a type file written by Save_PTY (old files go to Load_Old_Pty). Part numbers are
    ''' worked out again from the frame, options and tiles read.
    ''' </summary>
    Private Function Load_PTY(ByVal LoadPath As String) As Boolean
        ' The name is read before ClearFrame and SetPanelUp run, so the form is reset even when
        ' the file then goes to Load_Old_Pty, and even when that loader rejects it.
        Dim name As String = cmm.INI_Read("PanelBuilder Info", "Name", LoadPath, "")
        ClearFrame()
        SetPanelUp()
        ' Any name other than STITLE, including the empty text from a missing key, goes to
        ' Load_Old_Pty. That loader accepts only its own marker name, and otherwise shows a
        ' message box and returns False.
        If name <> STITLE Then Return Load_Old_Pty(LoadPath)
        Try
            Dim x As Integer, i As Integer
            ' R reads one key from this file with an empty default, so a missing key reaches the
            ' mComm conversion helpers as "".
            Dim R = Function(s As String, k As String) cmm.INI_Read(s, k, LoadPath, "")
            ' Here the tag comes from "SIF Tag 3", while Load_Old_Pty reads "SIF Tag 5". Both fill
            ' strsifTag3, which Save_SIF writes as T3= and UpdateFrameProperty hands to the
            ' property grid.
            strsifTag3 = R("SIF Tag 3", "Tag 3")
            mPanelInfo.bool_ShowKitPartNumbers = mComm.ConvertStrToBool(R("Panels", "ShowPanelKit"))
            cPanel(0).TopCap = R("Panels", "Topcap")
            For x = 0 To 7
                ' A frame whose _Visible text does not convert to True is skipped whole, so
                ' nothing is read for it and neither AddStackOn nor CatalogView_Panel is called
                ' for it.
                If Not mComm.ConvertStrToBool(R("Panels", x & "_Visible")) Then Continue For
                With cPanel(x)
                    .Type = mPanelInfo.ConvertPanelType_STR_PT(mComm.ConvertStrToInt(R("Panels", x & "_pType")))
                    .pHeight = mPanelInfo.ConvertPanelHeight_STR_PH(R("Panels", x & "_pHeight"))
                    .PanelColor = ColorTranslator.FromOle(mComm.ConvertStrToInt(R("Panels", x & "_pColor")))
                    .OutsidePanel_Color = ColorTranslator.FromOle(mComm.ConvertStrToInt(R("Panels", x & "_pColorOut")))
                    .InsidePanel_Color = ColorTranslator.FromOle(mComm.ConvertStrToInt(R("Panels", x & "_pColorIn")))
                    .PanelACADColor = R("Panels", x & "_pColor_ACAD")
                    .FTCType = mComm.ConvertStrToInt(R("Panels", x & "_pFTCType"))
                    .StructuralCrossBar_PN = mComm.ConvertStrToBool(R("Panels", x & "_pStructuralCrossBar_PN"))
                    .DoorSwing = mComm.ConvertStrToInt(R("Panels", x & "_pDoorSwing"))
                    .DoorSurface = mComm.ConvertStrToInt(R("Panels", x & "_pDoorSurface"))
                    .DoorHandle = mComm.ConvertStrToInt(R("Panels", x & "_pDoorHandle"))
                    .CanopySide = mComm.ConvertStrToInt(R("Panels", x & "_pCanopyLocation"))
                    .Topper = mComm.ConvertStrToInt(R("Panels", x & "_pTopperScreen"))
                    If x = 0 Then
                        .Base_RacewayCover = mComm.ConvertStrToInt(R("Panels", "0_pBaseRacewayCover"))
                        .Base_PowerType = mComm.ConvertStrToInt(R("Panels", "0_pBasePowerType"))
                        .NRCOptionComplete = mComm.ConvertStrToBool(R("Panels", "0_nrcON_Complete"))
                        .NRCON_Counter = mComm.ConvertStrToInt(R("Panels", "0_nrcON_Counter"))
                        .NRCGtable_Counter = mComm.ConvertStrToInt(R("Panels", "0_nrcGtable_Counter"))
                        ' ReDim without Preserve sizes the array to 0..NRCGtable_Counter and drops
                        ' earlier values. Slot 0 is never filled, so a counter of 3 reads keys
                        ' "0_1_nrcON_G_Counter" to "0_3_nrcON_G_Counter" into slots 1 to 3.
                        ReDim .NRCON_Level(.NRCGtable_Counter)
                        For i = 1 To .NRCGtable_Counter
                            .NRCON_Level(i) = mComm.ConvertStrToInt(R("Panels", "0_" & i & "_nrcON_G_Counter"))
                        Next
                        ' SetBaseFrameInfo is called only after the base type, raceway, power and
                        ' NRC values above are assigned.
                        SetBaseFrameInfo()
                    Else
                        ' Stack-on frames are added in ascending index order, 1 up to 7, each
                        ' after its own fields are set from the file.
                        AddStackOn(StackOnKind(x), False)
                    End If
                    .Complete = mComm.ConvertStrToBool(R("Panels", x & "_pComplete"))
                    .FrameON_Counter = mComm.ConvertStrToInt(R("Panels", x & "_pONCounter"))
                    .GTable_Counter = mComm.ConvertStrToInt(R("Panels", x & "_pGtableCounter"))
                    ' Same sizing as NRCON_Level: upper bound GTable_Counter with slot 0 unused,
                    ' so for frame 2 with a counter of 2 the keys "2_1_pONGtableCounter" and
                    ' "2_2_pONGtableCounter" are read.
                    ReDim .FrameON_Level(.GTable_Counter)
                    For i = 1 To .GTable_Counter
                        .FrameON_Level(i) = mComm.ConvertStrToInt(R("Panels", x & "_" & i & "_pONGtableCounter"))
                    Next
                End With
                ' Runs once for each visible frame, after all of that frame's data has been
                ' loaded.
                CatalogView_Panel(x)
            Next
            ' The NRC catalog view is added only when the base frame ends up with an NRC part
            ' number after the frame loop.
            If cPanel(0).NRCPartnumber <> "" Then CatalogView_Panel(0, NRCOption:=True)

            ' Tiles are read by their file numbers 0 to 14 but stored at the slot
            ' FindAvailableTileIndex returns, so a tile's cTile index can differ from its Pad_
            ' number.
            For x = 0 To 14
                If R("Pads", "Pad_" & x & "_ButtonPlaced") <> "True" Then Continue For
                i = FindAvailableTileIndex()
                ' A return of 100 stops tile loading. Later placed pads in the file are not
                ' loaded, and the method still returns True.
                If i = 100 Then Exit For
                ' Unlike Load_Old_Pty, the type is stored as a number and converted, and the
                ' height goes through ConvertTileHeight_STR_TH rather than the fixed code table in
                ' ConverteOldPadHeightToTileHeight.
                NewTile(i, ConvertTileType_Num_TT(mComm.ConvertStrToInt(R("Pads", "Pad_" & x & "_PanelType"))), ConvertTileHeight_STR_TH(R("Pads", "Pad_" & x & "_PanelHeight")))
                With cTile(i)
                    .ButtonColor = ColorTranslator.FromOle(mComm.ConvertStrToInt(R("Pads", "Pad_" & x & "_ButtonColor")))
                    ' The AutoCAD colour is not stored in the file but derived from the button
                    ' colour just read.
                    .ACADColor = cColor.FindACAD_Color(.ButtonColor)
                    .Level = mComm.ConvertStrToInt(R("Pads", "Pad_" & x & "_PanelLevel"))
                    .PanelInKit = mComm.ConvertStrToBool(R("Pads", "Pad_" & x & "_PanelInKit"))
                    .TileStructural = mComm.ConvertStrToBool(R("Pads", "Pad_" & x & "_TileStructural"))
                    ' The tile is snapped after its colour, level and kit flags are set. Complete
                    ' is read last, after IncompleteOptions_tile, and that stored value is the one
                    ' left after loading.
                    SnapTileIntoPlace(i, mComm.ConvertStrToInt(R("Pads", "Pad_" & x & "_PanelLocation")), True, True)
                    IncompleteOptions_tile(i)
                    .Complete = mComm.ConvertStrToBool(R("Pads", "Pad_" & x & "_tComplete"))
                End With
            Next
            ' Palette slots 1 to 10 are what FindColorLabel matches against when Save_SIF labels
            ' tiles by colour.
            For x = 1 To 10
                ColorColor(x) = ColorTranslator.FromOle(mComm.ConvertStrToInt(R("Color", "Color_" & x & "_Color")))
                ColorText(x) = R("Color", "Color_" & x & "_Text")
            Next
            For x = 0 To 2
                Text_Note(x) = R("Notes", "Notes_" & x)
            Next

            strPanelTypeName = R("PanelBuilder Info", "Panel Type")
            ' The type name comes from the file's Panel Type key, whereas Load_Old_Pty uses the
            ' file name minus its extension.
            cboTypes.Text = strPanelTypeName
            cPanel(0).TypeDescription = R("PanelBuilder Info", "Panel Type Description")
            txtPanelTypeDescription.Text = cPanel(0).TypeDescription
            ' ViewKit sets the kit button from the file and works out every part number again.
            ViewKit()
            ' Both flags are cleared only after every loading step, so the changes made while
            ' loading leave them False.
            newType = False
            typeChanged = False
            cmm.HightlightPanelTypeList(lstTypesList, ".pty", strPanelTypeName)
            Return True
        Catch ex As Exception
            ' Nothing is rolled back, so frames and tiles loaded before the failure stay on the
            ' form.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Open File - Error")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One &lt;width&gt;&lt;type&gt;.sif order list per width 18 to 42 that WidthOK allows: the frames,
    ''' the NRC cover and the tiles, part numbers with the width in place of "xx".
    ''' </summary>
    Private Function Save_SIF(ByVal FilePath As String) As Boolean
        Dim w As Integer, i As Integer
        Try
            ' Widths run 18, 24, 30, 36 and 42. For width 24 and type name "Desk", the file is
            ' "24Desk.sif" and T4 is "24Desk" when bool_Tag4 is set, otherwise empty.
            For w = 18 To 42 Step 6
                If Not WidthOK(w) Then Continue For
                Dim tag4 As String = If(bool_Tag4, w & strPanelTypeName, "")
                ' All output uses file number 1, so it is closed before each open in case an
                ' earlier write left it in use.
                FileClose(1)
                FileOpen(1, FilePath & "\" & w & strPanelTypeName & ".sif", OpenMode.Output)
                PrintLine(1, "ST=" & STITLE)
                For i = 0 To 7
                    If cPanel(i).Visible AndAlso cPanel(i).PartNumber <> "" Then
                        ' T5 is the frame type text for stack-ons. For the base frame it is
                        ' written only when bool_TAG5_OnBaseFrame is set, and is empty otherwise.
                        SifLine(mComm.FindPartNumber_Full(cPanel(i).PartNumber, w), tag4, If(i > 0 Or bool_TAG5_OnBaseFrame, mPanelInfo.ConvertPanelType_PT_STR(cPanel(i).Type), ""))
                    End If
                Next
                If cPanel(0).NRCPartnumber <> "" Then SifLine(mComm.FindPartNumber_Full(cPanel(0).NRCPartnumber, w), tag4, "NRC")
                For i = 0 To 14
                    With cTile(i)
                        ' A kit tile is ordered with its frame (same number), and only once.
                        If .Placed AndAlso .PartNumber <> "" AndAlso .PartNumber <> cPanel(.StackOnLevel).PartNumber _
                            AndAlso Not (.PanelInKit AndAlso .PanelLocation = PanelLocations.Inside) Then
                            SifLine(mComm.FindPartNumber_Full(.PartNumber, w), tag4, If(bool_Tag5_IsColor, FindColorLabel(.ButtonColor, i),
                                    strPanelTypeName & If(.PanelLocation = PanelLocations.Inside, "I", "O") & .Level))
                        End If
                    End With
                Next
                FileClose(1)
            Next
            Return True
        Catch ex As Exception
            ' Closing here frees file number 1 after a failure. The files for widths finished
            ' before the failure stay on disk.
            FileClose(1)
            MsgBox(ex.Message, MsgBoxStyle.Information, "Saving SIF File - Error")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes one six-line item to file number 1, so the caller must already have it open. The
    ''' quantity is always 1 and MC is the catalog code.
    ''' </summary>
    Private Sub SifLine(ByVal pn As String, ByVal tag4 As String, ByVal tag5 As String)
        PrintLine(1, "PN=" & pn)
        PrintLine(1, "MC=" & CatalogCode)
        PrintLine(1, "QT=1")
        PrintLine(1, "T3=" & strsifTag3)
        PrintLine(1, "T4=" & tag4)
        PrintLine(1, "T5=" & tag5)
    End Sub

    ''' <summary>
    ''' The type's symbol file: a [Symbol_n] section per width WidthOK allows (PW= is the width the
    ''' project lists), with its 2D plan component, 3D components and block attributes.
    ''' </summary>
    Private Function Save_MSB(ByVal FileName As String) As Boolean
        ' The same depth is passed to every 3D component and to attribute placement.
        Const Depth As Integer = 3
        Dim s As Integer, c As Integer, w As Integer, a As Integer
        Try
            SavedFileName = strPanelTypeName
            FindInsideOutsidePads()
            FileClose(1)
            FileOpen(1, FileName, OpenMode.Output)
            PrintLine(1, "[Symbol Info]")
            PrintLine(1, "ST=" & STITLE)
            PrintLine(1, "NM=" & strPanelTypeName)
            For w = 18 To 42 Step 6
                If Not WidthOK(w) Then Continue For
                ' s counts only the allowed widths, so sections are numbered without gaps. If only
                ' 24 and 36 pass WidthOK, they become Symbol_1 with PW=24 and Symbol_2 with PW=36.
                s += 1
                PrintLine(1, "")
                PrintLine(1, "[Symbol_" & s & "]")
                PrintLine(1, "PW=" & w)
                ' In VB, + binds tighter than &, so the two results are combined before being
                ' appended to "NC=".
                PrintLine(1, "NC=" & Component2D() + Component3D())
                Component2D_Codes(s, 1, "2D")
                PrintLine(1, "LC=" & LayerColor2D_BasePanel())
                PrintLine(1, "SN=" & Symbol2DName_Base(w))
                Component2D_Codes2()
                ' Component 1 is the 2D plan. 3D numbering starts at 2, and each Symbol3D call and
                ' the explicit increment below use one number each.
                c = 2
                If cPanel(0).Type = cHWPanel.PanelTypes.PT_Door Then
                    Symbol3D(s, c, "3D Door", LayerColor3D_Door(), SymbolName3D_Door(w), w, Depth, 0)
                Else
                    Component3D_Codes1(s, c) : c += 1
                    RaceWay3D_Codes("3D", w, Depth)
                    Symbol3D(s, c, "3D Frame", LayerColor2D_BasePanel(), If(cPanel(0).Type = cHWPanel.PanelTypes.PT_GlassPanel, SymbolName3D_Glazed(w), SymbolName3D_Base(w)), w, Depth, 6)
                End If
                For i As Integer = 0 To 14
                    ' A 3D pad is written only for a placed tile whose BackType is None_PT and
                    ' which has a part number.
                    If cTile(i).Placed AndAlso BackType(cTile(i).Type) = HWPAD.TileTypes.None_PT AndAlso cTile(i).PartNumber <> "" Then
                        Symbol3D(s, c, "3D Pad", FindPadColor(cTile(i).ButtonColor, i), SymbolName3D_Pads(w, i), w, Depth, NextZPosition(True, False, False, False, i))
                    End If
                Next
                ' Any top cap value other than "N" adds a top cap component.
                If cPanel(0).TopCap <> "N" Then Symbol3D(s, c, "3D TopCap", LayerColor3D_TopCap(), SymbolName3D_TopCap(w), w, Depth, NextZPosition(False, False, False, True))
                ' Each symbol gets eleven attribute sections named Attr_<symbol>_<attribute>.
                ' Their text and insertion point come from FindAttribute and TextPlacementLocation
                ' for this width.
                For a = 1 To 11
                    Dim tg As String = "", pr As String = "", vl As String = "", aj As String = ""
                    Dim ax As Integer, ay As Integer, az As Integer
                    FindAttribute(a, tg, pr, vl, aj, w)
                    TextPlacementLocation(a, w, Depth, ax, ay, az)
                    PrintLine(1, "")
                    PrintLine(1, "[Attr_" & s & "_" & a & "]")
                    PrintLine(1, "TG=" & tg)
                    PrintLine(1, "PR=" & pr)
                    PrintLine(1, "VL=" & vl)
                    PrintLine(1, "AJ=" & aj)
                    PrintLine(1, "IP=" & ax & "," & ay & "," & az)
                Next
            Next
            FileClose(1)
            Return True
        Catch ex As Exception
            FileClose(1)
            MsgBox(ex.Message, MsgBoxStyle.Information, "Saving MSB File - Error")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' c is passed ByRef and advanced after the component is written, so repeated calls number
    ''' components consecutively within symbol s.
    ''' </summary>
    Private Sub Symbol3D(ByVal s As Integer, ByRef c As Integer, ByVal ct As String, ByVal lc As String, ByVal sn As String, ByVal w As Integer, ByVal depth As Integer, ByVal z As Integer)
        Component3D_Codes1(s, c)
        PrintLine(1, "CT=" & ct)
        PrintLine(1, "LC=" & lc)
        PrintLine(1, "SN=" & sn)
        Component3D_Codes2(w, depth, z, 0)
        c += 1
    End Sub

    ''' <summary>
    ''' The legend label ("FB1" to "FB10") of a palette colour, or "" for any other colour.
    ''' </summary>
    Private Function FindColorLabel(ByVal c As Color, ByVal Index As Integer) As String
        For i As Integer = 1 To 10
            ' Colours are compared by full ARGB, alpha included, and if two palette slots share a
            ' colour the lower slot's text wins.
            If c.ToArgb = ColorColor(i).ToArgb Then Return ColorText(i)
        Next
        Return ""
    End Function
#End Region

#Region "Properties"
    Private Sub UpdateFrameProperty(ByVal i As Integer)
        ' Clearing first means a hidden frame leaves the grid empty instead of still showing the
        ' previous selection.
        PanelPropertyGrid.SelectedObject = Nothing
        If cPanel(i).Visible Then PanelPropertyGrid.SelectedObject = cPanelFrameProperty.Create(strsifTag3, i, PopUpLocation)
        PanelPropertyGrid.BringToFront()
        C1DockingTab1.SelectedTab = c1dtpProperties1
    End Sub
#End Region

End Class
