' Handles the base raceway power choices on the panel options form. Choosing a power group radio
' button records which circuit group is powered and unchecks the other groups' sub-options. It
' then passes a code to BeltlinePowerOption_ON and enables work height unless no beltline power is
' selected. The circuit group handlers also restore the saved sub-option from the first panel in
' mDeclare.cPanel, and the architectural sub-options force no beltline power. EnabledChanged
' handlers keep disabled buttons from staying checked.
Partial Class frmOptions_Panel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picking the 4-circuit 2+2 NYC sub-option clears the sub-options of the other two circuit
    ''' groups. It passes "W", the same code the 2+2 group handler uses when it restores this
    ''' choice.
    ''' </summary>
    Private Sub optBaseRaceway_4C2plus2NYC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBaseRaceway_4C2plus2NYC.CheckedChanged
        If optBaseRaceway_4C2plus2NYC.Checked Then
            BaseRaceway_3C_Checked(False)
            BaseRaceway_4C3plus1_Checked(False)
            BeltlinePowerOption_ON("W")
            ' Work height is enabled only while a beltline power choice other than none is
            ' checked. This test follows BeltlinePowerOption_ON, so it sees the state as it stands
            ' after that call.
            If optNoBeltlinePower.Checked Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the 2+2 NYC handler for the 3+1 NYC sub-option and passes "V", as the 3+1 group
    ''' handler does when it restores this choice.
    ''' </summary>
    Private Sub optBaseRaceway_4C3plus1NYC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBaseRaceway_4C3plus1NYC.CheckedChanged
        If optBaseRaceway_4C3plus1NYC.Checked Then
            BaseRaceway_3C_Checked(False)
            BaseRaceway_4C2plus2_Checked(False)
            BeltlinePowerOption_ON("V")
            If optNoBeltlinePower.Checked Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all six architectural sub-options across the three circuit groups. Each
    ''' one forces the no-beltline-power choice before calling BeltlinePowerOption_ON, and it reacts
    ''' only to a button becoming checked.
    ''' </summary>
    Private Sub opt3CircuitArchitectural_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBaseRaceway_3CNYCA.CheckedChanged, optBaseRaceway_3CArch.CheckedChanged, optBaseRaceway_4C3plus1Arch.CheckedChanged, optBaseRaceway_4C2plus2Arch.CheckedChanged, optBaseRaceway_4C2plus2NYCA.CheckedChanged, optBaseRaceway_4C3plus1NYCA.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            optNoBeltlinePower.Checked = True
            BeltlinePowerOption_ON("Non Beltline Power")
        End If
    End Sub

    ''' <summary>
    ''' Non-powered and hardwire both turn all three circuit group flags off and clear every circuit
    ''' sub-option. They differ only in the code passed: "N" here and "C" for hardwire.
    ''' </summary>
    Private Sub ptNonPoweredBaseRaceway_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optNonPoweredBaseRaceway.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SetBaseRacewayPower(False, False, False)
            BaseRaceway_3C_Checked(False)
            BaseRaceway_4C2plus2_Checked(False)
            BaseRaceway_4C3plus1_Checked(False)
            BeltlinePowerOption_ON("N")
            If optNoBeltlinePower.Checked Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

    Private Sub ptHardwire_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optHardwire.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SetBaseRacewayPower(False, False, False)
            BaseRaceway_3C_Checked(False)
            BaseRaceway_4C2plus2_Checked(False)
            BaseRaceway_4C3plus1_Checked(False)
            BeltlinePowerOption_ON("C")
            If optNoBeltlinePower.Checked Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

    Private Sub opt3CircuitPowerBaseRacewayOptions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt3CircuitPowerBaseRacewayOptions.CheckedChanged
        If opt3CircuitPowerBaseRacewayOptions.Checked Then
            SetBaseRacewayPower(True, False, False)
            BaseRaceway_4C2plus2_Checked(False)
            BaseRaceway_4C3plus1_Checked(False)
            ' If the saved panel used a different circuit type, the plain 3-circuit sub-option
            ' becomes the default. Only when it already used Circuit_3 is its stored choice, "3"
            ' or "Y", restored. A stored value that is neither checks no sub-option here.
            If mDeclare.cPanel(0).pRacewayPowerType <> cHCPanel.BaseRacewayPowerType.Circuit_3 Then
                optBaseRaceway_3C.Checked = True
            Else
                If mDeclare.cPanel(0).pRacewayPower = "3" Then
                    optBaseRaceway_3C.Checked = True
                    BeltlinePowerOption_ON("3")
                ElseIf mDeclare.cPanel(0).pRacewayPower = "Y" Then
                    optBaseRaceway_3CNYC.Checked = True
                    BeltlinePowerOption_ON("Y")
                End If
            End If
            If optNoBeltlinePower.Checked Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

    Private Sub opt4Circuit2plus2PowerBaseRacewayOptions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt4Circuit2plus2PowerBaseRacewayOptions.CheckedChanged
        If opt4Circuit2plus2PowerBaseRacewayOptions.Checked Then
            SetBaseRacewayPower(False, True, False)
            BaseRaceway_3C_Checked(False)
            BaseRaceway_4C3plus1_Checked(False)
            ' Same restore rule for the 2+2 group: a different saved type defaults to the plain
            ' 2+2 sub-option, and Circuit_4_2_2 restores "2" or the NYC "W".
            If mDeclare.cPanel(0).pRacewayPowerType <> cHCPanel.BaseRacewayPowerType.Circuit_4_2_2 Then
                optBaseRaceway_4C2plus2.Checked = True
            Else
                If mDeclare.cPanel(0).pRacewayPower = "2" Then
                    optBaseRaceway_4C2plus2.Checked = True
                    BeltlinePowerOption_ON("2")
                ElseIf mDeclare.cPanel(0).pRacewayPower = "W" Then
                    optBaseRaceway_4C2plus2NYC.Checked = True
                    BeltlinePowerOption_ON("W")
                End If
            End If
            If optNoBeltlinePower.Checked Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

    Private Sub opt4Circuit3plus1PowerBaseRacewayOptions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt4Circuit3plus1PowerBaseRacewayOptions.CheckedChanged
        If opt4Circuit3plus1PowerBaseRacewayOptions.Checked Then
            SetBaseRacewayPower(False, False, True)
            BaseRaceway_3C_Checked(False)
            BaseRaceway_4C2plus2_Checked(False)
            ' Same rule for the 3+1 group, restoring "4" or the NYC "V" when the saved type is
            ' Circuit_4_3_1.
            If mDeclare.cPanel(0).pRacewayPowerType <> cHCPanel.BaseRacewayPowerType.Circuit_4_3_1 Then
                optBaseRaceway_4C3plus1.Checked = True
            Else
                If mDeclare.cPanel(0).pRacewayPower = "4" Then
                    optBaseRaceway_4C3plus1.Checked = True
                    BeltlinePowerOption_ON("4")
                ElseIf mDeclare.cPanel(0).pRacewayPower = "V" Then
                    optBaseRaceway_4C3plus1NYC.Checked = True
                    BeltlinePowerOption_ON("V")
                End If
            End If
            If optNoBeltlinePower.Checked Then
                WorkHeightEnabled(False)
            Else
                WorkHeightEnabled(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disabling a power group button unchecks it, so a disabled choice never stays selected. The
    ''' CheckedChanged handlers ignore this unchecking because they act only when Checked is True.
    ''' In these handlers, a message box disabling the whole form (as under Mono) disables no option.
    ''' </summary>
    Private Sub optNonPoweredBaseRaceway_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt3CircuitPowerBaseRacewayOptions.EnabledChanged, optNonPoweredBaseRaceway.EnabledChanged, opt4Circuit2plus2PowerBaseRacewayOptions.EnabledChanged, opt4Circuit3plus1PowerBaseRacewayOptions.EnabledChanged
        If Not CType(sender, RadioButton).Enabled AndAlso Me.Enabled Then CType(sender, RadioButton).Checked = False
    End Sub

    ''' <summary>
    ''' The same uncheck-on-disable rule covers every circuit sub-option button, so a sub-option
    ''' cannot stay selected once it is disabled.
    ''' </summary>
    Private Sub optBaseRaceway_3C_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBaseRaceway_3C.EnabledChanged, optBaseRaceway_3CNYCA.EnabledChanged, optBaseRaceway_3CNYC.EnabledChanged, optBaseRaceway_3CArch.EnabledChanged, optBaseRaceway_4C3plus1NYC.EnabledChanged, optBaseRaceway_4C3plus1Arch.EnabledChanged, optBaseRaceway_4C2plus2.EnabledChanged, optBaseRaceway_4C2plus2NYC.EnabledChanged, optBaseRaceway_4C2plus2Arch.EnabledChanged, optBaseRaceway_4C2plus2NYCA.EnabledChanged, optBaseRaceway_4C3plus1NYCA.EnabledChanged, optBaseRaceway_4C3plus1.EnabledChanged
        If Not CType(sender, RadioButton).Enabled AndAlso Me.Enabled Then CType(sender, RadioButton).Checked = False
    End Sub

    ''' <summary>
    ''' Applies the same rule to the inside and outside single gang buttons.
    ''' </summary>
    Private Sub optSingleGangOutside_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSingleGangInside.EnabledChanged, optSingleGangOutside.EnabledChanged
        If Not CType(sender, RadioButton).Enabled AndAlso Me.Enabled Then CType(sender, RadioButton).Checked = False
    End Sub

    ''' <summary>
    ''' When the inside no-cover choice is disabled, the selection moves to the inside cover with
    ''' holes, so the inside group still has a checked button.
    ''' </summary>
    Private Sub optNoCover_Outside_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optNoCover_Inside.EnabledChanged
        If Not CType(sender, RadioButton).Enabled AndAlso Me.Enabled Then
            CType(sender, RadioButton).Checked = False
            optCoverWithHoles_Inside.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same as above for the outside no-cover choice, which falls back to the outside cover with
    ''' holes.
    ''' </summary>
    Private Sub optNoCover_Inside_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optNoCover_Outside.EnabledChanged
        If Not CType(sender, RadioButton).Enabled AndAlso Me.Enabled Then
            CType(sender, RadioButton).Checked = False
            optCoverWithHoles_Outside.Checked = True
        End If
    End Sub
End Class
