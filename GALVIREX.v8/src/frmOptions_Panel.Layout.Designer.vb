Partial Class frmOptions_Panel
    Inherits System.Windows.Forms.Form

    'Only the controls the code uses, laid out plainly: power and beltline on the left, covers,
    'acoustics and top cap on the right; the sliding door panel and the compact top cap layout are
    'placed by SetupFormLayout.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fraPower = New System.Windows.Forms.GroupBox()
        Me.optNonPoweredBaseRaceway = New System.Windows.Forms.RadioButton()
        Me.optHardwire = New System.Windows.Forms.RadioButton()
        Me.opt3CircuitPowerBaseRacewayOptions = New System.Windows.Forms.RadioButton()
        Me.opt4Circuit2plus2PowerBaseRacewayOptions = New System.Windows.Forms.RadioButton()
        Me.opt4Circuit3plus1PowerBaseRacewayOptions = New System.Windows.Forms.RadioButton()
        Me.grp3circuit = New System.Windows.Forms.Panel()
        Me.optBaseRaceway_3C = New System.Windows.Forms.RadioButton()
        Me.optBaseRaceway_3CNYC = New System.Windows.Forms.RadioButton()
        Me.optBaseRaceway_3CArch = New System.Windows.Forms.RadioButton()
        Me.optBaseRaceway_3CNYCA = New System.Windows.Forms.RadioButton()
        Me.grp4circuit2pluse2 = New System.Windows.Forms.Panel()
        Me.optBaseRaceway_4C2plus2 = New System.Windows.Forms.RadioButton()
        Me.optBaseRaceway_4C2plus2NYC = New System.Windows.Forms.RadioButton()
        Me.optBaseRaceway_4C2plus2Arch = New System.Windows.Forms.RadioButton()
        Me.optBaseRaceway_4C2plus2NYCA = New System.Windows.Forms.RadioButton()
        Me.grp4circuit3pluse1 = New System.Windows.Forms.Panel()
        Me.optBaseRaceway_4C3plus1 = New System.Windows.Forms.RadioButton()
        Me.optBaseRaceway_4C3plus1NYC = New System.Windows.Forms.RadioButton()
        Me.optBaseRaceway_4C3plus1Arch = New System.Windows.Forms.RadioButton()
        Me.optBaseRaceway_4C3plus1NYCA = New System.Windows.Forms.RadioButton()
        Me.fraBeltlinePower = New System.Windows.Forms.GroupBox()
        Me.optNoBeltlinePower = New System.Windows.Forms.RadioButton()
        Me.optBeltlinePower_3C = New System.Windows.Forms.RadioButton()
        Me.optBeltlinePower_3CNYC = New System.Windows.Forms.RadioButton()
        Me.optBeltlinePower_4C2plus2 = New System.Windows.Forms.RadioButton()
        Me.optBeltlinePower_4C2plus2NYC = New System.Windows.Forms.RadioButton()
        Me.optBeltlinePower_4C3plus1 = New System.Windows.Forms.RadioButton()
        Me.optBeltlinePower_4C3plus1NYC = New System.Windows.Forms.RadioButton()
        Me.optBeltlinePower_Hardwire = New System.Windows.Forms.RadioButton()
        Me.grpWorkHeight = New System.Windows.Forms.GroupBox()
        Me.chkStandingHeight = New System.Windows.Forms.CheckBox()
        Me.chkBeltlineHeight = New System.Windows.Forms.CheckBox()
        Me.chkBelowWorksurface = New System.Windows.Forms.CheckBox()
        Me.fraCoverOutside = New System.Windows.Forms.GroupBox()
        Me.optNoCover_Outside = New System.Windows.Forms.RadioButton()
        Me.optCoverWithHoles_Outside = New System.Windows.Forms.RadioButton()
        Me.optCoverWithoutHoles_Outside = New System.Windows.Forms.RadioButton()
        Me.optSingleGangOutside = New System.Windows.Forms.RadioButton()
        Me.fraCoverinside = New System.Windows.Forms.GroupBox()
        Me.optNoCover_Inside = New System.Windows.Forms.RadioButton()
        Me.optCoverWithHoles_Inside = New System.Windows.Forms.RadioButton()
        Me.optCoverWithoutHoles_Inside = New System.Windows.Forms.RadioButton()
        Me.optSingleGangInside = New System.Windows.Forms.RadioButton()
        Me.fraAcousticalLevel = New System.Windows.Forms.GroupBox()
        Me.optStandardAcoustical = New System.Windows.Forms.RadioButton()
        Me.optHighAcoustical = New System.Windows.Forms.RadioButton()
        Me.fraTopCap = New System.Windows.Forms.GroupBox()
        Me.optTopTrim_No = New System.Windows.Forms.RadioButton()
        Me.optTopTrimSteel = New System.Windows.Forms.RadioButton()
        Me.optTopTrimWood = New System.Windows.Forms.RadioButton()
        Me.optTopTrimAluminum = New System.Windows.Forms.RadioButton()
        Me.pnlSlidingdoor = New System.Windows.Forms.Panel()
        Me.grpHandedOption = New System.Windows.Forms.GroupBox()
        Me.OptLeft = New System.Windows.Forms.RadioButton()
        Me.optRight = New System.Windows.Forms.RadioButton()
        Me.grpLockingOption = New System.Windows.Forms.GroupBox()
        Me.optLocking = New System.Windows.Forms.RadioButton()
        Me.optNonLocking = New System.Windows.Forms.RadioButton()
        Me.grpInsertOption = New System.Windows.Forms.GroupBox()
        Me.optClearGlass = New System.Windows.Forms.RadioButton()
        Me.optFrosted = New System.Windows.Forms.RadioButton()
        Me.chkDisplayWindow = New System.Windows.Forms.CheckBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.fraPower.Location = New System.Drawing.Point(5, 5)
        Me.fraPower.Name = "fraPower"
        Me.fraPower.Size = New System.Drawing.Size(300, 195)
        Me.fraPower.Text = "Base Raceway Power"
        Me.Controls.Add(Me.fraPower)
        Me.optNonPoweredBaseRaceway.Location = New System.Drawing.Point(10, 20)
        Me.optNonPoweredBaseRaceway.Name = "optNonPoweredBaseRaceway"
        Me.optNonPoweredBaseRaceway.Size = New System.Drawing.Size(130, 20)
        Me.optNonPoweredBaseRaceway.Text = "Non-powered"
        Me.fraPower.Controls.Add(Me.optNonPoweredBaseRaceway)
        Me.optHardwire.Location = New System.Drawing.Point(10, 44)
        Me.optHardwire.Name = "optHardwire"
        Me.optHardwire.Size = New System.Drawing.Size(130, 20)
        Me.optHardwire.Text = "Hardwire"
        Me.fraPower.Controls.Add(Me.optHardwire)
        Me.opt3CircuitPowerBaseRacewayOptions.Location = New System.Drawing.Point(10, 68)
        Me.opt3CircuitPowerBaseRacewayOptions.Name = "opt3CircuitPowerBaseRacewayOptions"
        Me.opt3CircuitPowerBaseRacewayOptions.Size = New System.Drawing.Size(130, 20)
        Me.opt3CircuitPowerBaseRacewayOptions.Text = "3-Circuit"
        Me.fraPower.Controls.Add(Me.opt3CircuitPowerBaseRacewayOptions)
        Me.opt4Circuit2plus2PowerBaseRacewayOptions.Location = New System.Drawing.Point(10, 92)
        Me.opt4Circuit2plus2PowerBaseRacewayOptions.Name = "opt4Circuit2plus2PowerBaseRacewayOptions"
        Me.opt4Circuit2plus2PowerBaseRacewayOptions.Size = New System.Drawing.Size(130, 20)
        Me.opt4Circuit2plus2PowerBaseRacewayOptions.Text = "4-Circuit 2+2"
        Me.fraPower.Controls.Add(Me.opt4Circuit2plus2PowerBaseRacewayOptions)
        Me.opt4Circuit3plus1PowerBaseRacewayOptions.Location = New System.Drawing.Point(10, 116)
        Me.opt4Circuit3plus1PowerBaseRacewayOptions.Name = "opt4Circuit3plus1PowerBaseRacewayOptions"
        Me.opt4Circuit3plus1PowerBaseRacewayOptions.Size = New System.Drawing.Size(130, 20)
        Me.opt4Circuit3plus1PowerBaseRacewayOptions.Text = "4-Circuit 3+1"
        Me.fraPower.Controls.Add(Me.opt4Circuit3plus1PowerBaseRacewayOptions)
        Me.grp3circuit.Location = New System.Drawing.Point(145, 18)
        Me.grp3circuit.Name = "grp3circuit"
        Me.grp3circuit.Size = New System.Drawing.Size(150, 100)
        Me.grp3circuit.Visible = False
        Me.fraPower.Controls.Add(Me.grp3circuit)
        Me.optBaseRaceway_3C.Location = New System.Drawing.Point(5, 2)
        Me.optBaseRaceway_3C.Name = "optBaseRaceway_3C"
        Me.optBaseRaceway_3C.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_3C.Text = "Standard"
        Me.grp3circuit.Controls.Add(Me.optBaseRaceway_3C)
        Me.optBaseRaceway_3CNYC.Location = New System.Drawing.Point(5, 26)
        Me.optBaseRaceway_3CNYC.Name = "optBaseRaceway_3CNYC"
        Me.optBaseRaceway_3CNYC.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_3CNYC.Text = "New York City"
        Me.grp3circuit.Controls.Add(Me.optBaseRaceway_3CNYC)
        Me.optBaseRaceway_3CArch.Location = New System.Drawing.Point(5, 50)
        Me.optBaseRaceway_3CArch.Name = "optBaseRaceway_3CArch"
        Me.optBaseRaceway_3CArch.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_3CArch.Text = "Architectural"
        Me.grp3circuit.Controls.Add(Me.optBaseRaceway_3CArch)
        Me.optBaseRaceway_3CNYCA.Location = New System.Drawing.Point(5, 74)
        Me.optBaseRaceway_3CNYCA.Name = "optBaseRaceway_3CNYCA"
        Me.optBaseRaceway_3CNYCA.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_3CNYCA.Text = "NYC Architectural"
        Me.grp3circuit.Controls.Add(Me.optBaseRaceway_3CNYCA)
        Me.grp4circuit2pluse2.Location = New System.Drawing.Point(145, 18)
        Me.grp4circuit2pluse2.Name = "grp4circuit2pluse2"
        Me.grp4circuit2pluse2.Size = New System.Drawing.Size(150, 100)
        Me.grp4circuit2pluse2.Visible = False
        Me.fraPower.Controls.Add(Me.grp4circuit2pluse2)
        Me.optBaseRaceway_4C2plus2.Location = New System.Drawing.Point(5, 2)
        Me.optBaseRaceway_4C2plus2.Name = "optBaseRaceway_4C2plus2"
        Me.optBaseRaceway_4C2plus2.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_4C2plus2.Text = "Standard"
        Me.grp4circuit2pluse2.Controls.Add(Me.optBaseRaceway_4C2plus2)
        Me.optBaseRaceway_4C2plus2NYC.Location = New System.Drawing.Point(5, 26)
        Me.optBaseRaceway_4C2plus2NYC.Name = "optBaseRaceway_4C2plus2NYC"
        Me.optBaseRaceway_4C2plus2NYC.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_4C2plus2NYC.Text = "New York City"
        Me.grp4circuit2pluse2.Controls.Add(Me.optBaseRaceway_4C2plus2NYC)
        Me.optBaseRaceway_4C2plus2Arch.Location = New System.Drawing.Point(5, 50)
        Me.optBaseRaceway_4C2plus2Arch.Name = "optBaseRaceway_4C2plus2Arch"
        Me.optBaseRaceway_4C2plus2Arch.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_4C2plus2Arch.Text = "Architectural"
        Me.grp4circuit2pluse2.Controls.Add(Me.optBaseRaceway_4C2plus2Arch)
        Me.optBaseRaceway_4C2plus2NYCA.Location = New System.Drawing.Point(5, 74)
        Me.optBaseRaceway_4C2plus2NYCA.Name = "optBaseRaceway_4C2plus2NYCA"
        Me.optBaseRaceway_4C2plus2NYCA.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_4C2plus2NYCA.Text = "NYC Architectural"
        Me.grp4circuit2pluse2.Controls.Add(Me.optBaseRaceway_4C2plus2NYCA)
        Me.grp4circuit3pluse1.Location = New System.Drawing.Point(145, 18)
        Me.grp4circuit3pluse1.Name = "grp4circuit3pluse1"
        Me.grp4circuit3pluse1.Size = New System.Drawing.Size(150, 100)
        Me.grp4circuit3pluse1.Visible = False
        Me.fraPower.Controls.Add(Me.grp4circuit3pluse1)
        Me.optBaseRaceway_4C3plus1.Location = New System.Drawing.Point(5, 2)
        Me.optBaseRaceway_4C3plus1.Name = "optBaseRaceway_4C3plus1"
        Me.optBaseRaceway_4C3plus1.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_4C3plus1.Text = "Standard"
        Me.grp4circuit3pluse1.Controls.Add(Me.optBaseRaceway_4C3plus1)
        Me.optBaseRaceway_4C3plus1NYC.Location = New System.Drawing.Point(5, 26)
        Me.optBaseRaceway_4C3plus1NYC.Name = "optBaseRaceway_4C3plus1NYC"
        Me.optBaseRaceway_4C3plus1NYC.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_4C3plus1NYC.Text = "New York City"
        Me.grp4circuit3pluse1.Controls.Add(Me.optBaseRaceway_4C3plus1NYC)
        Me.optBaseRaceway_4C3plus1Arch.Location = New System.Drawing.Point(5, 50)
        Me.optBaseRaceway_4C3plus1Arch.Name = "optBaseRaceway_4C3plus1Arch"
        Me.optBaseRaceway_4C3plus1Arch.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_4C3plus1Arch.Text = "Architectural"
        Me.grp4circuit3pluse1.Controls.Add(Me.optBaseRaceway_4C3plus1Arch)
        Me.optBaseRaceway_4C3plus1NYCA.Location = New System.Drawing.Point(5, 74)
        Me.optBaseRaceway_4C3plus1NYCA.Name = "optBaseRaceway_4C3plus1NYCA"
        Me.optBaseRaceway_4C3plus1NYCA.Size = New System.Drawing.Size(140, 20)
        Me.optBaseRaceway_4C3plus1NYCA.Text = "NYC Architectural"
        Me.grp4circuit3pluse1.Controls.Add(Me.optBaseRaceway_4C3plus1NYCA)
        Me.fraBeltlinePower.Location = New System.Drawing.Point(5, 205)
        Me.fraBeltlinePower.Name = "fraBeltlinePower"
        Me.fraBeltlinePower.Size = New System.Drawing.Size(300, 225)
        Me.fraBeltlinePower.Text = "Beltline Power"
        Me.Controls.Add(Me.fraBeltlinePower)
        Me.optNoBeltlinePower.Location = New System.Drawing.Point(10, 20)
        Me.optNoBeltlinePower.Name = "optNoBeltlinePower"
        Me.optNoBeltlinePower.Size = New System.Drawing.Size(140, 20)
        Me.optNoBeltlinePower.Text = "No beltline power"
        Me.fraBeltlinePower.Controls.Add(Me.optNoBeltlinePower)
        Me.optBeltlinePower_3C.Location = New System.Drawing.Point(10, 44)
        Me.optBeltlinePower_3C.Name = "optBeltlinePower_3C"
        Me.optBeltlinePower_3C.Size = New System.Drawing.Size(140, 20)
        Me.optBeltlinePower_3C.Text = "3-Circuit"
        Me.fraBeltlinePower.Controls.Add(Me.optBeltlinePower_3C)
        Me.optBeltlinePower_3CNYC.Location = New System.Drawing.Point(10, 68)
        Me.optBeltlinePower_3CNYC.Name = "optBeltlinePower_3CNYC"
        Me.optBeltlinePower_3CNYC.Size = New System.Drawing.Size(140, 20)
        Me.optBeltlinePower_3CNYC.Text = "3-Circuit NYC"
        Me.fraBeltlinePower.Controls.Add(Me.optBeltlinePower_3CNYC)
        Me.optBeltlinePower_4C2plus2.Location = New System.Drawing.Point(10, 92)
        Me.optBeltlinePower_4C2plus2.Name = "optBeltlinePower_4C2plus2"
        Me.optBeltlinePower_4C2plus2.Size = New System.Drawing.Size(140, 20)
        Me.optBeltlinePower_4C2plus2.Text = "4-Circuit 2+2"
        Me.fraBeltlinePower.Controls.Add(Me.optBeltlinePower_4C2plus2)
        Me.optBeltlinePower_4C2plus2NYC.Location = New System.Drawing.Point(10, 116)
        Me.optBeltlinePower_4C2plus2NYC.Name = "optBeltlinePower_4C2plus2NYC"
        Me.optBeltlinePower_4C2plus2NYC.Size = New System.Drawing.Size(140, 20)
        Me.optBeltlinePower_4C2plus2NYC.Text = "4-Circuit 2+2 NYC"
        Me.fraBeltlinePower.Controls.Add(Me.optBeltlinePower_4C2plus2NYC)
        Me.optBeltlinePower_4C3plus1.Location = New System.Drawing.Point(10, 140)
        Me.optBeltlinePower_4C3plus1.Name = "optBeltlinePower_4C3plus1"
        Me.optBeltlinePower_4C3plus1.Size = New System.Drawing.Size(140, 20)
        Me.optBeltlinePower_4C3plus1.Text = "4-Circuit 3+1"
        Me.fraBeltlinePower.Controls.Add(Me.optBeltlinePower_4C3plus1)
        Me.optBeltlinePower_4C3plus1NYC.Location = New System.Drawing.Point(10, 164)
        Me.optBeltlinePower_4C3plus1NYC.Name = "optBeltlinePower_4C3plus1NYC"
        Me.optBeltlinePower_4C3plus1NYC.Size = New System.Drawing.Size(140, 20)
        Me.optBeltlinePower_4C3plus1NYC.Text = "4-Circuit 3+1 NYC"
        Me.fraBeltlinePower.Controls.Add(Me.optBeltlinePower_4C3plus1NYC)
        Me.optBeltlinePower_Hardwire.Location = New System.Drawing.Point(10, 188)
        Me.optBeltlinePower_Hardwire.Name = "optBeltlinePower_Hardwire"
        Me.optBeltlinePower_Hardwire.Size = New System.Drawing.Size(140, 20)
        Me.optBeltlinePower_Hardwire.Text = "Hardwire"
        Me.fraBeltlinePower.Controls.Add(Me.optBeltlinePower_Hardwire)
        Me.grpWorkHeight.Location = New System.Drawing.Point(150, 15)
        Me.grpWorkHeight.Name = "grpWorkHeight"
        Me.grpWorkHeight.Size = New System.Drawing.Size(145, 95)
        Me.grpWorkHeight.Text = "Height"
        Me.fraBeltlinePower.Controls.Add(Me.grpWorkHeight)
        Me.chkStandingHeight.Location = New System.Drawing.Point(6, 20)
        Me.chkStandingHeight.Name = "chkStandingHeight"
        Me.chkStandingHeight.Size = New System.Drawing.Size(136, 20)
        Me.chkStandingHeight.Text = "Standing height"
        Me.grpWorkHeight.Controls.Add(Me.chkStandingHeight)
        Me.chkBeltlineHeight.Location = New System.Drawing.Point(6, 44)
        Me.chkBeltlineHeight.Name = "chkBeltlineHeight"
        Me.chkBeltlineHeight.Size = New System.Drawing.Size(136, 20)
        Me.chkBeltlineHeight.Text = "Beltline height"
        Me.grpWorkHeight.Controls.Add(Me.chkBeltlineHeight)
        Me.chkBelowWorksurface.Location = New System.Drawing.Point(6, 68)
        Me.chkBelowWorksurface.Name = "chkBelowWorksurface"
        Me.chkBelowWorksurface.Size = New System.Drawing.Size(136, 20)
        Me.chkBelowWorksurface.Text = "Below worksurface"
        Me.grpWorkHeight.Controls.Add(Me.chkBelowWorksurface)
        Me.fraCoverOutside.Location = New System.Drawing.Point(322, 5)
        Me.fraCoverOutside.Name = "fraCoverOutside"
        Me.fraCoverOutside.Size = New System.Drawing.Size(240, 115)
        Me.fraCoverOutside.Text = "Raceway Cover Outside"
        Me.Controls.Add(Me.fraCoverOutside)
        Me.optNoCover_Outside.Location = New System.Drawing.Point(10, 20)
        Me.optNoCover_Outside.Name = "optNoCover_Outside"
        Me.optNoCover_Outside.Size = New System.Drawing.Size(220, 20)
        Me.optNoCover_Outside.Text = "No cover"
        Me.fraCoverOutside.Controls.Add(Me.optNoCover_Outside)
        Me.optCoverWithHoles_Outside.Location = New System.Drawing.Point(10, 42)
        Me.optCoverWithHoles_Outside.Name = "optCoverWithHoles_Outside"
        Me.optCoverWithHoles_Outside.Size = New System.Drawing.Size(220, 20)
        Me.optCoverWithHoles_Outside.Text = "Cover with knockouts"
        Me.fraCoverOutside.Controls.Add(Me.optCoverWithHoles_Outside)
        Me.optCoverWithoutHoles_Outside.Location = New System.Drawing.Point(10, 64)
        Me.optCoverWithoutHoles_Outside.Name = "optCoverWithoutHoles_Outside"
        Me.optCoverWithoutHoles_Outside.Size = New System.Drawing.Size(220, 20)
        Me.optCoverWithoutHoles_Outside.Text = "Cover without knockouts"
        Me.fraCoverOutside.Controls.Add(Me.optCoverWithoutHoles_Outside)
        Me.optSingleGangOutside.Location = New System.Drawing.Point(10, 86)
        Me.optSingleGangOutside.Name = "optSingleGangOutside"
        Me.optSingleGangOutside.Size = New System.Drawing.Size(220, 20)
        Me.optSingleGangOutside.Text = "Single gang"
        Me.fraCoverOutside.Controls.Add(Me.optSingleGangOutside)
        Me.fraCoverinside.Location = New System.Drawing.Point(322, 125)
        Me.fraCoverinside.Name = "fraCoverinside"
        Me.fraCoverinside.Size = New System.Drawing.Size(240, 115)
        Me.fraCoverinside.Text = "Raceway Cover Inside"
        Me.Controls.Add(Me.fraCoverinside)
        Me.optNoCover_Inside.Location = New System.Drawing.Point(10, 20)
        Me.optNoCover_Inside.Name = "optNoCover_Inside"
        Me.optNoCover_Inside.Size = New System.Drawing.Size(220, 20)
        Me.optNoCover_Inside.Text = "No cover"
        Me.fraCoverinside.Controls.Add(Me.optNoCover_Inside)
        Me.optCoverWithHoles_Inside.Location = New System.Drawing.Point(10, 42)
        Me.optCoverWithHoles_Inside.Name = "optCoverWithHoles_Inside"
        Me.optCoverWithHoles_Inside.Size = New System.Drawing.Size(220, 20)
        Me.optCoverWithHoles_Inside.Text = "Cover with knockouts"
        Me.fraCoverinside.Controls.Add(Me.optCoverWithHoles_Inside)
        Me.optCoverWithoutHoles_Inside.Location = New System.Drawing.Point(10, 64)
        Me.optCoverWithoutHoles_Inside.Name = "optCoverWithoutHoles_Inside"
        Me.optCoverWithoutHoles_Inside.Size = New System.Drawing.Size(220, 20)
        Me.optCoverWithoutHoles_Inside.Text = "Cover without knockouts"
        Me.fraCoverinside.Controls.Add(Me.optCoverWithoutHoles_Inside)
        Me.optSingleGangInside.Location = New System.Drawing.Point(10, 86)
        Me.optSingleGangInside.Name = "optSingleGangInside"
        Me.optSingleGangInside.Size = New System.Drawing.Size(220, 20)
        Me.optSingleGangInside.Text = "Single gang"
        Me.fraCoverinside.Controls.Add(Me.optSingleGangInside)
        Me.fraAcousticalLevel.Location = New System.Drawing.Point(322, 245)
        Me.fraAcousticalLevel.Name = "fraAcousticalLevel"
        Me.fraAcousticalLevel.Size = New System.Drawing.Size(240, 110)
        Me.fraAcousticalLevel.Text = "Acoustical Level"
        Me.Controls.Add(Me.fraAcousticalLevel)
        Me.optStandardAcoustical.Location = New System.Drawing.Point(10, 20)
        Me.optStandardAcoustical.Name = "optStandardAcoustical"
        Me.optStandardAcoustical.Size = New System.Drawing.Size(220, 20)
        Me.optStandardAcoustical.Text = "Standard acoustical"
        Me.optStandardAcoustical.Checked = True
        Me.fraAcousticalLevel.Controls.Add(Me.optStandardAcoustical)
        Me.optHighAcoustical.Location = New System.Drawing.Point(10, 44)
        Me.optHighAcoustical.Name = "optHighAcoustical"
        Me.optHighAcoustical.Size = New System.Drawing.Size(220, 20)
        Me.optHighAcoustical.Text = "High acoustical"
        Me.fraAcousticalLevel.Controls.Add(Me.optHighAcoustical)
        Me.fraTopCap.Location = New System.Drawing.Point(322, 362)
        Me.fraTopCap.Name = "fraTopCap"
        Me.fraTopCap.Size = New System.Drawing.Size(240, 60)
        Me.fraTopCap.Text = "Top Cap"
        Me.Controls.Add(Me.fraTopCap)
        Me.optTopTrim_No.Location = New System.Drawing.Point(10, 16)
        Me.optTopTrim_No.Name = "optTopTrim_No"
        Me.optTopTrim_No.Size = New System.Drawing.Size(105, 20)
        Me.optTopTrim_No.Text = "None"
        Me.optTopTrim_No.Checked = True
        Me.fraTopCap.Controls.Add(Me.optTopTrim_No)
        Me.optTopTrimSteel.Location = New System.Drawing.Point(120, 16)
        Me.optTopTrimSteel.Name = "optTopTrimSteel"
        Me.optTopTrimSteel.Size = New System.Drawing.Size(105, 20)
        Me.optTopTrimSteel.Text = "Steel"
        Me.fraTopCap.Controls.Add(Me.optTopTrimSteel)
        Me.optTopTrimWood.Location = New System.Drawing.Point(10, 36)
        Me.optTopTrimWood.Name = "optTopTrimWood"
        Me.optTopTrimWood.Size = New System.Drawing.Size(105, 20)
        Me.optTopTrimWood.Text = "Wood"
        Me.fraTopCap.Controls.Add(Me.optTopTrimWood)
        Me.optTopTrimAluminum.Location = New System.Drawing.Point(120, 36)
        Me.optTopTrimAluminum.Name = "optTopTrimAluminum"
        Me.optTopTrimAluminum.Size = New System.Drawing.Size(105, 20)
        Me.optTopTrimAluminum.Text = "Aluminum"
        Me.fraTopCap.Controls.Add(Me.optTopTrimAluminum)
        Me.pnlSlidingdoor.Location = New System.Drawing.Point(5, 5)
        Me.pnlSlidingdoor.Name = "pnlSlidingdoor"
        Me.pnlSlidingdoor.Size = New System.Drawing.Size(310, 195)
        Me.pnlSlidingdoor.Visible = False
        Me.Controls.Add(Me.pnlSlidingdoor)
        Me.grpHandedOption.Location = New System.Drawing.Point(5, 5)
        Me.grpHandedOption.Name = "grpHandedOption"
        Me.grpHandedOption.Size = New System.Drawing.Size(95, 80)
        Me.grpHandedOption.Text = "Hand"
        Me.pnlSlidingdoor.Controls.Add(Me.grpHandedOption)
        Me.OptLeft.Location = New System.Drawing.Point(8, 20)
        Me.OptLeft.Name = "OptLeft"
        Me.OptLeft.Size = New System.Drawing.Size(84, 20)
        Me.OptLeft.Text = "Left"
        Me.grpHandedOption.Controls.Add(Me.OptLeft)
        Me.optRight.Location = New System.Drawing.Point(8, 44)
        Me.optRight.Name = "optRight"
        Me.optRight.Size = New System.Drawing.Size(84, 20)
        Me.optRight.Text = "Right"
        Me.grpHandedOption.Controls.Add(Me.optRight)
        Me.grpLockingOption.Location = New System.Drawing.Point(105, 5)
        Me.grpLockingOption.Name = "grpLockingOption"
        Me.grpLockingOption.Size = New System.Drawing.Size(95, 80)
        Me.grpLockingOption.Text = "Locking"
        Me.pnlSlidingdoor.Controls.Add(Me.grpLockingOption)
        Me.optLocking.Location = New System.Drawing.Point(8, 20)
        Me.optLocking.Name = "optLocking"
        Me.optLocking.Size = New System.Drawing.Size(84, 20)
        Me.optLocking.Text = "Locking"
        Me.grpLockingOption.Controls.Add(Me.optLocking)
        Me.optNonLocking.Location = New System.Drawing.Point(8, 44)
        Me.optNonLocking.Name = "optNonLocking"
        Me.optNonLocking.Size = New System.Drawing.Size(84, 20)
        Me.optNonLocking.Text = "Non-locking"
        Me.grpLockingOption.Controls.Add(Me.optNonLocking)
        Me.grpInsertOption.Location = New System.Drawing.Point(205, 5)
        Me.grpInsertOption.Name = "grpInsertOption"
        Me.grpInsertOption.Size = New System.Drawing.Size(95, 80)
        Me.grpInsertOption.Text = "Insert"
        Me.pnlSlidingdoor.Controls.Add(Me.grpInsertOption)
        Me.optClearGlass.Location = New System.Drawing.Point(8, 20)
        Me.optClearGlass.Name = "optClearGlass"
        Me.optClearGlass.Size = New System.Drawing.Size(84, 20)
        Me.optClearGlass.Text = "Clear glass"
        Me.grpInsertOption.Controls.Add(Me.optClearGlass)
        Me.optFrosted.Location = New System.Drawing.Point(8, 44)
        Me.optFrosted.Name = "optFrosted"
        Me.optFrosted.Size = New System.Drawing.Size(84, 20)
        Me.optFrosted.Text = "Frosted"
        Me.grpInsertOption.Controls.Add(Me.optFrosted)
        Me.chkDisplayWindow.Location = New System.Drawing.Point(10, 435)
        Me.chkDisplayWindow.Name = "chkDisplayWindow"
        Me.chkDisplayWindow.Size = New System.Drawing.Size(300, 20)
        Me.chkDisplayWindow.Text = "Show this window when a frame is picked"
        Me.Controls.Add(Me.chkDisplayWindow)
        Me.cmdOK.Location = New System.Drawing.Point(402, 431)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.Text = "OK"
        Me.cmdOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(Me.cmdOK)
        Me.cmdCancel.Location = New System.Drawing.Point(483, 431)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(Me.cmdCancel)
        '
        'frmOptions_Panel
        '
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(568, 466)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions_Panel"
        Me.ShowInTaskbar = False
        Me.Text = "Panel Options"
        Me.ResumeLayout(False)
    End Sub
End Class
