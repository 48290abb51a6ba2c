' Builds part-number strings from the placed tiles and panels held in mDeclare, counts the
' technology and structural pads that affect those numbers, and controls how tiles are shown.
' SetControlArray fills the indexed control arrays and creates the 15 HWPAD tiles stored in
' mDeclare.cTile(0..14), so it must run before any method here that reads cTile. GetPanelSettings
' then loads each view flag from My.Settings and calls its apply routine. Each apply routine
' updates the matching button and menu, writes the flag back and saves. ViewPN and ViewKit then
' rebuild every part number, and ViewImg redraws every tile image through AssignTileImage.
Imports C1.Win.C1Command
Imports DragButtonLib.v8.PBDragButton
Imports LORRARIO.v8.mComm

Partial Public Class frmBuilder
    Inherits Form


    ''' <summary>
    ''' Reused by SetControlArray to hold each tile as it is created; after that loop it refers to
    ''' the last tile created (index 14). The four mouse handlers are attached with AddHandler
    ''' rather than through Handles clauses.
    ''' </summary>
    Private WithEvents _HWPAd As HWPAD

    ''' <summary>
    ''' Turns the inside 32in tile found by FindPartNumber_Panel into a one-letter code. It returns
    ''' "N" when no tile was found, when kit part numbers are switched off, or when the type is not
    ''' one of the six mapped types. For example, a Fabric tile gives "F" and a Markerboard gives
    ''' "N".
    ''' </summary>
    Private Function FindInsideType(ByVal InsideFound As Boolean, ByVal InsideBasePadIndex As Integer) As String
        If InsideFound Then
            If mPanelInfo.bool_ShowKitPartNumbers = True Then
                Select Case mDeclare.cTile(InsideBasePadIndex).Type
                    Case HWPAD.TileTypes.Painted
                        Return "P"
                    Case HWPAD.TileTypes.Fabric
                        Return "F"
                    Case HWPAD.TileTypes.Acoustic
                        Return "A"
                    Case HWPAD.TileTypes.Wood
                        Return "W"
                    Case HWPAD.TileTypes.Perforated
                        Return "H"
                    Case HWPAD.TileTypes.Translucent
                        Return "X"
                    Case Else
                        Return "N"
                End Select
            Else
                Return "N"
            End If
        Else
            Return "N"
        End If
    End Function

    ''' <summary>
    ''' Applies the same letter mapping as FindInsideType to the outside tile. Its result also
    ''' becomes "N" whenever kit part numbers are off, so with kit numbers off every Super panel
    ''' falls to the NJNN form.
    ''' </summary>
    Private Function FindOutsideType(ByVal OutsideFound As Boolean, ByVal OutsideBasePadIndex As Integer) As String


        If OutsideFound Then
            If mPanelInfo.bool_ShowKitPartNumbers = True Then
                Select Case mDeclare.cTile(OutsideBasePadIndex).Type
                    Case HWPAD.TileTypes.Painted
                        Return "P"
                    Case HWPAD.TileTypes.Fabric
                        Return "F"
                    Case HWPAD.TileTypes.Acoustic
                        Return "A"
                    Case HWPAD.TileTypes.Wood
                        Return "W"
                    Case HWPAD.TileTypes.Perforated
                        Return "H"
                    Case HWPAD.TileTypes.Translucent
                        Return "X"
                    Case Else
                        Return "N"
                End Select
            Else
                Return "N"
            End If
        Else
            Return "N"
        End If

    End Function

    ''' <summary>
    ''' Returns a part-number pattern for a stacked panel, with the "xx" size digits left unfilled.
    ''' Any other panel type gives an empty string.
    ''' </summary>
    Private Function FindPartNumber_StackOn(ByVal Index As Integer) As String

        Select Case mDeclare.cPanel(Index).Type
            ' A canopy's number depends on the panel directly below it at Index - 1. A topper
            ' below gives NBAC; anything else gives NBCP.
            Case cHWPanel.PanelTypes.PT_Canopy
                If mDeclare.cPanel(Index - 1).Type = cHWPanel.PanelTypes.PT_Topper Then
                    Return "NBAC-16xx"
                Else
                    Return "NBCP-16xx"
                End If

            Case cHWPanel.PanelTypes.PT_StackOn
                ' This flag is set by Placed_StructuralPads, so that count must run first for NCBZ
                ' to appear.
                If mDeclare.cPanel(Index).StructuralCrossBar_PN Then
                    Return "NCBZ-xx"
                Else
                    Return "NCBB-xx"
                End If

            Case cHWPanel.PanelTypes.PT_Topper
                ' Only a fabric topper gets the -F suffix; every other topper type gets -X.
                If mDeclare.cPanel(Index).Topper = cHWPanel.AttachTopperType.AT_Fabric Then
                    Return "NBPA-16xx-F"
                Else
                    Return "NBPA-16xx-X"
                End If
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Builds the part number of the base panel cPanel(0) from its type, top cap, power, height
    ''' and, for Super panels, the letters of its level-1 32in tiles. For a panel type not handled
    ''' below, the result is tTEXT, which is Nothing for those types.
    ''' </summary>
    Private Function FindPartNumber_Panel() As String

        Dim Idx As Integer
        Dim FoundInside As Boolean
        Dim FoundOutside As Boolean
        Dim IdxInside As Integer
        Dim IdxOutside As Integer
        Dim Outside As String
        Dim Inside As String
        Dim TopCap As String
        Dim Power As String
        Dim Swing As String
        Dim Handle As String
        Dim SurFace As String
        Dim Height As String
        Dim Kit As String
        Dim tTEXT As String = Nothing

        ' Only placed level-1 32in tiles that are not markerboards are considered. A later match
        ' on the same side overwrites an earlier one, so the highest-index tile per side decides
        ' the letter.
        For Idx = 0 To 14
            If mDeclare.cTile(Idx).Placed = True Then
                If mDeclare.cTile(Idx).TileHeight = HWPAD.TileHeights.height_32in And mDeclare.cTile(Idx).Level = 1 _
                    And mDeclare.cTile(Idx).Type <> HWPAD.TileTypes.Markerboard Then

                    If mDeclare.cTile(Idx).PanelLocation = PanelLocations.OutSide Then
                        IdxOutside = Idx
                        FoundOutside = True
                    ElseIf mDeclare.cTile(Idx).PanelLocation = PanelLocations.Inside Then
                        IdxInside = Idx
                        FoundInside = True
                    End If
                End If
            End If
        Next

        ' A panel with no top cap is written with "5" in the top-cap position. The original
        ' cPanel(0).TopCap is still read in the wood/painted checks below, because this local
        ' value has already been replaced.
        TopCap = mDeclare.cPanel(0).TopCap

        If TopCap = mPanelInfo.NoneTopCap Then
            TopCap = "5"
        End If

        Inside = FindInsideType(FoundInside, IdxInside)

        Outside = FindOutsideType(FoundOutside, IdxOutside)

        ' Power is appended directly after the top cap with no separator, for example "-5"
        ' followed by the power text.
        Power = mPanelInfo.PowerTypeText(mDeclare.cPanel(0).Base_PowerType)

        ' The door fields are filled only for door panels, and only the door branch below reads
        ' SurFace, Handle and Swing.
        If mDeclare.cPanel(0).Type = cHWPanel.PanelTypes.PT_Door Then

            tTEXT = mDeclare.cPanel(0).DoorSurface.ToString
            SurFace = tTEXT

            tTEXT = mDeclare.cPanel(0).DoorHandle.ToString
            Handle = tTEXT

            tTEXT = mDeclare.cPanel(0).DoorSwing.ToString
            Swing = tTEXT

        End If

        Height = mPanelInfo.ConvertPanelHeight_PH_STR(mDeclare.cPanel(0).pHeight)
        ' The kit size is left as the literal "xx", as in FindPartNumber_StackOn.
        Kit = "xx"
        ' For a Super panel, one "N" side together with one real side collapses to NJNN. Both
        ' sides "N" reaches the final Else and also gives "NJNN".
        If mDeclare.cPanel(0).Type = cHWPanel.PanelTypes.PT_Super Then

            If Outside = "N" And Inside <> "N" Then
                Return "NJNN-32" & Kit & "-" & TopCap & Power
            ElseIf Outside <> "N" And Inside = "N" Then
                Return "NJNN-32" & Kit & "-" & TopCap & Power
            Else
                ' The listed pairs put the inside letter first. The final Else puts the outside
                ' letter first, so outside P with inside F also yields "NJPF". With no top cap,
                ' that number is "NJPF-32xx-5" followed by the power text.
                If Outside = "F" And Inside = "P" Then
                    Return "NJPF-32" & Kit & "-" & TopCap & Power
                ElseIf Outside = "A" And Inside = "P" Then
                    Return "NJPA-32" & Kit & "-" & TopCap & Power
                ElseIf Outside = "A" And Inside = "F" Then
                    Return "NJFA-32" & Kit & "-" & TopCap & Power
                ElseIf Outside = "W" And Inside = "P" Then
                    ' Wood outside over painted inside keeps its own NJPW number only when the
                    ' panel has no top cap. With any top cap it becomes NJNN.
                    If mDeclare.cPanel(0).TopCap = mPanelInfo.NoneTopCap Then
                        Return "NJPW-32" & Kit & "-" & TopCap & Power
                    Else
                        Return "NJNN-32" & Kit & "-" & TopCap & Power
                    End If

                ElseIf Outside = "W" And Inside = "F" Then
                    Return "NJFW-32" & Kit & "-" & TopCap & Power
                ElseIf Outside = "W" And Inside = "A" Then
                    Return "NJAW-32" & Kit & "-" & TopCap & Power

                    'Perforated

                ElseIf Outside = "H" Then
                    If Inside = "H" Then
                        Return "NJ" & Outside & Inside & "-32" & Kit & "-" & TopCap & Power
                    Else
                        Return "NJNN-32" & Kit & "-" & TopCap & Power
                    End If

                ElseIf Inside = "H" Then
                    If Outside = "H" Then
                        Return "NJ" & Inside & Inside & "-32" & Kit & "-" & TopCap & Power
                    Else
                        Return "NJNN-32" & Kit & "-" & TopCap & Power
                    End If

                    ' Translucent
                ElseIf Inside = "X" Then
                    If Outside = "X" Then
                        Return "NJ" & Outside & Inside & "-32" & Kit & "-" & TopCap & Power
                    Else
                        Return "NJNN-32" & Kit & "-" & TopCap & Power
                    End If
                ElseIf Outside = "X" Then
                    If Inside = "X" Then
                        Return "NJ" & Inside & Inside & "-32" & Kit & "-" & TopCap & Power
                    Else
                        Return "NJNN-32" & Kit & "-" & TopCap & Power
                    End If
                ElseIf Outside = "P" And Inside = "W" Then
                    If mDeclare.cPanel(0).TopCap = mPanelInfo.NoneTopCap Then
                        Return "NJPW-32" & Kit & "-" & TopCap & Power
                    Else
                        Return "NJNN-32" & Kit & "-" & TopCap & Power
                    End If


                Else

                    ' Remaining pairs are joined outside letter then inside letter. For example,
                    ' painted on both sides gives "NJPP-32xx-" followed by the top cap and power.
                    Return "NJ" & Outside & Inside & "-32" & Kit & "-" & TopCap & Power
                End If
            End If
        Else
            If mDeclare.cPanel(0).Type = cHWPanel.PanelTypes.PT_Door Then
                ' Door numbers have no power. The layout is ND, surface, top cap, "-", height,
                ' kit, "-", handle, swing, with each of surface, handle and swing taken from its
                ' ToString text.
                Return "ND" & SurFace & TopCap & "-" & Height & Kit & "-" & Handle & Swing
            ElseIf mDeclare.cPanel(0).Type = cHWPanel.PanelTypes.PT_GlassPanel Then
                Return "NMG-" & Height & Kit & "-" & TopCap & Power
            ElseIf mDeclare.cPanel(0).Type = cHWPanel.PanelTypes.PT_Monolithic Then
                Return "NMFF-" & Height & Kit & "-" & TopCap & Power
            End If

        End If

        ' Reached only by types other than Super, door, glass panel and monolithic, where tTEXT is
        ' still Nothing.
        Return tTEXT

    End Function

    ''' <summary>
    ''' Counts placed Technolegy_Fab tiles so that a back-to-back pair counts once. Outside tiles
    ''' always count. A tile on the other side counts only when the tile opposite it is not also
    ''' Technolegy_Fab. For example, an outside and an inside fab tile facing each other give 1, and
    ''' a lone inside fab tile gives 1. This method tests PlacedLocation, whereas the part-number
    ''' scan tests PanelLocation.
    ''' </summary>
    Private Function PlacedTechnologyFabricPad() As Integer

        Dim Idx As Integer
        Dim StringPnl As Integer
        Dim Pad As Integer

        For Idx = 0 To 14

            If mDeclare.cTile(Idx).Placed Then

                If mDeclare.cTile(Idx).Type = HWPAD.TileTypes.Technolegy_Fab Then

                    If mDeclare.cTile(Idx).PlacedLocation = PanelLocations.OutSide Then

                        Increase1(StringPnl)

                    Else

                        Pad = FindPad_OppositeSide_Idx(Idx)

                        ' FindPad_OppositeSide_Idx returning 100 is treated as no tile opposite,
                        ' so the tile counts on its own.
                        If Not Pad = 100 Then

                            If mDeclare.cTile(Pad).Type <> HWPAD.TileTypes.Technolegy_Fab Then
                                Increase1(StringPnl)
                            End If

                        Else
                            Increase1(StringPnl)
                        End If
                    End If
                End If
            End If
        Next Idx

        Return StringPnl

    End Function

    ''' <summary>
    ''' Applies the same back-to-back counting as PlacedTechnologyFabricPad to Technolegy_Slat
    ''' tiles. An outside slat tile plus a matching inside slat tile opposite it count as 1.
    ''' </summary>
    Private Function PlacedTechnologySlatPad() As Integer
        Dim Idx As Integer
        Dim StringPnl As Integer
        Dim Pad As Integer

        For Idx = 0 To 14

            If mDeclare.cTile(Idx).Placed Then

                If mDeclare.cTile(Idx).Type = HWPAD.TileTypes.Technolegy_Slat Then

                    If mDeclare.cTile(Idx).PlacedLocation = PanelLocations.OutSide Then

                        Increase1(StringPnl)

                    Else

                        Pad = FindPad_OppositeSide_Idx(Idx)

                        If Not Pad = 100 Then
                            If mDeclare.cTile(Pad).Type <> HWPAD.TileTypes.Technolegy_Slat Then
                                Increase1(StringPnl)
                            End If
                        Else
                            Increase1(StringPnl)
                        End If
                    End If
                End If
            End If
        Next Idx

        Return StringPnl

    End Function

    ''' <summary>
    ''' Counts tiles that need a structural crossbar and marks the panel at each counted tile's
    ''' StackOnLevel with StructuralCrossBar_PN. FindPartNumber_StackOn reads that flag. Tiles of
    ''' 32in or 24in height are never considered.
    ''' </summary>
    Private Function Placed_StructuralPads() As Integer

        Dim Idx As Integer
        Dim PanelCount As Integer
        Dim OppositePad As Integer

        For Idx = 0 To 14

            If mDeclare.cTile(Idx).Placed Then

                If mDeclare.cTile(Idx).TileHeight <> HWPAD.TileHeights.height_32in And mDeclare.cTile(Idx).TileHeight <> HWPAD.TileHeights.height_24in Then

                    ' Slat, Fabric_Hard and Technolegy_Slat tiles count only at levels where
                    ' StructuralCrossbar reports True. An outside tile always counts, and a tile
                    ' on the other side counts when it has no opposite tile (100).
                    If mDeclare.cTile(Idx).Type = HWPAD.TileTypes.Slat Or mDeclare.cTile(Idx).Type = HWPAD.TileTypes.Fabric_Hard Or
                        mDeclare.cTile(Idx).Type = HWPAD.TileTypes.Technolegy_Slat Then

                        If StructuralCrossbar(mDeclare.cTile(Idx).Level) = True Then

                            If mDeclare.cTile(Idx).PanelLocation = PanelLocations.OutSide Then

                                Increase1(PanelCount)
                                mDeclare.cPanel(mDeclare.cTile(Idx).StackOnLevel).StructuralCrossBar_PN = True

                            Else
                                OppositePad = FindPad_OppositeSide_Idx(Idx)

                                If Not OppositePad = 100 Then
                                    If mDeclare.cTile(Idx).Type <> HWPAD.TileTypes.Slat And mDeclare.cTile(Idx).Type <> HWPAD.TileTypes.Fabric_Hard And
                                        mDeclare.cTile(Idx).Type <> HWPAD.TileTypes.Technolegy_Slat Then
                                        Increase1(PanelCount)
                                        mDeclare.cPanel(mDeclare.cTile(Idx).StackOnLevel).StructuralCrossBar_PN = True
                                    End If
                                Else
                                    Increase1(PanelCount)
                                    mDeclare.cPanel(mDeclare.cTile(Idx).StackOnLevel).StructuralCrossBar_PN = True
                                End If
                            End If
                        End If
                    Else

                        ' Any other outside tile, except Monolithic_Removable, counts when the
                        ' tile opposite it is a Slat or Fabric_Hard at a crossbar level. The flag
                        ' is set on the outside tile's own StackOnLevel panel.
                        If mDeclare.cTile(Idx).PanelLocation = PanelLocations.OutSide And mDeclare.cTile(Idx).Type <> HWPAD.TileTypes.Monolithic_Removable Then

                            OppositePad = FindPad_OppositeSide_Idx(Idx)

                            If Not OppositePad = 100 Then

                                If StructuralCrossbar(mDeclare.cTile(OppositePad).Level) Then
                                    If mDeclare.cTile(OppositePad).Type = HWPAD.TileTypes.Slat Or mDeclare.cTile(OppositePad).Type = HWPAD.TileTypes.Fabric_Hard Then

                                        Increase1(PanelCount)
                                        mDeclare.cPanel(mDeclare.cTile(Idx).StackOnLevel).StructuralCrossBar_PN = True

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next Idx

        ' When off-modular pads are present, the count returned is 0. Any StructuralCrossBar_PN
        ' flags already set in the loop above stay True.
        If DetectOffModalarPads() = True And PanelCount > 0 Then
            Return 0
        Else
            Return PanelCount
        End If

    End Function

    ''' <summary>
    ''' Maps the numbered designer controls into indexed arrays so other code can reach them by
    ''' position, then creates the tile controls. There are 16 tab pages, eight each of the outside,
    ''' inside, part-number and frame-label controls, and seven stack-on indicators and explorers.
    ''' SCrossBar is filled only from index 2 to 7.
    ''' </summary>
    Private Sub SetControlArray()

        Pages(0) = TabG_0
        Pages(1) = TabG_1
        Pages(2) = TabG_2
        Pages(3) = TabG_3
        Pages(4) = TabG_4
        Pages(5) = TabG_5
        Pages(6) = TabG_6
        Pages(7) = TabG_7
        Pages(8) = TabG_8
        Pages(9) = TabG_9
        Pages(10) = TabG_10
        Pages(11) = TabG_11
        Pages(12) = TabG_12
        Pages(13) = TabG_13
        Pages(14) = TabG_14
        Pages(15) = TabG_15

        Tab_Page(0) = Tab_Page0
        Tab_Page(1) = Tab_Page1
        Tab_Page(2) = Tab_Page2
        Tab_Page(3) = Tab_Page3
        Tab_Page(4) = Tab_Page4
        Tab_Page(5) = Tab_Page5
        Tab_Page(6) = Tab_Page6
        Tab_Page(7) = Tab_Page7
        Tab_Page(8) = Tab_Page8
        Tab_Page(9) = Tab_Page9
        Tab_Page(10) = Tab_Page10
        Tab_Page(11) = Tab_Page11
        Tab_Page(12) = Tab_Page12
        Tab_Page(13) = Tab_Page13
        Tab_Page(14) = Tab_Page14
        Tab_Page(15) = Tab_Page15

        Outsidepanel(0) = OutsidePanel_0
        Outsidepanel(1) = OutsidePanel_1
        Outsidepanel(2) = OutsidePanel_2
        Outsidepanel(3) = OutsidePanel_3
        Outsidepanel(4) = OutsidePanel_4
        Outsidepanel(5) = OutsidePanel_5
        Outsidepanel(6) = OutsidePanel_6
        Outsidepanel(7) = OutsidePanel_7

        Insidepanel(0) = InsidePanel_0
        Insidepanel(1) = InsidePanel_1
        Insidepanel(2) = InsidePanel_2
        Insidepanel(3) = InsidePanel_3
        Insidepanel(4) = InsidePanel_4
        Insidepanel(5) = InsidePanel_5
        Insidepanel(6) = InsidePanel_6
        Insidepanel(7) = InsidePanel_7

        pnlPartnumber(0) = pnlPartnumber0
        pnlPartnumber(1) = pnlPartnumber1
        pnlPartnumber(2) = pnlPartnumber2
        pnlPartnumber(3) = pnlPartnumber3
        pnlPartnumber(4) = pnlPartnumber4
        pnlPartnumber(5) = pnlPartnumber5
        pnlPartnumber(6) = pnlPartnumber6
        pnlPartnumber(7) = pnlPartnumber7

        lblFramePN(0) = lblFrame0PN
        lblFramePN(1) = lblFrame1PN
        lblFramePN(2) = lblFrame2PN
        lblFramePN(3) = lblFrame3PN
        lblFramePN(4) = lblFrame4PN
        lblFramePN(5) = lblFrame5PN
        lblFramePN(6) = lblFrame6PN
        lblFramePN(7) = lblFrame7PN

        lblFrameOPT(0) = lblFrame0OPT
        lblFrameOPT(1) = lblFrame1OPT
        lblFrameOPT(2) = lblFrame2OPT
        lblFrameOPT(3) = lblFrame3OPT
        lblFrameOPT(4) = lblFrame4OPT
        lblFrameOPT(5) = lblFrame5OPT
        lblFrameOPT(6) = lblFrame6OPT
        lblFrameOPT(7) = lblFrame7OPT


        SCrossBar(2) = lblSCrossBar2
        SCrossBar(3) = lblSCrossBar3
        SCrossBar(4) = lblSCrossBar4
        SCrossBar(5) = lblSCrossBar5
        SCrossBar(6) = lblSCrossBar6
        SCrossBar(7) = lblSCrossBar7

        lblStackOn_Indicator(0) = lblStackOn_Indicator0
        lblStackOn_Indicator(1) = lblStackOn_Indicator1
        lblStackOn_Indicator(2) = lblStackOn_Indicator2
        lblStackOn_Indicator(3) = lblStackOn_Indicator3
        lblStackOn_Indicator(4) = lblStackOn_Indicator4
        lblStackOn_Indicator(5) = lblStackOn_Indicator5
        lblStackOn_Indicator(6) = lblStackOn_Indicator6



        Expl_Stackon(0) = Expl_Stackon0
        Expl_Stackon(1) = Expl_Stackon1
        Expl_Stackon(2) = Expl_Stackon2
        Expl_Stackon(3) = Expl_Stackon3
        Expl_Stackon(4) = Expl_Stackon4
        Expl_Stackon(5) = Expl_Stackon5
        Expl_Stackon(6) = Expl_Stackon6

        ' Creates the 15 tiles hidden at one shared location with one shared context menu. Each
        ' tile's Index equals its slot in mDeclare.cTile, so the mouse handlers and the rest of
        ' the form can map a control back to its slot.
        For i = 0 To 14
            _HWPAd = New HWPAD()
            With _HWPAd

                .Name = "HWPAD" & i.ToString
                .Parent = Me
                .Location = New Point(100, 500)
                .Index = CShort(i)
                .Visible = False
                .ContextMenuStrip = mnuPopupTile
                .Width = 115

                Me.Controls.Add(_HWPAd)

                AddHandler .MouseDown, AddressOf cTile_MouseDown
                AddHandler .MouseMove, AddressOf cTile_MouseMove
                AddHandler .MouseLeave, AddressOf cTile_MouseLeave
                AddHandler .MouseUp, AddressOf cTile_MouseUp
                mDeclare.cTile(i) = _HWPAd
            End With
        Next i

    End Sub

    ''' <summary>
    ''' Restores every view option from My.Settings at start-up. On Error Resume Next skips any
    ''' failing line, so the remaining settings still apply.
    ''' </summary>
    Private Sub GetPanelSettings()
        On Error Resume Next

        ' Each apply routine called here writes the same value back to My.Settings and saves, so
        ' loading the settings also saves them once per option.
        boolAlwaysOnTop = My.Settings.AlwaysOnTop
        AllWaysOnTop()

        boolViewStatusBar = My.Settings.ViewStatusBar
        ViewStatusbar()

        bool_PartNumberVisible = My.Settings.ViewPartNumber
        ViewPN()

        bool_PadImageVisible = My.Settings.ViewImgOnTile
        ViewImg()

        boolViewTips = My.Settings.ViewTips
        ShowTips()

        ' Kit mode must be set before ViewKit, because ViewKit rebuilds the part numbers using
        ' this flag through FindInsideType and FindOutsideType.
        mPanelInfo.bool_ShowKitPartNumbers = My.Settings.KitPartNumber
        ViewKit()
        sifOption_Color(My.Settings.Tag5IsColor)

        bool_Tag4 = My.Settings.Tag4
        mnuSIFTag4.Checked = bool_Tag4

        bool_TAG5_OnBaseFrame = My.Settings.BaseTAG
        mnuOptionsSIFOptionsBaseTag.Checked = bool_TAG5_OnBaseFrame

        mDeclare.boolCatalogView = My.Settings.CatalogView
        btCatalogView.Checked = mDeclare.boolCatalogView


        picStatusBarColor.BackColor = My.Settings.FabricColor

    End Sub

    ''' <summary>
    ''' Pushes boolAlwaysOnTop to the form, the toolbar button and the menu item so all three agree,
    ''' then persists it.
    ''' </summary>
    Private Sub AllWaysOnTop()

        Me.TopMost = boolAlwaysOnTop
        btOnTop.Checked = boolAlwaysOnTop
        mnuOnTop.Checked = boolAlwaysOnTop

        My.Settings.AlwaysOnTop = boolAlwaysOnTop
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Shows or hides the status bar and switches the form between its two stored heights, so the
    ''' window shrinks or grows with the bar.
    ''' </summary>
    Private Sub ViewStatusbar()

        mnuStatusbar.Checked = boolViewStatusBar
        btStatus.Checked = boolViewStatusBar
        StatusBar.Visible = boolViewStatusBar

        If boolViewStatusBar = False Then
            Me.Height = HeightNoStatusbar
        Else
            Me.Height = HeightStatusbar
        End If
        My.Settings.ViewStatusBar = boolViewStatusBar
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Syncs the part-number button and menu to the flag, saves it, and regenerates all part
    ''' numbers.
    ''' </summary>
    Private Sub ViewPN()

        btPN.Checked = bool_PartNumberVisible
        mnuPN.Checked = bool_PartNumberVisible

        My.Settings.ViewPartNumber = bool_PartNumberVisible
        My.Settings.Save()
        AssignAllPartNumbers()

    End Sub

    ''' <summary>
    ''' Saves the kit flag and rebuilds the part numbers. Placed tiles that are not 24in and belong
    ''' to a kit get IncompleteOptions_tile(Idx, False). When kit mode is off this runs before
    ''' AssignAllPartNumbers, and when it is on it runs after.
    ''' </summary>
    Private Sub ViewKit()

        btKit.Checked = mPanelInfo.bool_ShowKitPartNumbers
        My.Settings.KitPartNumber = mPanelInfo.bool_ShowKitPartNumbers
        My.Settings.Save()
        Dim Idx As Integer

        If mPanelInfo.bool_ShowKitPartNumbers = False Then
            For Idx = 0 To 14
                If mDeclare.cTile(Idx).Placed Then
                    If mDeclare.cTile(Idx).TileHeight <> HWPAD.TileHeights.height_24in Then
                        If mDeclare.cTile(Idx).PanelInKit Then
                            mTileInfo.IncompleteOptions_tile(Idx, False)
                        End If
                    End If
                End If
            Next Idx
        End If

        AssignAllPartNumbers()

        If mPanelInfo.bool_ShowKitPartNumbers = True Then

            For Idx = 0 To 14
                If mDeclare.cTile(Idx).Placed Then
                    If mDeclare.cTile(Idx).TileHeight <> HWPAD.TileHeights.height_24in Then
                        If mDeclare.cTile(Idx).PanelInKit Then
                            mTileInfo.IncompleteOptions_tile(Idx, False)
                        End If
                    End If
                End If
            Next Idx
        End If

    End Sub

    ''' <summary>
    ''' Syncs the image button and menu, saves the flag, then redraws every tile through
    ''' AssignAllTileImage.
    ''' </summary>
    Private Sub ViewImg()

        btGraphic.Checked = bool_PadImageVisible
        mnuGraphic.Checked = bool_PadImageVisible

        My.Settings.ViewImgOnTile = bool_PadImageVisible
        My.Settings.Save()
        AssignAllTileImage()

    End Sub

    ''' <summary>
    ''' Sets one placed tile's picture from its type and height. Unplaced tiles are left untouched,
    ''' and with images turned off the picture is cleared.
    ''' </summary>
    Public Sub AssignTileImage(Index As Integer)

        If Not mDeclare.cTile(Index).Placed Then Exit Sub

        With mDeclare.cTile(Index)
            If bool_PadImageVisible Then
                ' For types with height-specific pictures, a height with no case leaves the
                ' current Picture unchanged rather than clearing it. For example, a 32in Slat tile
                ' keeps whatever image it had.
                Select Case .Type
                    Case HWPAD.TileTypes.Acoustic
                        .Picture = My.Resources.Acustical

                    Case HWPAD.TileTypes.Fabric
                        .Picture = My.Resources.Fabric

                    ' Both glazed variants share one image and have a picture only at 16in.
                    Case HWPAD.TileTypes.Glazed_Back_DblClr, HWPAD.TileTypes.Glazed_DblClear
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_DblGlazed2.Image
                        End Select

                    Case HWPAD.TileTypes.Glazed_Back_SnglClr, HWPAD.TileTypes.Glazed_SnglClear
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_SngGlazed2.Image
                        End Select

                    Case HWPAD.TileTypes.Markerboard
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_10in
                                .Picture = Ex_Markerboard3.Image

                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_Markerboard2.Image

                            Case HWPAD.TileHeights.height_32in
                                .Picture = Ex_Markerboard0.Image
                        End Select

                    Case HWPAD.TileTypes.Open_PT_Back, HWPAD.TileTypes.Open_PT
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_Open2.Image

                            Case HWPAD.TileHeights.height_24in
                                .Picture = Ex_Open1.Image
                        End Select

                    Case HWPAD.TileTypes.Painted
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_10in
                                .Picture = Ex_Painted3.Image

                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_Painted2.Image


                            Case HWPAD.TileHeights.height_32in
                                .Picture = Ex_Painted0.Image
                        End Select

                    Case HWPAD.TileTypes.Off_Mdl_Painted
                        .Picture = Ex_OffModularPnt0.Image

                    Case HWPAD.TileTypes.Off_Mdl_Perforated
                        .Picture = Ex_OffModularPerfo0.Image

                    Case HWPAD.TileTypes.Off_Mdl_Wood
                        .Picture = Ex_OffModularWood0.Image

                    Case HWPAD.TileTypes.Off_Mdl_Translucent
                        .Picture = Ex_OffModularTrans0.Image

                    Case HWPAD.TileTypes.Off_Mdl_Fabric
                        .Picture = My.Resources.Pad_Off_Modular_Fb

                    Case HWPAD.TileTypes.Off_Mdl_Acoustic
                        .Picture = My.Resources.Off_Modular_Acust

                    Case HWPAD.TileTypes.Fabric_Hard
                        .Picture = My.Resources.FabHrd_16

                    Case HWPAD.TileTypes.Slat
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_10in
                                .Picture = Ex_Slat3.Image

                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_Slat2.Image
                        End Select


                    Case HWPAD.TileTypes.Translucent
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_10in
                                .Picture = Ex_Translucent3.Image

                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_Translucent2.Image

                            Case HWPAD.TileHeights.height_32in
                                .Picture = Ex_Translucent0.Image
                        End Select

                    Case HWPAD.TileTypes.Wood
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_10in
                                .Picture = Ex_Wood3.Image

                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_Wood2.Image

                            Case HWPAD.TileHeights.height_24in
                                .Picture = Ex_Wood1.Image

                            Case HWPAD.TileHeights.height_32in
                                .Picture = Ex_Wood0.Image

                        End Select

                    ' Wood sets use the tall heights from 42in to 80in, each with its own image,
                    ' and the 10in to 32in heights get no picture here.
                    Case HWPAD.TileTypes.Wood_Sets
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.height_42in
                                .Picture = Ex_WoodSet4.Image
                            Case HWPAD.TileHeights.height_48in
                                .Picture = Ex_WoodSet5.Image
                            Case HWPAD.TileHeights.height_58in
                                .Picture = Ex_WoodSet7.Image
                            Case HWPAD.TileHeights.height_64in
                                .Picture = Ex_WoodSet6.Image
                            Case HWPAD.TileHeights.height_74in
                                .Picture = Ex_WoodSet8.Image
                            Case HWPAD.TileHeights.height_80in
                                .Picture = Ex_WoodSet9.Image
                        End Select

                    Case HWPAD.TileTypes.Perforated
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_Perforated2.Image

                            Case HWPAD.TileHeights.height_32in
                                .Picture = Ex_Perforated0.Image
                        End Select

                    Case HWPAD.TileTypes.Special
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_10in
                                .Picture = Ex_Special3.Image

                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_Special2.Image

                            Case HWPAD.TileHeights.height_32in
                                .Picture = Ex_Special0.Image
                        End Select


                    Case HWPAD.TileTypes.Technolegy_Slat
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_16in
                                .Picture = Ex_PortedSlat2.Image
                        End Select
                    Case HWPAD.TileTypes.Technolegy_Fab
                        Select Case .TileHeight
                            Case HWPAD.TileHeights.Height_10in
                                .Picture = My.Resources.PAD_Port_Acu_10

                            Case HWPAD.TileHeights.Height_16in
                                .Picture = My.Resources.Pad_Port_Acu_16
                        End Select


                    Case HWPAD.TileTypes.Monolithic_Removable
                        .Picture = My.Resources.monolithicFrame

                    ' Types not listed above, such as Technolegy_Fab at heights other than 10in or
                    ' 16in, do not reach this branch. Only unlisted types get their picture
                    ' cleared here.
                    Case Else
                        .Picture = Nothing

                End Select
            Else
                .Picture = Nothing

            End If
        End With

    End Sub

End Class
