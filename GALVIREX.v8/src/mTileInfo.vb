' Converts tile heights, types and panel sides between enum values and short text, builds tile
' part numbers, maps a vertical position to a level number, and finds, checks and resets entries
' of the shared cTile collection. The search, the placed check and the part-number lookup all read
' cTile by index, and the two scans cover only indices 0 through 19. ClearTile sets Placed to
' False, which makes that index eligible again in FindAvailableTileIndex and stops it counting in
' CheckIfTilesPlaced. The public fields are shared state kept alongside these routines.
Imports DragButtonLib.v8

Module mTileInfo 'Includes ALL functions dealing with the properties of the trays.
    Public boolDeletingErrorTile As Boolean
    Public IntcurrentTile As Short
    Public CursorLeft As Integer
    Public CursorTop As Integer
    'below: searches tiles 0 to 19 to see if it has not yet been placed
    Public Function FindAvailableTileIndex() As Short
        ' Any runtime error raised while a tile is read does not reach the caller; execution
        ' continues with the following statement.
        On Error Resume Next
        Dim idx As Short
        For idx = 0 To 19
            ' A tile counts as free when Placed is False, and the lowest free index wins, so index
            ' 3 is returned over 7 when both are free.
            If cTile(idx).Placed = False Then
                Return idx
            End If
        Next idx
        ' 100 lies outside 0 to 19, so a caller can tell that every scanned tile is already
        ' placed.
        Return 100
    End Function

    'below: I need to translate the text to enum or enum to text
    Public Function ConvertTileHeight_TH_STR(TileHeight As HCPAD.TileHeights) As String
        ' Heights are always two characters, so 8 becomes "08"; these are exactly the keys
        ' ConvertTileHeight_STR_TH accepts, so the two functions round-trip.
        Select Case TileHeight
            Case HCPAD.TileHeights.TH_8
                Return "08"
            Case HCPAD.TileHeights.TH_16
                Return "16"
            Case HCPAD.TileHeights.TH_24
                Return "24"
            Case HCPAD.TileHeights.TH_32
                Return "32"
            Case HCPAD.TileHeights.TH_40
                Return "40"
            Case HCPAD.TileHeights.TH_48
                Return "48"
            Case HCPAD.TileHeights.TH_56
                Return "56"
            Case HCPAD.TileHeights.TH_64
                Return "64"
            Case HCPAD.TileHeights.TH_72
                Return "72"
            ' An unlisted height gives Nothing rather than an empty string.
            Case Else
                Return Nothing
        End Select
    End Function
    'below: I need to translate the text to enum or enum to text
    Public Function ConvertTileHeight_STR_TH(TileHeight As String) As HCPAD.TileHeights
        ' Matching is exact, so "8" or " 08" does not equal "08" and falls through to Case Else.
        Select Case TileHeight
            Case "08"
                Return HCPAD.TileHeights.TH_8
            Case "16"
                Return HCPAD.TileHeights.TH_16
            Case "24"
                Return HCPAD.TileHeights.TH_24
            Case "32"
                Return HCPAD.TileHeights.TH_32
            Case "40"
                Return HCPAD.TileHeights.TH_40
            Case "48"
                Return HCPAD.TileHeights.TH_48
            Case "56"
                Return HCPAD.TileHeights.TH_56
            Case "64"
                Return HCPAD.TileHeights.TH_64
            Case "72"
                Return HCPAD.TileHeights.TH_72
            ' Nothing converts to the enum's zero value here, so an unknown string silently yields
            ' that member instead of raising an error.
            Case Else
                Return Nothing
        End Select
    End Function
    'below: I need to translate the text to enum or enum to text
    Public Function ConvertTileType_Num_TT(ByVal TypeNumber As Integer) As HCPAD.TileTypes
        ' A number with no matching member, for example 999, shows a message box and falls back to
        ' None_PT instead of being cast to an undefined value.
        If Not [Enum].IsDefined(GetType(HCPAD.TileTypes), TypeNumber) Then
            MsgBox(CStr(TypeNumber) & " is not defined.")
            Return HCPAD.TileTypes.None_PT
        End If
        ' The cast happens only after the check, so the result is always a named member.
        Return CType(TypeNumber, HCPAD.TileTypes)
    End Function

    Public Function ConvertTileLocation_Str(tl As PBDragButton.PanelLocations) As String
        ' Every value other than Inside, including None_TL, is reported as "Out".
        If tl = PBDragButton.PanelLocations.Inside Then
            Return "In"
        End If
        Return "Out"
    End Function

    Public Function ConvertTileType_TT_STR(ttype As HCPAD.TileTypes) As String
        Select Case ttype
            Case HCPAD.TileTypes.None_PT
                Return "None"
            Case HCPAD.TileTypes.Fabric
                Return "Fabric"
            Case HCPAD.TileTypes.Slat
                Return "Slat"
            Case HCPAD.TileTypes.Markerboard
                Return "Markerboard"
            Case HCPAD.TileTypes.Technology_Fab_Dbl
                Return "Fab. Tech. Dbl"
            Case HCPAD.TileTypes.Wood
                Return "Wood"
            Case HCPAD.TileTypes.Special
                Return "Special"
            Case HCPAD.TileTypes.Open
                Return "Open"
            Case HCPAD.TileTypes.Glass
                Return "Glass"
            ' Left and right variants share one "Sng" label, so this text cannot be turned back
            ' into a side.
            Case HCPAD.TileTypes.Technology_Fab_L
                Return "Fab. Tech. Sng"
            Case HCPAD.TileTypes.Technology_Fab_R
                Return "Fab. Tech. Sng"
            Case HCPAD.TileTypes.Fabric_Green
                Return "Fabric Green"
            Case HCPAD.TileTypes.Technology_FabGreen_Dbl
                Return "Fab. Grn. Tech. Dbl"
            Case HCPAD.TileTypes.Technology_FabGreen_L
                Return "Fab. Grn. Tech. Sng"
            Case HCPAD.TileTypes.Technology_FabGreen_R
                Return "Fab. Grn. Tech. Sng"
            Case HCPAD.TileTypes.Technology_Wood_Dbl
                Return "Wood Tech. Dbl"
            Case HCPAD.TileTypes.Technology_Wood_L
                Return "Wood Tech. Sng"
            Case HCPAD.TileTypes.Technology_Wood_R
                Return "Wood Tech. Sng"
            Case HCPAD.TileTypes.Technology_Slat_Dbl
                Return "Slat Tech. Dbl"
            Case HCPAD.TileTypes.Technology_Slat_L
                Return "Slat Tech. Sng"
            Case HCPAD.TileTypes.Technology_Slat_R
                Return "Slat Tech. Sng"
            Case HCPAD.TileTypes.Laminate
                Return "Laminate"
            Case HCPAD.TileTypes.Technology_Laminate_Dbl
                Return "Laminate Tech. Dbl"
            Case HCPAD.TileTypes.Technology_Laminate_L
                Return "Laminate Tech. Sng"
            Case HCPAD.TileTypes.Technology_Laminate_R
                Return "Laminate Tech. Sng"
            Case HCPAD.TileTypes.Steel
                Return "Steel"
            Case HCPAD.TileTypes.MatchedWoodSet
                Return "Matched Wood Set"
            ' Unlisted types give an empty string, unlike the height conversion, which gives
            ' Nothing.
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' The tile type comes from cTile(Index), while height and width are joined exactly as given;
    ''' for a Fabric tile with "16" and "30" the result is "VZTI-1630-FNN".
    ''' </summary>
    Public Function FindPartNumber_Tile(Index As Integer, TheHeight As String, TheWidth As String) As String
        Dim strMatchedSetTrimHT As String = "", strTempPN As String, ZZtrimAmt As Integer
        Select Case cTile(Index).Type
            ' A tile with no type, like any type not listed (Case Else), has no part number and
            ' yields an empty string.
            Case HCPAD.TileTypes.None_PT
                Return ""
            Case HCPAD.TileTypes.Open
                ' Each standard number is "VZTI-" plus height, width and a three-letter code whose
                ' last letter is always N and whose middle letter is N for plain types, 2 for Dbl,
                ' L for left and R for right.
                Return "VZTI-" & TheHeight & TheWidth & "-ONN"
            Case HCPAD.TileTypes.Glass
                Return "VZTI-" & TheHeight & TheWidth & "-YNN"
            Case HCPAD.TileTypes.Fabric
                Return "VZTI-" & TheHeight & TheWidth & "-FNN"
            Case HCPAD.TileTypes.Technology_Fab_Dbl
                Return "VZTI-" & TheHeight & TheWidth & "-F2N"
            Case HCPAD.TileTypes.Technology_Fab_L
                Return "VZTI-" & TheHeight & TheWidth & "-FLN"
            Case HCPAD.TileTypes.Technology_Fab_R
                Return "VZTI-" & TheHeight & TheWidth & "-FRN"
            Case HCPAD.TileTypes.Fabric_Green
                Return "VZTI-" & TheHeight & TheWidth & "-GNN"
            Case HCPAD.TileTypes.Technology_FabGreen_Dbl
                Return "VZTI-" & TheHeight & TheWidth & "-G2N"
            Case HCPAD.TileTypes.Technology_FabGreen_L
                Return "VZTI-" & TheHeight & TheWidth & "-GLN"
            Case HCPAD.TileTypes.Technology_FabGreen_R
                Return "VZTI-" & TheHeight & TheWidth & "-GRN"
            Case HCPAD.TileTypes.Slat
                Return "VZTI-" & TheHeight & TheWidth & "-JNN"
            Case HCPAD.TileTypes.Technology_Slat_Dbl
                Return "VZTI-" & TheHeight & TheWidth & "-J2N"
            Case HCPAD.TileTypes.Technology_Slat_L
                Return "VZTI-" & TheHeight & TheWidth & "-JLN"
            Case HCPAD.TileTypes.Technology_Slat_R
                Return "VZTI-" & TheHeight & TheWidth & "-JRN"
            Case HCPAD.TileTypes.Markerboard
                Return "VZTI-" & TheHeight & TheWidth & "-MNN"
            Case HCPAD.TileTypes.Steel
                Return "VZTI-" & TheHeight & TheWidth & "-PNN"
            Case HCPAD.TileTypes.Wood
                Return "VZTI-" & TheHeight & TheWidth & "-WNN"
            Case HCPAD.TileTypes.Technology_Wood_Dbl
                Return "VZTI-" & TheHeight & TheWidth & "-W2N"
            Case HCPAD.TileTypes.Technology_Wood_L
                Return "VZTI-" & TheHeight & TheWidth & "-WLN"
            Case HCPAD.TileTypes.Technology_Wood_R
                Return "VZTI-" & TheHeight & TheWidth & "-WRN"
            Case HCPAD.TileTypes.Laminate
                Return "VZTI-" & TheHeight & TheWidth & "-DNN"
            Case HCPAD.TileTypes.Technology_Laminate_Dbl
                Return "VZTI-" & TheHeight & TheWidth & "-D2N"
            Case HCPAD.TileTypes.Technology_Laminate_L
                Return "VZTI-" & TheHeight & TheWidth & "-DLN"
            Case HCPAD.TileTypes.Technology_Laminate_R
                Return "VZTI-" & TheHeight & TheWidth & "-DRN"
            Case HCPAD.TileTypes.Special
                ' Special tiles use a different prefix and no code, for example "Special-1630".
                Return "Special-" & TheHeight & TheWidth
            Case HCPAD.TileTypes.MatchedWoodSet
                ' The height is raised by 10 before the suffix is chosen, so "24" becomes "34"
                ' and, with width "30", gives "VZTQ-3430-ZZ". TheHeight is passed ByVal, so the
                ' caller's string is not changed, and a non-numeric height makes CShort throw.
                ZZtrimAmt = 10
                TheHeight = CStr(CShort(TheHeight) + ZZtrimAmt)
                ' Only the shifted values listed get a suffix: source heights 24 or 32 give -ZZ,
                ' 40 or 48 give -ZZZ, 56 or 64 give -ZZZZ; "08" becomes "18" and "72" becomes
                ' "82", both without a suffix, as in "VZTQ-1830".
                Select Case TheHeight
                    Case "34", "42"
                        strMatchedSetTrimHT = "-ZZ"
                    Case "50", "58"
                        strMatchedSetTrimHT = "-ZZZ"
                    Case "66", "74"
                        strMatchedSetTrimHT = "-ZZZZ"
                End Select
                strTempPN = "VZTQ-" & TheHeight & TheWidth & strMatchedSetTrimHT
                Return strTempPN
            Case Else
                Return ""
        End Select
    End Function

    '******************************************************************************************************************************

    Public Function CheckTileLevel(tileTop As Integer) As Short
        'Returns the LEVEL if found, and 0 if not valid position. (checks the tops of the tiles only)

        If tileTop >= (Tile_Level1 + Tile_Level2) / 2 Then
            ' Each boundary is the midpoint between two neighbouring level values and the tests
            ' run from level 1 downward; with Tile_Level1 = 500 and Tile_Level2 = 400, any top at
            ' or above 450 is level 1. The / operator gives a Double, so a midpoint may be
            ' fractional.
            Return 1
        ElseIf tileTop <= (Tile_Level1 + Tile_Level2) / 2 And tileTop >= (Tile_Level2 + Tile_Level3) / 2 Then
            ' A top exactly on a midpoint meets the earlier branch first, so it takes the
            ' lower-numbered level.
            Return 2
        ElseIf tileTop <= (Tile_Level2 + Tile_Level3) / 2 And tileTop >= (Tile_Level3 + Tile_Level4) / 2 Then
            Return 3
        ElseIf tileTop <= (Tile_Level3 + Tile_Level4) / 2 And tileTop >= (Tile_Level4 + Tile_Level5) / 2 Then
            Return 4
        ElseIf tileTop <= (Tile_Level4 + Tile_Level5) / 2 And tileTop >= (Tile_Level5 + Tile_Level6) / 2 Then
            Return 5
        ElseIf tileTop <= (Tile_Level5 + Tile_Level6) / 2 And tileTop >= (Tile_Level6 + Tile_Level7) / 2 Then
            Return 6
        ElseIf tileTop <= (Tile_Level6 + Tile_Level7) / 2 And tileTop >= (Tile_Level7 + Tile_Level8) / 2 Then
            Return 7
        ElseIf tileTop <= (Tile_Level7 + Tile_Level8) / 2 And tileTop >= (Tile_Level8 + Tile_Level9) / 2 Then
            Return 8
        ElseIf tileTop <= (Tile_Level8 + Tile_Level9) / 2 And tileTop >= (Tile_Level9 + Tile_Level10) / 2 Then
            Return 9
        ElseIf tileTop <= (Tile_Level9 + Tile_Level10) Then
            Return 10
        Else
            ' 0 means the top matched none of the tested ranges.
            Return 0
        End If

    End Function

    Public Function CheckIfTilesPlaced() As Boolean
        Dim Index As Short
        ' Scans the same 0 to 19 range as FindAvailableTileIndex and stops at the first placed
        ' tile; with none placed it returns False.
        For Index = 0 To 19
            If cTile(Index).Placed Then
                Return True
            End If
        Next

        Return False
    End Function
    'This will iinitialize the tile being cleared
    '--------------------------------------------
    Public Sub ClearTile(Index As Integer)
        ' The tile is hidden but left enabled so it can be reused; 32000 in the current and placed
        ' positions and -1 in both levels mark it as cleared, and -1 differs from every result of
        ' CheckTileLevel, which range from 0 to 10.
        With cTile(Index)
            .Visible() = False
            .BringToFront()
            .StackOnLevel = False
            .Enabled = True

            ' With the type back at None_PT, FindPartNumber_Tile returns an empty string for this
            ' tile until a new type is set.
            .Type = HCPAD.TileTypes.None_PT 'Var TypeTiles
            .TileHeight = HCPAD.TileHeights.TH_8  'Var Height_Tiles "08", "16",etc.
            .Left = 32000                  'Left position of tile. Dim left is constant value
            .Top = 32000                   'top position of tile.
            .Level = -1                   'The level it is on
            .PanelLocation = PBDragButton.PanelLocations.None_TL   'in out left right??
            .PartNumber = ""             'holds the part numbers
            .Picture = Nothing         'picture of tile
            .PlacedLeft = 32000          'after drag, where does it go to.
            .PlacedTop = 32000
            .PlacedLevel = -1
            .PlacedLocation = 0
            .Place_Type = HCPAD.TileTypes.None_PT     'Var PlacedType Tile()
            .Placeable = PBDragButton.PlacementConstants.Place_Default
            .Placed = False          ' If True  = this tile is currently on the panel
            .Preconfigured = False   ' True or False depending if read from catalog
            .EditPreconfiguredColor = False
            .Set1Color = Nothing
            .Set2Color = Nothing
            .Set3Color = Nothing
            .Set4Color = Nothing
            .Set1ACADColor = ""
            .Set2ACADColor = ""
            .Set3ACADColor = ""
            .Set4ACADColor = ""
            .Technology = False
            .TileON_Counter = 0
            .TileON_Level = Nothing
            .TileOptionDescriptions = ""
            .TileOptions = ""
            .GTable_Counter = 0
            .Complete = False
        End With
    End Sub
End Module
