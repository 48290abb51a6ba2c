#Disable Warning IDE1006 ' Naming Styles
Imports C1.Win.Command
Imports DragButtonLib.v8
Imports TorraZo.v8
Imports LORRARIO.v8.mDeclare
Imports LORRARIO.v8.mDeclare.TileTypes_DD

Partial Public Class frmBuilder
    Inherits Form

#Region "Find Part Number - Pad"
    ''' <summary>
    ''' Builds the part number for the pad tile at Index in cTile and also writes that tile's
    ''' PanelInKit flag, so callers that need the flag must read it after this call returns. The
    ''' result depends on the tile's own Type and TileHeight, the tile found by
    ''' FindPad_OppositeSide_Idx, the module-level bool_ShowKitPartNumbers setting,
    ''' StructuralCrossbar at a tile's Level and, for Painted/Wood pairs, the top cap of cPanel(0).
    ''' Built numbers share one shape: letters, a dash, the height string, "xx", then an optional
    ''' "-NN", "-NNN" or "-EC" suffix.
    ''' </summary>
    Private Function FindPartNumber_Pad(ByVal Index As Integer) As String

        ' Any runtime error from here on skips only the failing statement and execution carries
        ' on. The function always returns whatever NewPartNumber holds at the end, possibly
        ' Nothing, and never raises.
        On Error Resume Next

        ' NewPartNumber starts as Nothing. In several cases it is assigned twice, once in an
        ' opposite-side check that does not exit and again in the general rules after it, and the
        ' Return passes back whichever assignment ran last.
        Dim NewPartNumber As String
        ' The height string is placed verbatim into each number this code builds. It is also
        ' compared as text, so Height "24" gives "NNF-24xx" for a plain 24-inch fabric pad, and
        ' only the exact strings "24" and "32" get their own prefixes.
        Dim Height As String
        ' PlugKey is the fixed "xx" and is always appended right after the height, so Height "32"
        ' yields "...-32xx".
        Dim PlugKey As String = "xx"
        ' OppositeIndex indexes cTile for the tile reported by FindPad_OppositeSide_Idx. Later
        ' code reads that tile's Type, TileHeight, Level and PanelLocation either after comparing
        ' OppositeIndex to 100 or inside a kit branch that bool_Adjacent has already limited to a
        ' real opposite tile.
        Dim OppositeIndex As Integer
        ' Both flags start False as fresh Boolean locals. The two tests that follow are the only
        ' places where either flag is set.
        Dim bool_OppositeAdjacent, bool_Adjacent As Boolean

        ' Height is a string, and the branches below compare it to "24" and "32". In most cases
        ' those exact values choose the prefix: "NN" at 24, "NJ" at 32 with no suffix, and "NT"
        ' with a "-NN" or "-NNN" suffix for other heights.
        Height = ConvertTileHeight_TH_STR(cTile(Index).TileHeight)

        ' 100 is the value every check below treats as having no tile on the opposite side.
        OppositeIndex = FindPad_OppositeSide_Idx(Index)
        ' These two tests on 100 must run in this order. The first derives both flags from the
        ' opposite tile's PanelLocation, and the second can only switch bool_Adjacent on, so it
        ' overrides the False given here when the opposite is Wood_Sets.
        If OppositeIndex <> 100 Then
            ' bool_OppositeAdjacent is set only when an opposite tile exists and stays False
            ' otherwise. Only Perforated, Translucent and Scrim read it.
            If cTile(OppositeIndex).PanelLocation = PBDragButton.PanelLocations.Outside Then
                ' Outside is the only PanelLocation that sets this flag. Perforated, Translucent
                ' and Scrim use it to place the opposite letter in front of their own letter.
                bool_OppositeAdjacent = True
            Else
                ' Any other location leaves the flag False, and for Perforated, Translucent and
                ' Scrim that puts this pad's own letter first. A Perforated pad facing letter "A"
                ' then gets "NTHA-<height>xx-NNN".
                bool_OppositeAdjacent = False
            End If

            ' With a real opposite tile, bool_Adjacent starts False so kit numbers stay possible.
            ' Only the Wood_Sets test below turns it back on.
            bool_Adjacent = False
        Else
            ' With no opposite tile the pad counts as adjacent. That forces the plain, non-kit
            ' number in every case that tests bool_Adjacent, unless a 24-inch height also bypasses
            ' that test.
            bool_Adjacent = True
        End If

        If OppositeIndex <> 100 Then
            ' An opposite Wood_Sets tile also forces the non-kit path, even though the tile
            ' exists.
            If cTile(OppositeIndex).Type = HWPAD.TileTypes.Wood_Sets Then
                ' Leaving out the 24-inch bypasses and the Wood case's own Wood_Sets check, a
                ' Wood_Sets opposite therefore gives the same plain number as having no opposite
                ' tile at all.
                bool_Adjacent = True
            End If
        End If

        ' The pad's own type picks the rule set. Monolithic_Removable, Technolegy_Slat,
        ' Technolegy_Fab, the Off_Mdl types, Wood_Sets, Special and MonoCore build fixed numbers
        ' from Height alone. The other numbered types test bool_ShowKitPartNumbers and
        ' bool_Adjacent, and most of them also read the opposite tile's type and letter.
        Select Case cTile(Index).Type
            Case HWPAD.TileTypes.None_PT
                ' None_PT and the glazed and open back types return an empty string. Special
                ' returns the literal "No_Part_Number" instead.
                NewPartNumber = ""
                ' PanelInKit is still written False here, so a True left on this tile by an
                ' earlier call does not survive a change to None_PT.
                cTile(Index).PanelInKit = False
            ' Monolithic_Removable always yields "NJF-<height>xx" with no suffix and no kit,
            ' whatever its height or its opposite tile. Height "32" gives "NJF-32xx".
            Case HWPAD.TileTypes.Monolithic_Removable
                NewPartNumber = "NJF-" & Height & PlugKey
                cTile(Index).PanelInKit = False

            ' Acoustic numbers use "NJA" at Height "32" and "NTA" with a suffix otherwise. In the
            ' kit form the opposite letter always follows "NJA" or "NTA", with no alphabetical
            ' test. Letter "P" gives "NJAP-32xx" or "NTAP-<height>xx-NNN".
            Case HWPAD.TileTypes.Acoustic
                If OppositeIndex <> 100 Then
                    ' These opposite-side checks run before the general rules, and Exit Select
                    ' skips those rules. A branch that does not exit, such as a pad whose Height
                    ' is not "32", falls through, and the general rules below set NewPartNumber
                    ' and PanelInKit again. The Off_Mdl test in this chain is a range test, so it
                    ' depends on Off_Mdl_Acoustic through Off_Mdl_Wood being declared as one
                    ' contiguous block in the enum.
                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Markerboard And
                       cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        ' Against a 32-inch markerboard the suffixed form is used even when this
                        ' pad is itself 32 inches. A 32-inch acoustic pad gets "NTA-32xx-NN" here
                        ' rather than "NJA-32xx".
                        NewPartNumber = "NTA-" & Height & PlugKey & "-NN"
                        cTile(Index).PanelInKit = False

                        ' This Exit Select jumps straight to the Return, so the general rules
                        ' below never overwrite the number set here.
                        Exit Select

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Perforated And
                           cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        ' Only a 32-inch pad short-circuits here. Other heights continue into the
                        ' general rules below.
                        If Height = "32" Then
                            ' Perforated, Translucent and off-module opposites at 32 inches, and a
                            ' Monolithic_Removable opposite of any height, all give a 32-inch
                            ' acoustic pad the same "NJA-32xx".
                            NewPartNumber = "NJA-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Translucent And
                           cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        If Height = "32" Then
                            NewPartNumber = "NJA-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type >= HWPAD.TileTypes.Off_Mdl_Acoustic And
                           cTile(OppositeIndex).Type <= HWPAD.TileTypes.Off_Mdl_Wood And
                           cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        If Height = "32" Then
                            NewPartNumber = "NJA-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                        ' Unlike the three tests above it, the Monolithic_Removable test ignores
                        ' the opposite tile's height, so a 24-inch Monolithic_Removable opposite
                        ' also stops a 32-inch pad here.
                        If Height = "32" Then
                            NewPartNumber = "NJA-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select

                        End If
                    End If

                End If
                ' This is the default when kits are hidden or the pad counts as adjacent. Height
                ' "32" gives "NJA-32xx"; any other height gives "NTA-<height>xx-NN".
                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                    If Height = "32" Then
                        NewPartNumber = "NJA-" & Height & PlugKey
                    Else
                        NewPartNumber = "NTA-" & Height & PlugKey & "-NN"
                    End If
                    cTile(Index).PanelInKit = False
                Else


                    ' PadOppositeIndex_Type and OppositeSide_Power are not locals. In every kit
                    ' branch this call comes right before they are read, so keep it ahead of those
                    ' reads.
                    FindOppositeIndexLetter(OppositeIndex)

                    ' Power on the opposite side or an opposite letter of "C" rules out a kit.
                    If OppositeSide_Power Or PadOppositeIndex_Type = "C" Then
                        ' Power or letter "C" gives the same plain number as the hidden-kit
                        ' default above. Height "32" gives "NJA-32xx" and any other height gives
                        ' "NTA-<height>xx-NN".
                        If Height = "32" Then
                            NewPartNumber = "NJA-" & Height & PlugKey
                        Else
                            NewPartNumber = "NTA-" & Height & PlugKey & "-NN"
                        End If
                        cTile(Index).PanelInKit = False
                    Else
                        ' Acoustic tests the crossbar at the opposite tile's level.
                        If StructuralCrossbar(cTile(OppositeIndex).Level) Then
                            ' Under a crossbar a Slat or Fabric_Hard opposite forces the suffixed
                            ' form at every height. Height "32" gives "NTA-32xx-NN" here instead
                            ' of "NJA-32xx".
                            If cTile(OppositeIndex).Type = HWPAD.TileTypes.Slat Or
                               cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Then ' It is a Structural Crossbar
                                NewPartNumber = "NTA-" & Height & PlugKey & "-NN"
                                cTile(Index).PanelInKit = False
                                ' Nothing follows in this case after the crossbar block, so this
                                ' Exit Select has the same effect as reaching End Select.
                                Exit Select
                            Else
                                ' Any other opposite under a crossbar gives the plain number with
                                ' no kit: "NJA-32xx" at 32 inches, otherwise "NTA-<height>xx-NN".
                                If Height = "32" Then
                                    NewPartNumber = "NJA-" & Height & PlugKey
                                Else
                                    NewPartNumber = "NTA-" & Height & PlugKey & "-NN"
                                End If
                                cTile(Index).PanelInKit = False
                            End If
                        Else

                            ' Without a crossbar a kit number becomes possible. A 32-inch pad gets
                            ' the short "NJA" form with no suffix.
                            If Height = "32" Then
                                If cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                                    NewPartNumber = "NJA-" & Height & PlugKey
                                    cTile(Index).PanelInKit = False
                                Else
                                    ' The kit number places the opposite tile's letter after
                                    ' "NJA". Letter "P" at Height "32" gives "NJAP-32xx".
                                    NewPartNumber = "NJA" & PadOppositeIndex_Type & "-" & Height & PlugKey
                                    cTile(Index).PanelInKit = True
                                End If
                            Else
                                ' At heights other than 32, a Fabric_Hard or Monolithic_Removable
                                ' opposite still blocks the kit and gives "NTA-<height>xx-NN".
                                If cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Or
                                  cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                                    NewPartNumber = "NTA-" & Height & PlugKey & "-NN"
                                    cTile(Index).PanelInKit = False
                                Else

                                    ' Example: "NTAP-<height>xx-NNN". Kit numbers at these heights
                                    ' end in "-NNN", where plain ones end in "-NN".
                                    NewPartNumber = "NTA" & PadOppositeIndex_Type & "-" & Height & PlugKey & "-NNN"
                                    cTile(Index).PanelInKit = True
                                End If
                            End If
                        End If
                    End If
                End If


            ' Fabric follows the Acoustic pattern with "F" in place of "A". It adds the 24-inch
            ' "NN" prefix and, in kit numbers, puts the two material letters in alphabetical
            ' order.
            Case HWPAD.TileTypes.Fabric
                If OppositeIndex <> 100 Then
                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Markerboard And
                       cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        ' This is the same override as in Acoustic: against a 32-inch markerboard
                        ' a 32-inch fabric pad gets "NTF-32xx-NN", not "NJF-32xx".
                        NewPartNumber = "NTF-" & Height & PlugKey & "-NN"
                        cTile(Index).PanelInKit = False

                        Exit Select

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Perforated And
                           cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        ' A 24-inch fabric pad does not exit in any of these opposite checks. It
                        ' always continues to the rules below, where the height bypass sends it
                        ' into the kit branch.
                        If Height = "32" Then
                            NewPartNumber = "NJF-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Translucent And
                           cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        If Height = "32" Then
                            NewPartNumber = "NJF-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type >= HWPAD.TileTypes.Off_Mdl_Acoustic And
                           cTile(OppositeIndex).Type <= HWPAD.TileTypes.Off_Mdl_Wood And
                           cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        If Height = "32" Then
                            NewPartNumber = "NJF-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                        If Height = "32" Then
                            NewPartNumber = "NJF-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select

                        End If
                    End If
                End If
                ' For a 24-inch fabric pad this test is false even when kits are hidden or the pad
                ' is adjacent. A 24-inch pad therefore always goes through the kit-letter logic
                ' below.
                If (Not bool_ShowKitPartNumbers Or bool_Adjacent) And Height <> "24" Then
                    ' With kits hidden or the pad adjacent at heights other than "24", a 32-inch
                    ' pad gets "NJF-32xx" and other heights get "NTF-<height>xx-NN", with no kit.
                    If Height = "32" Then
                        NewPartNumber = "NJF-" & Height & PlugKey
                    Else
                        NewPartNumber = "NTF-" & Height & PlugKey & "-NN"
                    End If
                    cTile(Index).PanelInKit = False
                Else
                    ' Because of the height bypass, a 24-inch pad reaches this call even when
                    ' OppositeIndex is 100. In that case this call and the reads that follow
                    ' receive 100.
                    FindOppositeIndexLetter(OppositeIndex)

                    If OppositeSide_Power Or PadOppositeIndex_Type = "C" Then
                        ' With power or letter "C", a 24-inch pad gives "NNF-24xx", a 32-inch pad
                        ' gives "NJF-32xx", and other heights give "NTF-<height>xx-NN".
                        If Height = "24" Then
                            NewPartNumber = "NNF-" & Height & PlugKey
                        Else
                            If Height = "32" Then
                                NewPartNumber = "NJF-" & Height & PlugKey
                            Else
                                NewPartNumber = "NTF-" & Height & PlugKey & "-NN"
                            End If
                        End If

                        cTile(Index).PanelInKit = False
                    Else
                        ' As in Acoustic, the crossbar is tested at the opposite tile's Level, not
                        ' at this pad's own level.
                        If StructuralCrossbar(cTile(OppositeIndex).Level) Then
                            If cTile(OppositeIndex).Type = HWPAD.TileTypes.Slat Or
                               cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Then
                                ' A Slat or Fabric_Hard opposite under a crossbar gives the
                                ' suffixed number even at 24 or 32 inches, for example
                                ' "NTF-24xx-NN", and ends the case.
                                NewPartNumber = "NTF-" & Height & PlugKey & "-NN"
                                cTile(Index).PanelInKit = False
                                Exit Select
                            Else
                                ' Other opposites under a crossbar get the plain number for their
                                ' height band with no kit: "NNF-24xx", "NJF-32xx" or
                                ' "NTF-<height>xx-NN".
                                If Height = "24" Then
                                    NewPartNumber = "NNF-" & Height & PlugKey
                                ElseIf Height = "32" Then
                                    NewPartNumber = "NJF-" & Height & PlugKey
                                Else
                                    NewPartNumber = "NTF-" & Height & PlugKey & "-NN"
                                End If
                                cTile(Index).PanelInKit = False
                            End If

                        Else

                            ' Asc looks only at the first character. The two material letters are
                            ' written in alphabetical order. An opposite letter below "F" goes
                            ' first ("NJ" & L & "F"); otherwise it goes after "F". Example at
                            ' Height "32": letter "A" gives "NJAF-32xx" and letter "W" gives
                            ' "NJFW-32xx". A letter equal to "F" takes the second form, giving
                            ' "NJFF-32xx".
                            If Asc(PadOppositeIndex_Type) < Asc("F") Then


                                ' With letter "A" a 24-inch pad gets "NNAF-24xx" and a 32-inch pad
                                ' gets "NJAF-32xx".
                                If Height = "24" Then
                                    NewPartNumber = "NN" & PadOppositeIndex_Type & "F-" & Height & PlugKey

                                Else
                                    If Height = "32" Then
                                        NewPartNumber = "NJ" & PadOppositeIndex_Type & "F-" & Height & PlugKey
                                    Else
                                        ' Letter "A" gives "NTAF-<height>xx-NNN". This
                                        ' lower-letter branch has no Fabric_Hard or
                                        ' Monolithic_Removable exception, unlike the upper-letter
                                        ' branch below.
                                        NewPartNumber = "NT" & PadOppositeIndex_Type & "F-" & Height & PlugKey & "-NNN"
                                    End If
                                End If
                                ' Every number built in this lower-letter branch is a kit number.
                                cTile(Index).PanelInKit = True
                            Else
                                ' At 24 inches the upper-letter form is always a kit and the
                                ' opposite type is not checked. Letter "W" gives "NNFW-24xx".
                                If Height = "24" Then
                                    NewPartNumber = "NNF" & PadOppositeIndex_Type & "-" & Height & PlugKey
                                    cTile(Index).PanelInKit = True
                                Else
                                    If Height = "32" Then
                                        If cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                                            NewPartNumber = "NJF-" & Height & PlugKey
                                            cTile(Index).PanelInKit = False
                                        Else
                                            ' Letter "P" at 32 inches gives the kit "NJFP-32xx".
                                            NewPartNumber = "NJF" & PadOppositeIndex_Type & "-" & Height & PlugKey
                                            cTile(Index).PanelInKit = True
                                        End If
                                    Else
                                        ' At heights other than 24 or 32, a Fabric_Hard or
                                        ' Monolithic_Removable opposite drops back to the plain
                                        ' "NTF-<height>xx-NN".
                                        If cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Or
                                           cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                                            NewPartNumber = "NTF-" & Height & PlugKey & "-NN"
                                            cTile(Index).PanelInKit = False
                                        Else
                                            ' Letter "W" gives "NTFW-<height>xx-NNN", with the
                                            ' "-NNN" suffix marking the kit.
                                            NewPartNumber = "NTF" & PadOppositeIndex_Type & "-" & Height & PlugKey & "-NNN"
                                            cTile(Index).PanelInKit = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            ' These back types give the empty string and are never in a kit, whatever the opposite
            ' tile, the height or the show-kit setting.
            Case HWPAD.TileTypes.Glazed_Back_DblClr, HWPAD.TileTypes.Open_PT_Back, HWPAD.TileTypes.Glazed_Back_SnglClr
                NewPartNumber = ""
                cTile(Index).PanelInKit = False

            ' The glazed types never read the opposite tile's type or letter. Only the show-kit
            ' setting and bool_Adjacent choose between the plain and the kit form, such as
            ' "NTG-32xx" or "NTGG-32xx".
            Case HWPAD.TileTypes.Glazed_DblClear
                ' Glazed kit numbers double the letter: "NTGG-" for double clear here and "NTGS-"
                ' for single clear below.
                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                    NewPartNumber = "NTG-" & Height & PlugKey
                    cTile(Index).PanelInKit = False
                Else
                    NewPartNumber = "NTGG-" & Height & PlugKey
                    cTile(Index).PanelInKit = True
                End If

            ' Single clear uses "NTS" for its plain number, while its kit number is "NTGS".
            Case HWPAD.TileTypes.Glazed_SnglClear
                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                    NewPartNumber = "NTS-" & Height & PlugKey
                    cTile(Index).PanelInKit = False
                Else
                    NewPartNumber = "NTGS-" & Height & PlugKey
                    cTile(Index).PanelInKit = True
                End If

            Case HWPAD.TileTypes.Open_PT
                ' Open_PT at 24 inches is always the kit number "NNGG-24xx", whatever the show-kit
                ' setting. Other heights give "NTOO-<height>xx" as a kit or "NTO-<height>xx"
                ' without one.
                If (Not bool_ShowKitPartNumbers Or bool_Adjacent) And Height <> "24" Then
                    NewPartNumber = "NTO-" & Height & PlugKey
                    cTile(Index).PanelInKit = False
                Else
                    ' The 24-inch number is written with "NN" and the letters "GG", while other
                    ' heights use "NT" with "OO".
                    If Height = "24" Then
                        NewPartNumber = "NNGG-" & Height & PlugKey
                    Else
                        NewPartNumber = "NTOO-" & Height & PlugKey
                    End If
                    cTile(Index).PanelInKit = True
                End If

            ' Every Markerboard number starts with "NTM" or with "NT" followed by a letter and
            ' "M". Unlike the other materials it has no "NJ" or "NN" height prefix, and its plain
            ' form often has no suffix.
            Case HWPAD.TileTypes.Markerboard
                If OppositeIndex <> 100 Then
                    ' Only a 32-inch markerboard opposite triggers this early exit, and it returns
                    ' "NTM-<height>xx" without a suffix.
                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Markerboard And
                       cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        NewPartNumber = "NTM-" & Height & PlugKey
                        cTile(Index).PanelInKit = False

                        Exit Select

                    End If
                End If

                ' The hidden-kit or adjacent default is "NTM-<height>xx" at every height,
                ' including 32.
                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                    NewPartNumber = "NTM-" & Height & PlugKey
                    cTile(Index).PanelInKit = False
                Else
                    FindOppositeIndexLetter(OppositeIndex)
                    ' Inside this kit branch bool_Adjacent is False, which can only happen when an
                    ' opposite tile exists, so this test holds whenever it is reached.
                    If OppositeIndex <> 100 Then

                        ' Only a Fabric, Acoustic or Markerboard opposite can produce a kit
                        ' number. Any other opposite gives the plain "NTM-<height>xx".
                        If cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric Or
                           cTile(OppositeIndex).Type = HWPAD.TileTypes.Acoustic Or
                           cTile(OppositeIndex).Type = HWPAD.TileTypes.Markerboard Then

                            If OppositeSide_Power Or PadOppositeIndex_Type = "C" Then
                                NewPartNumber = "NTM-" & Height & PlugKey
                                cTile(Index).PanelInKit = False
                            Else
                                ' Under a crossbar at the opposite tile's level, both branches
                                ' below give the same plain "NTM-<height>xx-NN" with no kit.
                                If StructuralCrossbar(cTile(OppositeIndex).Level) Then
                                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Slat Or
                                       cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Then
                                        NewPartNumber = "NTM-" & Height & PlugKey & "-NN"
                                        cTile(Index).PanelInKit = False
                                        Exit Select
                                    Else
                                        NewPartNumber = "NTM-" & Height & PlugKey & "-NN"
                                        cTile(Index).PanelInKit = False
                                    End If
                                Else

                                    ' This applies the same alphabetical ordering rule against
                                    ' "M". At 32 inches every markerboard pad still gets the plain
                                    ' "NTM-32xx" with no kit, whichever order applies.
                                    If Asc(PadOppositeIndex_Type) < Asc("M") Then


                                        ' Markerboard plain numbers keep the "NTM" prefix at every
                                        ' height. They have no "-NN" suffix except in the crossbar
                                        ' and Fabric_Hard/Monolithic_Removable cases.
                                        If Height = "32" Then

                                            NewPartNumber = "NTM-" & Height & PlugKey
                                            cTile(Index).PanelInKit = False
                                        Else
                                            If cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                                                NewPartNumber = "NTM-" & Height & PlugKey & "-NN"
                                                cTile(Index).PanelInKit = False
                                            Else

                                                ' A letter below "M", such as "A" or "F", goes
                                                ' before "M" and gives a kit number such as
                                                ' "NTAM-<height>xx-NNN".
                                                NewPartNumber = "NT" & PadOppositeIndex_Type & "M-" & Height & PlugKey & "-NNN"
                                                cTile(Index).PanelInKit = True
                                            End If
                                        End If
                                    Else

                                        If Height = "32" Then
                                            NewPartNumber = "NTM-" & Height & PlugKey
                                            cTile(Index).PanelInKit = False
                                        Else
                                            If cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Or
                                               cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                                                NewPartNumber = "NTM-" & Height & PlugKey & "-NN"
                                                cTile(Index).PanelInKit = False
                                            Else
                                                ' A letter at or after "M" goes after it, so letter
                                                ' "M" gives the kit "NTMM-<height>xx-NNN".
                                                NewPartNumber = "NTM" & PadOppositeIndex_Type & "-" & Height & PlugKey & "-NNN"

                                                cTile(Index).PanelInKit = True
                                            End If
                                        End If
                                    End If
                                End If

                            End If
                        Else
                            ' Any other opposite type, such as Painted, Slat or Wood, gives the
                            ' plain "NTM-<height>xx" with no suffix and no kit.
                            NewPartNumber = "NTM-" & Height & PlugKey
                            cTile(Index).PanelInKit = False
                        End If
                    End If

                End If
            ' Painted follows the Acoustic pattern with "P", orders the kit letters alphabetically
            ' around "P", and adds a special case for a Wood opposite at 32 inches.
            Case HWPAD.TileTypes.Painted
                If OppositeIndex <> 100 Then
                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Markerboard And
                       cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        ' Against a 32-inch markerboard even a 32-inch painted pad gets
                        ' "NTP-32xx-NN" rather than "NJP-32xx".
                        NewPartNumber = "NTP-" & Height & PlugKey & "-NN"
                        cTile(Index).PanelInKit = False

                        Exit Select

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Perforated And
                           cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        If Height = "32" Then
                            NewPartNumber = "NJP-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Translucent And
                       cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        If Height = "32" Then
                            NewPartNumber = "NJP-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type >= HWPAD.TileTypes.Off_Mdl_Acoustic And
                           cTile(OppositeIndex).Type <= HWPAD.TileTypes.Off_Mdl_Wood And
                           cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        If Height = "32" Then
                            NewPartNumber = "NJP-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                        If Height = "32" Then
                            NewPartNumber = "NJP-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select

                        End If

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Wood Then
                        If Height = "32" Then
                            ' This covers Painted against Wood at 32 inches. With a top cap on the
                            ' first panel the pad is never in a kit. Without one the number is the
                            ' same "NJP-32xx", but kit status follows the show-kit setting and
                            ' adjacency. Only cPanel(0)'s top cap is consulted.
                            If cPanel(0).TopCap <> NoneTopCap Then
                                NewPartNumber = "NJP-" & Height & PlugKey
                                cTile(Index).PanelInKit = False

                                Exit Select
                            Else
                                NewPartNumber = "NJP-" & Height & PlugKey
                                ' Without a top cap, kit status follows the same show-kit and
                                ' adjacency rule as the general path below. The number stays
                                ' "NJP-32xx" with no opposite letter added.
                                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                                    cTile(Index).PanelInKit = False
                                Else
                                    cTile(Index).PanelInKit = True
                                End If

                                Exit Select
                            End If
                        End If

                    End If
                End If
                ' Painted against Wood at heights other than 32 falls through to this point. Wood
                ' is not among the kit-eligible opposites below, so that pad ends with
                ' "NTP-<height>xx-NN" and no kit.
                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                    If Height = "32" Then
                        NewPartNumber = "NJP-" & Height & PlugKey
                        cTile(Index).PanelInKit = False
                    Else
                        NewPartNumber = "NTP-" & Height & PlugKey & "-NN"
                        cTile(Index).PanelInKit = False
                    End If
                Else
                    FindOppositeIndexLetter(OppositeIndex)
                    If OppositeIndex <> 100 Then

                        ' Only a Fabric, Acoustic or Painted opposite can give a kit number here.
                        ' Any other type takes the Else at the end of this block.
                        If cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric Or
                           cTile(OppositeIndex).Type = HWPAD.TileTypes.Acoustic Or
                           cTile(OppositeIndex).Type = HWPAD.TileTypes.Painted Then

                            If OppositeSide_Power Or PadOppositeIndex_Type = "C" Then

                                If Height = "32" Then
                                    NewPartNumber = "NJP-" & Height & PlugKey
                                Else
                                    NewPartNumber = "NTP-" & Height & PlugKey & "-NN"
                                End If
                                cTile(Index).PanelInKit = False
                            Else
                                If StructuralCrossbar(cTile(OppositeIndex).Level) Then
                                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Slat Or
                                       cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Then
                                        NewPartNumber = "NTP-" & Height & PlugKey & "-NN"
                                        cTile(Index).PanelInKit = False

                                        Exit Select
                                    Else
                                        ' Under a crossbar a Fabric, Acoustic or Painted opposite
                                        ' gives the plain number with no kit: "NJP-32xx" or
                                        ' "NTP-<height>xx-NN".
                                        If Height = "32" Then
                                            NewPartNumber = "NJP-" & Height & PlugKey
                                        Else
                                            NewPartNumber = "NTP-" & Height & PlugKey & "-NN"
                                        End If
                                        cTile(Index).PanelInKit = False
                                    End If
                                Else

                                    ' This applies the same alphabetical ordering against "P". At
                                    ' 32 inches letter "A" gives "NJAP-32xx" and letter "W" gives
                                    ' "NJPW-32xx".
                                    If Asc(PadOppositeIndex_Type) < Asc("P") Then


                                        If Height = "32" Then
                                            NewPartNumber = "NJ" & PadOppositeIndex_Type & "P-" & Height & PlugKey
                                            cTile(Index).PanelInKit = True
                                        Else
                                            ' Letter "A" at a height other than 32 gives the kit
                                            ' "NTAP-<height>xx-NNN".
                                            NewPartNumber = "NT" & PadOppositeIndex_Type & "P-" & Height & PlugKey & "-NNN"
                                            cTile(Index).PanelInKit = True
                                        End If
                                    Else

                                        If Height = "32" Then
                                            If cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                                                NewPartNumber = "NJP-" & Height & PlugKey
                                                cTile(Index).PanelInKit = True
                                            Else

                                                ' Letter "P" at 32 inches gives the kit "NJPP-32xx".
                                                NewPartNumber = "NJP" & PadOppositeIndex_Type & "-" & Height & PlugKey
                                                cTile(Index).PanelInKit = True
                                            End If

                                        Else
                                            If cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Or
                                               cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                                                NewPartNumber = "NTP-" & Height & PlugKey & "-NN"
                                                cTile(Index).PanelInKit = False
                                            Else

                                                ' Letter "P" gives "NTPP-<height>xx-NNN", and letter
                                                ' "W" gives "NTPW-<height>xx-NNN".
                                                NewPartNumber = "NTP" & PadOppositeIndex_Type & "-" & Height & PlugKey & "-NNN"
                                                cTile(Index).PanelInKit = True
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' This plain number carries "-NN" at every height, so a 32-inch pad
                            ' here gets "NTP-32xx-NN", not the "NJP-32xx" of the hidden-kit
                            ' default.
                            NewPartNumber = "NTP-" & Height & PlugKey & "-NN"
                            cTile(Index).PanelInKit = False
                        End If
                    End If

                End If

            ' Technology types carry a fixed "-EC" suffix and are never in a kit.
            Case HWPAD.TileTypes.Technolegy_Slat
                NewPartNumber = "NTY-" & Height & PlugKey & "-EC"
                cTile(Index).PanelInKit = False

            ' Slat has no "NJ" or "NN" height prefixes. Every Slat number starts "NTY", "NT"
            ' followed by a letter and "Y", or "NZ", and all of them carry a suffix.
            Case HWPAD.TileTypes.Slat
                If OppositeIndex <> 100 Then
                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Markerboard And
                       cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        NewPartNumber = "NTY-" & Height & PlugKey & "-NN"
                        cTile(Index).PanelInKit = False

                        Exit Select

                    End If

                End If

                ' The Slat default keeps "-NN" at every height, so a 32-inch slat pad gets
                ' "NTY-32xx-NN".
                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                    NewPartNumber = "NTY-" & Height & PlugKey & "-NN"
                    cTile(Index).PanelInKit = False
                Else
                    FindOppositeIndexLetter(OppositeIndex)
                    If OppositeIndex <> 100 Then
                        ' Fabric, Acoustic, Slat and Fabric_Hard opposites can lead to a kit. Any
                        ' other type gives the plain "NTY-<height>xx-NN".
                        If cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric Or
                           cTile(OppositeIndex).Type = HWPAD.TileTypes.Acoustic Or
                           cTile(OppositeIndex).Type = HWPAD.TileTypes.Slat Or
                           cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Then

                            If OppositeSide_Power Or PadOppositeIndex_Type = "C" Then
                                NewPartNumber = "NTY-" & Height & PlugKey & "-NN"
                                cTile(Index).PanelInKit = False
                            Else
                                ' Slat tests the crossbar at this tile's own level. The Acoustic,
                                ' Fabric, Markerboard, Painted and Wood cases test the opposite
                                ' tile's level instead.
                                If Not StructuralCrossbar(cTile(Index).Level) Then
                                    If cTile(OppositeIndex).Type <> HWPAD.TileTypes.Fabric_Hard Then
                                        If cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                                            NewPartNumber = "NTY-" & Height & PlugKey & "-NN"
                                            cTile(Index).PanelInKit = False
                                        Else
                                            ' The opposite letter always comes before "Y" here,
                                            ' with no alphabetical test. Letter "A" gives
                                            ' "NTAY-<height>xx-NNN".
                                            NewPartNumber = "NT" & PadOppositeIndex_Type & "Y-" & Height & PlugKey & "-NNN"
                                            cTile(Index).PanelInKit = True
                                        End If
                                    Else
                                        NewPartNumber = "NTY-" & Height & PlugKey & "-NN"
                                        cTile(Index).PanelInKit = False
                                    End If
                                Else
                                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Slat Then
                                        ' Under a structural crossbar a Slat/Slat pair uses the
                                        ' "NZ" prefix; letter "Y" gives "NZYY-<height>xx-NNN".
                                        ' Slat against Fabric_Hard gets the fixed "NZYZ" number.
                                        ' The Fabric_Hard case builds the same number for the
                                        ' reverse pairing, so both sides match.
                                        NewPartNumber = "NZ" & PadOppositeIndex_Type & "Y-" & Height & PlugKey & "-NNN"
                                        cTile(Index).PanelInKit = True
                                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Then
                                        NewPartNumber = "NZYZ-" & Height & PlugKey & "-NNN"
                                        cTile(Index).PanelInKit = True
                                    Else
                                        ' Under a crossbar a Fabric or Acoustic opposite gives the
                                        ' plain number with no kit. Only Slat and Fabric_Hard
                                        ' opposites produce "NZ" kits.
                                        NewPartNumber = "NTY-" & Height & PlugKey & "-NN"
                                        cTile(Index).PanelInKit = False
                                    End If
                                End If
                            End If
                        Else
                            NewPartNumber = "NTY-" & Height & PlugKey & "-NN"
                            cTile(Index).PanelInKit = False
                        End If
                    End If

                End If

            ' Each Fabric_Hard number uses an "NTZ" or "NZ" prefix and carries a suffix. A kit
            ' needs a structural crossbar at this pad's own level.
            Case HWPAD.TileTypes.Fabric_Hard
                If OppositeIndex <> 100 Then
                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Markerboard And
                       cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        NewPartNumber = "NTZ-" & Height & PlugKey & "-NN"
                        cTile(Index).PanelInKit = False

                        Exit Select

                    End If

                End If

                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                    NewPartNumber = "NTZ-" & Height & PlugKey & "-NN"
                    cTile(Index).PanelInKit = False
                Else
                    FindOppositeIndexLetter(OppositeIndex)
                    ' This branch has no OppositeIndex test of its own. It is reached only when
                    ' bool_Adjacent is False, which requires an opposite tile.
                    If OppositeSide_Power Or PadOppositeIndex_Type = "C" Then
                        NewPartNumber = "NTZ-" & Height & PlugKey & "-NN"
                        cTile(Index).PanelInKit = False
                    Else
                        ' Fabric_Hard is a kit only with a structural crossbar at its own level
                        ' and a Slat or Fabric_Hard opposite. Every other combination gives
                        ' "NTZ-<height>xx-NN".
                        If Not StructuralCrossbar(cTile(Index).Level) Then
                            NewPartNumber = "NTZ-" & Height & PlugKey & "-NN"
                            cTile(Index).PanelInKit = False
                        Else
                            If cTile(OppositeIndex).Type = HWPAD.TileTypes.Slat Then
                                NewPartNumber = "NZYZ-" & Height & PlugKey & "-NNN"
                                cTile(Index).PanelInKit = True
                            ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Then
                                ' A Fabric_Hard pair gives "NZZZ-<height>xx-NNN", the same string
                                ' whichever of the two pads is evaluated.
                                NewPartNumber = "NZZZ-" & Height & PlugKey & "-NNN"
                                cTile(Index).PanelInKit = True
                            Else
                                NewPartNumber = "NTZ-" & Height & PlugKey & "-NN"
                                cTile(Index).PanelInKit = False
                            End If
                        End If
                    End If
                End If


            ' Technolegy_Fab shares the "NTF" prefix with plain fabric numbers. Only its "-EC"
            ' suffix tells the two apart.
            Case HWPAD.TileTypes.Technolegy_Fab
                NewPartNumber = "NTF-" & Height & PlugKey & "-EC"
                cTile(Index).PanelInKit = False
            ' The off-module types ignore the opposite tile and are never in a kit.
            Case HWPAD.TileTypes.Off_Mdl_Acoustic
                ' Off-module numbers carry no suffix. Height "32" gives "NZA-32xx" here, and the
                ' other off-module types differ only in their third letter.
                NewPartNumber = "NZA-" & Height & PlugKey
                cTile(Index).PanelInKit = False
            Case HWPAD.TileTypes.Off_Mdl_Painted
                NewPartNumber = "NZP-" & Height & PlugKey
                cTile(Index).PanelInKit = False
            Case HWPAD.TileTypes.Off_Mdl_Perforated
                NewPartNumber = "NZH-" & Height & PlugKey
                cTile(Index).PanelInKit = False
            Case HWPAD.TileTypes.Off_Mdl_Translucent
                NewPartNumber = "NZX-" & Height & PlugKey
                cTile(Index).PanelInKit = False
            Case HWPAD.TileTypes.Off_Mdl_Fabric
                NewPartNumber = "NZF-" & Height & PlugKey
                cTile(Index).PanelInKit = False
            Case HWPAD.TileTypes.Off_Mdl_Wood
                NewPartNumber = "NZW-" & Height & PlugKey
                cTile(Index).PanelInKit = False
            ' Wood follows the Fabric pattern with "W", including the 24-inch "NN" prefix and
            ' alphabetical letter ordering. It adds early exits for Wood_Sets and Painted
            ' opposites.
            Case HWPAD.TileTypes.Wood
                If OppositeIndex <> 100 Then
                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Markerboard And
                       cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        ' Against a 32-inch markerboard even a 32-inch wood pad gets
                        ' "NTW-32xx-NN".
                        NewPartNumber = "NTW-" & Height & PlugKey & "-NN"
                        cTile(Index).PanelInKit = False

                        Exit Select

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Wood_Sets Then
                        ' Against Wood_Sets a wood pad always exits here with a plain number:
                        ' "NJW-32xx" at 32 inches, otherwise "NTW-<height>xx-NN".
                        If Height = "32" Then
                            NewPartNumber = "NJW-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        Else
                            NewPartNumber = "NTW-" & Height & PlugKey & "-NN"
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If


                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Perforated And
                           cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        If Height = "32" Then
                            NewPartNumber = "NJW-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Translucent And
                          cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        If Height = "32" Then
                            NewPartNumber = "NJW-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type >= HWPAD.TileTypes.Off_Mdl_Acoustic And
                           cTile(OppositeIndex).Type <= HWPAD.TileTypes.Off_Mdl_Wood And
                           cTile(OppositeIndex).TileHeight = HWPAD.TileHeights.height_32in Then
                        If Height = "32" Then
                            NewPartNumber = "NJW-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select
                        End If

                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                        If Height = "32" Then
                            NewPartNumber = "NJW-" & Height & PlugKey
                            cTile(Index).PanelInKit = False

                            Exit Select

                        End If
                    ElseIf cTile(OppositeIndex).Type = HWPAD.TileTypes.Painted Then
                        If Height = "32" Then
                            ' This is the Painted case's cPanel(0) top-cap rule, applied from the
                            ' wood side. A top cap forces no kit, and without one the show-kit
                            ' setting and adjacency decide.
                            If cPanel(0).TopCap <> NoneTopCap Then
                                NewPartNumber = "NJW-" & Height & PlugKey
                                cTile(Index).PanelInKit = False

                                Exit Select
                            Else
                                NewPartNumber = "NJW-" & Height & PlugKey
                                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                                    cTile(Index).PanelInKit = False
                                Else
                                    cTile(Index).PanelInKit = True
                                End If

                                Exit Select
                            End If
                        End If
                    End If
                End If

                ' As with Fabric, a 24-inch wood pad always takes the Else branch, even with kits
                ' hidden. Facing a Fabric opposite with letter "A", it would get the kit
                ' "NNAW-24xx".
                If (Not bool_ShowKitPartNumbers Or bool_Adjacent) And Height <> "24" Then
                    If Height = "32" Then
                        NewPartNumber = "NJW-" & Height & PlugKey
                    Else
                        NewPartNumber = "NTW-" & Height & PlugKey & "-NN"
                    End If
                    cTile(Index).PanelInKit = False
                Else

                    FindOppositeIndexLetter(OppositeIndex)
                    ' Only a Fabric, Acoustic or Wood opposite can produce a kit number. Any other
                    ' opposite gives "NTW-<height>xx-NN".
                    If OppositeIndex <> 100 Then
                        If cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric Or
                           cTile(OppositeIndex).Type = HWPAD.TileTypes.Acoustic Or
                           cTile(OppositeIndex).Type = HWPAD.TileTypes.Wood Then

                            ' Power or letter "C" gives the plain number for the height band:
                            ' "NNW-24xx", "NJW-32xx" or "NTW-<height>xx-NN".
                            If OppositeSide_Power Or PadOppositeIndex_Type = "C" Then
                                If Height = "24" Then
                                    NewPartNumber = "NNW-" & Height & PlugKey
                                Else
                                    If Height = "32" Then
                                        NewPartNumber = "NJW-" & Height & PlugKey
                                    Else
                                        NewPartNumber = "NTW-" & Height & PlugKey & "-NN"
                                    End If
                                End If
                                cTile(Index).PanelInKit = False
                            Else
                                ' The crossbar is tested at the opposite tile's Level. Under it, a
                                ' Fabric, Acoustic or Wood opposite gets the plain number with no
                                ' kit.
                                If StructuralCrossbar(cTile(OppositeIndex).Level) Then
                                    If cTile(OppositeIndex).Type = HWPAD.TileTypes.Slat Or
                                       cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Then
                                        NewPartNumber = "NTW-" & Height & PlugKey & "-NN"
                                        cTile(Index).PanelInKit = False
                                        Exit Select
                                    Else
                                        If Height = "24" Then
                                            NewPartNumber = "NNW-" & Height & PlugKey
                                        ElseIf Height = "32" Then
                                            NewPartNumber = "NJW-" & Height & PlugKey
                                        Else
                                            NewPartNumber = "NTW-" & Height & PlugKey & "-NN"
                                        End If
                                        cTile(Index).PanelInKit = False
                                    End If
                                Else

                                    ' This applies the same alphabetical ordering against "W". At
                                    ' 24 inches letter "A" gives "NNAW-24xx"; a letter at or after
                                    ' "W" gives "NNW" & L.
                                    If Asc(PadOppositeIndex_Type) < Asc("W") Then


                                        If Height = "24" Then
                                            NewPartNumber = "NN" & PadOppositeIndex_Type & "W-" & Height & PlugKey
                                            cTile(Index).PanelInKit = True
                                        Else
                                            If Height = "32" Then
                                                ' Letter "A" at 32 inches gives the kit "NJAW-32xx".
                                                NewPartNumber = "NJ" & PadOppositeIndex_Type & "W-" & Height & PlugKey
                                                cTile(Index).PanelInKit = True
                                            Else
                                                If cTile(OppositeIndex).Type = HWPAD.TileTypes.Monolithic_Removable Then
                                                    NewPartNumber = "NTW-" & Height & PlugKey & "-NN"
                                                    cTile(Index).PanelInKit = False
                                                Else
                                                    ' Letter "A" at a height other than 24 or 32 gives
                                                    ' "NTAW-<height>xx-NNN".
                                                    NewPartNumber = "NT" & PadOppositeIndex_Type & "W-" & Height & PlugKey & "-NNN"
                                                    cTile(Index).PanelInKit = True
                                                End If
                                            End If
                                        End If
                                    Else

                                        If Height = "24" Then
                                            ' A letter at or after "W", such as "W" itself, gives
                                            ' "NNWW-24xx" at 24 inches.
                                            NewPartNumber = "NNW" & PadOppositeIndex_Type & "-" & Height & PlugKey
                                            cTile(Index).PanelInKit = True
                                        Else
                                            If Height = "32" Then
                                                ' Letter "W" at 32 inches gives the kit "NJWW-32xx".
                                                NewPartNumber = "NJW" & PadOppositeIndex_Type & "-" & Height & PlugKey
                                                cTile(Index).PanelInKit = True
                                            Else
                                                If cTile(OppositeIndex).Type = HWPAD.TileTypes.Fabric_Hard Then
                                                    NewPartNumber = "NTW-" & Height & PlugKey & "-NN"
                                                    cTile(Index).PanelInKit = False
                                                Else
                                                    ' Letter "W" gives "NTWW-<height>xx-NNN".
                                                    NewPartNumber = "NTW" & PadOppositeIndex_Type & "-" & Height & PlugKey & "-NNN"
                                                    cTile(Index).PanelInKit = True
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' Any other opposite type, such as Slat or Markerboard, gives
                            ' "NTW-<height>xx-NN" at every height, including 24 and 32.
                            NewPartNumber = "NTW-" & Height & PlugKey & "-NN"
                            cTile(Index).PanelInKit = False
                        End If

                    End If

                End If

            ' Wood_Sets never reads its opposite tile and always gives "NTSW-<height>xx-NN" with
            ' no kit.
            Case HWPAD.TileTypes.Wood_Sets
                NewPartNumber = "NTSW-" & Height & PlugKey & "-NN"
                cTile(Index).PanelInKit = False
            ' Perforated and Translucent have no opposite-side pre-checks and no crossbar test.
            ' Their kit branches order the two letters by bool_OppositeAdjacent rather than
            ' alphabetically.
            Case HWPAD.TileTypes.Perforated
                ' The default is "NJH-32xx" at 32 inches and "NTH-<height>xx-NN" at other heights.
                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                    If Height = "32" Then
                        NewPartNumber = "NJH-" & Height & PlugKey
                    Else
                        NewPartNumber = "NTH-" & Height & PlugKey & "-NN"
                    End If
                    cTile(Index).PanelInKit = False
                Else
                    ' This is reached only with an opposite tile, since bool_Adjacent is False in
                    ' this branch.
                    FindOppositeIndexLetter(OppositeIndex)
                    ' Perforated does not read OppositeSide_Power; only the opposite letter "C"
                    ' blocks a kit.
                    If PadOppositeIndex_Type = "C" Then
                        If Height = "32" Then
                            NewPartNumber = "NJH-" & Height & PlugKey
                        Else
                            NewPartNumber = "NTH-" & Height & PlugKey & "-NN"
                        End If
                        cTile(Index).PanelInKit = False

                        Exit Select

                    Else
                        ' Here the letter order follows bool_OppositeAdjacent, not the alphabet.
                        ' When the opposite tile is on the outside its letter goes first. Example
                        ' at a height other than 32 with letter "A": "NTAH-<height>xx-NNN" when
                        ' adjacent, "NTHA-<height>xx-NNN" when not.
                        If bool_OppositeAdjacent Then
                            If Height = "32" Then
                                ' At 32 inches a kit exists only when the opposite letter is also
                                ' "H", giving "NJHH-32xx". Any other letter gives the plain
                                ' "NJH-32xx".
                                If PadOppositeIndex_Type <> "H" Then
                                    NewPartNumber = "NJH-" & Height & PlugKey
                                    cTile(Index).PanelInKit = False

                                Else
                                    NewPartNumber = "NJ" & PadOppositeIndex_Type & "H-" & Height & PlugKey
                                    cTile(Index).PanelInKit = True
                                End If
                            Else
                                NewPartNumber = "NT" & PadOppositeIndex_Type & "H-" & Height & PlugKey & "-NNN"
                                cTile(Index).PanelInKit = True
                            End If


                        Else
                            If Height = "32" Then
                                If PadOppositeIndex_Type <> "H" Then
                                    NewPartNumber = "NJH-" & Height & PlugKey
                                    cTile(Index).PanelInKit = False
                                Else
                                    ' When the opposite letter is "H", both letter orders build
                                    ' the same string, so a 32-inch pad gets "NJHH-32xx" whether
                                    ' or not the opposite tile is outside.
                                    NewPartNumber = "NJH" & PadOppositeIndex_Type & "-" & Height & PlugKey
                                    cTile(Index).PanelInKit = True
                                End If
                            Else
                                ' At heights other than 32, any letter other than "C" gives a kit,
                                ' and the opposite type is not checked.
                                NewPartNumber = "NTH" & PadOppositeIndex_Type & "-" & Height & PlugKey & "-NNN"
                                cTile(Index).PanelInKit = True
                            End If
                        End If


                    End If
                End If
            Case HWPAD.TileTypes.Translucent
                ' The default is "NJX-32xx" at 32 inches and "NTX-<height>xx-NN" at other heights,
                ' with no kit.
                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                    If Height = "32" Then
                        NewPartNumber = "NJX-" & Height & PlugKey
                    Else
                        NewPartNumber = "NTX-" & Height & PlugKey & "-NN"
                    End If
                    cTile(Index).PanelInKit = False
                Else
                    FindOppositeIndexLetter(OppositeIndex)
                    ' This follows the Perforated rules with "X" as the matching letter. At 32
                    ' inches only an opposite "X" gives the kit "NJXX-32xx".
                    If PadOppositeIndex_Type = "C" Then
                        If Height = "32" Then
                            NewPartNumber = "NJX-" & Height & PlugKey
                        Else
                            NewPartNumber = "NTX-" & Height & PlugKey & "-NN"
                        End If
                        cTile(Index).PanelInKit = False

                        Exit Select

                    Else
                        If bool_OppositeAdjacent Then
                            If Height = "32" Then
                                If PadOppositeIndex_Type <> "X" Then
                                    NewPartNumber = "NJX-" & Height & PlugKey
                                    cTile(Index).PanelInKit = False

                                Else
                                    NewPartNumber = "NJ" & PadOppositeIndex_Type & "X-" & Height & PlugKey
                                    cTile(Index).PanelInKit = True
                                End If
                            Else
                                NewPartNumber = "NT" & PadOppositeIndex_Type & "X-" & Height & PlugKey & "-NNN"
                                cTile(Index).PanelInKit = True
                            End If
                        Else
                            If Height = "32" Then
                                If PadOppositeIndex_Type <> "X" Then
                                    NewPartNumber = "NJX-" & Height & PlugKey
                                    cTile(Index).PanelInKit = False
                                Else
                                    ' As with "H" in Perforated, both orders give "NJXX-32xx" when
                                    ' the opposite letter is "X".
                                    NewPartNumber = "NJX" & PadOppositeIndex_Type & "-" & Height & PlugKey
                                    cTile(Index).PanelInKit = True
                                End If
                            Else
                                ' Letter "A" gives "NTXA-<height>xx-NNN" when the opposite tile is
                                ' not outside, and "NTAX-<height>xx-NNN" when it is.
                                NewPartNumber = "NTX" & PadOppositeIndex_Type & "-" & Height & PlugKey & "-NNN"
                                cTile(Index).PanelInKit = True
                            End If
                        End If

                    End If
                End If
            ' Scrim has no 32-inch special case, no opposite-type check and no crossbar test.
            ' Every Scrim number uses the "NT" prefix and a suffix.
            Case HWPAD.TileTypes.Scrim
                If Not bool_ShowKitPartNumbers Or bool_Adjacent Then
                    NewPartNumber = "NTK-" & Height & PlugKey & "-NN"
                    cTile(Index).PanelInKit = False
                Else
                    FindOppositeIndexLetter(OppositeIndex)
                    If OppositeSide_Power Or PadOppositeIndex_Type = "C" Then
                        NewPartNumber = "NTK-" & Height & PlugKey & "-NN"
                        cTile(Index).PanelInKit = False
                    Else
                        ' Scrim orders the letters by bool_OppositeAdjacent, not alphabetically.
                        ' The result is "NT" & L & "K" when adjacent and "NTK" & L otherwise. Both
                        ' are kits.
                        If bool_OppositeAdjacent Then
                            ' Letter "A" gives "NTAK-<height>xx-NNN" when the opposite tile is
                            ' outside.
                            NewPartNumber = "NT" & PadOppositeIndex_Type & "K-" & Height & PlugKey & "-NNN"
                        Else
                            ' When the opposite tile is not outside, letter "A" gives
                            ' "NTKA-<height>xx-NNN".
                            NewPartNumber = "NTK" & PadOppositeIndex_Type & "-" & Height & PlugKey & "-NNN"
                        End If
                        cTile(Index).PanelInKit = True
                    End If
                End If
            Case HWPAD.TileTypes.Special
                NewPartNumber = "No_Part_Number"
                cTile(Index).PanelInKit = False
            ' MonoCore always gives "NSAA-<height>xx-NNN" as a kit. It reads neither
            ' bool_ShowKitPartNumbers, bool_Adjacent nor the opposite tile.
            Case HWPAD.TileTypes.MonoCore
                NewPartNumber = "NSAA-" & Height & PlugKey & "-NNN"
                cTile(Index).PanelInKit = True

            ' A type matched by no case leaves NewPartNumber as Nothing and leaves PanelInKit as
            ' it was.
            Case Else
        End Select

        ' Some paths arrive here with NewPartNumber never assigned. A 24-inch wood pad with no
        ' opposite tile fails the 100 test in its kit branch and returns Nothing with PanelInKit
        ' unchanged.
        Return NewPartNumber
    End Function
#End Region ' Find Part Number - Pad

End Class
