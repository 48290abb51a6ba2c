' Configures the panel options form from the panel at cPanel(0) and writes the user's choices back
' to that same panel. SetupFormLayout first shows, hides, enables and places the frames and
' resizes the form according to the panel type. It then checks the option buttons that match the
' panel's stored single-letter codes and enum values. OptionOK works in the other direction: it
' turns the checked buttons back into those codes, resets fields that a type does not use, and
' calls BeltlinePowerOK, AcousticalLevelOK and RacewayCoverOK for some types. Both routines need
' cPanel(0) to be filled before they run, and OptionOK also sets ShowOptionWindow.
Option Strict Off
Option Explicit On
Partial Public Class frmOptions_Panel
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes: a layout pass chosen by type, then a selection pass that maps stored
    ''' codes to buttons. The order matters. The Glass case rewrites cover codes on the model before
    ''' the cover Select reads them, and the height checkboxes are only checked when the layout pass
    ''' left them enabled.
    ''' </summary>
    Public Sub SetupFormLayout(Optional ByVal topCapOnly As Boolean = False)
        'changes made to enable 3cir over 4cir base or base raceway selection
        If topCapOnly Then
            fraCoverOutside.Visible = False
            fraCoverinside.Visible = False
            fraPower.Visible = False
            pnlSlidingdoor.Visible = False
            fraTopCap.Visible = True
            fraTopCap.Location = New Point(5, 9)
            fraAcousticalLevel.Visible = False
            fraBeltlinePower.Visible = False
            Me.Size = New System.Drawing.Size(330, 180)
            chkDisplayWindow.Location = New Point(12, 70)
        Else
            ' The panel type picks the layout. A type not handled here, such as PT_GlassStack,
            ' leaves the controls in whatever state they already had.
            With cPanel(0)

                Select Case .Type
                    Case cHCPanel.PanelTypes.PT_Full
                        pnlSlidingdoor.Visible = False
                        fraTopCap.Visible = True
                        fraTopCap.Location = New Point(322, 362)
                        optSingleGangOutside.Enabled = True
                        optSingleGangInside.Enabled = True
                        fraAcousticalLevel.Enabled = True
                        fraAcousticalLevel.Visible = True
                        fraCoverOutside.Visible = True
                        fraCoverinside.Visible = True
                        fraCoverOutside.Enabled = True
                        fraCoverinside.Enabled = True
                        optNoCover_Outside.Enabled = True
                        optNoCover_Inside.Enabled = True
                        fraPower.Visible = True 'power/base Raceway
                        fraPower.Enabled = True
                        ' On a 34 height panel the beltline power is switched off and also reset
                        ' on the model to none and "N". Because of that, the beltline Select
                        ' further down checks optNoBeltlinePower whatever value was stored before.
                        If .pHeight = cHCPanel.PanelHeights.PH_34 Then
                            fraBeltlinePower.Enabled = False
                            .pBeltlinePowerType = cHCPanel.BeltlinePowerType.none
                            .pBeltlinePower = "N"
                        Else
                            fraBeltlinePower.Enabled = True
                        End If
                        fraBeltlinePower.Visible = True 'Above Beltline power/base Raceway
                        Me.Size = New System.Drawing.Size(584, 505)
                        chkDisplayWindow.Location = New Point(10, 435)
                    Case cHCPanel.PanelTypes.PT_Open
                        pnlSlidingdoor.Visible = False
                        fraTopCap.Visible = True
                        fraTopCap.Location = New Point(322, 362)
                        ' Open panels get no cover and non-powered raceway checked before their
                        ' frames are disabled. The greyed frames then show the values that
                        ' OptionOK will store for an open panel anyway ("O" covers, "N" power).
                        optNoCover_Inside.Checked = True
                        optNoCover_Outside.Checked = True
                        optNonPoweredBaseRaceway.Checked = True
                        fraAcousticalLevel.Enabled = True
                        fraAcousticalLevel.Visible = True
                        fraCoverOutside.Visible = True
                        fraCoverinside.Visible = True
                        fraCoverOutside.Enabled = False
                        fraCoverinside.Enabled = False
                        fraPower.Visible = True 'power/base Raceway
                        fraPower.Enabled = False
                        If .pHeight = cHCPanel.PanelHeights.PH_34 Then
                            fraBeltlinePower.Enabled = False
                            .pBeltlinePowerType = cHCPanel.BeltlinePowerType.none
                            .pBeltlinePower = "N"
                        Else
                            fraBeltlinePower.Enabled = True
                        End If
                        fraBeltlinePower.Visible = True 'Above Beltline power/base Raceway
                        Me.Size = New System.Drawing.Size(584, 505)
                        chkDisplayWindow.Location = New Point(10, 435)
                    Case cHCPanel.PanelTypes.PT_Glass
                        fraTopCap.Visible = True
                        fraTopCap.Location = New Point(322, 362)
                        fraAcousticalLevel.Visible = True
                        fraAcousticalLevel.Enabled = False
                        pnlSlidingdoor.Visible = False
                        ' Glass panels cannot have no cover, single gang or an open cover, so any
                        ' of those codes is changed to "H" on the model. For example, a stored "G"
                        ' becomes "H", and the cover Select then checks cover-with-holes. A "B" is
                        ' kept as it is.
                        If .pRacewayCover_Inside = "N" Or .pRacewayCover_Inside = "G" Or .pRacewayCover_Inside = "O" Then
                            .pRacewayCover_Inside = "H"
                        End If
                        If .pRacewayCover_Outside = "N" Or .pRacewayCover_Outside = "G" Or .pRacewayCover_Outside = "O" Then
                            .pRacewayCover_Outside = "H"
                        End If
                        fraCoverOutside.Visible = True
                        fraCoverinside.Visible = True
                        fraCoverOutside.Enabled = True
                        fraCoverinside.Enabled = True
                        optNoCover_Outside.Enabled = False
                        optNoCover_Inside.Enabled = False
                        optSingleGangOutside.Enabled = False
                        optSingleGangInside.Enabled = False
                        fraPower.Visible = True
                        fraPower.Enabled = True
                        ' Hardwire and the Arch and NYCA 4-circuit options are unavailable on
                        ' glass. The power Select below also shows the 4-circuit Arch and NYCA
                        ' codes as the plain variants on any panel that is not Full.
                        optHardwire.Enabled = False
                        optBaseRaceway_4C2plus2Arch.Enabled = False
                        optBaseRaceway_4C2plus2NYCA.Enabled = False
                        optBaseRaceway_4C3plus1Arch.Enabled = False
                        optBaseRaceway_4C3plus1NYCA.Enabled = False
                        fraBeltlinePower.Enabled = False
                        fraBeltlinePower.Visible = True
                        Me.Size = New System.Drawing.Size(584, 505)
                        chkDisplayWindow.Location = New Point(10, 435)
                    ' Uses the same compact 330x180 layout as top-cap-only mode. The default
                    ' checks set here can be overridden by the selection pass, for example by a
                    ' stored TopCap of "W".
                    Case cHCPanel.PanelTypes.PT_Glass_NoRaceway
                        fraCoverOutside.Visible = False
                        fraCoverinside.Visible = False
                        fraPower.Visible = False
                        fraPower.Enabled = False
                        fraBeltlinePower.Enabled = False
                        optNonPoweredBaseRaceway.Checked = True
                        pnlSlidingdoor.Visible = False
                        fraTopCap.Visible = True
                        fraTopCap.Location = New Point(5, 9)
                        optTopTrim_No.Checked = True
                        fraAcousticalLevel.Visible = False
                        fraBeltlinePower.Visible = False
                        Me.Size = New System.Drawing.Size(330, 180)
                        chkDisplayWindow.Location = New Point(12, 70)
                    ' Sliding doors hide every raceway and top cap frame and show only the door
                    ' panel. The three height checkboxes are disabled, so the selection pass
                    ' cannot check them even when the model's flags are True.
                    Case cHCPanel.PanelTypes.PT_SlidingDoor
                        Me.Size = New System.Drawing.Size(335, 290)
                        chkDisplayWindow.Location = New Point(12, 210)
                        fraCoverOutside.Visible = False
                        fraCoverinside.Visible = False
                        optNoCover_Outside.Checked = True
                        optNoCover_Inside.Checked = True
                        fraPower.Visible = False 'power/base Raceway
                        optNonPoweredBaseRaceway.Checked = True
                        fraTopCap.Visible = False
                        optTopTrim_No.Checked = True
                        fraAcousticalLevel.Visible = False
                        fraBeltlinePower.Visible = False
                        chkStandingHeight.Enabled = False
                        chkBelowWorksurface.Enabled = False
                        chkBeltlineHeight.Enabled = False
                        chkBeltlineHeight.Checked = False
                        optSingleGangOutside.Enabled = False
                        optSingleGangInside.Enabled = False
                        pnlSlidingdoor.Visible = True
                        If .pSlidingDoorHandRight Then
                            optRight.Checked = True
                        Else
                            OptLeft.Checked = True
                        End If

                        ' Any insert other than G is shown as frosted. A stored N therefore
                        ' appears as frosted, and OptionOK will then save it as X.
                        If .pSlidingDoorInsert = cHCPanel.SlidingDoorInsert.G Then
                            optClearGlass.Checked = True
                        Else
                            optFrosted.Checked = True
                        End If

                        ' Any lock value other than L is shown as non-locking.
                        If .pSlidingDoorLocking = cHCPanel.SlidingDoorLock.L Then
                            optLocking.Checked = True
                        Else
                            optNonLocking.Checked = True
                        End If
                End Select
            End With
        End If

        'Top Cap - Only visible for Full/Open panels that are not end, intermediate or compack
        With cPanel(0)
            ' Runs for every layout, top-cap-only included. Both "HG" and "HS" show steel because
            ' OptionOK works out which of the two applies from the type and the stacked panel. An
            ' unknown code leaves the trim buttons unchanged.
            Select Case .TopCap
                Case "N"
                    optTopTrim_No.Checked = True
                Case "HG", "HS"
                    optTopTrimSteel.Checked = True
                Case "W"
                    optTopTrimWood.Checked = True
                Case "A"
                    optTopTrimAluminum.Checked = True
            End Select

            'Acoustical Level - Only visible for full/open panels
            Select Case .pAcousticalLevel
                ' The "N" that OptionOK stores for sliding-door and no-raceway panels matches
                ' neither case, so the acoustical buttons keep their previous state.
                Case "R"
                    optStandardAcoustical.Checked = True
                Case "A"
                    optHighAcoustical.Checked = True
            End Select


            'Raceway Cover - Only visible for Full/Glass panels
            Select Case .pRacewayCover_Inside
                ' The "O" stored for open panels falls to Case Else and is shown as no cover.
                Case "N"
                    optNoCover_Inside.Checked = True
                Case "H"
                    optCoverWithHoles_Inside.Checked = True
                Case "B"
                    optCoverWithoutHoles_Inside.Checked = True
                Case "G"
                    optSingleGangInside.Checked = True
                Case Else
                    optNoCover_Inside.Checked = True
            End Select

            Select Case .pRacewayCover_Outside
                Case "N"
                    optNoCover_Outside.Checked = True
                Case "H"
                    optCoverWithHoles_Outside.Checked = True
                Case "B"
                    optCoverWithoutHoles_Outside.Checked = True
                Case "G"
                    optSingleGangOutside.Checked = True
                Case Else
                    optNoCover_Outside.Checked = True
            End Select


            'Power - Only visible for full/glass/open panels
            Dim StrtempBaseRacewayPower As String
            ' The code chooses the specific variant button. The Select on pRacewayPowerType that
            ' follows chooses the circuit group button, and both of them check
            ' optNonPoweredBaseRaceway for no power.
            StrtempBaseRacewayPower = .pRacewayPower
            'to set base raceway
            Select Case StrtempBaseRacewayPower

                Case "N"
                    optNonPoweredBaseRaceway.Checked = True
                Case "3"
                    optBaseRaceway_3C.Checked = True 'Allowed without cp
                Case "C"
                    optHardwire.Checked = True 'Not allowed on Glass/Glass w/o Raceway
                Case "Y"
                    optBaseRaceway_3CNYC.Checked = True
                Case "8"
                    optBaseRaceway_3CArch.Checked = True
                Case "Q"
                    optBaseRaceway_3CNYCA.Checked = True
                Case "2"
                    optBaseRaceway_4C2plus2.Checked = True
                Case "W"
                    optBaseRaceway_4C2plus2NYC.Checked = True
                Case "9"
                    ' Arch and NYCA codes keep their own button only on Full panels. For example,
                    ' "7" on a glass panel checks optBaseRaceway_4C3plus1, and OptionOK would then
                    ' save "4".
                    If .Type = cHCPanel.PanelTypes.PT_Full Then optBaseRaceway_4C2plus2Arch.Checked = True Else optBaseRaceway_4C2plus2.Checked = True
                Case "K"

                    If .Type = cHCPanel.PanelTypes.PT_Full Then optBaseRaceway_4C2plus2NYCA.Checked = True Else optBaseRaceway_4C2plus2.Checked = True
                Case "4"
                    optBaseRaceway_4C3plus1.Checked = True
                Case "V"
                    optBaseRaceway_4C3plus1NYC.Checked = True
                Case "7"
                    If .Type = cHCPanel.PanelTypes.PT_Full Then optBaseRaceway_4C3plus1Arch.Checked = True Else optBaseRaceway_4C3plus1.Checked = True
                Case "J"
                    If .Type = cHCPanel.PanelTypes.PT_Full Then optBaseRaceway_4C3plus1NYCA.Checked = True Else optBaseRaceway_4C3plus1.Checked = True
                Case Else
                    optNonPoweredBaseRaceway.Checked = True
            End Select

            ' Chooses the circuit group button from the enum. An unrecognised value falls back to
            ' non-powered, the same as none.
            Select Case .pRacewayPowerType
                Case cHCPanel.BaseRacewayPowerType.none
                    optNonPoweredBaseRaceway.Checked = True
                Case cHCPanel.BaseRacewayPowerType.Circuit_3
                    opt3CircuitPowerBaseRacewayOptions.Checked = True
                Case cHCPanel.BaseRacewayPowerType.Circuit_4_2_2
                    opt4Circuit2plus2PowerBaseRacewayOptions.Checked = True
                Case cHCPanel.BaseRacewayPowerType.Circuit_4_3_1
                    opt4Circuit3plus1PowerBaseRacewayOptions.Checked = True
                Case cHCPanel.BaseRacewayPowerType.Hardwire
                    optHardwire.Checked = True
                Case Else
                    optNonPoweredBaseRaceway.Checked = True
            End Select

            'Beltline Power/Base Raceway - Only visible for full panels
            'to set beltline raceway
            Select Case .pBeltlinePower
                ' The beltline codes have no Arch or NYCA variants. On a 34 height Full or Open
                ' panel the layout pass has already forced this value to "N".
                Case "N"
                    optNoBeltlinePower.Checked = True
                Case "3"
                    optBeltlinePower_3C.Checked = True
                Case "Y"
                    optBeltlinePower_3CNYC.Checked = True
                Case "2"
                    optBeltlinePower_4C2plus2.Checked = True
                Case "W"
                    optBeltlinePower_4C2plus2NYC.Checked = True
                Case "4"
                    optBeltlinePower_4C3plus1.Checked = True
                Case "V"
                    optBeltlinePower_4C3plus1NYC.Checked = True
                Case "C"
                    optBeltlinePower_Hardwire.Checked = True
                Case Else
                    optNoBeltlinePower.Checked = True
            End Select

            'Below Worksurface - Only visible sometimes
            If .pBelowWorksurface = True Then
                ' Each height flag is only applied when its checkbox is enabled, and a False flag
                ' never unchecks a box. A checkbox therefore keeps its earlier state when the flag
                ' is False.
                If chkBelowWorksurface.Enabled = True Then
                    chkBelowWorksurface.Checked = True
                End If
            End If

            'Standing Height - Only visible sometimes
            If .pStandingHeight = True Then
                If chkStandingHeight.Enabled = True Then
                    chkStandingHeight.Checked = True
                End If
            End If

            'Beltline Width - Only visible sometimes
            If .pBeltlineHeight = True Then
                If chkBeltlineHeight.Enabled = True Then
                    chkBeltlineHeight.Checked = True
                End If
            End If
        End With

    End Sub


    ''' <summary>
    ''' Passing True disables the no-cover buttons on both sides and passing False enables them. No
    ''' other control and no model field is changed.
    ''' </summary>
    Private Function WithoutCover(ByVal NoCover As Boolean) As Boolean


        If NoCover = True Then 'raceway cover are without holes for open left and right panels
            optNoCover_Outside.Enabled = False
            optNoCover_Inside.Enabled = False
        Else
            optNoCover_Outside.Enabled = True
            optNoCover_Inside.Enabled = True

        End If

    End Function


    ''' <summary>
    ''' Commits the form to cPanel(0). It returns False only when BeltlinePowerOK fails for a Full
    ''' or Open panel. By that point the top cap and base raceway fields have already been written
    ''' to the model.
    ''' </summary>
    Private Function OptionOK() As Boolean
        ' ShowOptionWindow is set before any check, so it takes effect even when the function
        ' returns False.
        If Me.chkDisplayWindow.CheckState = System.Windows.Forms.CheckState.Checked Then
            ShowOptionWindow = True
        Else
            ShowOptionWindow = False
        End If

        With cPanel(0)
            ' For sliding doors, every raceway, cover, top cap and height field is reset to its
            ' none value, and only the door options are read from the form.
            If .Type = cHCPanel.PanelTypes.PT_SlidingDoor Then
                .TopCap = "N"
                .pBeltlinePowerType = cHCPanel.BeltlinePowerType.none
                .pBeltlinePower = "N"
                .pRacewayCover_Inside = "N"
                .pRacewayCover_Outside = "N"
                .pAcousticalLevel = "N"
                .pStandingHeight = False
                .pBeltlineHeight = False
                .pBelowWorksurface = False
                .pRacewayPower = "N"
                .pRacewayPowerType = cHCPanel.BaseRacewayPowerType.none
                .pBeltlinePowerType = cHCPanel.BeltlinePowerType.none
                .pBeltlinePower = "N"
                ' The insert falls to N only when neither clear nor frosted is checked. For
                ' locking, anything other than a checked non-locking button is saved as L.
                If optClearGlass.Checked = True Then
                    .pSlidingDoorInsert = cHCPanel.SlidingDoorInsert.G
                Else
                    If optFrosted.Checked = True Then
                        .pSlidingDoorInsert = cHCPanel.SlidingDoorInsert.X
                    Else
                        .pSlidingDoorInsert = cHCPanel.SlidingDoorInsert.N
                    End If
                End If

                If optNonLocking.Checked = True Then
                    .pSlidingDoorLocking = cHCPanel.SlidingDoorLock.N
                Else
                    .pSlidingDoorLocking = cHCPanel.SlidingDoorLock.L
                End If
                .pSlidingDoorHandRight = optRight.Checked
            Else
                'Top Cap - Only visible sometimes.  If top cap set to "none", then nothing else is allowed
                If optTopTrim_No.Checked = True Then
                    .TopCap = "N"
                ElseIf optTopTrimSteel.Checked = True Then
                    ' Steel gives "HS" on Full and Open panels unless the panel at index
                    ' StackOnCount is a glass stack, which gives "HG"; all other types always get
                    ' "HG". For example, a Full panel with StackOnCount 2 and cPanel(2) of type
                    ' PT_GlassStack saves "HG", while StackOnCount 0 saves "HS".
                    If .Type = cHCPanel.PanelTypes.PT_Full Or .Type = cHCPanel.PanelTypes.PT_Open Then
                        If .StackOnCount > 0 Then
                            If cPanel(.StackOnCount).Type = cHCPanel.PanelTypes.PT_GlassStack Then
                                .TopCap = "HG"
                            Else
                                .TopCap = "HS"
                            End If
                        Else
                            .TopCap = "HS"
                        End If
                    Else
                        .TopCap = "HG"
                    End If
                ElseIf optTopTrimWood.Checked = True Then
                    .TopCap = "W"
                ElseIf optTopTrimAluminum.Checked = True Then
                    .TopCap = "A"
                End If
                ' A glass panel without raceway keeps only its top cap. Every power, cover,
                ' acoustical and height field is reset.
                If .Type = cHCPanel.PanelTypes.PT_Glass_NoRaceway Then
                    .pRacewayPower = "N"
                    .pRacewayPowerType = cHCPanel.BaseRacewayPowerType.none
                    .pBeltlinePowerType = cHCPanel.BeltlinePowerType.none
                    .pBeltlinePower = "N"
                    .pRacewayCover_Inside = "N"
                    .pRacewayCover_Outside = "N"
                    .pAcousticalLevel = "N"
                    .pBeltlineHeight = False
                    .pBelowWorksurface = False
                    .pStandingHeight = False

                Else
                    'Base Raceway Powered - Only visible for full/open panels
                    If optNonPoweredBaseRaceway.Checked = True Then
                        .pRacewayPowerType = cHCPanel.BaseRacewayPowerType.none
                        .pRacewayPower = "N"
                    ElseIf optHardwire.Checked = True Then
                        .pRacewayPowerType = cHCPanel.BaseRacewayPowerType.Hardwire
                        .pRacewayPower = "C"
                    ElseIf opt3CircuitPowerBaseRacewayOptions.Checked Then
                        .pRacewayPowerType = cHCPanel.BaseRacewayPowerType.Circuit_3
                        If optBaseRaceway_3C.Checked = True Then
                            .pRacewayPower = "3"
                        ElseIf optBaseRaceway_3CNYC.Checked = True Then
                            .pRacewayPower = "Y"
                        ElseIf optBaseRaceway_3CArch.Checked = True Then
                            .pRacewayPower = "8"
                        ElseIf optBaseRaceway_3CNYCA.Checked = True Then
                            .pRacewayPower = "Q"
                        End If
                    ElseIf opt4Circuit2plus2PowerBaseRacewayOptions.Checked = True Then
                        .pRacewayPowerType = cHCPanel.BaseRacewayPowerType.Circuit_4_2_2
                        If optBaseRaceway_4C2plus2.Checked = True Then
                            .pRacewayPower = "2"
                        ElseIf optBaseRaceway_4C2plus2NYC.Checked = True Then
                            .pRacewayPower = "W"
                        ElseIf optBaseRaceway_4C2plus2Arch.Checked = True Then
                            .pRacewayPower = "9"
                        ElseIf optBaseRaceway_4C2plus2NYCA.Checked = True Then
                            .pRacewayPower = "K"
                        End If
                    ElseIf opt4Circuit3plus1PowerBaseRacewayOptions.Checked = True Then
                        .pRacewayPowerType = cHCPanel.BaseRacewayPowerType.Circuit_4_3_1
                        If optBaseRaceway_4C3plus1.Checked = True Then
                            .pRacewayPower = "4"
                        ElseIf optBaseRaceway_4C3plus1NYC.Checked = True Then
                            .pRacewayPower = "V"
                        ElseIf optBaseRaceway_4C3plus1Arch.Checked = True Then
                            .pRacewayPower = "7"
                        ElseIf optBaseRaceway_4C3plus1NYCA.Checked = True Then
                            .pRacewayPower = "J"
                        End If
                    Else
                        .pRacewayPowerType = cHCPanel.BaseRacewayPowerType.none
                        .pRacewayPower = "N"
                    End If
                    ' Validation and overrides depend on the type. Types other than these three,
                    ' such as PT_GlassStack, only get the top cap and base raceway power written
                    ' above. The results of AcousticalLevelOK and RacewayCoverOK are not checked.
                    If .Type = cHCPanel.PanelTypes.PT_Full Then
                        'Beltline Raceway - Only visible for full panels
                        If BeltlinePowerOK() = False Then Return False
                        AcousticalLevelOK()
                        RacewayCoverOK()
                    ElseIf .Type = cHCPanel.PanelTypes.PT_Open Then
                        ' Open panels discard the base raceway power just read from the buttons
                        ' and always store non-powered with "O" covers, whatever the form shows.
                        .pRacewayPower = "N"
                        .pRacewayPowerType = cHCPanel.BaseRacewayPowerType.none
                        .pRacewayCover_Inside = "O"
                        .pRacewayCover_Outside = "O"
                        'Beltline Raceway - Only visible for full panels
                        If BeltlinePowerOK() = False Then Return False
                        AcousticalLevelOK()
                    ElseIf .Type = cHCPanel.PanelTypes.PT_Glass Then
                        'Beltline Raceway - Only visible for full panels
                        .pBeltlinePowerType = cHCPanel.BeltlinePowerType.none
                        .pBeltlinePower = "N"
                        RacewayCoverOK()
                    End If
                End If
            End If
        End With

        ' Reached on every path except a failed beltline check, including sliding doors and
        ' no-raceway glass.
        Return True
    End Function

End Class
