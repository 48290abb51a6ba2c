''' <summary>
''' These one-letter codes are joined by position into catalogue part numbers. Several groups
''' share values ("N", "A", "O", "C"), so a code only has meaning in its slot, and a Select Case
''' over mixed groups matches the first equal constant.
''' </summary>
Module mPanelInfo
    'Relates to Beltlinepower specific
    Public Const NonPoweredBaseRaceway As String = "N"
    Public Const Circuit3 As String = "3"
    Public Const Circuit3_NYC As String = "Y"
    Public Const Circuit3_Arch As String = "8"
    Public Const Circuit3_NYCA As String = "Q"
    ''' <summary>
    ''' In the panel part number a hardwired choice is written as NonBeltlinePower.
    ''' </summary>
    Public Const Hardwired As String = "C"
    Public Const Circuit4_2plus2 As String = "2"
    Public Const Circuit4_2plus2_NYC As String = "W"
    Public Const Circuit4_2plus2_Arch As String = "9"
    Public Const Circuit4_2plus2_NYCA As String = "K"
    Public Const Circuit4_3plus1 As String = "4"
    Public Const Circuit4_3plus1_NYC As String = "V"
    Public Const Circuit4_3plus1_Arch As String = "7"
    Public Const Circuit4_3plus1_NYCA As String = "J"

    Public Const NonBeltlinePower As String = "N"
    'order accordingly to new part number 12-15
    Public Const Circuit3_BeltilnePower As String = "3"
    ' Circuit 2 is "Y", of Circuit 2 and Circuit 1 are agreed on same part number. NO DISTINCTION
    Public Const Circuit3_NYC_BeltilnePower As String = "Y"
    Public Const Circuit4_2plus2_BeltilnePower As String = "2"
    ' Circuit 2 is "W", of Circuit 2 and Circuit 1 are agreed on same part number. NO DISTINCTION
    Public Const Circuit4_2plus2_NYC_BeltilnePower As String = "W"
    Public Const Circuit4_3plus1_BeltilnePower As String = "4"
    ' Circuit 2 is "V", of Circuit 2 and Circuit 1 are agreed on same part number. NO DISTINCTION
    Public Const Circuit4_3plus1_NYC_BeltilnePower As String = "V"
    Public Const Hardwired_Beltlinepower As String = "C"

    Public TotalHeight As cHCPanel.PanelHeights
    Public TotalHeightSTR As String
    Public Const RacewayCoverKnockout As String = "H"
    Public Const RacewayCoverNoKnockout As String = "B"
    ''' <summary>
    ''' Written as RacewayCoverKnockout in the panel part number, so single-gang and plain
    ''' knockout covers give the same panel number.
    ''' </summary>
    Public Const RacewayCoverKnockoutSingleGang As String = "G"
    Public Const NoRacewayCover As String = "N"
    Public Const OpenBase As String = "O"
    Public Const Standard_Steel_TopCap As String = "HS"
    Public Const Glass_Steel_TopCap As String = "HG"
    Public Const Wood_TopCap As String = "W"
    Public Const Aluminum_TopCap As String = "A"
    Public Const No_TopCap As String = "N"
    Public Const Standard_Acoustical As String = "R"
    Public Const High_Acoustical As String = "A"
    Public Const No_Acoustical As String = "N"
    Public Const BelowWorksurfaceCutout As String = "O"
    Public Const NoBelowWorksurfaceCutout As String = "N"

    ''' <summary>
    ''' These are fields, not Const, so other code can reassign them at run time.
    ''' </summary>
    Public AluminumPanelTrim As String = "A"
    Public SteelPanelTrim As String = "H"
    Public InsertThickness2 As String = "2"
    Public insertThickness4 As String = "4"

    ''' <summary>
    ''' All heights are two digits except PH_0, which is "0", so a value from this function
    ''' converts back through ConvertPanelHeight_STR_PH. A value not listed returns Nothing.
    ''' </summary>
    Public Function ConvertPanelHeight_PH_STR(ByVal PanelHeight As cHCPanel.PanelHeights) As String
        Select Case PanelHeight
            Case cHCPanel.PanelHeights.PH_0
                Return "0"
            Case cHCPanel.PanelHeights.PH_2
                Return "02"
            Case cHCPanel.PanelHeights.PH_8
                Return "08"
            Case cHCPanel.PanelHeights.PH_12
                Return "12"
            Case cHCPanel.PanelHeights.PH_16
                Return "16"
            Case cHCPanel.PanelHeights.PH_24
                Return "24"
            Case cHCPanel.PanelHeights.PH_34
                Return "34"
            Case cHCPanel.PanelHeights.PH_42
                Return "42"
            Case cHCPanel.PanelHeights.PH_50
                Return "50"
            Case cHCPanel.PanelHeights.PH_58
                Return "58"
            Case cHCPanel.PanelHeights.PH_66
                Return "66"
            Case cHCPanel.PanelHeights.PH_74
                Return "74"
            Case cHCPanel.PanelHeights.PH_82
                Return "82"

        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Only exact strings match, so "2" or "8" without the leading zero fall to PH_0. Any
    ''' unknown string also returns PH_0 and cannot be told apart from "0".
    ''' </summary>
    Public Function ConvertPanelHeight_STR_PH(ByVal PanelHeight As String) As cHCPanel.PanelHeights
        Select Case PanelHeight
            Case "0"
                Return cHCPanel.PanelHeights.PH_0
            Case "02"
                Return cHCPanel.PanelHeights.PH_2
            Case "08"
                Return cHCPanel.PanelHeights.PH_8
            Case "12"
                Return cHCPanel.PanelHeights.PH_12
            Case "16"
                Return cHCPanel.PanelHeights.PH_16
            Case "24"
                Return cHCPanel.PanelHeights.PH_24
            Case "34"
                Return cHCPanel.PanelHeights.PH_34
            Case "42"
                Return cHCPanel.PanelHeights.PH_42
            Case "50"
                Return cHCPanel.PanelHeights.PH_50
            Case "58"
                Return cHCPanel.PanelHeights.PH_58
            Case "66"
                Return cHCPanel.PanelHeights.PH_66
            Case "74"
                Return cHCPanel.PanelHeights.PH_74
            Case "82"
                Return cHCPanel.PanelHeights.PH_82
            Case Else : Return cHCPanel.PanelHeights.PH_0
        End Select
    End Function

    ''' <summary>
    ''' An undefined value shows a message box and returns PT_None. A defined value is converted
    ''' to the enum implicitly, which needs Option Strict Off.
    ''' </summary>
    Public Function ConvertPanelType_STR_PT(ByVal PanelType As Integer) As cHCPanel.PanelTypes
        If System.Enum.IsDefined(GetType(cHCPanel.PanelTypes), PanelType) = False Then
            MsgBox(PanelType & " is not defined.")
            Return cHCPanel.PanelTypes.PT_None
        End If

        Return PanelType

    End Function

    ''' <summary>
    ''' "N" gives "None". Only "S" is remapped, by the type of cPanel(0): full or open gives
    ''' "HS", and either glass type gives "HG". Any other code goes in as passed. The "xx" is
    ''' left for FindPartNumber_Full to fill with the width. Example: "S" on a full panel gives
    ''' "VZCC-00xx-HS".
    ''' </summary>
    Public Function PanelTopCapPartnumber(ByVal topCap As String) As String


        If topCap <> "N" Then
            If topCap = UCase("s") Then
                If cPanel(0).Type = cHCPanel.PanelTypes.PT_Full Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Open Then
                    topCap = Standard_Steel_TopCap
                ElseIf cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass_NoRaceway Then
                    topCap = Glass_Steel_TopCap
                End If
            End If
            PanelTopCapPartnumber = "VZCC-00xx-" & topCap
        Else
            PanelTopCapPartnumber = "None"
        End If

    End Function


    ''' <summary>
    ''' The option suffix is built first from cPanel(0), then the type prefix and height+width
    ''' are put in front. Example: full panel, height "58", width "24", raceway power "C",
    ''' inside cover "G", outside "B", beltline "3", acoustical "R" gives "VZFF-5824-NCHB3R". A
    ''' type not listed returns Nothing, not "".
    ''' </summary>
    Public Function FindPartNumber_Panel(ByVal TheFrameType As cHCPanel.PanelTypes, ByVal TheHeight As String, ByVal TheWidth As String) As String
        '2/8/13 changed
        FindPartNumber_Panel = ""
        Dim sCover As String
        Dim sOutside_Cover As String
        Dim sInside_Cover As String
        Dim sBeltlinepower As String
        With cPanel(0)
            If .pBeltlinePower = Hardwired Then
                sBeltlinepower = NonBeltlinePower
            Else
                sBeltlinepower = .pBeltlinePower
            End If

            If .pRacewayCover_Inside = RacewayCoverKnockoutSingleGang Then
                sInside_Cover = RacewayCoverKnockout
            Else
                sInside_Cover = .pRacewayCover_Inside
            End If
            If .pRacewayCover_Outside = RacewayCoverKnockoutSingleGang Then
                sOutside_Cover = RacewayCoverKnockout
            Else
                sOutside_Cover = .pRacewayCover_Outside
            End If

            '  Fabric sent from PM  is not used in Part Number
            sCover = sInside_Cover & sOutside_Cover
            ' The glass types leave out beltline and acoustical codes and end with a fixed
            ' "1".
            If TheFrameType = cHCPanel.PanelTypes.PT_Full Or TheFrameType = cHCPanel.PanelTypes.PT_Open Then
                FindPartNumber_Panel = NonPoweredBaseRaceway & .pRacewayPower & sCover & sBeltlinepower & .pAcousticalLevel
            ElseIf TheFrameType = cHCPanel.PanelTypes.PT_Glass Or TheFrameType = cHCPanel.PanelTypes.PT_Glass_NoRaceway Then
                'VZGF-xxxx-C3G1
                FindPartNumber_Panel = NonPoweredBaseRaceway & .pRacewayPower & sCover & "1"
            ElseIf TheFrameType = cHCPanel.PanelTypes.PT_SlidingDoor Then
                'C-"V" (STEEL TRIM)+"U" (HANDING VALUE)+"X" (LOCK OPTION)+"Z" (SLIDING DOOR INSERT TYPE)
                FindPartNumber_Panel = .pSlidingDoorInsert.ToString
                ' Order: insert, hand (R or L), locking, then a literal "Z".
                If .pSlidingDoorHandRight = True Then
                    FindPartNumber_Panel = FindPartNumber_Panel & "R"
                Else
                    FindPartNumber_Panel = FindPartNumber_Panel & "L"
                End If
                FindPartNumber_Panel = FindPartNumber_Panel & .pSlidingDoorLocking.ToString & "Z"

            ElseIf TheFrameType = cHCPanel.PanelTypes.PT_GlassStack Then
                FindPartNumber_Panel = "1" ' This is probably not used
            ElseIf TheFrameType = cHCPanel.PanelTypes.PT_Stack Then
                FindPartNumber_Panel = cPanel(0).pAcousticalLevel
            ElseIf TheFrameType = cHCPanel.PanelTypes.PT_FramelessGlass Then
                ' These types take trim, mounting and thickness from the stacked panel, not
                ' from cPanel(0).
                FindPartNumber_Panel = cPanel(cPanel(0).StackOnCount).PanelTrim & cPanel(cPanel(0).StackOnCount).pGlassMountingOption.ToString & cPanel(cPanel(0).StackOnCount).InsertThickness
            ElseIf TheFrameType = cHCPanel.PanelTypes.PT_GlassTopper Then
                FindPartNumber_Panel = "1" & cPanel(cPanel(0).StackOnCount).pGlassMountingOption.ToString & cPanel(cPanel(0).StackOnCount).InsertThickness
            End If
        End With

        ' Full and Open share "VZFF", and both glass base types share "VZGF".
        Select Case TheFrameType
            Case cHCPanel.PanelTypes.PT_Full, cHCPanel.PanelTypes.PT_Open
                FindPartNumber_Panel = "VZFF-" & TheHeight & TheWidth & "-" & FindPartNumber_Panel
            Case cHCPanel.PanelTypes.PT_Glass
                FindPartNumber_Panel = "VZGF-" & TheHeight & TheWidth & "-" & FindPartNumber_Panel
            Case cHCPanel.PanelTypes.PT_Glass_NoRaceway
                FindPartNumber_Panel = "VZGF-" & TheHeight & TheWidth & "-" & FindPartNumber_Panel
            Case cHCPanel.PanelTypes.PT_SlidingDoor
                FindPartNumber_Panel = "VUZF-" & TheHeight & TheWidth & "-" & FindPartNumber_Panel
            Case cHCPanel.PanelTypes.PT_Stack
                FindPartNumber_Panel = "VZFS-" & TheHeight & TheWidth & "-" & FindPartNumber_Panel
            Case cHCPanel.PanelTypes.PT_GlassStack
                FindPartNumber_Panel = "VZGS-" & TheHeight & TheWidth & "-" & FindPartNumber_Panel
            Case cHCPanel.PanelTypes.PT_FramelessGlass
                FindPartNumber_Panel = "VZGK-" & TheHeight & TheWidth & "-" & FindPartNumber_Panel
            Case cHCPanel.PanelTypes.PT_GlassTopper
                FindPartNumber_Panel = "VZSG-" & TheHeight & TheWidth & "-" & FindPartNumber_Panel
            Case Else
                FindPartNumber_Panel = Nothing
        End Select

        'VZGF-01XX-a b c d e
        'VZGF-14W4-CG1
        ' a:"N" power is not present
        'b:RacewayPower: "4": Divider between inserts and raceway
        '             	 "C": Field Change or  No divider between inserts and raceway
        ' c: Outside raceway cover: H= Knockouts
        '                           B= No Knockouts
        '              Inside raceway cover similar to Outside raceway cover
        '                           H=Knockouts
        '                           B= No Knoclouts
        '              Insert Layout: N= No layout on inside only
        '                             1=Layout Type 1
        '                             2=Layout Type 2
        'd:Beltlinepower: N= No Beltline power
        '                3= Circuit 1 and 2
        '                Y= Circuit 1 and 2 labeled NYC
        '                4= Circuit 1 and 2 with Circuit 3 and 4 +1
        '                V= Circuit 1 and 2 with Circuit 3 and 4 +1 labeld NYC
        'e:Acoustical: O=No value
        '              N=Not Acoustical
        '              R=Standard
        '              A=High
        '
        'VZGF-4xxx-Cd

        ' For Panel Components
        ' Glass Topper: VZSG-xxxx-a b c d e
        '              a:"1": N/A
        '              b:Glass Mounting Option 2 Selection using Glass Clip
        '                       3 Two frame Glass
        '                       4 Glass Sandwchi
        '              C transition of topper to bottom : Nothing if Type1, C if Type 2 or 3 or 4
        '              d: Alignment Clips: Always 0
        '              'e: Topper Mounting option : 2=Glass Clip
        '                                           3=Two frame glass
        '                                           4=Glass Sandwich
        'VZSG-4xxx-01x0-Cxxx

        ' Glass Topper Alignment Clip Kit: VZSG-0000
        ' Glass Topper Bottom Rail Kit: VZST-00xx-ab
        '              a Mounting Option: 2=Glass Clip
        '                                 3=Two Frame Glass
        '                                 4=Glass Sandwich
        '              b:Panel trim: H=Steel
        '                            A=Aluminum
        'VZST-xxxx-ba

        'Frameless Glass VZGK-xxxx-a b c
        '              a: Trim H-Steel, A- Aluminum
        '              b: Ocuzip: "C" Only
        '              c: Glass Mounting options, 2 Glass Clip,3 Two Frame,4 Glass Sandwich
        'VZGK-xxxx-acc

        'End of Run Kit: VZGC-0000
        'Frameless Bottom Rail End Cap: VZGE-0000-a
        '  a: Panel trim: H- Steel, A- Aluminum
        'Frameless Bottom Rail: VZGR-00xx-abc
        'a:Panel trim: H-SteeL, A=Aluminum
        'b:Inert mounting: 2= Glass clip
        '                  3= Two frame shared width
        '                  4= Glass sandwich
        'VZGR-00xx-H3C   NOTE '( From 913 it looks like Frameless Bottom ra will have the following
        'regardless of Glass mounting . H3C
        'c: Inser t thickness: 1 =3/8"
        '                      2 = 1/4
        Return FindPartNumber_Panel

    End Function
    ' ( VZGT-00xx-ab Drawing 910 shows this Glass topper bottom rail )
    'a:Mounting option: 2= Glass Clip, 3 = two frame shared width
    '                   4 = Glass Sandwich
    'Not a factor for Topper Bottoon rail. Likely to 3 and 4= H3
    '   2 = H2
    'b: Trim: H = steel; A= Aluminum
    'VZGT-xxxx-Hx

    ' ( Drawing 910 shows this Glass topper alignment clip kit : 0000)
    'Not a factor. Likely to be VZTA-0000
    'VZTA-0000

    Public Function GlassTopperAlignmentClipKit() As String
        Return "VZSG-0000"
    End Function

    ''' <summary>
    ''' No hyphen goes between width and trim, and the number always ends in "4". Width must be
    ''' two characters for the four-digit field. Example: width "24", trim "H" gives
    ''' "VZST-0024H4".
    ''' </summary>
    Public Function GlassTopperBottomRailKit(ByVal TheWidth As String, ByVal i As Integer) As String
        Return "VZST-00" & TheWidth & cPanel(i).PanelTrim & "4"
    End Function

    Public Function FramelessGlassEndOfRun() As String
        Return "VZGC-0000"
    End Function

    Public Function FramelessGlassBottomRailEndCap(ByVal i As Integer) As String
        Return "VZGE-0000-" & cPanel(i).PanelTrim
    End Function

    Public Function FramelessGlassBottomRail(ByVal w As String, ByVal i As Integer) As String
        ' w must be two characters so "00" & w stays four digits.
        Return "VZGR-00" & w & "-" & cPanel(i).PanelTrim & cPanel(i).pGlassMountingOption.ToString & cPanel(i).InsertThickness
    End Function

    Public Function FramelessGlassRailKit(ByVal i As Integer) As String
        Return "VZGK-0000-" & cPanel(i).PanelTrim

    End Function

    ''' <summary>
    ''' Unknown codes give "". This includes an unconverted "S", because only the converted "HS"
    ''' or "HG" match here.
    ''' </summary>
    Public Function TopcapCaption(ByVal tp As String) As String
        Select Case tp

            Case Standard_Steel_TopCap
                Return "Standard Steel Top Cap"
            Case Glass_Steel_TopCap
                Return "Glass Steel Top Cap"
            Case Wood_TopCap
                Return "Wood Top Cap"
            Case Aluminum_TopCap
                Return "Aluminum Top Cap"
            Case No_TopCap
                Return "No Top Cap"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Accepts the names in any case or the digits "1" (outside) and "2" (inside). Anything
    ''' else gives NotSet.
    ''' </summary>
    Public Function ConvertLocation_STR_PL(ByVal PanelLocation As String) As DragButtonLib.v8.PBDragButton.PanelLocations
        Select Case UCase(PanelLocation)
            Case "INSIDE", "2"
                Return DragButtonLib.v8.PBDragButton.PanelLocations.Inside
            Case "OUTSIDE", "1"
                Return DragButtonLib.v8.PBDragButton.PanelLocations.Outside
            Case Else : Return DragButtonLib.v8.PBDragButton.PanelLocations.None_TL

        End Select

    End Function

    Public Function ConvertPanelTypeToStirng(ByVal Index As Integer) As String
        With cPanel(Index)
            ' Tests run in order and the first match wins. An unlisted type returns
            ' Nothing.
            If cPanel(Index).Type = cHCPanel.PanelTypes.PT_Full Then Return "Full Base Panel"
            If cPanel(Index).Type = cHCPanel.PanelTypes.PT_Glass Then Return "Glass Base Panel"
            If cPanel(Index).Type = cHCPanel.PanelTypes.PT_Glass_NoRaceway Then Return "Glass Base Panel w/o Raceway"
            If cPanel(Index).Type = cHCPanel.PanelTypes.PT_GlassStack Then Return "Glass Stack"
            If cPanel(Index).Type = cHCPanel.PanelTypes.PT_SlidingDoor Then Return "Sliding Door"
            If cPanel(Index).Type = cHCPanel.PanelTypes.PT_Open Then Return "Open Base Panel"
            If cPanel(Index).Type = cHCPanel.PanelTypes.PT_Stack Then Return "Stack Frame"
            If cPanel(Index).Type = cHCPanel.PanelTypes.PT_FramelessGlass Then Return "Frameless Glass"
            If cPanel(Index).Type = cHCPanel.PanelTypes.PT_GlassTopper Then Return "Glass Topper"
        End With
        Return Nothing
    End Function

End Module
