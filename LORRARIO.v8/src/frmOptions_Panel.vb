''' <summary>
''' Edits only cPanel(0), and nothing is written to it until OK is pressed.
''' </summary>
Public Class frmOptions_Panel

    ''' <summary>
    ''' Set to True only in cmdOK_Click, just before closing. FormClosed turns it into Cancel, so
    ''' every other way the form closes leaves Cancel True: the Cancel button, the window's close
    ''' box, or the close in CheckGroovedValue.
    ''' </summary>
    Dim ok As Boolean

#Region "Private Functions"
    ''' <summary>
    ''' Maps the power combo's displayed text back to a power type by exact string comparison
    ''' against the mPanelInfo entries. Every entry that LoadBaseRacewayPower can add has its own
    ''' case here, so only empty or unlisted text reaches Case Else.
    ''' </summary>
    Private Function PowerOptions() As cHWPanel.PowerTypes
        Select Case cboBaseRacewayPower.Text
            Case mPanelInfo.strCircuit3
                Return cHWPanel.PowerTypes.PW_3Circuit
            Case mPanelInfo.strCircuit3NYC
                Return cHWPanel.PowerTypes.PW_3CircuitNYC
            Case mPanelInfo.strCircuit3NYAP
                Return cHWPanel.PowerTypes.PW_3CircuitNYPA
            Case mPanelInfo.strCircuit3NRC
                Return cHWPanel.PowerTypes.PW_3CirCuitNRC

            Case mPanelInfo.strCircuit4_2plus2
                Return cHWPanel.PowerTypes.PW_4Circuit22
            Case mPanelInfo.strCircuit4_2plus2NYC
                Return cHWPanel.PowerTypes.PW_4Circuit22NYC
            Case mPanelInfo.strCircuit4_2plus2NYAP
                Return cHWPanel.PowerTypes.PW_4Circuit22NYPA
            Case mPanelInfo.strCircuit4_2plus2NRC
                Return cHWPanel.PowerTypes.PW_4Circuit22NRC

            Case mPanelInfo.strCircuit4_3plus1
                Return cHWPanel.PowerTypes.PW_4Circuit31
            Case mPanelInfo.strCircuit4_3plus1NYC
                Return cHWPanel.PowerTypes.PW_4Circuit31NYC
            Case mPanelInfo.strCircuit4_3plus1NYAP
                Return cHWPanel.PowerTypes.PW_4Circuit31NYPA
            Case mPanelInfo.strCircuit4_3plus1NRC
                Return cHWPanel.PowerTypes.PW_4Circuit31NRC

            Case mPanelInfo.strNoPower
                Return cHWPanel.PowerTypes.PW_None
            Case mPanelInfo.strNoPowerNYPA
                Return cHWPanel.PowerTypes.PW_NonePoweredNYPA
            Case mPanelInfo.strHardwire
                Return cHWPanel.PowerTypes.PW_Hardwire
            Case mPanelInfo.strOpenBase
                Return cHWPanel.PowerTypes.PW_OpenBase

            ' Empty or unlisted text gives PW_None, the same result as picking the No Power entry.
            Case Else
                Return cHWPanel.PowerTypes.PW_None
        End Select
    End Function

    ''' <summary>
    ''' The cover combo is enabled only while one of the three NRC power entries is chosen (see
    ''' cboBaseRacewayPower_SelectedIndexChanged), so any other power choice yields None here. None
    ''' is distinct from NRC_NonePower, which is the result for an enabled combo.
    ''' </summary>
    Private Function NoBaseRacewayCover() As cHWPanel.NoRaceWayCover
        If cboNoBaseRacewayCove.Enabled = True Then
            Select Case cboNoBaseRacewayCove.Text
                Case mPanelInfo.strCover
                    Return cHWPanel.NoRaceWayCover.NRC_OrdSep
                Case mPanelInfo.strNoPowerAccess
                    Return cHWPanel.NoRaceWayCover.NRC_NonePower
                Case mPanelInfo.strPowerIn
                    Return cHWPanel.NoRaceWayCover.NRC_PowerIn
                Case mPanelInfo.strPowerOut
                    Return cHWPanel.NoRaceWayCover.NRC_PowerOut
                Case mPanelInfo.strPowerTwo
                    Return cHWPanel.NoRaceWayCover.NRC_PowerTwo

                Case mPanelInfo.strGangIn
                    Return cHWPanel.NoRaceWayCover.NRC_PowerSingleGangIn
                Case mPanelInfo.strGangOut
                    Return cHWPanel.NoRaceWayCover.NRC_PowerSingleGangOut
                Case mPanelInfo.strGangTwo
                    Return cHWPanel.NoRaceWayCover.NRC_PowerSingleGangTwo


                Case mPanelInfo.strInfoIn
                    Return cHWPanel.NoRaceWayCover.NRC_PowerInfoIn
                Case mPanelInfo.strInfoOut
                    Return cHWPanel.NoRaceWayCover.NRC_PowerInfoOut
                Case mPanelInfo.strInfoTwo
                    Return cHWPanel.NoRaceWayCover.NRC_PowerInfoTwo

                ' An enabled combo with empty or unlisted text gives the same value as the No
                ' Power Access entry, never None.
                Case Else
                    Return cHWPanel.NoRaceWayCover.NRC_NonePower
            End Select
        Else
            Return cHWPanel.NoRaceWayCover.None
        End If

    End Function
