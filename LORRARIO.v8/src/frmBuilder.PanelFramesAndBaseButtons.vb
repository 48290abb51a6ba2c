' Lays out and labels the base frame and the stacked panels in the builder's design view, and
' keeps the matching catalog images, status bar text and tooltips in step with the shared cPanel
' array. Each base frame click handler follows one pattern: it saves cPanel(0)'s type and height,
' sets new ones, and calls ShowPanelOptions(True). If the shared Cancel flag comes back set, the
' old values are restored; otherwise the handler runs ClearFrame, SetBaseFrameInfo and
' CatalogView_Panel in that order. SetBaseFrameInfo finds the part number and calls
' SetPanelFrameHeights, which places the controls, totals the heights, resizes pnlType and, for
' the base frame, calls SetOptionLable to fill in power and NRC data. A timer refreshes the title
' and top cap label and brings the form back after a print preview.
Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Panel Project"
    ''' <summary>
    ''' Door frames are handed to SetDoorPanel and keep their power and NRC state. Every other type
    ''' gets its power labels refreshed and its NRC part number either looked up or cleared. The
    ''' frame part number label is always refreshed at the end.
    ''' </summary>
    Private Sub SetOptionLable()

        If cPanel(0).Type = cHWPanel.PanelTypes.PT_Door Then
            SetDoorPanel()
        Else
            lblPowerIndicator_Inside.Text = PowerTypeText(cPanel(0).Base_PowerType)
            lblPowerIndicator_Outside.Text = lblPowerIndicator_Inside.Text


            ' An NRC part number is kept only for the three NRC power types combined with one of
            ' the NRC raceway covers. Every other combination clears the number and forces the
            ' cover back to None.
            If (cPanel(0).Base_PowerType = cHWPanel.PowerTypes.PW_3CirCuitNRC) _
                    Or (cPanel(0).Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit22NRC) _
                    Or (cPanel(0).Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit31NRC) Then
                Select Case cPanel(0).Base_RacewayCover
                    ' The range is taken over the enum's numeric values, so it covers every NRC
                    ' cover from NRC_OrdSep to NRC_PowerInfoTwo inclusive; reordering that enum
                    ' changes which covers qualify.
                    Case cHWPanel.NoRaceWayCover.NRC_OrdSep To cHWPanel.NoRaceWayCover.NRC_PowerInfoTwo
                        pnlNRCPartnumber.Visible = True
                        ' The lookup is passed the literal "xx" along with the chosen cover. The
                        ' result is stored on the panel, where the click handlers later test it
                        ' for "" to decide whether to refresh the NRC option image.
                        cPanel(0).NRCPartnumber = mPanelInfo.FindPartNumber_NRC("xx", cPanel(0).Base_RacewayCover)
                        lblNRCPartnumber.Text = cPanel(0).NRCPartnumber
                    Case Else
                        pnlNRCPartnumber.Visible = False : cPanel(0).NRCPartnumber = "" : lblNRCPartnumber.Text = "" : cPanel(0).Base_RacewayCover = cHWPanel.NoRaceWayCover.None
                End Select
            ElseIf cPanel(0).Base_PowerType = cHWPanel.PowerTypes.PW_OpenBase Then
                ' Open base is the only branch here that changes the base rail images and borders;
                ' both rails share the one OpenBaseLag image.
                pnlNRCPartnumber.Visible = False : cPanel(0).NRCPartnumber = "" : lblNRCPartnumber.Text = "" : cPanel(0).Base_RacewayCover = cHWPanel.NoRaceWayCover.None
                OutsideBaseRail.BackgroundImage = My.Resources.OpenBaseLag
                InsideBaseRail.BackgroundImage = OutsideBaseRail.BackgroundImage
                OutsideBaseRail.BorderStyle = BorderStyle.None : InsideBaseRail.BorderStyle = OutsideBaseRail.BorderStyle
            Else
                pnlNRCPartnumber.Visible = False : cPanel(0).NRCPartnumber = "" : lblNRCPartnumber.Text = "" : cPanel(0).Base_RacewayCover = cHWPanel.NoRaceWayCover.None
            End If

        End If
        ' This relies on PartNumber already being set, which SetBaseFrameInfo does before it
        ' reaches this method through SetPanelFrameHeights.
        lblFramePN(0).Text = cPanel(0).PartNumber
    End Sub
    ''' <summary>
    ''' The order matters: PartNumber must be found first, because SetPanelFrameHeights and
    ''' SetOptionLable copy it into the frame labels.
    ''' </summary>
    Private Sub SetBaseFrameInfo()

        'Base Rail or Door
        cPanel(0).PartNumber = FindPartNumber_Panel()
        SetPanelFrameHeights(0, cPanel(0).pHeight)
        SetExFrameImage(0)

    End Sub
    ''' <summary>
    ''' The type is checked again here, so a call for a non-door panel changes nothing. Both base
    ''' rails are hidden because a door panel's height is stretched down over the rail in
    ''' SetPanelFrameHeights. A left swing puts the "Out" image on the inside panel and the "In"
    ''' image on the outside panel; the K handle uses the k variants of the same images.
    ''' </summary>
    Private Sub SetDoorPanel()

        If cPanel(0).Type = cHWPanel.PanelTypes.PT_Door Then

            lblDoorSwingIndicator.Visible = True
            lblDoorSwingIndicator.Text = cPanel(0).DoorSwing.ToString

            OutsideBaseRail.Visible = False
            InsideBaseRail.Visible = False

            If cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.K Then
                If cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.L Then
                    Insidepanel(0).BackgroundImage = My.Resources.DoorOutk
                    Outsidepanel(0).BackgroundImage = My.Resources.DoorInk
                Else
                    Insidepanel(0).BackgroundImage = My.Resources.DoorInk
                    Outsidepanel(0).BackgroundImage = My.Resources.DoorOutk
                End If
            Else
                If cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.L Then
                    Insidepanel(0).BackgroundImage = My.Resources.DoorOut
                    Outsidepanel(0).BackgroundImage = My.Resources.DoorIn
                Else
                    Insidepanel(0).BackgroundImage = My.Resources.DoorIn
                    Outsidepanel(0).BackgroundImage = My.Resources.DoorOut
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Places panel slot index vertically, sizes it, colours it and sets its images, then
    ''' recomputes the height labels and grows pnlType to fit. The height enum value is used
    ''' directly as a pixel count, so with OutsideBaseRail.Top at 400 and a height value of 64, the
    ''' base frame's top is 336. Slots must be laid out in ascending order, because each stacked
    ''' slot is placed relative to the one below it.
    ''' </summary>
    Private Sub SetPanelFrameHeights(ByVal index As Integer, ByVal PnlHeight As cHWPanel.PanelHeights, Optional ByVal Newpanel As Boolean = True)
        'NOTE: The on/offs were set and reset to its original condition(frameon/off=1) when panel is added
        'The TOP is counting from the outside rail or the inside rail located at the baseframe
        Dim X As Integer                                            'This X is counter
        Dim YMT As Integer = OutsideBaseRail.Top                    ' This YM is the top of the midrail
        Dim YBT As Integer = YMT - PnlHeight                        ' This YB is for the top of the Base Rail
        pnlType.Visible = True
        'Assign width and height depending on the increment and panel Type
        'The first panel is the width of the midrail plus and the midrail overlaps the baserail by 1 on each side
        'All other Panels have qualy widths of the midrail Width but the heights are only at thier increment height
        If index >= 1 Then
            ' A stacked panel sits directly on top of the previous slot, so that slot's Top must
            ' already be final.
            YBT = Outsidepanel(index - 1).Top - PnlHeight
        End If

        If (cPanel(index).Type = cHWPanel.PanelTypes.PT_Door) Then
            ' A door reaches down over the base rail, so its control is the panel height plus the
            ' rail height while its Top stays at YBT.
            Insidepanel(index).Height = CInt(PnlHeight) + OutsideBaseRail.Height
        Else
            Insidepanel(index).Height = PnlHeight
        End If
        Insidepanel(index).Top = YBT
        Outsidepanel(index).Height = Insidepanel(index).Height
        Outsidepanel(index).Top = Insidepanel(index).Top
        pnlPartnumber(index).Top = YBT + pnlType.Top

        ' For the listed types, the part number box moves inside the outside panel and is centred
        ' there. For example, a panel 200 wide and a box 60 wide give x = 70. For other types the
        ' box stays on pnlDesign, just right of pnlType, level with the panel's top.
        Select Case cPanel(index).Type
            Case cHWPanel.PanelTypes.PT_Monolithic, cHWPanel.PanelTypes.PT_Door, cHWPanel.PanelTypes.PT_Canopy, cHWPanel.PanelTypes.PT_Topper, cHWPanel.PanelTypes.PT_StackOn
                pnlPartnumber(index).Parent = Outsidepanel(index)
                ' The "/" operator produces Double values, which are converted to Integer when the
                ' Point is built.
                pnlPartnumber(index).Location = New Point((Outsidepanel(index).Width / 2) - (pnlPartnumber(index).Width / 2), (Outsidepanel(index).Height / 2) - (pnlPartnumber(index).Height / 2))
            Case Else
                pnlPartnumber(index).Location = New Point(pnlType.Right + 1, YBT + pnlType.Top)
                pnlPartnumber(index).Parent = pnlDesign
        End Select

        ' A zero height hides the slot's three controls only; the panel's own Visible flag is left
        ' unchanged here.
        If PnlHeight = cHWPanel.PanelHeights.PH_0 Then
            Insidepanel(index).Visible = False
            Outsidepanel(index).Visible = False
            pnlPartnumber(index).Visible = False
        Else
            ' Every visible slot is lined up with the left edge of the base frame's controls.
            Insidepanel(index).Left = Insidepanel(0).Left
            Insidepanel(index).Visible = True
            Outsidepanel(index).Left = Outsidepanel(0).Left
            Outsidepanel(index).Visible = True
            pnlPartnumber(index).Visible = True
            lblFramePN(index).Text = cPanel(index).PartNumber
            cPanel(index).Visible = True
        End If

        ' Only the base frame gets the glazed or monolithic images and then the power and NRC
        ' refresh. Stacked slots take canopy or topper images, and any other stacked type keeps
        ' its current image.
        If index = 0 Then 'Base Frame only
            Select Case cPanel(0).Type 'Assign Frame pictures for the type of frame
                Case cHWPanel.PanelTypes.PT_GlassPanel
                    Insidepanel(0).BackgroundImage = My.Resources.GlazedFrame
                    Outsidepanel(0).BackgroundImage = Insidepanel(0).BackgroundImage
                Case cHWPanel.PanelTypes.PT_Monolithic
                    Insidepanel(0).BackgroundImage = My.Resources.monolithicFrame
                    Outsidepanel(0).BackgroundImage = Insidepanel(0).BackgroundImage
                Case cHWPanel.PanelTypes.PT_Door
                    SetDoorPanel()
            End Select
            SetOptionLable()
        Else
            Select Case cPanel(index).Type 'Assign Frame pictures for the type of frame
                Case cHWPanel.PanelTypes.PT_Canopy
                    Outsidepanel(index).BorderStyle = BorderStyle.None
                    Insidepanel(index).BorderStyle = Outsidepanel(index).BorderStyle
                    ' When the canopy is on the outside, the outside panel shows the Canopy_inside
                    ' image and the inside panel shows Canopy_Outside; the other side swaps them
                    ' back.
                    If CInt(cPanel(index).CanopySide) = cHWPanel.CanopyLocation.Outside Then
                        Outsidepanel(index).BackgroundImage = My.Resources.Canopy_inside
                        Insidepanel(index).BackgroundImage = My.Resources.Canopy_Outside
                    Else
                        Insidepanel(index).BackgroundImage = My.Resources.Canopy_inside
                        Outsidepanel(index).BackgroundImage = My.Resources.Canopy_Outside
                    End If
                Case cHWPanel.PanelTypes.PT_Topper
                    If cPanel(index).Topper = cHWPanel.AttachTopperType.AT_Fabric Then
                        Outsidepanel(index).BackgroundImage = My.Resources.AttachedToppers_16F
                    Else
                        Outsidepanel(index).BackgroundImage = My.Resources.Topper_Trans
                    End If
                    Insidepanel(index).BackgroundImage = Outsidepanel(index).BackgroundImage

            End Select
        End If
        ' Colours are applied on every call after the images, whatever the type.
        Outsidepanel(index).BackColor = cPanel(index).OutsidePanel_Color
        Insidepanel(index).BackColor = cPanel(index).InsidePanel_Color


        ' The totals are always rebuilt from the base frame's values, whichever slot is being
        ' placed.
        lblBaseHeight.Text = cPanel(0).pHeightSTR
        lblStackHeight.Text = cPanel(0).Find_TotalHeight_StackOnsSTR
        lblTotalHeight.Text = mComm.ConvertStrToInt(lblStackHeight.Text) + mComm.ConvertStrToInt(lblBaseHeight.Text)

        ' The displayed total is capped. For example, a base of 80 and stacks of 48 give 128,
        ' which is shown as "120" in red; totals of 120 or less are shown in blue.
        If CInt(lblTotalHeight.Text) > 120 Then
            lblTotalHeight.Text = "120"
            lblTotalHeight.ForeColor = Color.Red
        Else
            lblTotalHeight.ForeColor = Color.Blue
        End If

        ' The stored total height is parsed from the capped label text, so it never exceeds the
        ' 120 entry.
        cPanel(0).pHeightTotal = mPanelInfo.ConvertPanelHeight_STR_PH(lblTotalHeight.Text)

        pnlTopCap.Visible = True

        ' Unlike lblTotalHeight, this combo text gets the uncapped sum, so in the example above it
        ' shows 128.
        cboTypes.Text = mComm.ConvertStrToInt(lblBaseHeight.Text) + mComm.ConvertStrToInt(lblStackHeight.Text)

        ' The two anchor values are separate flag bits, so adding them gives the same result as
        ' combining them with Or.
        Dim tempAnchor As System.Windows.Forms.AnchorStyles = Windows.Forms.AnchorStyles.Left + Windows.Forms.AnchorStyles.Bottom

        ' All eight slots are re-anchored on each call, so the Insidepanel and Outsidepanel arrays
        ' need at least eight entries.
        For X = 0 To 7
            Outsidepanel(X).Anchor = tempAnchor
            Insidepanel(X).Anchor = tempAnchor
        Next

        ' YMT is reused here to hold the current bottom edge of pnlType; that bottom stays fixed
        ' while the top moves up.
        YMT = pnlType.Height + pnlType.Top

        ' The base frame resets pnlType's height from scratch: its panel height plus the rail, the
        ' side label, the top cap and 1. A stacked slot adds its height to the existing height
        ' instead. For example, Top 100 and Height 200 give a bottom of 300; adding 48 gives
        ' Height 248 and Top 52.
        If index = 0 Then
            YBT = YMT - CInt(PnlHeight) - (OutsideBaseRail.Height + pnlSideLabel.Height + pnlTopCap.Height + 1)
            pnlType.Height = CInt(PnlHeight) + (OutsideBaseRail.Height + pnlSideLabel.Height + pnlTopCap.Height + 1)

        Else
            YBT = YMT - pnlType.Height - CInt(PnlHeight)
            pnlType.Height = pnlType.Height + CInt(PnlHeight)
        End If
        pnlType.Top = YBT
        ' panelTop is pnlType's offset measured through pnlGroup and pnlDesign, read after pnlType
        ' has moved.
        panelTop = pnlDesign.Top + pnlGroup.Top + pnlType.Top
        SetupLevel()
        ' SelectFTC is called only for a newly added stacked StackOn slot of height PH_24, never
        ' for the base frame or for redraws.
        If Newpanel Then
            If index > 0 Then


                If cPanel(index).Type = cHWPanel.PanelTypes.PT_StackOn Then
                    If PnlHeight = cHWPanel.PanelHeights.PH_24 Then SelectFTC()

                End If
            End If
        End If
        ' newType is set on every call, including hidden zero-height slots.
        newType = True
    End Sub

    'Handles all of the Image Fram images
    Private Sub SetExFrameImage(ByVal index As Integer)
        ' Only monolithic frames of the six listed heights swap a catalog picture to its "a"
        ' image; every other type or height leaves the catalog unchanged.
        Select Case cPanel(index).Type
            Case cHWPanel.PanelTypes.PT_Monolithic
                Select Case cPanel(index).pHeight
                    Case cHWPanel.PanelHeights.PH_32
                        picMonolithicBase32.Image = My.Resources.HW_Frame32a
                    Case cHWPanel.PanelHeights.PH_42
                        picMonolithicBase42.Image = My.Resources.HW_Frame42a
                    Case cHWPanel.PanelHeights.PH_48
                        picMonolithicBase48.Image = My.Resources.HW_Frame48a
                    Case cHWPanel.PanelHeights.PH_53
                        picMonolithicBase53.Image = My.Resources.HW_Frame53a
                    Case cHWPanel.PanelHeights.PH_64
                        picMonolithicBase64.Image = My.Resources.HW_Frame64a
                    Case cHWPanel.PanelHeights.PH_80
                        picMonolithicBase80.Image = My.Resources.HW_Frame80a
                End Select
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' When isFrame is False, this marks the NRC options of cPanel(Index) as not yet done and shows
    ''' the incomplete image. When isFrame is True, the frame options are reset: the base frame and
    ''' stacked canopies or toppers are marked incomplete, and any other stacked slot is marked
    ''' complete straight away.
    ''' </summary>
    Private Sub IncompleteOptions(ByVal isFrame As Boolean, ByVal Index As Integer)
        With cPanel(Index)

            If isFrame = False Then
                .NRCON_Counter = 1                              'Set true then intialize the first tab, click then tab will call globalvariable_intialize
                picNRCOption.Image = My.Resources.Incomplete     'And the image
            Else
                .FrameON_Counter = 1                            'Set true then intialize the first tab, click then tab will call globalvariable_intialize
                If Index > 0 Then
                    If .Type = cHWPanel.PanelTypes.PT_Canopy Or .Type = cHWPanel.PanelTypes.PT_Topper Then
                        .Complete = False : lblFrameOPT(Index).Image = My.Resources.Incomplete
                    Else
                        .Complete = True : lblFrameOPT(Index).Image = My.Resources.Complete
                    End If
                Else
                    .Complete = False
                    lblFrameOPT(Index).Image = My.Resources.Incomplete  'And the image
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds the tooltip text for a panel's options, shows it on sender and returns it. Non-NRC
    ''' calls get only the header line. NRC calls get the prompt, the header and then one row per
    ''' chosen option, walking level 1 to NRCGtable_Counter and, within each level, entries 1 to
    ''' NRCON_Level(level). If there are levels but NRCON_Counter is 0, the text is cleared to "".
    ''' </summary>
    Private Function ShowPanelColorOption(ByVal index As Integer, ByVal sender As Object, Optional Title As String = "", Optional isNRC As Boolean = False) As String
        Dim DES As String
        Dim Counter As Integer
        Dim NRConLevels As Integer 'Counting Levels of Ons/offs for NRC Option...section, Suboption
        ' The header row and the dashed line below it are shared by both the NRC and the plain
        ' output.
        Dim Ts As String = mComm.OptionsOnToolTip(1, "Prompt                     ", "Code", "Description")
        Ts = Ts & "---------------------------------------------------------------------"

        With cPanel(index)
            If isNRC Then
                'Display NRC On/Offs
                DES = .NRCOption.PD & vbCr & vbCr
                DES += Ts & vbCr
                'Display On/Offs tha are on

                If .NRCGtable_Counter > 0 Then
                    If .NRCON_Counter > 0 Then
                        For NRConLevels = 1 To .NRCGtable_Counter
                            For Counter = 1 To .NRCON_Level(NRConLevels)
                                ' Every row passes the panel's NRCON_Counter as its first
                                ' argument, not the loop counters.
                                DES += mComm.OptionsOnToolTip(.NRCON_Counter, "", .NRCOption.ONs(NRConLevels, Counter), .NRCOption.ODs(NRConLevels, Counter))
                            Next
                        Next
                    Else
                        DES = "" 'Nothing to Display.
                    End If
                End If
            Else
                DES += Ts & vbCr
            End If
        End With
        ' SetToolTips also writes the text to the status bar, so the status line below is what
        ' finally stays shown.
        SetToolTips(sender, DES, Title, ToolTipIcon.Info)
        Status_Text_Icon("Right click for Options", Nothing)
        Return DES
    End Function
    ''' <summary>
    ''' The title and icon are properties of the whole ToolTip component, so each call changes them
    ''' for every control it serves. They are set before SetToolTip so the new tip shows with them.
    ''' </summary>
    Private Sub SetToolTips(ByVal sender As Object, ByVal text As String, Optional ByVal title As String = "", Optional ByVal ico As ToolTipIcon = ToolTipIcon.None)
        With ToolTip
            .ToolTipTitle = title
            .ToolTipIcon = ico
            .SetToolTip(sender, text)
            Status_Text_Icon(text, Nothing)
        End With
    End Sub
    ''' <summary>
    ''' With CatalogView True, this refreshes the complete or incomplete image for either the NRC
    ''' option or the frame options from the panel's stored state. With CatalogView False, it resets
    ''' the options through IncompleteOptions: only the chosen kind when edition is True, and both
    ''' NRC and frame otherwise.
    ''' </summary>
    Private Sub CatalogView_Panel(ByVal index As Integer, Optional ByVal CatalogView As Boolean = True, Optional ByVal edition As Boolean = False, Optional ByVal w As String = "36", Optional ByVal NRCOption As Boolean = False)

        If CatalogView = True Then

            If NRCOption = True Then
                ' Without an NRC part number, the NRC image is removed. With one, it is complete
                ' only when the counter is above 0 and NRCOptionComplete is True, and a zero
                ' counter also clears that flag.
                If cPanel(0).NRCPartnumber <> "" Then
                    If cPanel(0).NRCON_Counter > 0 Then
                        If cPanel(0).NRCOptionComplete = True Then
                            picNRCOption.Image = My.Resources.Complete
                        Else
                            picNRCOption.Image = My.Resources.Incomplete
                        End If
                    Else
                        cPanel(0).NRCOptionComplete = False
                        picNRCOption.Image = My.Resources.Incomplete
                    End If
                Else
                    picNRCOption.Image = Nothing
                End If

                ' The shared Cancel flag is used up here: it is cleared and the NRC options of
                ' slot 0 are reset.
                If Cancel = True Then
                    Cancel = False : IncompleteOptions(False, 0)
                End If

            Else

                If cPanel(index).Complete = True Then
                    If cPanel(index).Complete = True Then
                        lblFrameOPT(index).Image = My.Resources.Complete
                    Else
                        lblFrameOPT(index).Image = My.Resources.Incomplete
                    End If
                Else
                    cPanel(index).Complete = False
                    lblFrameOPT(index).Image = My.Resources.Incomplete
                End If

                If Cancel = True Then
                    ' Whatever index was passed in, a cancel resets the frame options of slot 0.
                    Cancel = False : IncompleteOptions(True, 0)
                End If


            End If
        Else

            If edition = True Then

                If NRCOption = True Then
                    IncompleteOptions(False, 0)
                Else
                    IncompleteOptions(True, index)
                End If
            Else
                IncompleteOptions(False, 0)
                IncompleteOptions(True, index)
            End If
        End If
    End Sub
