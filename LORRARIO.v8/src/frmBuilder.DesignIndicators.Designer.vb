Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlTopCap As System.Windows.Forms.Panel
    Friend WithEvents picTopTrimOption As System.Windows.Forms.PictureBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents lblTopcapIndicator As System.Windows.Forms.Label
    Friend WithEvents pnlSideLabel As System.Windows.Forms.Panel
    Friend WithEvents lblDoorSwingIndicator As System.Windows.Forms.Label
    Friend WithEvents pnlNRCPartnumber As System.Windows.Forms.Panel
    Friend WithEvents lblNRCPartnumber As System.Windows.Forms.Label
    Friend WithEvents picNRCOption As System.Windows.Forms.PictureBox
    Friend WithEvents lblOutside As System.Windows.Forms.Label
    Friend WithEvents lblInside As System.Windows.Forms.Label
    Public WithEvents OutsideBaseRail As System.Windows.Forms.Panel
    Friend WithEvents lblPowerIndicator_Outside As System.Windows.Forms.Label
    Friend WithEvents lblSCrossBar7 As System.Windows.Forms.Label
    Friend WithEvents lblSCrossBar4 As System.Windows.Forms.Label
    Friend WithEvents lblSCrossBar5 As System.Windows.Forms.Label
    Friend WithEvents lblSCrossBar6 As System.Windows.Forms.Label
    Friend WithEvents lblSCrossBar3 As System.Windows.Forms.Label
    Friend WithEvents lblSCrossBar2 As System.Windows.Forms.Label
    Public WithEvents picHeightBox As System.Windows.Forms.Panel
    Friend WithEvents lblNumberOfStack As System.Windows.Forms.Label
    Public WithEvents lblStackHeight As System.Windows.Forms.Label
    Public WithEvents lblBaseHeight As System.Windows.Forms.Label
    Public WithEvents LabelStackHeight As System.Windows.Forms.Label
    Public WithEvents LabelBaseHeight As System.Windows.Forms.Label
    Public WithEvents lblTotalHeight As System.Windows.Forms.Label
    Public WithEvents LabelTotalHeight As System.Windows.Forms.Label

    Friend WithEvents pnlPartnumber0 As System.Windows.Forms.Panel
    Friend WithEvents lblFrame0PN As System.Windows.Forms.Label
    Friend WithEvents lblFrame0OPT As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPartnumber2 As System.Windows.Forms.Panel
    Friend WithEvents lblFrame2OPT As System.Windows.Forms.PictureBox
    Friend WithEvents lblFrame2PN As System.Windows.Forms.Label
    Friend WithEvents pnlPartnumber1 As System.Windows.Forms.Panel
    Friend WithEvents lblFrame1OPT As System.Windows.Forms.PictureBox
    Friend WithEvents lblFrame1PN As System.Windows.Forms.Label
    Friend WithEvents TabG_11 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_2 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_1 As System.Windows.Forms.RadioButton
End Class
