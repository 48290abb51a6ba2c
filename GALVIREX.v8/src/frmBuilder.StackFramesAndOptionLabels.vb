' Keeps the builder's drawing of the base panel, and of the pieces stacked on it, in line with the
' panel data held in cPanel. cPanel(0) is the base, and the newest stacked piece is read at
' cPanel(StackOnCount). SetPanelOptionLabel paints the base panel's power, raceway and door
' options. Stacking takes two steps. Moving the pointer over a palette item runs the fit rules and
' stores the result in the shared Stack_Ok field. Clicking adds the piece only if that result was
' True, then sets its part number, heights, palette counter, images and catalog view in that
' order.
Option Explicit On
Imports C1.Win.Command

Partial Public Class frmBuilder
    ''' <summary>
    ''' Redraws every base-panel option indicator from cPanel(0). The sliding-door handedness and
    ''' locking labels are hidden here and shown again only in the sliding-door branch below, so
    ''' every call starts from the same state.
    ''' </summary>
    Private Sub SetPanelOptionLabel()
        SetTopcap()
        lblFramePN(0).Text = cPanel(0).PartNumber
        lblSlidingDoorHandedness.Visible = False
        lblLocking.Visible = False
        lblBeltlinePower.Text = cPanel(0).pBeltlinePower
        lblAcousticalLevel.Text = cPanel(0).pAcousticalLevel
        lblRacewayPower_0.Text = cPanel(0).pRacewayPower
        lblRacewayPower_1.Text = cPanel(0).pRacewayPower
        lblCover_Outside.Text = cPanel(0).pRacewayCover_Outside
        ' The four cover branches below amount to passing (outside cover is "N", inside cover is
        ' "N"). For example, outside "H" with inside "N" gives (False, True). With no raceway
        ' power, or power type none, both arguments are False whatever the covers are.
        If cPanel(0).pRacewayPower = "N" Or cPanel(0).pRacewayPowerType = cHCPanel.BaseRacewayPowerType.none Then
            Call setBaseRacewayPowerLbl(False, False)
        Else
            If cPanel(0).pRacewayCover_Outside = "N" And cPanel(0).pRacewayCover_Inside = "N" Then
                Call setBaseRacewayPowerLbl(True, True)
            ElseIf cPanel(0).pRacewayCover_Outside = "N" And cPanel(0).pRacewayCover_Inside <> "N" Then
                Call setBaseRacewayPowerLbl(True, False)
            ElseIf cPanel(0).pRacewayCover_Outside <> "N" And cPanel(0).pRacewayCover_Inside = "N" Then
                Call setBaseRacewayPowerLbl(False, True)
            ElseIf cPanel(0).pRacewayCover_Outside <> "N" And cPanel(0).pRacewayCover_Inside <> "N" Then
                Call setBaseRacewayPowerLbl(False, False)
            End If
        End If

        ' A nonzero beltline power type lets the three vertical power labels be switched on one by
        ' one. Each label that is on gets the base panel's height minus a fixed offset: 71 for
        ' beltline, 47 for below worksurface and 119 for standing. For a panel 400 high that gives
        ' 329, 353 and 281. With no power type all three are switched off with 0.
        If cPanel(0).pBeltlinePowerType <> 0 Then '設定了立式供電
            If cPanel(0).pBeltlineHeight Then
                Call setBeltlinePowerLable(True, Outsidepanel(0).Height - 71)
            Else
                Call setBeltlinePowerLable(False, 0)
            End If

            If cPanel(0).pBelowWorksurface Then
                Call setBellowWorksurfaceHeightPowerLable(True, Outsidepanel(0).Height - 47)
            Else
                Call setBellowWorksurfaceHeightPowerLable(False, 0)
            End If

            If cPanel(0).pStandingHeight Then
                Call setStandareHeightPowerLable(True, Outsidepanel(0).Height - 119)
            Else
                Call setStandareHeightPowerLable(False, 0)
            End If
        Else '沒設立式供電
            setBeltlinePowerLable(False, 0)
            setStandareHeightPowerLable(False, 0)
            setBellowWorksurfaceHeightPowerLable(False, 0)
        End If

        'Outside Panel
        If cPanel(0).pRacewayCover_Outside = "N" Then
            OutsidePanel_raceway.BackgroundImage = My.Resources.Frame_Bottom
            lblSingleGang_0.Visible = False
            imgKnockouts_0.Image = Nothing
            imgKnockouts_1.Image = Nothing
        Else
            OutsidePanel_raceway.BackgroundImage = My.Resources.Raceway
            If cPanel(0).pRacewayCover_Outside = "H" Or cPanel(0).pRacewayCover_Outside = "G" Then
                imgKnockouts_0.Image = My.Resources.Pw_holes
                imgKnockouts_1.Image = My.Resources.Pw_holes
            Else
                imgKnockouts_0.Image = Nothing
                imgKnockouts_1.Image = Nothing
            End If
            If cPanel(0).pRacewayCover_Outside = "G" Then
                lblSingleGang_0.Visible = True
            Else
                lblSingleGang_0.Visible = False
            End If
        End If
        ' The inside cover label is filled here, but the panel-type branch further down may blank
        ' it again.
        lblCover_Inside.Text = cPanel(0).pRacewayCover_Inside

        'Inside Panel
        If cPanel(0).pRacewayCover_Inside = "N" Then
            InsidePanel_raceway.BackgroundImage = My.Resources.Frame_Bottom
            lblSingleGang_1.Visible = False
            imgKnockouts_2.Image = Nothing
            imgKnockouts_3.Image = Nothing
        Else
            InsidePanel_raceway.BackgroundImage = My.Resources.Raceway
            If cPanel(0).pRacewayCover_Inside = "H" Or cPanel(0).pRacewayCover_Inside = "G" Then
                imgKnockouts_2.Image = My.Resources.Pw_holes
                imgKnockouts_3.Image = My.Resources.Pw_holes
            Else
                imgKnockouts_2.Image = Nothing
                imgKnockouts_3.Image = Nothing
            End If
            If cPanel(0).pRacewayCover_Inside = "G" Then
                lblSingleGang_1.Visible = True
            Else
                lblSingleGang_1.Visible = False
            End If
        End If

        ' This runs after the raceway painting, so these three types replace both raceway
        ' backgrounds and blank the power and cover labels. Whatever the cover codes say, they
        ' leave no visible trace for glass-without-raceway, open or sliding-door panels.
        If cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass_NoRaceway Then
            OutsidePanel_raceway.BackgroundImage = My.Resources.GlassFrame_Bottom
            lblRacewayPower_0.Text = ""
            lblCover_Outside.Text = ""
            InsidePanel_raceway.BackgroundImage = My.Resources.GlassFrame_Bottom
            lblRacewayPower_1.Text = ""
            lblCover_Inside.Text = ""
        ElseIf cPanel(0).Type = cHCPanel.PanelTypes.PT_Open Then
            OutsidePanel_raceway.BackgroundImage = My.Resources.OpenFrame_Bottom
            lblRacewayPower_0.Text = ""
            lblCover_Outside.Text = ""
            InsidePanel_raceway.BackgroundImage = My.Resources.OpenFrame_Bottom
            lblRacewayPower_1.Text = ""
            lblCover_Inside.Text = ""
        ElseIf cPanel(0).Type = cHCPanel.PanelTypes.PT_SlidingDoor Then
            lblSlidingDoorHandedness.Visible = True
            lblLocking.Visible = True
            ' Insert G selects the clear images; every other insert selects the frosted ones.
            If cPanel(0).pSlidingDoorInsert = cHCPanel.SlidingDoorInsert.G Then
                OutsidePanel_raceway.BackgroundImage = My.Resources.SlidingClearBottom
                InsidePanel_raceway.BackgroundImage = My.Resources.SlidingClearBottom
                ' Left hand puts the "Out" image on the outside panel. Right hand swaps them, so
                ' the "Out" image goes on the inside panel and the "In" image on the outside.
                If cPanel(0).pSlidingDoorHandRight = False Then
                    Outsidepanel(0).BackgroundImage = My.Resources.SlidingOutClear66
                    Insidepanel(0).BackgroundImage = My.Resources.SlidingInClear66
                    lblSlidingDoorHandedness.Text = "L"
                Else
                    lblSlidingDoorHandedness.Text = "R"
                    Insidepanel(0).BackgroundImage = My.Resources.SlidingOutClear66
                    Outsidepanel(0).BackgroundImage = My.Resources.SlidingInClear66
                End If
            Else
                OutsidePanel_raceway.BackgroundImage = My.Resources.SlidingFrostBottom
                InsidePanel_raceway.BackgroundImage = My.Resources.SlidingFrostBottom
                If cPanel(0).pSlidingDoorHandRight = False Then
                    Outsidepanel(0).BackgroundImage = My.Resources.SlidingOutFrost66
                    Insidepanel(0).BackgroundImage = My.Resources.SlidingInFrost66
                    lblSlidingDoorHandedness.Text = "L"
                Else
                    Insidepanel(0).BackgroundImage = My.Resources.SlidingOutFrost66
                    Outsidepanel(0).BackgroundImage = My.Resources.SlidingInFrost66
                    lblSlidingDoorHandedness.Text = "R"
                End If
            End If
            ' The locking label shows the name of the locking enum member.
            lblLocking.Text = cPanel(0).pSlidingDoorLocking.ToString
            lblRacewayPower_0.Text = ""
            lblCover_Outside.Text = ""
            lblRacewayPower_1.Text = ""
            lblCover_Inside.Text = ""
        End If

        ' The design area and both base panel sides are repainted at once so the new images and
        ' labels appear right away.
        pnlDesign.Refresh()
        Insidepanel(0).Refresh()
        Outsidepanel(0).Refresh()
    End Sub

    ''' <summary>
    ''' Only tiles already placed get a caption. It is the part number when boolViewPartNumber is
    ''' True, otherwise the type name from mTileInfo. The tile is then repainted.
    ''' </summary>
    Private Sub AssignTilePartnumber(ByVal cnt As Integer)
        If cTile(cnt).Placed = True Then
            If boolViewPartNumber = True Then
                cTile(cnt).Caption = cTile(cnt).PartNumber
            Else
                cTile(cnt).Caption = mTileInfo.ConvertTileType_TT_STR(cTile(cnt).Type)
            End If
            cTile(cnt).Refresh()
        End If
    End Sub


    Private Sub AssignPanelPartNumber(ByVal CNT As Integer)
        Dim j As Integer
        ' Walks the four panel slots, the base and up to three stacked pieces. Slots whose outside
        ' panel is hidden keep their old label text.
        For j = 0 To 3
            If Outsidepanel(j).Visible = True Then
                If boolViewPartNumber = True Then
                    lblFramePN(j).Text = cPanel(j).PartNumber
                Else
                    lblFramePN(j).Text = ConvertPanelTypeToStirng(j)
                End If

            End If
        Next
    End Sub
    Private Sub SetListPanelPartnumber(ByVal listCount As Integer, ByVal PN As String)
        lblFramePN(listCount).Text = PN
    End Sub

    ''' <summary>顯示標號(X個框架棚)</summary>
    Private Sub SetStackOnLabel(ByVal stackCount As Integer)
        ' Adds one to the palette counter for the kind and height of the piece in slot stackCount
        ' and switches that palette picture to its "_a" image. It then draws the piece on both
        ' sides. Counter label N belongs to palette tag N in the click handler; for example, a 12"
        ' frameless glass raises lblStackNumber_4. The counters are read back with CShort, so
        ' their text must hold a whole number.
        If cPanel(stackCount).Type = cHCPanel.PanelTypes.PT_GlassStack Then
            Select Case cPanel(stackCount).pHeight
                Case cHCPanel.PanelHeights.PH_24
                    ' A glass stack of any height other than 24 or 16 changes no counter, but
                    ' still gets the glass frame image below.
                    lblStackNumber_2.Text = CShort(lblStackNumber_2.Text) + 1
                    Ex_AddFrame_2.Image = imgStack_a(2)
                Case cHCPanel.PanelHeights.PH_16
                    lblStackNumber_1.Text = CShort(lblStackNumber_1.Text) + 1
                    Ex_AddFrame_1.Image = imgStack_a(1)
            End Select
            ' Only a plain stack frame shows the top marks. Every other kind hides all four, so
            ' the newest piece decides whether they are visible.
            SetStackFrameMark(False)
            Outsidepanel(stackCount).BackgroundImage = My.Resources.GlassFrame
            Insidepanel(stackCount).BackgroundImage = My.Resources.GlassFrame
        ElseIf cPanel(stackCount).Type = cHCPanel.PanelTypes.PT_Stack Then
            lblStackNumber_0.Text = CShort(lblStackNumber_0.Text) + 1
            Ex_AddFrame_0.Image = imgStack_a(0)
            SetStackFrameMark(True)
            Outsidepanel(stackCount).BackgroundImage = My.Resources.Frame
            Insidepanel(stackCount).BackgroundImage = My.Resources.Frame
        ElseIf cPanel(stackCount).Type = cHCPanel.PanelTypes.PT_FramelessGlass Then
            Select Case cPanel(stackCount).pHeight
                Case cHCPanel.PanelHeights.PH_8
                    lblStackNumber_5.Text = CShort(lblStackNumber_5.Text) + 1
                    Ex_AddFrame_5.Image = My.Resources.Stack_FramelessGlass_a
                Case cHCPanel.PanelHeights.PH_12
                    lblStackNumber_4.Text = CShort(lblStackNumber_4.Text) + 1
                    Ex_AddFrame_4.Image = My.Resources.Stack_FramelessGlass_a
                Case cHCPanel.PanelHeights.PH_16
                    lblStackNumber_3.Text = CShort(lblStackNumber_3.Text) + 1
                    Ex_AddFrame_3.Image = My.Resources.Stack_FramelessGlass_a
            End Select
            SetStackFrameMark(False)
            ' Frameless glass uses the 16" image at every height; only glass toppers choose an
            ' image by height.
            Outsidepanel(stackCount).BackgroundImage = My.Resources.FramelessGlass16
            Insidepanel(stackCount).BackgroundImage = My.Resources.FramelessGlass16
        ElseIf cPanel(stackCount).Type = cHCPanel.PanelTypes.PT_GlassTopper Then
            SetStackFrameMark(False)
            Select Case cPanel(stackCount).pHeight
                Case cHCPanel.PanelHeights.PH_8
                    lblStackNumber_6.Text = CShort(lblStackNumber_6.Text) + 1
                    Ex_AddFrame_6.Image = My.Resources.Stack_GlassTopper_a
                    Outsidepanel(stackCount).BackgroundImage = My.Resources.GlassTopper8
                    Insidepanel(stackCount).BackgroundImage = My.Resources.GlassTopper8
                Case cHCPanel.PanelHeights.PH_12
                    lblStackNumber_7.Text = CShort(lblStackNumber_7.Text) + 1
                    Ex_AddFrame_7.Image = My.Resources.Stack_GlassTopper_a
                    Outsidepanel(stackCount).BackgroundImage = My.Resources.GlassTopper12
                    Insidepanel(stackCount).BackgroundImage = My.Resources.GlassTopper12
                Case cHCPanel.PanelHeights.PH_16
                    lblStackNumber_8.Text = CShort(lblStackNumber_8.Text) + 1
                    Ex_AddFrame_8.Image = My.Resources.Stack_GlassTopper_a
                    Outsidepanel(stackCount).BackgroundImage = My.Resources.GlassTopper16
                    Insidepanel(stackCount).BackgroundImage = My.Resources.GlassTopper16
            End Select
        End If

        ' stackCount is both the number of stacked pieces and the slot of the newest one.
        lblNumberOfStack.Text = "(" & stackCount & ")"

        ' The top cap is worked out again after the new piece has been drawn.
        SetTopcap()
    End Sub
    ''' <summary>顯示上方加蓋圖示</summary>
    ''' <param name="showMark">若Stack = True條件成立時顯示上方加蓋圖示</param>
    Private Sub SetStackFrameMark(ByVal showMark As Boolean)
        ' The inside and outside marks for all four slots are shown or hidden together.
        For i As Integer = 0 To 3
            InsideStackOn(i).Visible = showMark
            OutsideStackOn(i).Visible = showMark
        Next
    End Sub

    ''' <summary>
    ''' Adds the clicked palette piece on top of the base panel. Nothing is added unless the last
    ''' pointer move over the palette left Stack_Ok True.
    ''' </summary>
    Private Sub Ex_AddFrame_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Ex_AddFrame_2.MouseDown, Ex_AddFrame_1.MouseDown, Ex_AddFrame_0.MouseDown, Ex_AddFrame_8.MouseDown, Ex_AddFrame_3.MouseDown, Ex_AddFrame_6.MouseDown, Ex_AddFrame_7.MouseDown, Ex_AddFrame_5.MouseDown, Ex_AddFrame_4.MouseDown
        Dim S As Integer
        Dim clickEvent As PictureBox
        ' This is taken before the Stack_Ok check, so SavedTopCap holds the base panel's top cap
        ' as it was before this click, even when the click is refused.
        SavedTopCap = cPanel(0).TopCap
        If (Stack_Ok = True) Then
            clickEvent = CType(sender, PictureBox)
            ' Tag mapping: 0 is the stack frame 16. 1 and 2 are glass stacks 16 and 24. 3, 4 and 5
            ' are frameless glass 16, 12 and 8. 6, 7 and 8 are glass toppers 8, 12 and 16. A tag
            ' outside 0 to 8 matches no case and adds nothing.
            S = ConvertStrToInt(CStr(clickEvent.Tag))

            Select Case S
                Case 8
                    cPanel(0).StackOn_Add(cHCPanel.PanelHeights.PH_16, cHCPanel.PanelTypes.PT_GlassTopper)
                Case 7
                    cPanel(0).StackOn_Add(cHCPanel.PanelHeights.PH_12, cHCPanel.PanelTypes.PT_GlassTopper)
                Case 6
                    cPanel(0).StackOn_Add(cHCPanel.PanelHeights.PH_8, cHCPanel.PanelTypes.PT_GlassTopper)
                Case 5
                    cPanel(0).StackOn_Add(cHCPanel.PanelHeights.PH_8, cHCPanel.PanelTypes.PT_FramelessGlass)
                Case 4
                    cPanel(0).StackOn_Add(cHCPanel.PanelHeights.PH_12, cHCPanel.PanelTypes.PT_FramelessGlass)
                Case 3
                    cPanel(0).StackOn_Add(cHCPanel.PanelHeights.PH_16, cHCPanel.PanelTypes.PT_FramelessGlass)
                Case 2
                    cPanel(0).StackOn_Add(cHCPanel.PanelHeights.PH_24, cHCPanel.PanelTypes.PT_GlassStack)
                Case 1
                    cPanel(0).StackOn_Add(cHCPanel.PanelHeights.PH_16, cHCPanel.PanelTypes.PT_GlassStack)
                Case 0 'Stack frame
                    cPanel(0).StackOn_Add(cHCPanel.PanelHeights.PH_16, cHCPanel.PanelTypes.PT_Stack)
            End Select
            ' After StackOn_Add the count equals the slot of the new piece; for example, the first
            ' added piece makes the count 1 and sits in cPanel(1).
            Dim stackCount As Integer = cPanel(0).StackOnCount
            If cPanel(stackCount).Type = cHCPanel.PanelTypes.PT_FramelessGlass Or cPanel(stackCount).Type = cHCPanel.PanelTypes.PT_GlassTopper Then
                ' Frameless glass and glass toppers open the mounting options dialog modally
                ' before the part number is looked up. The dialog is disposed as soon as it
                ' closes.
                Dim frmMounting = New frmMountingOptions(cPanel(0).StackOnCount)
                frmMounting.ShowDialog()
                frmMounting.Dispose()
            End If
            ' The part number comes from the piece's type and height string, with "xx" as the
            ' third field. It must be set before SetListPanelPartnumber, which only copies it into
            ' the slot's label.
            cPanel(stackCount).PartNumber = FindPartNumber_Panel(cPanel(stackCount).Type, cPanel(stackCount).pHeightSTR, "xx")
            SetPanelFrameHeights(stackCount, cPanel(stackCount).pHeight)
            ' The count is read again from cPanel(0) here rather than reusing stackCount.
            SetStackOnLabel(cPanel(0).StackOnCount)
            SetListPanelPartnumber(stackCount, cPanel(stackCount).PartNumber)
            CatalogView_Panel(stackCount, boolCatalogView, False, False)

        End If
    End Sub

    ''' <summary>
    ''' Clears the status line when the pointer leaves any stacking, base frame, glass frame,
    ''' sliding door or panel option picture.
    ''' </summary>
    Private Sub Ex_AddFrame_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ex_AddFrame_2.MouseLeave, Ex_AddFrame_1.MouseLeave, Ex_AddFrame_0.MouseLeave, Ex_AddFrame_8.MouseLeave, Ex_AddFrame_3.MouseLeave, Ex_AddFrame_6.MouseLeave, Ex_AddFrame_7.MouseLeave, Ex_AddFrame_5.MouseLeave, Ex_AddFrame_4.MouseLeave,
        Ex_BaseFrame_0.MouseLeave, Ex_BaseFrame_1.MouseLeave, Ex_BaseFrame_2.MouseLeave, Ex_BaseFrame_3.MouseLeave, Ex_BaseFrame_4.MouseLeave, Ex_BaseFrame_5.MouseLeave, Ex_OpenBaseFrame_0.MouseLeave, Ex_OpenBaseFrame_1.MouseLeave, Ex_OpenBaseFrame_2.MouseLeave, Ex_OpenBaseFrame_3.MouseLeave, Ex_OpenBaseFrame_4.MouseLeave, Ex_OpenBaseFrame_5.MouseLeave, Ex_GlassFrame_RC0.MouseLeave, Ex_GlassFrame_RC1.MouseLeave, Ex_GlassFrame_RC2.MouseLeave, Ex_GlassFrame_RC3.MouseLeave, Ex_GlassFrame_RC4.MouseLeave, Ex_GlassFrame_NRC0.MouseLeave, Ex_GlassFrame_NRC1.MouseLeave, Ex_GlassFrame_NRC2.MouseLeave, Ex_GlassFrame_NRC3.MouseLeave, Ex_GlassFrame_NRC4.MouseLeave, Ex_SlidingDoor0.MouseLeave, Ex_SlidingDoor1.MouseLeave, Ex_SlidingDoor2.MouseLeave, PanelOptions1.MouseLeave, PanelOptions2.MouseLeave, PanelOptions5.MouseLeave, PanelOptions6.MouseLeave

        Status_Text_Icon("", Nothing)

    End Sub

    ''' <summary>
    ''' On every pointer move over a stacking palette item, decides whether that item may be added
    ''' now. The answer goes into Stack_Ok for the click handler. The status line shows the reason,
    ''' and a refused item gets the refusal cursor.
    ''' </summary>
    Private Sub Ex_AddFrame_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Ex_AddFrame_2.MouseMove, Ex_AddFrame_1.MouseMove, Ex_AddFrame_0.MouseMove, Ex_AddFrame_8.MouseMove, Ex_AddFrame_3.MouseMove, Ex_AddFrame_6.MouseMove, Ex_AddFrame_7.MouseMove, Ex_AddFrame_5.MouseMove, Ex_AddFrame_4.MouseMove

        Dim S As Integer
        Dim clickEvent As PictureBox
        Dim p As String = ""
        Dim bl As Boolean = True
        clickEvent = CType(sender, PictureBox)
        S = ConvertStrToInt(CStr(clickEvent.Tag))
        ' While Wait is True every item is refused and no message is set.
        If Wait = False Then
            ' Piece limits: with two pieces stacked, only frameless glass and toppers (tags 3 to
            ' 8) may go on; with three, nothing may. Glass, glass-without-raceway and sliding-door
            ' base panels accept nothing. That last check is reached only when fewer than two
            ' pieces are stacked.
            If cPanel(0).StackOnCount = 2 Then
                Select Case S
                    Case 3, 4, 5, 6, 7, 8
                        bl = True
                    Case Else
                        bl = False
                        Stack_Ok = False
                        p = "Only can place two stacks to panel."
                End Select
            ElseIf cPanel(0).StackOnCount = 3 Then
                bl = False
                Stack_Ok = False
                p = "Only can place two stacks, one topper to panel."
            ElseIf cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass_NoRaceway Or cPanel(0).Type = cHCPanel.PanelTypes.PT_SlidingDoor Then

                bl = False
                Stack_Ok = False
                p = "Use with full panel frames; not for use with glass panels."
            End If
            If bl Then
                ' lblTotalHeight is read as the current overall height. At 90 or more everything
                ' is refused with no message, so the red icon shows beside empty text. Otherwise
                ' each tag has its own ceiling, 90 minus the piece's height: 74 for 16", 66 for
                ' 24", 82 for 8". At 70, for example, a 24" glass stack is refused (70 > 66) while
                ' a 16" stack frame passes.
                If ConvertStrToInt(lblTotalHeight.Text) >= 90 Then
                    Stack_Ok = False
                Else
                    Select Case S
                        Case 0 'Stack frame
                            If Not ConvertStrToInt(lblTotalHeight.Text) <= 74 Then
                                Stack_Ok = False
                                p = "Overall height including panel frame and stack frame(s) cannot exceed 90"" (2286mm)."
                            Else
                                ' A visible cPanel(1) means at least one piece is already stacked,
                                ' so the new piece must suit the current top piece. On a bare base
                                ' any piece that fits the height is allowed.
                                If cPanel(1).Visible Then
                                    Stack_Ok = StackFramePlacement(p, cHCPanel.PanelTypes.PT_Stack, cHCPanel.PanelHeights.PH_16)
                                Else
                                    Stack_Ok = True
                                End If
                            End If
                        Case 1 '16" High glass stack frame
                            If Not ConvertStrToInt(lblTotalHeight.Text) <= 74 Then
                                Stack_Ok = False
                                p = "Overall height including panel frame and stack frame(s) cannot exceed 90"" (2286mm)."
                            Else
                                If cPanel(1).Visible Then
                                    Stack_Ok = StackFramePlacement(p, cHCPanel.PanelTypes.PT_GlassStack, cHCPanel.PanelHeights.PH_16)
                                Else
                                    Stack_Ok = True
                                End If
                            End If
                        Case 2 '24" High glass stack frame
                            If Not ConvertStrToInt(lblTotalHeight.Text) <= 66 Then
                                Stack_Ok = False
                                p = "Overall height including panel frame and stack frame(s) cannot exceed 90"" (2286mm)."
                            Else
                                If cPanel(1).Visible Then
                                    Stack_Ok = StackFramePlacement(p, cHCPanel.PanelTypes.PT_GlassStack, cHCPanel.PanelHeights.PH_24)
                                Else
                                    Stack_Ok = True
                                End If
                            End If
                        Case 3, 8 'Frameless glass or glass topper
                            If Not ConvertStrToInt(lblTotalHeight.Text) <= 74 Then
                                Stack_Ok = False
                                p = "Overall height including panel frame and stack frame(s) cannot exceed 90"" (2286mm)."
                            Else
                                If cPanel(1).Visible Then
                                    If S = 3 Then
                                        Stack_Ok = StackFramePlacement(p, cHCPanel.PanelTypes.PT_FramelessGlass, cHCPanel.PanelHeights.PH_16)
                                    Else
                                        Stack_Ok = StackFramePlacement(p, cHCPanel.PanelTypes.PT_GlassTopper, cHCPanel.PanelHeights.PH_16)
                                    End If
                                Else
                                    Stack_Ok = True
                                End If
                            End If
                        ' These 12 inch pieces allow a total of up to 78 (78 + 12 =
                        ' 90).
                        Case 4, 7 'Frameless glass or glass topper
                            If Not ConvertStrToInt(lblTotalHeight.Text) <= 78 Then
                                Stack_Ok = False
                                p = "Overall height including panel frame and stack frame(s) cannot exceed 90"" (2286mm)."
                            Else
                                If cPanel(1).Visible Then
                                    If S = 4 Then
                                        ' The 12" and 8" frameless and topper pieces pass PH_16
                                        ' here. StackFramePlacement reads the height only for
                                        ' glass stack frames, so this does not change the answer
                                        ' for these types.
                                        Stack_Ok = StackFramePlacement(p, cHCPanel.PanelTypes.PT_FramelessGlass, cHCPanel.PanelHeights.PH_16)
                                    Else
                                        Stack_Ok = StackFramePlacement(p, cHCPanel.PanelTypes.PT_GlassTopper, cHCPanel.PanelHeights.PH_16)
                                    End If
                                Else
                                    Stack_Ok = True
                                End If
                            End If
                        Case 5, 6 'Frameless glass or glass topper
                            If Not ConvertStrToInt(lblTotalHeight.Text) <= 82 Then
                                Stack_Ok = False
                                p = "Overall height including panel frame and stack frame(s) cannot exceed 90"" (2286mm)."
                            Else
                                If cPanel(1).Visible Then
                                    If S = 5 Then
                                        Stack_Ok = StackFramePlacement(p, cHCPanel.PanelTypes.PT_FramelessGlass, cHCPanel.PanelHeights.PH_16)
                                    Else
                                        Stack_Ok = StackFramePlacement(p, cHCPanel.PanelTypes.PT_GlassTopper, cHCPanel.PanelHeights.PH_16)
                                    End If
                                Else
                                    Stack_Ok = True
                                End If
                            End If
                    End Select
                End If
            Else
                Stack_Ok = False
            End If
        Else
            Stack_Ok = False
        End If

        ' With no base frame shown, everything is refused. The message replaces any earlier
        ' reason, except while Wait is True.
        If Outsidepanel(0).Visible = False Then
            Stack_Ok = False
            If Wait = False Then
                p = "Select base frame first."
            End If
        End If

        If Not Stack_Ok Then
            ' customCursors(6) marks a refused item; allowed items get the hand cursor and a plain
            ' status message.
            CType(sender, Control).Cursor = cCursors.customCursors(6)
            Status_Text_Icon(p, My.Resources.Button_Red)
        Else
            p = "Click To Select Stacking Frame."
            CType(sender, Control).Cursor = Cursors.Hand
            Status_Text_Icon(p, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Checks whether a piece of type pnl and height pnlHeight may sit on the current top piece,
    ''' cPanel(StackOnCount). It returns False with the reason in Stack_Text, or True with
    ''' Stack_Text cleared, which also wipes any message the caller had.
    ''' </summary>
    Private Function StackFramePlacement(ByRef Stack_Text As String, ByVal pnl As cHCPanel.PanelTypes, Optional ByVal pnlHeight As cHCPanel.PanelHeights = cHCPanel.PanelHeights.PH_16) As Boolean
        Dim stockCount As Integer = cPanel(0).StackOnCount
        Select Case pnl
            ' Stack frames, frameless glass and toppers need a top piece that is not a glass
            ' stack, topper or frameless glass. For example, a stack frame on a 16" glass stack is
            ' refused.
            Case cHCPanel.PanelTypes.PT_Stack, cHCPanel.PanelTypes.PT_FramelessGlass, cHCPanel.PanelTypes.PT_GlassTopper
                If cPanel(stockCount).Type = cHCPanel.PanelTypes.PT_GlassStack Or cPanel(stockCount).Type = cHCPanel.PanelTypes.PT_GlassTopper Or cPanel(stockCount).Type = cHCPanel.PanelTypes.PT_FramelessGlass Then
                    Stack_Text = "Cannot place this frame on glass stack frame, glass topper or frameless glass."
                    Return False
                End If
            ' A glass stack may not go on a topper or frameless glass. It may go on another glass
            ' stack, except that a 24" one is refused on a 16" one. A 16" on a 16", or any height
            ' on a 24", is allowed.
            Case cHCPanel.PanelTypes.PT_GlassStack
                If cPanel(stockCount).Type = cHCPanel.PanelTypes.PT_GlassTopper Or cPanel(stockCount).Type = cHCPanel.PanelTypes.PT_FramelessGlass Then
                    Stack_Text = "Cannot place this frame on glass topper or frameless glass."

                    Return False
                ElseIf cPanel(stockCount).Type = cHCPanel.PanelTypes.PT_GlassStack Then
                    If cPanel(stockCount).pHeight = cHCPanel.PanelHeights.PH_16 Then
                        If pnlHeight = cHCPanel.PanelHeights.PH_24 Then
                            Stack_Text = "Cannot place this frame on 16'' glass stack frame."
                            Return False
                        End If
                    End If
                End If
        End Select
        ' Every pairing not refused above, including types not listed in the cases, is allowed.
        Stack_Text = ""
        Return True

    End Function

End Class