#End Region

#Region "Button Clicks"
    ''' <summary>
    ''' ShowPanelOptions may set Cancel, in which case the saved type and height are put back and
    ''' nothing is redrawn. The NRC refresh runs only if SetBaseFrameInfo, through SetOptionLable,
    ''' left an NRC part number.
    ''' </summary>
    Private Sub picSuperBase32_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSuperBase32.MouseDown

        Dim [getType] As cHWPanel.PanelTypes = cPanel(0).Type
        Dim getpHeight As cHWPanel.PanelHeights = cPanel(0).pHeight
        cPanel(0).Type = cHWPanel.PanelTypes.PT_Super
        cPanel(0).pHeight = cHWPanel.PanelHeights.PH_32
        ShowPanelOptions(True)
        If Cancel = True Then
            Cancel = False
            cPanel(0).Type = [getType]
            cPanel(0).pHeight = getpHeight
        Else
            ClearFrame()
            SetBaseFrameInfo()
            CatalogView_Panel(0, boolCatalogView)
            If cPanel(0).NRCPartnumber <> "" Then
                CatalogView_Panel(0, boolCatalogView, NRCOption:=True)
            End If
        End If
    End Sub

    Private Sub picGlazedPanel64_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGlazedPanel64.MouseDown, picGlazedPanel80.MouseDown

        ' The picture box Tag holds the height. A Tag other than 64 or 80 changes the type to
        ' glass but leaves the height as it was.
        Dim index As Integer = mComm.ConvertStrToInt(CStr(CType(sender, System.Windows.Forms.PictureBox).Tag))
        Dim [getType] As cHWPanel.PanelTypes = cPanel(0).Type
        Dim getpHeight As cHWPanel.PanelHeights = cPanel(0).pHeight

        cPanel(0).Type = cHWPanel.PanelTypes.PT_GlassPanel

        Select Case index
            Case 64
                cPanel(0).pHeight = cHWPanel.PanelHeights.PH_64
            Case 80
                cPanel(0).pHeight = cHWPanel.PanelHeights.PH_80
        End Select

        ShowPanelOptions(True)
        If Cancel = True Then
            Cancel = False
            cPanel(0).Type = [getType]
            cPanel(0).pHeight = getpHeight
        Else
            ClearFrame()
            SetBaseFrameInfo()
            CatalogView_Panel(0, boolCatalogView, w:="24")
            If cPanel(0).NRCPartnumber <> "" Then
                CatalogView_Panel(0, boolCatalogView, NRCOption:=True, w:="24")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Door frames never get the NRC refresh, because SetOptionLable leaves NRC data untouched for
    ''' doors.
    ''' </summary>
    Private Sub picDoorPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDoorPanel.MouseDown

        Dim [getType] As cHWPanel.PanelTypes = cPanel(0).Type
        Dim getpHeight As cHWPanel.PanelHeights = cPanel(0).pHeight

        cPanel(0).Type = cHWPanel.PanelTypes.PT_Door
        cPanel(0).pHeight = cHWPanel.PanelHeights.PH_80

        ShowPanelOptions(True)
        If Cancel = True Then
            Cancel = False
            cPanel(0).Type = [getType]
            cPanel(0).pHeight = getpHeight
        Else
            ClearFrame()
            SetBaseFrameInfo()
            CatalogView_Panel(0, boolCatalogView)

        End If

    End Sub

    Private Sub picMonolithicBase_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMonolithicBase80.MouseDown, picMonolithicBase64.MouseDown, picMonolithicBase53.MouseDown, picMonolithicBase48.MouseDown, picMonolithicBase42.MouseDown, picMonolithicBase32.MouseDown 'Monolithic Panels

        ' The Tag picks one of six heights; any other value keeps the previous height while the
        ' type still becomes monolithic.
        Dim index As Integer = mComm.ConvertStrToInt(CStr(CType(sender, PictureBox).Tag))
        Dim [getType] As cHWPanel.PanelTypes = cPanel(0).Type
        Dim getpHeight As cHWPanel.PanelHeights = cPanel(0).pHeight

        cPanel(0).Type = cHWPanel.PanelTypes.PT_Monolithic
        Select Case index
            Case 32
                cPanel(0).pHeight = cHWPanel.PanelHeights.PH_32
            Case 42
                cPanel(0).pHeight = cHWPanel.PanelHeights.PH_42
            Case 48
                cPanel(0).pHeight = cHWPanel.PanelHeights.PH_48
            Case 53
                cPanel(0).pHeight = cHWPanel.PanelHeights.PH_53
            Case 64
                cPanel(0).pHeight = cHWPanel.PanelHeights.PH_64
            Case 80
                cPanel(0).pHeight = cHWPanel.PanelHeights.PH_80
        End Select
        ShowPanelOptions(True)
        If Cancel = True Then
            Cancel = False
            cPanel(0).Type = [getType]
            cPanel(0).pHeight = getpHeight
        Else
            ' The colours are set before SetBaseFrameInfo so that SetPanelFrameHeights applies the
            ' status bar colour to both sides of the new frame.
            cPanel(0).PanelColor = picStatusBarColor.BackColor
            cPanel(0).OutsidePanel_Color = mDeclare.cPanel(0).PanelColor
            cPanel(0).InsidePanel_Color = mDeclare.cPanel(0).PanelColor
            ClearFrame()
            SetBaseFrameInfo()
            CatalogView_Panel(0, mDeclare.boolCatalogView)
            If cPanel(0).NRCPartnumber <> "" Then
                CatalogView_Panel(0, mDeclare.boolCatalogView, NRCOption:=True)
            End If
        End If
    End Sub

    Private Sub picMonolithicBase32_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSuperBase32.MouseLeave, picMonolithicBase80.MouseLeave, picMonolithicBase53.MouseLeave, picMonolithicBase64.MouseLeave, picMonolithicBase48.MouseLeave, picMonolithicBase42.MouseLeave, picMonolithicBase32.MouseLeave, picGlazedPanel80.MouseLeave, picGlazedPanel64.MouseLeave,
        Ex_Acoustic0.MouseLeave, Ex_Acoustic2.MouseLeave, Ex_Acoustic3.MouseLeave, Ex_DblGlazed2.MouseLeave, Ex_FabHard2.MouseLeave,
        Ex_Fabric0.MouseLeave, Ex_Fabric1.MouseLeave, Ex_Fabric2.MouseLeave, Ex_Fabric3.MouseLeave, Ex_Markerboard0.MouseLeave,
        Ex_Markerboard2.MouseLeave, Ex_Markerboard3.MouseLeave, Ex_Monolithic4.MouseLeave, Ex_Monolithic5.MouseLeave, Ex_Monolithic6.MouseLeave,
        Ex_Monolithic7.MouseLeave, Ex_OffModularAco0.MouseLeave, Ex_OffModularFab0.MouseLeave, Ex_OffModularPerfo0.MouseLeave,
        Ex_OffModularPnt0.MouseLeave, Ex_OffModularTrans0.MouseLeave, Ex_OffModularWood0.MouseLeave, Ex_Open1.MouseLeave, Ex_Open2.MouseLeave,
        Ex_Painted0.MouseLeave, Ex_Painted2.MouseLeave, Ex_Painted3.MouseLeave, Ex_Perforated0.MouseLeave, Ex_Perforated2.MouseLeave,
        Ex_PortedFab2.MouseLeave, Ex_PortedFab3.MouseLeave, Ex_PortedSlat2.MouseLeave, Ex_Slat2.MouseLeave, Ex_Slat3.MouseLeave,
        Ex_SngGlazed2.MouseLeave, Ex_Special0.MouseLeave, Ex_Special2.MouseLeave, Ex_Special3.MouseLeave, Ex_Translucent0.MouseLeave,
        Ex_Translucent2.MouseLeave, Ex_Translucent3.MouseLeave, Ex_Wood0.MouseLeave, Ex_Wood1.MouseLeave, Ex_Wood2.MouseLeave, Ex_Wood3.MouseLeave,
        Ex_WoodSet4.MouseLeave, Ex_WoodSet5.MouseLeave, Ex_WoodSet6.MouseLeave, Ex_WoodSet7.MouseLeave, Ex_WoodSet8.MouseLeave, Ex_WoodSet9.MouseLeave,
        Expl_Stackon0.MouseLeave, Expl_Stackon1.MouseLeave, Expl_Stackon2.MouseLeave, Expl_Stackon3.MouseLeave, Expl_Stackon4.MouseLeave, Expl_Stackon5.MouseLeave, Expl_Stackon6.MouseLeave,
        InsidePanel_0.MouseLeave, InsidePanel_1.MouseLeave, InsidePanel_2.MouseLeave, InsidePanel_3.MouseLeave, InsidePanel_4.MouseLeave, InsidePanel_5.MouseLeave, InsidePanel_6.MouseLeave, InsidePanel_7.MouseLeave,
        OutsidePanel_0.MouseLeave, OutsidePanel_1.MouseLeave, OutsidePanel_2.MouseLeave, OutsidePanel_3.MouseLeave, OutsidePanel_4.MouseLeave, OutsidePanel_5.MouseLeave, OutsidePanel_6.MouseLeave, OutsidePanel_7.MouseLeave
        ' Leaving any catalog picture or panel control puts back the default cursor and clears the
        ' status text.
        CType(sender, Control).Cursor = Cursors.Default : Status_Text_Icon("", Nothing)
    End Sub

    Private Sub picMonolithicBase_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSuperBase32.MouseMove, picMonolithicBase80.MouseMove, picMonolithicBase53.MouseMove, picMonolithicBase64.MouseMove, picMonolithicBase48.MouseMove, picMonolithicBase42.MouseMove, picMonolithicBase32.MouseMove, picGlazedPanel80.MouseMove, picGlazedPanel64.MouseMove
        CType(sender, Control).Cursor = Cursors.Hand
        ' Only the base frame pictures show the hand cursor and the selection hint.
        Status_Text_Icon("Click to select a base frame.", Nothing)
    End Sub

#End Region
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' Once the builder is closed, the timer turns itself off and does nothing more.
        If PanelBuilderClosed = True Then Timer.Enabled = False : Exit Sub
        Timer.Enabled = True
        If PMRegistered = False Then
            Me.Text = "ProjectPanel for PREMISE - Panel Builder   [ " & strTheProjectName & " ] - DEMO MODE"
        Else
            Me.Text = "ProjectPanel for PREMISE - Panel Builder [" & strTheProjectName & " - " & strPanelTypeName & ".pty]"
        End If
        ' While boolFTCAdded is True, every tick forces the base frame's top cap back to none
        ' before the label is refreshed.
        If boolFTCAdded = True Then cPanel(0).TopCap = mPanelInfo.NoneTopCap
        lblTopcapIndicator.Text = mPanelInfo.TopCapText(cPanel(0).TopCap)

        If printPreview = True Then
            ' During a print preview the form is shown again only once the INI entry PrintClosed
            ' reads "True". A missing entry reads as "", which keeps the form hidden.
            If cmm.INI_Read("Print", "PrintClosed", mDeclare.strPathINI, "") = "True" Then
                MyBase.Visible = True
            End If
        End If

    End Sub

    Private Sub frmBuilder_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' DoEvents lets pending messages run first, such as painting the newly shown form, before
        ' the panel type pictures load.
        Application.DoEvents()
        Try
            PicturePanelType()
            ' PrintClosed is reset to "False" here, so Timer_Tick will not re-show the form until
            ' that entry is set to "True" again.
            cmm.INI_Write("Print", "MeVisible", "True", mDeclare.strPathINI)
            cmm.INI_Write("Print", "PrintClosed", "False", mDeclare.strPathINI)
        Catch ex As Exception
            ' Any failure while loading is shown in a message box with the full exception text and
            ' is not passed on.
            MsgBox("Error: " & ex.ToString, MsgBoxStyle.Information, mDeclare.STITLE)
        End Try
    End Sub

    Private Sub lblPowerIndicator_Inside_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPowerIndicator_Inside.MouseLeave,
                    lblPowerIndicator_Outside.MouseLeave, lblDoorSwingIndicator.MouseLeave, picNRCOption.MouseLeave, lblFrame0PN.MouseLeave, lblFrame1PN.MouseLeave,
                    lblFrame2PN.MouseLeave, lblFrame3PN.MouseLeave, lblFrame4PN.MouseLeave, lblFrame5PN.MouseLeave, lblFrame6PN.MouseLeave, lblFrame7PN.MouseLeave,
                    pnlPartnumber0.MouseLeave, pnlPartnumber1.MouseLeave, pnlPartnumber2.MouseLeave, pnlPartnumber3.MouseLeave, pnlPartnumber4.MouseLeave,
                    pnlPartnumber5.MouseLeave, pnlPartnumber6.MouseLeave, pnlPartnumber7.MouseLeave
        ' Leaving any indicator, part number label or part number box clears the status bar.
        Status_Text_Icon("", Nothing)
    End Sub

    Private Sub lblPowerIndicator_Inside_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblPowerIndicator_Inside.MouseMove,
                    lblPowerIndicator_Outside.MouseMove
        ' Hovering over either power indicator shows the raceway power tips in the status bar.
        Status_Text_Icon(BaseRacewayPowerTips(), Nothing)
    End Sub
End Class
