' Builds the text strings used to draw panel symbols. Most of them read the first panel cPanel(0)
' and the tile array cTile. 2D and 3D symbol names are formed by joining a prefix, a height or
' fixed code, the width and a suffix, with no separator. Other functions pick layer names and pad
' colour names, compute Z offsets for stacked pads and for the parts on top, and fill block
' attribute tag, prompt, value and justification sets. FindAttribute and TextPlacementLocation use
' the same attribute numbers 1 to 11. NextZPosition keeps its level heights in a Static array, so
' pad positions depend on earlier calls.
Imports SelreBex.v8
Imports LORRARIO.v8.cHWPanel

Partial Public Class frmBuilder
    Inherits Form

#Region "2D SYMBOL"
    ''' <summary>
    ''' The name is the 2D prefix plus "CI" or "CO", and InCanopy wins when both flags are set.
    ''' Width 48 with InCanopy gives "-HN48CI". With neither flag set, no branch assigns the result,
    ''' so the function returns Nothing.
    ''' </summary>
    Private Function Symbol2DName_Canopy(InCanopy As Boolean, OutCanopy As Boolean, PWidth As Integer) As String
        Dim PartName As String
        ' Trim turns the Integer width into its digit string before it reaches the String
        ' parameter.
        PartName = Symbol2DName_Prefx(Trim(PWidth))
        If InCanopy Then
            Symbol2DName_Canopy = PartName & "CI"
        ElseIf OutCanopy Then
            Symbol2DName_Canopy = PartName & "CO"
        End If
    End Function

    ''' <summary>
    ''' The name is the shared prefix plus "S_", so width 48 gives "-HN48S_".
    ''' </summary>
    Private Function Symbol2DName_ScreenTopper(PWidth As Integer) As String
        Symbol2DName_ScreenTopper = Symbol2DName_Prefx(Trim(PWidth)) & "S_"
    End Function

    ''' <summary>
    ''' Every 2D name starts with "-HN" followed directly by the width text.
    ''' </summary>
    Private Function Symbol2DName_Prefx(PWidth As String) As String
        Symbol2DName_Prefx = "-HN" & PWidth
    End Function
#End Region

#Region "3D SYMBOL NAME"
    ''' <summary>
    ''' The panel height comes first, then the width with no separator. A height of 42 and a width
    ''' of 30 give "-4230PF3".
    ''' </summary>
    Public Function SymbolName3D_Base(bwidth As Integer) As String

        Dim PHeight As Integer = cPanel(0).pHeightSTR
        SymbolName3D_Base = "-" & PHeight & bwidth & "PF3"
    End Function

    Public Function SymbolName3D_Glazed(glzWidth As Integer) As String
        ' Same layout as the base name but with the "PG3" suffix. CInt rounds a fractional height
        ' to the nearest integer before it is joined.
        SymbolName3D_Glazed = "-" & CInt(cPanel(0).pHeightSTR) & glzWidth & "PG3"
    End Function

    ''' <summary>
    ''' Door names always start with "-80" whatever the panel height. The suffix comes from the
    ''' swing and handle of cPanel(0): L/A gives DA3, L/K gives DB3, R/A gives DC3 and R/K gives
    ''' DD3. Width 36 with swing R and handle A gives "-8036DC3". Any other combination returns
    ''' Nothing.
    ''' </summary>
    Public Function SymbolName3D_Door(DoorWidth As Integer) As String
        Dim PartName As String
        PartName = "-80" & DoorWidth
        If cPanel(0).DoorSwing = DoorPanelSwing.L And cPanel(0).DoorHandle = DoorPanelHandle.A Then
            SymbolName3D_Door = PartName & "DA3"
        ElseIf cPanel(0).DoorSwing = DoorPanelSwing.L And cPanel(0).DoorHandle = DoorPanelHandle.K Then
            SymbolName3D_Door = PartName & "DB3"
        ElseIf cPanel(0).DoorSwing = DoorPanelSwing.R And cPanel(0).DoorHandle = DoorPanelHandle.A Then
            SymbolName3D_Door = PartName & "DC3"
        ElseIf cPanel(0).DoorSwing = DoorPanelSwing.R And cPanel(0).DoorHandle = DoorPanelHandle.K Then
            SymbolName3D_Door = PartName & "DD3"
        End If
    End Function

    Public Function LayerColor3D_Glazed() As String
        If cPanel(0).Type = PanelTypes.PT_GlassPanel Then

        End If
    End Function

    ''' <summary>
    ''' Screen topper names use the fixed "-16" prefix. FabricScreen wins over TranslucentScreen,
    ''' and with neither flag set the result is Nothing.
    ''' </summary>
    Private Function SymbolName3D_ScreenTopper(FabricScreen As Boolean, TranslucentScreen As Boolean, PWidth As Integer) As String
        Dim PartName As String
        PartName = "-16" & PWidth
        If FabricScreen Then
            SymbolName3D_ScreenTopper = PartName & "SF3"
        ElseIf TranslucentScreen Then
            SymbolName3D_ScreenTopper = PartName & "ST3"
        End If
    End Function

    ''' <summary>
    ''' Returns the Z at which the next part is placed. iHeight is Static, so one array is shared by
    ''' all calls and keeps its values between them. For a pad at level n, the call stores that
    ''' pad's top in iHeight(n) and returns iHeight(n-1) as its bottom. Pads must therefore be asked
    ''' for in ascending level order, or lower entries still hold values from earlier calls.
    ''' Example: panel height 42 and two tiles whose converted height is 16; level 2 stores 58 and
    ''' returns 42, then level 3 stores 74 and returns 58.
    ''' </summary>
    Private Function NextZPosition(isPad As Boolean, IsScreenToppers As Boolean, IsCanopy As Boolean, IsTopcap As Boolean, Optional padIndex As Integer = 0) As Integer
        Static iHeight(8) As Integer
        ' Index 0 is the fixed Z of a base pad, and index 1 is refreshed to the current panel
        ' height on every call, so level 2 always sits on the panel top.
        iHeight(0) = 6
        iHeight(1) = cPanel(0).pHeightSTR

        If isPad Then
            With cTile(padIndex)
                Dim iTileHeight As Integer
                iTileHeight = ConvertTileHeight_TH_STR(.TileHeight)
                iTileHeight = IIf(.TileHeight = HWPAD.TileHeights.height_24in, iTileHeight - 16, iTileHeight)

                ' A base pad always goes at Z 6, whatever its Level.
                If .IsBasePad Then
                    NextZPosition = iHeight(0)
                Else

                    ' A 32-inch markerboard fills two 16-unit slots. Level n sets iHeight(n) to
                    ' its top and iHeight(n-1) to 16 below that, and returns iHeight(n-2). Level 3
                    ' only records iHeight(2) as panel height plus 16 and returns the panel
                    ' height. A level outside the listed cases leaves the result at 0, the Integer
                    ' default.
                    If .Type = HWPAD.TileTypes.Markerboard And .TileHeight = HWPAD.TileHeights.height_32in Then
                        Select Case .Level
                            Case 3
                                iHeight(2) = iHeight(1) + 16
                                NextZPosition = iHeight(1)
                            Case 4
                                iHeight(4) = iHeight(2) + ConvertTileHeight_TH_STR(.TileHeight)
                                iHeight(3) = iHeight(4) - 16
                                NextZPosition = iHeight(2)
                            Case 5
                                iHeight(5) = iHeight(3) + ConvertTileHeight_TH_STR(.TileHeight)
                                iHeight(4) = iHeight(5) - 16
                                NextZPosition = iHeight(3)
                            Case 6
                                iHeight(6) = iHeight(4) + ConvertTileHeight_TH_STR(.TileHeight)
                                iHeight(5) = iHeight(6) - 16
                                NextZPosition = iHeight(4)
                            Case 7
                                iHeight(7) = iHeight(5) + ConvertTileHeight_TH_STR(.TileHeight)
                                iHeight(6) = iHeight(7) - 16
                                NextZPosition = iHeight(5)
                        End Select

                    Else
                        ' Any other pad stacks directly on the level below it. Levels outside 2 to
                        ' 7 match no case and return 0.
                        Select Case .Level
                            Case 2
                                iHeight(2) = iHeight(1) + ConvertTileHeight_TH_STR(.TileHeight)
                                NextZPosition = iHeight(1)
                            Case 3
                                iHeight(3) = iHeight(2) + ConvertTileHeight_TH_STR(.TileHeight)
                                NextZPosition = iHeight(2)
                            Case 4
                                iHeight(4) = iHeight(3) + ConvertTileHeight_TH_STR(.TileHeight)
                                NextZPosition = iHeight(3)
                            Case 5
                                iHeight(5) = iHeight(4) + ConvertTileHeight_TH_STR(.TileHeight)
                                NextZPosition = iHeight(4)
                            Case 6
                                iHeight(6) = iHeight(5) + ConvertTileHeight_TH_STR(.TileHeight)
                                NextZPosition = iHeight(5)
                            Case 7
                                iHeight(7) = iHeight(6) + ConvertTileHeight_TH_STR(.TileHeight)
                                NextZPosition = iHeight(6)
                        End Select
                    End If


                End If
            End With
        Else
            ' Parts on top are placed down from the total height shown in lblTotalHeight. CInt
            ' throws InvalidCastException if that label does not hold a number.
            If IsScreenToppers Then
                If boolCanopyAdded Then
                    ' With a canopy added, the topper sits one more 16-unit slot down, so a total
                    ' of 74 gives 42 instead of 58.
                    NextZPosition = CInt(lblTotalHeight.Text) - 32
                Else
                    NextZPosition = CInt(lblTotalHeight.Text) - 16
                End If

            ElseIf IsCanopy Then
                NextZPosition = CInt(lblTotalHeight.Text) - 16
            ElseIf IsTopcap Then
                ' The top cap drops 16 for each of canopy and topper that is present. A total of
                ' 74 gives 42 with both, 58 with one and 74 with neither. If none of the three
                ' part flags is set, the result is 0.
                If boolCanopyAdded And boolTopperAdded Then
                    NextZPosition = CInt(lblTotalHeight.Text) - 32
                ElseIf boolCanopyAdded And boolTopperAdded = False Then
                    NextZPosition = CInt(lblTotalHeight.Text) - 16
                ElseIf boolCanopyAdded = False And boolTopperAdded Then
                    NextZPosition = CInt(lblTotalHeight.Text) - 16
                Else
                    NextZPosition = lblTotalHeight.Text
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Only a door panel gets a layer name. Surface L picks the first name and any other surface
    ''' the second; for any other panel type the result is Nothing.
    ''' </summary>
    Public Function LayerColor3D_Door() As String
        If cPanel(0).Type = PanelTypes.PT_Door Then
            If cPanel(0).DoorSurface = DoorPanelSurface.L Then
                LayerColor3D_Door = "HW3DOORLAM-254"
            Else
                LayerColor3D_Door = "HW3DOORWOOD-044"
            End If
        End If
    End Function

    Public Function LayerColor3D_TopCap() As String
        ' A top cap code of "N" returns Nothing. "W" picks the first layer name and any other code
        ' the second.
        If cPanel(0).TopCap <> "N" Then
            If cPanel(0).TopCap = "W" Then
                LayerColor3D_TopCap = "HW3TOPCAPWOOD-044"
            Else
                LayerColor3D_TopCap = "HW3TOPCAPPNTD-254"
            End If

        End If
    End Function

    ''' <summary>
    ''' Canopy 3D names use the fixed "-16" prefix plus the width. InsideCanopy wins, and with
    ''' neither flag set the result is Nothing.
    ''' </summary>
    Private Function SymbolName3D_Canopy(InsideCanopy As Boolean, OutsideCanopy As Boolean, PWidth As Integer) As String
        Dim PartName As String
        PartName = "-16" & PWidth
        If InsideCanopy Then
            SymbolName3D_Canopy = PartName & "CI3"
        ElseIf OutsideCanopy Then
            SymbolName3D_Canopy = PartName & "CO3"
        End If
    End Function

    ''' <summary>
    ''' Only placed tiles get a name. The name is "-", the converted tile height and the pad width,
    ''' then a suffix chosen by tile type. A markerboard with a converted height of 16 and a width
    ''' of 30 gives "-1630PM3". Several types share "PF3", and single and double glazed types share
    ''' "PS3". Unplaced tiles and types not listed return Nothing.
    ''' </summary>
    Public Function SymbolName3D_Pads(PadWidth As Integer, Padcounter As Integer) As String
        If cTile(Padcounter).Placed Then
            Dim TileHeight As String
            Dim strPartName As String
            TileHeight = ConvertTileHeight_TH_STR(cTile(Padcounter).TileHeight)
            strPartName = "-" & TileHeight & PadWidth
            With cTile(Padcounter)
                Select Case .Type
                    Case HWPAD.TileTypes.Acoustic, HWPAD.TileTypes.Fabric, HWPAD.TileTypes.Painted, HWPAD.TileTypes.Fabric_Hard, HWPAD.TileTypes.Wood, HWPAD.TileTypes.Special, HWPAD.TileTypes.Monolithic_Removable
                        SymbolName3D_Pads = strPartName & "PF3"
                    Case HWPAD.TileTypes.Wood_Sets
                        SymbolName3D_Pads = strPartName & "PF3"
                    Case HWPAD.TileTypes.Technolegy_Fab
                        SymbolName3D_Pads = strPartName & "P43"
                    Case HWPAD.TileTypes.Markerboard
                        SymbolName3D_Pads = strPartName & "PM3"
                    Case HWPAD.TileTypes.Open_PT
                        SymbolName3D_Pads = strPartName & "PP3"
                    Case HWPAD.TileTypes.Glazed_DblBronzed, HWPAD.TileTypes.Glazed_DblClear, HWPAD.TileTypes.Glazed_DblFrosted
                        SymbolName3D_Pads = strPartName & "PS3"
                    Case HWPAD.TileTypes.Glazed_SnglBronzed, HWPAD.TileTypes.Glazed_SnglClear, HWPAD.TileTypes.Glazed_SnglFrosted
                        SymbolName3D_Pads = strPartName & "PS3"
                    Case HWPAD.TileTypes.Slat
                        SymbolName3D_Pads = strPartName & "PR3"
                    Case HWPAD.TileTypes.Perforated
                        SymbolName3D_Pads = strPartName & "PH3"
                    Case HWPAD.TileTypes.Technolegy_Slat
                        SymbolName3D_Pads = strPartName & "PI3"
                    Case HWPAD.TileTypes.Translucent
                        SymbolName3D_Pads = strPartName & "PT3"
                    Case HWPAD.TileTypes.Scrim
                        SymbolName3D_Pads = strPartName & "PF3"
                    Case HWPAD.TileTypes.Off_Mdl_Fabric, HWPAD.TileTypes.Off_Mdl_Acoustic, HWPAD.TileTypes.Off_Mdl_Painted, HWPAD.TileTypes.Off_Mdl_Wood
                        SymbolName3D_Pads = strPartName & "PD3"
                    Case HWPAD.TileTypes.Off_Mdl_Perforated
                        SymbolName3D_Pads = strPartName & "PJ3"
                    Case HWPAD.TileTypes.Off_Mdl_Translucent
                        SymbolName3D_Pads = strPartName & "PK3"
                End Select
            End With
        End If
    End Function

    ''' <summary>
    ''' Top cap names use the fixed "-00" prefix. Code "G" gives "TG3", any other code except "N"
    ''' gives "T_3", and "N" returns Nothing.
    ''' </summary>
    Private Function SymbolName3D_TopCap(PWidth As Integer) As String
        Dim PartName As String
        PartName = "-00" & PWidth
        If cPanel(0).TopCap <> "N" Then
            If cPanel(0).TopCap = "G" Then
                SymbolName3D_TopCap = PartName & "TG3"
            Else
                SymbolName3D_TopCap = PartName & "T_3"
            End If
        End If
    End Function

    ''' <summary>
    ''' Sets the ByRef offsets for the attribute number that FindAttribute also uses. Z is 0 in
    ''' every case, and a number not listed leaves X, Y and Z as the caller passed them. In case 3,
    ''' iWidth / 2 is a Double rounded to an even Integer on assignment, so width 31 gives X 16 and
    ''' width 29 gives X 14; depth 2 then gives Y 8.
    ''' </summary>
    Private Sub TextPlacementLocation(iAttribute As Integer, iWidth As Integer, iDepth As Integer, ByRef X As Integer, ByRef Y As Integer, ByRef Z As Integer)
        Select Case iAttribute
            Case 1, 4, 8, 9, 10, 11
                X = 0
                Y = 0
                Z = 0
            Case 2
                X = 0
                Y = -1
                Z = 0
            Case 3
                X = iWidth / 2
                Y = iDepth + 6
                Z = 0
            Case 5
                X = 0
                Y = iDepth
                Z = 0
            Case 6
                X = iWidth
                Y = iDepth
                Z = 0
            Case 7
                X = iWidth
                Y = 0
                Z = 0
        End Select
    End Sub

    ''' <summary>
    ''' Checks the ten palette entries ColorColor(1) to ColorColor(10) in order, so if two entries
    ''' are equal the lower index wins. A match gives "FABn-" plus the name cColor.FindACAD_Color
    ''' returns for that entry. Color equality in System.Drawing also compares named-colour state,
    ''' so a named colour does not equal the same ARGB built with FromArgb.
    ''' </summary>
    Public Function FindPadColor(TheColor As System.Drawing.Color, Optional Index As Integer = 0) As String
        If TheColor = ColorColor(1) Then
            FindPadColor = "FAB1" & "-" & cColor.FindACAD_Color(ColorColor(1))
        ElseIf TheColor = ColorColor(2) Then
            FindPadColor = "FAB2" & "-" & cColor.FindACAD_Color(ColorColor(2))
        ElseIf TheColor = ColorColor(3) Then
            FindPadColor = "FAB3" & "-" & cColor.FindACAD_Color(ColorColor(3))
        ElseIf TheColor = ColorColor(4) Then
            FindPadColor = "FAB4" & "-" & cColor.FindACAD_Color(ColorColor(4))
        ElseIf TheColor = ColorColor(5) Then
            FindPadColor = "FAB5" & "-" & cColor.FindACAD_Color(ColorColor(5))
        ElseIf TheColor = ColorColor(6) Then
            FindPadColor = "FAB6" & "-" & cColor.FindACAD_Color(ColorColor(6))
        ElseIf TheColor = ColorColor(7) Then
            FindPadColor = "FAB7" & "-" & cColor.FindACAD_Color(ColorColor(7))
        ElseIf TheColor = ColorColor(8) Then
            FindPadColor = "FAB8" & "-" & cColor.FindACAD_Color(ColorColor(8))
        ElseIf TheColor = ColorColor(9) Then
            FindPadColor = "FAB9" & "-" & cColor.FindACAD_Color(ColorColor(9))
        ElseIf TheColor = ColorColor(10) Then
            FindPadColor = "FAB10" & "-" & cColor.FindACAD_Color(ColorColor(10))
        ElseIf TheColor = cColor.tileColorGlazed Then
            FindPadColor = "CLR-111"
        ElseIf TheColor = cColor.tileColorPerforated Then
            FindPadColor = "PNTD-008"
        ElseIf TheColor = cColor.tileColorOpen Then

            ' The open tile colour is shared, so the tile type at Index picks the name. Any type
            ' other than open or scrim leaves the result as Nothing.
            Select Case cTile(Index).Type
                Case HWPAD.TileTypes.Open_PT, HWPAD.TileTypes.Open_PT_Back
                    FindPadColor = "OPEN-254"
                Case HWPAD.TileTypes.Scrim
                    FindPadColor = "SCRIM-254"


            End Select

        ElseIf TheColor = cColor.tileColorWhiteboard Then
            FindPadColor = "MRKR-255"

        ElseIf TheColor = cColor.tileColorWood Then
            FindPadColor = "WOOD-044"
        ElseIf TheColor = cColor.tileColorSpecial Then
            FindPadColor = "SPCL-050"

        ElseIf TheColor = cColor.tileColorGlazed Then
            FindPadColor = "GLS-131"
        Else
            ' Any colour that matched nothing above gets this fixed fallback name.
            FindPadColor = "????-008"
        End If
    End Function

    ''' <summary>
    ''' Joins nine hyphen-separated fields in this order: width, total height, top cap code, model
    ''' code, panel height, stack-on count, stack-on height code, off-modular flag and utility bay
    ''' flag. Width 30, panel height 42, stack-on height 16, top cap "W", a standard panel with a
    ''' non-open base and one stack-on with neither flag set give "30-58-W-K-42-1-16-0-0".
    ''' </summary>
    Public Function FindAtrValue(Widthh As Integer, OffModular As String, UtilityBay As String) As String
        Dim FindHeight As Integer
        Dim FindTopCap As String
        Dim FindModel As String
        Dim FindStackOns As String
        Dim StackOnHeight As Integer
        Dim HEIGHT As Integer

        FindHeight = cPanel(0).pHeightSTR
        StackOnHeight = cPanel(0).Find_TotalHeight_StackOnsSTR
        HEIGHT = FindHeight + StackOnHeight
        ' The 10-inch flag is checked before the FTC flag, and "16" is the default. A stack-on
        ' count of zero gives "0" whatever the flags are.
        Select Case cPanel(0).StackOnCount
            Case Is > 0
                If bool10InchAdded Then
                    FindStackOns = "10"
                ElseIf boolFTCAdded Then
                    FindStackOns = "24"
                Else
                    FindStackOns = "16"
                End If
            Case Else
                FindStackOns = "0"
        End Select
        FindTopCap = cPanel(0).TopCap
        ' Monolithic and glass panels follow the same rule, "MO" on an open base and "M"
        ' otherwise. Doors are always "M", and every other type is "K" or "KO".
        If cPanel(0).Type = PanelTypes.PT_Monolithic Then
            If cPanel(0).Base_PowerType = PowerTypes.PW_OpenBase Then
                FindModel = "MO"
            Else
                FindModel = "M"
            End If
        ElseIf cPanel(0).Type = PanelTypes.PT_GlassPanel Then
            If cPanel(0).Base_PowerType = PowerTypes.PW_OpenBase Then
                FindModel = "MO"
            Else
                FindModel = "M"
            End If
        ElseIf cPanel(0).Type = PanelTypes.PT_Door Then
            FindModel = "M"
        Else
            If cPanel(0).Base_PowerType = PowerTypes.PW_OpenBase Then
                FindModel = "KO"
            Else
                FindModel = "K"
            End If
        End If

        FindAtrValue = Widthh & "-" & HEIGHT & "-" & FindTopCap & "-" & FindModel & "-" & FindHeight & "-" & cPanel(0).StackOnCount & "-" & FindStackOns & "-" & OffModular & "-" & UtilityBay

    End Function

    ''' <summary>
    ''' Looks at outside slots 1 to 7 and maps each found slot to its tile through PadOutside. It
    ''' returns "1" at the first tile whose type lies in the enum range Off_Mdl_Fabric to
    ''' Off_Mdl_Wood. That range test depends on the order of the enum members. Exit For leaves the
    ''' loop even from inside the Select and With blocks.
    ''' </summary>
    Private Function FindAttriValue_OutSide_OffModular() As String
        Dim i As Integer
        FindAttriValue_OutSide_OffModular = "0"
        For i = 1 To 7
            If FoundOutside(i) Then
                With cTile(PadOutside(i))
                    Select Case .Type
                        Case HWPAD.TileTypes.Off_Mdl_Fabric To HWPAD.TileTypes.Off_Mdl_Wood
                            FindAttriValue_OutSide_OffModular = "1"
                            Exit For
                    End Select
                End With
            End If
        Next

    End Function

    ''' <summary>
    ''' Same scan as the outside version, but over FoundInside and PadInside.
    ''' </summary>
    Private Function FindAttriValue_Inside_OffModular() As String
        Dim i As Integer
        FindAttriValue_Inside_OffModular = "0"
        For i = 1 To 7
            If FoundInside(i) Then
                With cTile(PadInside(i))
                    Select Case .Type
                        Case HWPAD.TileTypes.Off_Mdl_Fabric To HWPAD.TileTypes.Off_Mdl_Wood
                            FindAttriValue_Inside_OffModular = "1"
                            Exit For
                    End Select
                End With
            End If
        Next
    End Function

    ''' <summary>
    ''' Inside slots give "1" as soon as one found tile is a Technolegy_Slat, and "0" when none is.
    ''' </summary>
    Private Function FindAttriValue_InSide_UtilityBay() As String
        Dim i As Integer
        FindAttriValue_InSide_UtilityBay = "0"
        For i = 1 To 7
            If FoundInside(i) Then
                With cTile(PadInside(i))
                    Select Case .Type
                        Case HWPAD.TileTypes.Technolegy_Slat
                            FindAttriValue_InSide_UtilityBay = "1"
                            Exit For
                    End Select
                End With
            End If
        Next

    End Function

    ''' <summary>
    ''' Same slat test over the outside slots.
    ''' </summary>
    Private Function FindAttriValue_OutSide_UtilityBay() As String
        Dim i As Integer
        FindAttriValue_OutSide_UtilityBay = "0"
        For i = 1 To 7
            If FoundOutside(i) Then
                With cTile(PadOutside(i))
                    Select Case .Type
                        Case HWPAD.TileTypes.Technolegy_Slat
                            FindAttriValue_OutSide_UtilityBay = "1"
                            Exit For
                    End Select
                End With
            End If
        Next
    End Function

    ''' <summary>
    ''' Fills the four ByRef outputs for attribute numbers 1 to 11, and a number not listed leaves
    ''' them unchanged. Number 4 uses the inside flags. Numbers 5 to 7 all use the outside flags, so
    ''' they get the same value for the same width. Numbers 9 to 11 get empty values.
    ''' </summary>
    Public Sub FindAttribute(iAttribute As Integer, ByRef sAttrTag As String, ByRef sAttrPrompt As String, ByRef sAttrVal As String, ByRef sAttrAj As String, iWid As Integer)
        Select Case iAttribute
            Case 1
                sAttrTag = "PARTNUMB"
                sAttrPrompt = "Part Number"
                ' The width digits come first, then SavedFileName and ".SIF". Width 30 with a
                ' saved name of "ABC" gives "30ABC.SIF".
                sAttrVal = iWid & SavedFileName & ".SIF"
                sAttrAj = "BC"
            Case 2
                sAttrTag = "QUANT"
                sAttrPrompt = "Quantity"
                sAttrVal = "1"
                sAttrAj = "BC"
            Case 3
                sAttrTag = "ITEXT"
                sAttrPrompt = "Install Text"
                sAttrVal = iWid & SavedFileName
                sAttrAj = "MC"
            Case 4
                sAttrTag = "P1"
                sAttrPrompt = "Enh1"
                sAttrVal = FindAtrValue(iWid, FindAttriValue_Inside_OffModular, FindAttriValue_InSide_UtilityBay)
                sAttrAj = ""
            Case 5
                sAttrTag = "P2"
                sAttrPrompt = "Enh2"

                sAttrVal = FindAtrValue(iWid, FindAttriValue_OutSide_OffModular, FindAttriValue_OutSide_UtilityBay)

                sAttrAj = ""
            Case 6
                sAttrTag = "P3"
                sAttrPrompt = "Enh3"
                sAttrVal = FindAtrValue(iWid, FindAttriValue_OutSide_OffModular, FindAttriValue_OutSide_UtilityBay)
                sAttrAj = ""
            Case 7
                sAttrTag = "P4"
                sAttrPrompt = "Enh4"
                sAttrVal = FindAtrValue(iWid, FindAttriValue_OutSide_OffModular, FindAttriValue_OutSide_UtilityBay)
                sAttrAj = ""
            Case 8
                sAttrTag = "TYPE"
                sAttrPrompt = "TYPE Path"
                ' The folder is joined with a backslash, then the width digits, strPanelTypeName
                ' and ".sif".
                sAttrVal = strTheSIFFiles_Dir & "\" & iWid & strPanelTypeName & ".sif"
                sAttrAj = "BC"
            Case 9
                sAttrTag = "PST1"
                sAttrPrompt = "Tag 1"
                sAttrVal = ""
                sAttrAj = "BC"
            Case 10
                sAttrTag = "PST2"
                sAttrPrompt = "Tag 2"
                sAttrVal = ""
                sAttrAj = "BC"
            Case 11
                sAttrTag = "PST3"
                sAttrPrompt = "Tag 3"
                sAttrVal = ""
                sAttrAj = "BC"
        End Select

    End Sub
#End Region

End Class