#End Region

    ''' <summary>
    ''' Checks the saved panel together with the current radio state. A panel with an attached
    ''' topper or canopy is a problem when either its saved top cap or the checked option is Grooved
    ''' or None. It is called only from the Standard and Wood click handlers, after their
    ''' off-modular pad check passes.
    ''' </summary>
    Private Sub CheckGroovedValue()
        Dim ProBlem As Boolean

        With cPanel(0)
            If .AttachTopper = True Or .AttachCanopy = True Then
                If .TopCap = mPanelInfo.GroovedTopCap Or optTopCap_PaintedGrooved.Checked Then
                    ProBlem = True
                ElseIf .TopCap = mPanelInfo.NoneTopCap Or optTopCap_None.Checked Then
                    ProBlem = True
                End If

            End If
        End With

        ' Closing while ok is still False makes FormClosed set Cancel, so every edit made on the
        ' form so far is dropped and cPanel(0) keeps its values.
        If ProBlem Then
            MsgBox("This Panel Type has Attached Toppers / Canopy." & vbCr & vbCr & _
                    "To change Painted Grooved Top Cap to another top cap, remove the  Attached Toppers / Canopy  first.", MsgBoxStyle.Information)
            Me.Close()

            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Runs both when Standard becomes checked and when it loses the check to another option, so
    ''' choosing Wood, Grooved or None all reload with WoodTopCap. Only the glass panel branch of
    ''' LoadBaseRacewayPower reads this argument. Every reload ends by reselecting the saved power
    ''' type, replacing whatever the user had picked in the combo.
    ''' </summary>
    Private Sub optTopCap_Standard_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optTopCap_Standard.CheckedChanged
        If optTopCap_Standard.Checked Then
            LoadBaseRacewayPower(cPanel(0).Type, mPanelInfo.StandardTopCap)
        Else
            LoadBaseRacewayPower(cPanel(0).Type, mPanelInfo.WoodTopCap)
        End If
    End Sub

    ''' <summary>
    ''' Disabling clears the text, and enabling resets the cleared text to the plain cover entry, so a
    ''' cover picked before the combo was switched off is lost. This runs only on an actual change
    ''' of Enabled. A message box disabling the whole form (as under Mono) leaves the text as it is.
    ''' </summary>
    Private Sub cboNoBaseRacewayCove_EnabledChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboNoBaseRacewayCove.EnabledChanged
        If cboNoBaseRacewayCove.Enabled = False Then
            If Me.Enabled Then cboNoBaseRacewayCove.Text = ""
        ElseIf cboNoBaseRacewayCove.Text = "" Then
            cboNoBaseRacewayCove.Text = mPanelInfo.strCover
        End If
    End Sub

    ''' <summary>
    ''' Setting Enabled here runs cboNoBaseRacewayCove_EnabledChanged. For example, picking the
    ''' 4-circuit 2+2 NRC entry enables the cover combo and fills an empty cover text with the plain
    ''' cover entry. Switching then to Hardwire disables it, so OK stores None as the cover.
    ''' </summary>
    Private Sub cboBaseRacewayPower_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboBaseRacewayPower.SelectedIndexChanged
        'Not not allow No Raceway cover for none or open powerbase
        If cboBaseRacewayPower.Text = mPanelInfo.strCircuit3NRC Or cboBaseRacewayPower.Text = mPanelInfo.strCircuit4_2plus2NRC Or cboBaseRacewayPower.Text = mPanelInfo.strCircuit4_3plus1NRC Then
            cboNoBaseRacewayCove.Enabled = True
        Else
            cboNoBaseRacewayCove.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Cancel is True after every close except the one made by cmdOK_Click, which sets ok first.
    ''' </summary>
    Private Sub frmOptions_Panel_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Cancel = Not ok
    End Sub

    ''' <summary>
    ''' Rebuilds both combo lists for the panel type, then selects the saved power and cover values.
    ''' Super gets all 16 power entries and 11 covers. Monolithic gets the same 11 covers and 16
    ''' power entries, or 12 without the 4-circuit NYC and NYAP entries when Painted Grooved is
    ''' checked. For a glass panel tpcp decides: WoodTopCap gives 16 power entries and 5 covers,
    ''' anything else gives 13 entries without the NRC ones and an empty cover list. Other types,
    ''' such as doors, get empty lists.
    ''' </summary>
    Private Sub LoadBaseRacewayPower(ByVal pnlType As cHWPanel.PanelTypes, Optional ByVal tpcp As String = "S")

        ' Clearing first keeps repeated calls (one for each change of the Standard option, plus
        ' the one in Load) from piling up duplicate entries.
        cboBaseRacewayPower.Items.Clear()
        cboNoBaseRacewayCove.Items.Clear()

        Select Case pnlType
            Case cHWPanel.PanelTypes.PT_Super
                With cboBaseRacewayPower.Items
                    .Add(mPanelInfo.strCircuit3)
                    .Add(mPanelInfo.strCircuit3NYC)
                    .Add(mPanelInfo.strCircuit3NYAP)
                    .Add(mPanelInfo.strCircuit3NRC)

                    .Add(mPanelInfo.strCircuit4_2plus2)
                    .Add(mPanelInfo.strCircuit4_2plus2NYC)
                    .Add(mPanelInfo.strCircuit4_2plus2NYAP)
                    .Add(mPanelInfo.strCircuit4_2plus2NRC)

                    .Add(mPanelInfo.strCircuit4_3plus1)
                    .Add(mPanelInfo.strCircuit4_3plus1NYC)
                    .Add(mPanelInfo.strCircuit4_3plus1NYAP)
                    .Add(mPanelInfo.strCircuit4_3plus1NRC)

                    .Add(mPanelInfo.strNoPower)
                    .Add(mPanelInfo.strNoPowerNYPA)
                    .Add(mPanelInfo.strHardwire)
                    .Add(mPanelInfo.strOpenBase)
                End With

                With cboNoBaseRacewayCove.Items
                    .Add(mPanelInfo.strCover)

                    .Add(mPanelInfo.strNoPowerAccess)

                    .Add(mPanelInfo.strPowerIn)
                    .Add(mPanelInfo.strPowerOut)
                    .Add(mPanelInfo.strPowerTwo)

                    .Add(mPanelInfo.strGangIn)
                    .Add(mPanelInfo.strGangOut)
                    .Add(mPanelInfo.strGangTwo)

                    .Add(mPanelInfo.strInfoIn)
                    .Add(mPanelInfo.strInfoOut)
                    .Add(mPanelInfo.strInfoTwo)
                End With

            Case cHWPanel.PanelTypes.PT_Monolithic
                With cboBaseRacewayPower.Items
                    If optTopCap_PaintedGrooved.Checked Then
                        .Add(mPanelInfo.strCircuit3)
                        .Add(mPanelInfo.strCircuit3NYC)
                        .Add(mPanelInfo.strCircuit3NYAP)
                        .Add(mPanelInfo.strCircuit3NRC)

                        .Add(mPanelInfo.strCircuit4_2plus2)
                        .Add(mPanelInfo.strCircuit4_2plus2NRC)

                        .Add(mPanelInfo.strCircuit4_3plus1)
                        .Add(mPanelInfo.strCircuit4_3plus1NRC)

                        .Add(mPanelInfo.strNoPower)
                        .Add(mPanelInfo.strNoPowerNYPA)
                        .Add(mPanelInfo.strHardwire)
                        .Add(mPanelInfo.strOpenBase)
                    Else
                        .Add(mPanelInfo.strCircuit3)
                        .Add(mPanelInfo.strCircuit3NYC)
                        .Add(mPanelInfo.strCircuit3NYAP)
                        .Add(mPanelInfo.strCircuit3NRC)

                        .Add(mPanelInfo.strCircuit4_2plus2)
                        .Add(mPanelInfo.strCircuit4_2plus2NYC)
                        .Add(mPanelInfo.strCircuit4_2plus2NYAP)
                        .Add(mPanelInfo.strCircuit4_2plus2NRC)

                        .Add(mPanelInfo.strCircuit4_3plus1)
                        .Add(mPanelInfo.strCircuit4_3plus1NYC)
                        .Add(mPanelInfo.strCircuit4_3plus1NYAP)
                        .Add(mPanelInfo.strCircuit4_3plus1NRC)

                        .Add(mPanelInfo.strNoPower)
                        .Add(mPanelInfo.strNoPowerNYPA)
                        .Add(mPanelInfo.strHardwire)
                        .Add(mPanelInfo.strOpenBase)
                    End If
                End With
                With cboNoBaseRacewayCove.Items
                    .Add(mPanelInfo.strCover)
                    .Add(mPanelInfo.strNoPowerAccess)

                    .Add(mPanelInfo.strPowerIn)
                    .Add(mPanelInfo.strPowerOut)
                    .Add(mPanelInfo.strPowerTwo)

                    .Add(mPanelInfo.strGangIn)
                    .Add(mPanelInfo.strGangOut)
                    .Add(mPanelInfo.strGangTwo)

                    .Add(mPanelInfo.strInfoIn)
                    .Add(mPanelInfo.strInfoOut)
                    .Add(mPanelInfo.strInfoTwo)
                End With

            Case cHWPanel.PanelTypes.PT_GlassPanel
                If tpcp = mPanelInfo.WoodTopCap Then
                    With cboBaseRacewayPower.Items
                        .Add(mPanelInfo.strCircuit3)
                        .Add(mPanelInfo.strCircuit3NYC)
                        .Add(mPanelInfo.strCircuit3NYAP)
                        .Add(mPanelInfo.strCircuit3NRC)

                        .Add(mPanelInfo.strCircuit4_2plus2)
                        .Add(mPanelInfo.strCircuit4_2plus2NYC)
                        .Add(mPanelInfo.strCircuit4_2plus2NYAP)
                        .Add(mPanelInfo.strCircuit4_2plus2NRC)

                        .Add(mPanelInfo.strCircuit4_3plus1)
                        .Add(mPanelInfo.strCircuit4_3plus1NYC)
                        .Add(mPanelInfo.strCircuit4_3plus1NYAP)
                        .Add(mPanelInfo.strCircuit4_3plus1NRC)

                        .Add(mPanelInfo.strNoPower)
                        .Add(mPanelInfo.strNoPowerNYPA)
                        .Add(mPanelInfo.strHardwire)
                        .Add(mPanelInfo.strOpenBase)
                    End With

                    With cboNoBaseRacewayCove.Items
                        .Add(mPanelInfo.strCover)
                        .Add(mPanelInfo.strNoPowerAccess)

                        .Add(mPanelInfo.strPowerIn)
                        .Add(mPanelInfo.strPowerOut)
                        .Add(mPanelInfo.strPowerTwo)

                    End With
                Else
                    With cboBaseRacewayPower.Items
                        .Add(mPanelInfo.strCircuit3)
                        .Add(mPanelInfo.strCircuit3NYC)
                        .Add(mPanelInfo.strCircuit3NYAP)

                        .Add(mPanelInfo.strCircuit4_2plus2)
                        .Add(mPanelInfo.strCircuit4_2plus2NYC)
                        .Add(mPanelInfo.strCircuit4_2plus2NYAP)

                        .Add(mPanelInfo.strCircuit4_3plus1)
                        .Add(mPanelInfo.strCircuit4_3plus1NYC)
                        .Add(mPanelInfo.strCircuit4_3plus1NYAP)

                        .Add(mPanelInfo.strNoPower)
                        .Add(mPanelInfo.strNoPowerNYPA)
                        .Add(mPanelInfo.strHardwire)
                        .Add(mPanelInfo.strOpenBase)
                    End With

                End If
            ' Doors and any other panel type leave both lists empty; Load hides the power panel
            ' for doors.
            Case Else
        End Select


        ' Shows the saved power type, but where the list just built lacks it, shows a value the
        ' list does have.
        Select Case cPanel(0).Base_PowerType
            ' NRC power types need the cover combo, which only Super, Monolithic and a wood-capped
            ' glass panel offer.
            Case cHWPanel.PowerTypes.PW_3CirCuitNRC, cHWPanel.PowerTypes.PW_4Circuit22NRC, cHWPanel.PowerTypes.PW_4Circuit31NRC
                Select Case cPanel(0).Type
                    Case cHWPanel.PanelTypes.PT_Super, cHWPanel.PanelTypes.PT_Monolithic
                        ' Enabling first runs cboNoBaseRacewayCove_EnabledChanged, which puts the
                        ' plain cover entry into an empty text; the next two lines then overwrite
                        ' both combos with the saved values.
                        cboNoBaseRacewayCove.Enabled = True
                        cboBaseRacewayPower.Text = mPanelInfo.ConverBaseRacewayPower_Str(cPanel(0).Base_PowerType)
                        cboNoBaseRacewayCove.Text = mPanelInfo.ConvertNoRacewayCover_NRC_Str(cPanel(0).Base_RacewayCover)

                    Case cHWPanel.PanelTypes.PT_GlassPanel
                        cboNoBaseRacewayCove.Enabled = True
                        ' This tests the Wood radio rather than tpcp; in Load both come from the
                        ' saved top cap, so they agree there.
                        If optTopCap_Wood.Checked Then
                            cboBaseRacewayPower.Text = mPanelInfo.ConverBaseRacewayPower_Str(cPanel(0).Base_PowerType)
                            cboNoBaseRacewayCove.Text = mPanelInfo.ConvertNoRacewayCover_NRC_Str(cPanel(0).Base_RacewayCover)
                        Else
                            ' The non-wood glass list has no NRC entries, so the saved NRC type
                            ' cannot be shown. The cover combo is switched off again, which clears
                            ' its text, and the PW_None text is shown in its place.
                            cboNoBaseRacewayCove.Enabled = False
                            cboBaseRacewayPower.Text = mPanelInfo.ConverBaseRacewayPower_Str(cHWPanel.PowerTypes.PW_None)
                        End If

                    ' A door or other type has empty lists, so the cover combo is switched off and
                    ' the PW_None text is set with no list entry to match.
                    Case Else
                        cboNoBaseRacewayCove.Enabled = False
                        cboBaseRacewayPower.Text = mPanelInfo.ConverBaseRacewayPower_Str(cHWPanel.PowerTypes.PW_None)

                End Select

            ' The 4-circuit NYC and NYPA types are the ones missing from the grooved Monolithic
            ' list, so that case falls back to the 3-circuit NYC type, which the list keeps. For
            ' example, a saved PW_4Circuit31NYPA on a grooved Monolithic panel shows the
            ' PW_3CircuitNYC text.
            Case cHWPanel.PowerTypes.PW_4Circuit22NYC, cHWPanel.PowerTypes.PW_4Circuit22NYPA, cHWPanel.PowerTypes.PW_4Circuit31NYC, cHWPanel.PowerTypes.PW_4Circuit31NYPA

                Select Case cPanel(0).Type
                    Case cHWPanel.PanelTypes.PT_Monolithic
                        If optTopCap_PaintedGrooved.Checked Then
                            cboBaseRacewayPower.Text = mPanelInfo.ConverBaseRacewayPower_Str(cHWPanel.PowerTypes.PW_3CircuitNYC)
                        Else
                            cboBaseRacewayPower.Text = mPanelInfo.ConverBaseRacewayPower_Str(cPanel(0).Base_PowerType)
                        End If

                    Case Else
                        cboBaseRacewayPower.Text = mPanelInfo.ConverBaseRacewayPower_Str(cPanel(0).Base_PowerType)
                End Select

            ' Going by PowerOptions' mapping, the two cases above take the only power types that
            ' some non-empty list leaves out, so any other saved type is shown as it is.
            Case Else
                cboBaseRacewayPower.Text = mPanelInfo.ConverBaseRacewayPower_Str(cPanel(0).Base_PowerType)
        End Select

    End Sub

    ''' <summary>
    ''' Fills the form from cPanel(0) in this order: the top cap radio, then the frames and options
    ''' for the panel type, then the lists. Checking a radio here can already run
    ''' optTopCap_Standard_CheckedChanged and build lists; the call at the end rebuilds them with
    ''' the saved top cap.
    ''' </summary>
    Private Sub frmOptions_Panel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' A top cap matching none of the four constants leaves the radios unchanged, and OK then
        ' saves whichever one is checked, or NoneTopCap if none is.
        Select Case cPanel(0).TopCap
            Case mPanelInfo.StandardTopCap
                optTopCap_Standard.Checked = True
            Case mPanelInfo.WoodTopCap
                optTopCap_Wood.Checked = True
            Case mPanelInfo.GroovedTopCap
                optTopCap_PaintedGrooved.Checked = True
            Case mPanelInfo.NoneTopCap
                optTopCap_None.Checked = True
        End Select

        If cPanel(0).Type = cHWPanel.PanelTypes.PT_GlassPanel Then
            ' Disabling these two runs optTopCap_PaintedGrooved_EnabledChanged, so a glass panel
            ' saved with a Grooved or None top cap opens with Standard checked.
            optTopCap_PaintedGrooved.Enabled = False
            optTopCap_None.Enabled = False
            pnlPower.Visible = True
        ElseIf cPanel(0).Type = cHWPanel.PanelTypes.PT_Door Then
            fraDoorSwing.Visible = True
            fraDoorHardware.Visible = True
            fraSurface.Visible = True
            pnlPower.Visible = False

            optTopCap_PaintedGrooved.Enabled = False
            optTopCap_None.Enabled = False

            ' Only exact matches pick the first option of each pair: any surface other than L
            ' shows Wood, any swing other than R shows Left, and any handle other than A shows
            ' Knob.
            If cPanel(0).DoorSurface = cHWPanel.DoorPanelSurface.L Then
                optLaminate.Checked = True
            Else
                optWood.Checked = True
            End If

            If cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.R Then
                optRightSwing.Checked = True
            Else
                optLeftSwing.Checked = True
            End If

            If cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.A Then
                optLever.Checked = True
            Else
                optKnob.Checked = True
            End If

        Else
            ' Every type that is neither glass nor door gets both top cap options enabled again
            ' and the power panel shown.
            optTopCap_PaintedGrooved.Enabled = True
            optTopCap_None.Enabled = True
            pnlPower.Visible = True
        End If

        ' tpcp is the saved top cap, not the radio state, so a glass panel gets the wood lists
        ' only when its saved top cap is WoodTopCap.
        LoadBaseRacewayPower(cPanel(0).Type, cPanel(0).TopCap)
    End Sub

    ''' <summary>
    ''' When off-modular pads are found, a saved Grooved or None cap is checked again, using the
    ''' literals "G" and "N" rather than the mPanelInfo constants. A saved Standard or Wood cap is
    ''' not re-checked here.
    ''' </summary>
    Private Sub optTopCap_Standard_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optTopCap_Standard.Click
        If mPanelBuilder.DetectOffModalarPads() Then
            MsgBox("Off Modular Pad is detected." & vbCr & "If you wish to change the Top Cap Option, remove Off Modular Pad from the panel first.", MsgBoxStyle.Information)
            If cPanel(0).TopCap = "G" Then
                optTopCap_PaintedGrooved.Checked = True
            ElseIf cPanel(0).TopCap = "N" Then
                optTopCap_None.Checked = True
            End If
        Else
            ' Without pads, the topper and canopy rule in CheckGroovedValue may still close the
            ' whole form.
            CheckGroovedValue()
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the Standard click handler; only the message icon differs.
    ''' </summary>
    Private Sub optTopCap_Wood_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optTopCap_Wood.Click
        If mPanelBuilder.DetectOffModalarPads() Then
            MsgBox("Off Modular Pad is detected." & vbCr & "If you wish to change the Top Cap Option, remove Off Modular Pad from the panel first.", MsgBoxStyle.Exclamation)
            If cPanel(0).TopCap = "G" Then
                optTopCap_PaintedGrooved.Checked = True
            ElseIf cPanel(0).TopCap = "N" Then
                optTopCap_None.Checked = True
            End If
        Else
            CheckGroovedValue()
        End If
    End Sub

    ''' <summary>
    ''' Writes the form back. The top cap comes from the radios, with NoneTopCap when none of the
    ''' other three is checked. Doors get swing, handle and surface; every other type gets the two
    ''' power fields from the combos.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        If optTopCap_Standard.Checked Then
            cPanel(0).TopCap = mPanelInfo.StandardTopCap
        ElseIf optTopCap_Wood.Checked Then
            cPanel(0).TopCap = mPanelInfo.WoodTopCap
        ElseIf optTopCap_PaintedGrooved.Checked Then
            cPanel(0).TopCap = mPanelInfo.GroovedTopCap
        Else
            cPanel(0).TopCap = mPanelInfo.NoneTopCap
        End If

        ' A door keeps its stored power type and raceway cover.
        If cPanel(0).Type = cHWPanel.PanelTypes.PT_Door Then
            ' The four branches reduce to: swing from the right or left option, and handle K when
            ' Knob is checked, otherwise A. For example, Left with Knob unchecked gives L and A.
            ' With neither swing option checked, swing and handle are left unchanged.
            If optRightSwing.Checked And optKnob.Checked Then
                cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.R
                cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.K
            ElseIf optRightSwing.Checked And optKnob.Checked = False Then
                cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.R
                cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.A

            ElseIf optLeftSwing.Checked And optKnob.Checked Then
                cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.L
                cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.K
            ElseIf optLeftSwing.Checked And optKnob.Checked = False Then
                cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.L
                cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.A
            End If

            ' With neither surface option checked, the stored surface is kept.
            If optLaminate.Checked Then
                cPanel(0).DoorSurface = cHWPanel.DoorPanelSurface.L
            ElseIf optWood.Checked Then
                cPanel(0).DoorSurface = cHWPanel.DoorPanelSurface.W

            End If
        ElseIf cPanel(0).Type = cHWPanel.PanelTypes.PT_GlassPanel Then
            cPanel(0).Base_PowerType = PowerOptions()
            cPanel(0).Base_RacewayCover = NoBaseRacewayCover()

        Else
            cPanel(0).Base_PowerType = PowerOptions()
            cPanel(0).Base_RacewayCover = NoBaseRacewayCover()
        End If

        ' ShowOptionWindow is not part of cPanel(0); it changes only on OK and otherwise keeps its
        ' value.
        If chkDisplayWindow.Checked Then
            ShowOptionWindow = True
        Else
            ShowOptionWindow = False
        End If

        ' ok must be set before Close, because FormClosed reads it while the form closes.
        ok = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Leaves ok False so FormClosed sets Cancel True.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ok = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by Grooved and None. Disabling the checked one moves the choice to Standard, which in
    ''' turn reloads the lists. Re-enabling never restores the old choice. A message box disabling
    ''' the whole form (as under Mono) disables neither.
    ''' </summary>
    Private Sub optTopCap_PaintedGrooved_EnabledChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optTopCap_PaintedGrooved.EnabledChanged, optTopCap_None.EnabledChanged

        ' The handler serves two radios, so the sender tells which one changed.
        With CType(eventSender, System.Windows.Forms.RadioButton)
            If .Enabled = False AndAlso Me.Enabled Then
                If .Checked Then
                    .Checked = False
                    optTopCap_Standard.Checked = True
                End If
            End If
        End With

    End Sub
End Class
