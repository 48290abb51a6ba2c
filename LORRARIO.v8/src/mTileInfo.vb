' Helpers for the tile controls held in cTile, which this module indexes from 0 to 14. They find a
' free slot, translate tile type and height values to and from display or numeric strings, map a
' vertical position to a level number, reset a slot to its empty state, and set a slot's
' option-completion flag and icon. CheckForStrays relies on ClearPad to remove back-side tiles
' that have no front tile on the same row. A slot cleared by ClearPad is hidden and unplaced, so
' FindAvailableTileIndex treats it as free again.
Imports DragButtonLib.v8.PBDragButton
Imports LORRARIO.v8.HWPAD

Module mTileInfo
    Public boolDeletingErrorTile As Boolean
    Public IntcurrentTile As Short
    Public CursorLeft, CursorTop As Integer

    ''' <summary>
    ''' Scans the slots in index order and returns the first one that can be reused, so the lowest
    ''' free index is always handed out first.
    ''' </summary>
    Public Function FindAvailableTileIndex() As Short
        On Error Resume Next
        For Idx As Short = 0 To 14
            ' Or evaluates both properties, and a slot qualifies when either is false; a visible
            ' tile that is not yet placed counts as free.
            If Not cTile(Idx).Visible Or Not cTile(Idx).Placed Then
                Return Idx
            End If
        Next
        ' 100 lies outside the 0 to 14 slot range, so callers can tell that every slot is both
        ' visible and placed.
        Return 100
    End Function

    ''' <summary>
    ''' Builds a display label for a tile type; for several types a 32 inch height appends a "Super"
    ''' suffix, so Acoustic at height_32in gives "Acoustic - Super" and at any other height gives
    ''' "Acoustic".
    ''' </summary>
    Public Function FindPadType_Index_Str(PT As TileTypes, TH As TileHeights) As String

        Select Case PT
            Case TileTypes.None_PT
                Return "Empty"
            Case TileTypes.Acoustic
                If TH = TileHeights.height_32in Then
                    Return "Acoustic - Super"
                Else
                    Return "Acoustic"
                End If
            Case TileTypes.Fabric
                If TH = TileHeights.height_32in Then
                    Return "Fabric - Super"
                Else
                    Return "Fabric"
                End If
            Case TileTypes.Glazed_DblClear
                Return "Double Glazed"
            Case TileTypes.Glazed_SnglClear
                Return "Single Glazed"
            Case TileTypes.Markerboard
                Return "Markerboard"
            ' Back-side glazed and open types get an empty label.
            Case TileTypes.Glazed_Back_DblClr, TileTypes.Open_PT_Back, TileTypes.Glazed_Back_SnglClr
                Return ""
            Case TileTypes.Open_PT
                Return "Open"
            Case TileTypes.Painted
                If TH = TileHeights.height_32in Then
                    Return "Painted - Super"
                Else
                    Return "Painted"
                End If
            Case TileTypes.Off_Mdl_Painted
                Return "Off_Mdl_Painted"
            Case TileTypes.Off_Mdl_Perforated
                Return "Off_Mdl_Perforated"
            Case TileTypes.Off_Mdl_Wood
                Return "Off_Mdl_Wood"
            Case TileTypes.Off_Mdl_Translucent
                Return "Off_Mdl_Translucent"
            Case TileTypes.Off_Mdl_Fabric
                Return "Off_Mdl_Fabric"
            Case TileTypes.Off_Mdl_Acoustic
                Return "Off_Mdl_Acustic"
            Case TileTypes.Fabric_Hard
                Return "Fabric_Hard"
            Case TileTypes.Slat
                Return "Slat"
            Case TileTypes.Translucent
                If TH = TileHeights.height_32in Then
                    Return "Translucent-Super"
                Else
                    Return "Translucent"
                End If
            Case TileTypes.Scrim
                Return "Scrim"
            Case TileTypes.Wood
                If TH = TileHeights.height_32in Then
                    Return "Wood - Super"
                Else
                    Return "Wood"
                End If
            Case TileTypes.Wood_Sets
                Return "Wood Sets"
            Case TileTypes.Perforated
                If TH = TileHeights.height_32in Then
                    Return "Perforated - Super"
                Else
                    Return "Perforated"
                End If
            Case TileTypes.Special
                If TH = TileHeights.height_32in Then
                    Return "Special - Super"
                Else
                    Return "Special"
                End If
            Case TileTypes.Technolegy_Slat
                Return "Technolegy_Slat"
            Case TileTypes.MonoCore
                Return "MonoCore"
            Case TileTypes.Technolegy_Fab
                Return "Technolegy_Fab"
            Case TileTypes.Monolithic_Removable
                Return "Monolithic_Removable"
            ' These cases have no body, so control leaves the Select without a Return and the
            ' function yields Nothing; types not listed at all do the same.
            Case TileTypes.Glazed_Back_DblBrz
            Case TileTypes.Glazed_Back_DblFro
            Case TileTypes.Glazed_DblBronzed
            Case TileTypes.Glazed_DblFrosted
            Case TileTypes.Wood_Matched
            Case TileTypes.Wood_Matched_Top
            Case TileTypes.Ported_Painted
            Case TileTypes.Ported_Fabric
            Case TileTypes.Ported_Acoustic
            Case TileTypes.Ported_Tackable
            Case TileTypes.Ported_Wood
            Case TileTypes.Glazed_EnglishReeded
            Case TileTypes.Glazed_ChecksMix
            Case TileTypes.Glazed_VerticalMoire
            Case TileTypes.Glazed_Back_Egl
            Case TileTypes.Glazed_Back_Chk
            Case TileTypes.Glazed_Back_Vtc
            Case TileTypes.Glazed_Back_SnglBrz
            Case TileTypes.Glazed_Back_SnglFro
            Case TileTypes.Glazed_SnglBronzed
            Case TileTypes.Glazed_SnglFrosted
            Case TileTypes.Utility_Bay_Slat
            Case TileTypes.Utility_Bay_Acoustic

        End Select
    End Function

    ''' <summary>
    ''' Gives the height in inches as text, such as height_58in to "58"; a value not listed falls
    ''' through Case Else and returns Nothing.
    ''' </summary>
    Public Function ConvertTileHeight_TH_STR(TileHeight As TileHeights) As String
        Select Case TileHeight
            Case TileHeights.Height_10in
                Return ("10")
            Case TileHeights.Height_16in
                Return ("16")
            Case TileHeights.height_24in
                Return ("24")
            Case TileHeights.height_32in
                Return ("32")
            Case TileHeights.height_42in
                Return ("42")
            Case TileHeights.height_48in
                Return ("48")
            Case TileHeights.height_58in
                Return ("58")
            Case TileHeights.height_64in
                Return ("64")
            Case TileHeights.height_74in
                Return ("74")
            Case TileHeights.height_80in
                Return ("80")
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' Inverse of ConvertTileHeight_TH_STR, so "32" maps to height_32in and back to "32"; an
    ''' unmatched string returns the enum's zero value because the function ends without a Return.
    ''' </summary>
    Public Function ConvertTileHeight_STR_TH(TileHeight As String) As TileHeights
        Select Case TileHeight
            Case "10"
                Return (TileHeights.Height_10in)
            Case "16"
                Return (TileHeights.Height_16in)
            Case "24"
                Return (TileHeights.height_24in)
            Case "32"
                Return (TileHeights.height_32in)
            Case "42"
                Return (TileHeights.height_42in)
            Case "48"
                Return (TileHeights.height_48in)
            Case "58"
                Return (TileHeights.height_58in)
            Case "64"
                Return (TileHeights.height_64in)
            Case "74"
                Return (TileHeights.height_74in)
            Case "80"
                Return (TileHeights.height_80in)
            Case Else
        End Select
    End Function

    Public Function ConvertTileType_Num_TT(TypeNumber As Integer) As TileTypes

        ' IsDefined checks the number against the declared TileTypes members, so an out-of-range
        ' number cannot be cast into a value the Select statements above do not expect.
        If Not [Enum].IsDefined(GetType(TileTypes), TypeNumber) Then
            ' On an undefined number the user is shown a message box, and the tile is then treated
            ' as empty.
            MsgBox(TypeNumber & " is not defined.")
            Return (TileTypes.None_PT)
        Else
            Return CType(TypeNumber, TileTypes)
        End If
    End Function

    ''' <summary>
    ''' Any value other than Inside, including the default, maps to "Out".
    ''' </summary>
    Public Function ConvertTileLocation_Str(tl As PanelLocations) As String
        If tl = PanelLocations.Inside Then
            ConvertTileLocation_Str = "In"
        Else
            ConvertTileLocation_Str = "Out"
        End If
    End Function

    ''' <summary>
    ''' Level boundaries are the midpoints between adjacent Tile_Level positions, with higher tops
    ''' mapping to lower level numbers; for example, with level positions 100 and 75 the midpoint is
    ''' 87.5, so a top of 88 gives level 1 and 87 gives level 2.
    ''' </summary>
    Public Function CheckTileLevel(tileTop As Integer) As Short
        If tileTop >= (Tile_Level1 + Tile_Level2) / 2 Then
            Return (1)
        ElseIf ((tileTop <= ((Tile_Level1 + Tile_Level2) / 2)) And (tileTop >= ((Tile_Level2 + Tile_Level3) / 2))) Then
            Return (2)
        ElseIf ((tileTop <= ((Tile_Level2 + Tile_Level3) / 2)) And (tileTop >= ((Tile_Level3 + Tile_Level4) / 2))) Then
            Return (3)
        ElseIf ((tileTop <= ((Tile_Level3 + Tile_Level4) / 2)) And (tileTop >= ((Tile_Level4 + Tile_Level5) / 2))) Then
            Return (4)
        ElseIf ((tileTop <= ((Tile_Level4 + Tile_Level5) / 2)) And (tileTop >= ((Tile_Level5 + Tile_Level6) / 2))) Then
            Return (5)
        ElseIf ((tileTop <= ((Tile_Level5 + Tile_Level6) / 2)) And (tileTop >= ((Tile_Level6 + Tile_Level7) / 2))) Then
            Return (6)
        ElseIf (tileTop <= ((Tile_Level6 + Tile_Level7))) Then
            Return (7)
        Else
            Return (0)
        End If
    End Function

    ''' <summary>
    ''' Returns True at the first placed slot; if none is placed, the loop ends without a Return and
    ''' the Boolean default False is returned.
    ''' </summary>
    Public Function CheckIfTilesPlaced() As Boolean
        For S As Short = 0 To 14
            If cTile(S).Placed Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Puts every property of one slot back to its empty state; because Visible and Placed become
    ''' False, the slot is offered again by FindAvailableTileIndex.
    ''' </summary>
    Public Sub ClearPad(Index As Integer)
        Dim ax1 As HWPAD = cTile(Index)
        ax1.Visible = False
        ax1.StackOnLevel = 0
        ax1.Enabled = True
        ax1.Level = -1
        ' Assigning Nothing to an enum property sets it to that enum's zero value.
        ax1.PanelLocation = Nothing
        ax1.PartNumber = ""
        ax1.Picture = Nothing
        ax1.PlacedLevel = -1
        ax1.PlacedLocation = Nothing
        ax1.Placeable = PlacementConstants.Place_Default
        ax1.Placed = False
        ax1.PanelInKit = False
        ax1.picOption.Image = Nothing
        ax1.TileHeight = TileHeights.Height_10in
        ax1.Type = TileTypes.None_PT
        ax1.Placed_Type = TileTypes.None_PT
        ax1.TileStructural = False
        ax1.picOption.Visible = True
        ax1.TileON_Counter = 0
        ax1.TileON_Level = Nothing
        ax1.TileOptionDescriptions = ""
        ax1.TileOptions = ""

        ax1.GTable_Counter = 0
        ax1.Complete = False

        ' This clears only the local reference; the control in cTile keeps the reset values.
        ax1 = Nothing
    End Sub

    ''' <summary>
    ''' Each placed back-side tile, whether open or glazed, must have another placed front tile
    ''' (open, double or single glazed) on roughly the same row; otherwise it is cleared.
    ''' </summary>
    Public Sub CheckForStrays()
        For c As Integer = 0 To 14
            If cTile(c).Type = TileTypes.Open_PT_Back Or cTile(c).Type = TileTypes.Glazed_Back_DblClr Or cTile(c).Type = TileTypes.Glazed_Back_SnglClr Then
                If cTile(c).Placed Then
                    ' A local declared without an initializer inside a loop keeps its value
                    ' between iterations in VB, which is why the flag is reset to False after a
                    ' match.
                    Dim flag As Boolean
                    For i As Integer = 0 To 14
                        If (i <> c) And cTile(i).Placed Then
                            ' The strict bounds accept tops within 1 of each other, so a back tile
                            ' at Top 100 pairs with a front tile at 99, 100 or 101 but not 98.
                            If ((cTile(i).Top > (cTile(c).Top - 2)) And (cTile(i).Top < (cTile(c).Top + 2))) Then
                                ' The front tile's kind is not matched to the back tile's kind; a
                                ' single glazed front keeps an open back tile.
                                If (cTile(i).Type = TileTypes.Open_PT Or cTile(i).Type = TileTypes.Glazed_DblClear Or cTile(i).Type = TileTypes.Glazed_SnglClear) Then
                                    flag = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    If Not flag Then
                        ClearPad(c)
                    Else
                        flag = False
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Markerboard and Special tiles are marked complete immediately with the Complete image; every
    ''' other type is marked incomplete with the Incomplete image. TileON_Counter is set to 1 in
    ''' both cases.
    ''' </summary>
    Public Sub IncompleteOptions_tile(ByVal Index As Integer, Optional ByVal readCat As Boolean = False)
        Dim ax1 As HWPAD = cTile(Index)
        ax1.TileON_Counter = 1
        If ax1.Type = TileTypes.Markerboard Or ax1.Type = TileTypes.Special Then
            ax1.Complete = True
            ax1.picOption.Image = My.Resources.Complete
        Else
            ax1.Complete = False
            ax1.picOption.Image = My.Resources.Incomplete
        End If

        ax1 = Nothing
    End Sub

End Module
