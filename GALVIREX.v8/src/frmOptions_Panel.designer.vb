Partial Class frmOptions_Panel
    Inherits System.Windows.Forms.Form

    Public WithEvents opt3CircuitPowerBaseRacewayOptions As System.Windows.Forms.RadioButton

    Public WithEvents chkStandingHeight As System.Windows.Forms.CheckBox

    Public WithEvents optSingleGangInside As System.Windows.Forms.RadioButton
    Public WithEvents fraCoverOutside As System.Windows.Forms.GroupBox
    Public WithEvents optSingleGangOutside As System.Windows.Forms.RadioButton
    Public WithEvents optCoverWithoutHoles_Outside As System.Windows.Forms.RadioButton
    Public WithEvents optCoverWithHoles_Outside As System.Windows.Forms.RadioButton
    Public WithEvents optNoCover_Outside As System.Windows.Forms.RadioButton
    Friend WithEvents grp3circuit As System.Windows.Forms.Panel
    Public WithEvents optBaseRaceway_3C As System.Windows.Forms.RadioButton
    Public WithEvents optBaseRaceway_3CNYCA As System.Windows.Forms.RadioButton
    Public WithEvents optBaseRaceway_3CNYC As System.Windows.Forms.RadioButton
    Public WithEvents optBaseRaceway_3CArch As System.Windows.Forms.RadioButton
    Public WithEvents fraAcousticalLevel As System.Windows.Forms.GroupBox
    Public WithEvents optHighAcoustical As System.Windows.Forms.RadioButton
    Public WithEvents optStandardAcoustical As System.Windows.Forms.RadioButton
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents optCoverWithoutHoles_Inside As System.Windows.Forms.RadioButton
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents optCoverWithHoles_Inside As System.Windows.Forms.RadioButton
    Public WithEvents optBaseRaceway_4C3plus1NYC As System.Windows.Forms.RadioButton
    Public WithEvents optBaseRaceway_4C3plus1Arch As System.Windows.Forms.RadioButton

    Public WithEvents fraCoverinside As System.Windows.Forms.GroupBox

    Public WithEvents optNoCover_Inside As System.Windows.Forms.RadioButton
    Public WithEvents optNonPoweredBaseRaceway As System.Windows.Forms.RadioButton
    Public WithEvents opt4Circuit2plus2PowerBaseRacewayOptions As System.Windows.Forms.RadioButton
    Friend WithEvents grp4circuit2pluse2 As System.Windows.Forms.Panel
    Public WithEvents optBaseRaceway_4C2plus2 As System.Windows.Forms.RadioButton
    Public WithEvents optBaseRaceway_4C2plus2NYC As System.Windows.Forms.RadioButton
    Public WithEvents optBaseRaceway_4C2plus2Arch As System.Windows.Forms.RadioButton
    Public WithEvents optBaseRaceway_4C2plus2NYCA As System.Windows.Forms.RadioButton
    Friend WithEvents OptLeft As System.Windows.Forms.RadioButton
    Friend WithEvents optRight As System.Windows.Forms.RadioButton
    Friend WithEvents optLocking As System.Windows.Forms.RadioButton
    Friend WithEvents optNonLocking As System.Windows.Forms.RadioButton
    Friend WithEvents optFrosted As System.Windows.Forms.RadioButton
    Friend WithEvents grpHandedOption As System.Windows.Forms.GroupBox
    Friend WithEvents pnlSlidingdoor As System.Windows.Forms.Panel
    Friend WithEvents grpLockingOption As System.Windows.Forms.GroupBox
    Friend WithEvents grpInsertOption As System.Windows.Forms.GroupBox
    Friend WithEvents optClearGlass As System.Windows.Forms.RadioButton
    Public WithEvents optTopTrimWood As System.Windows.Forms.RadioButton
    Public WithEvents fraTopCap As System.Windows.Forms.GroupBox
    Public WithEvents optTopTrimAluminum As System.Windows.Forms.RadioButton
    Public WithEvents optTopTrimSteel As System.Windows.Forms.RadioButton
    Public WithEvents optTopTrim_No As System.Windows.Forms.RadioButton

End Class
