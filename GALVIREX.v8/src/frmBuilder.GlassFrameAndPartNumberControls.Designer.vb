Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ex_GlassFrame_RC4 As PictureBox
    Friend WithEvents Ex_GlassFrame_RC2 As PictureBox
    Friend WithEvents Ex_GlassFrame_RC1 As PictureBox
    Friend WithEvents Ex_GlassFrame_RC0 As PictureBox
    Friend WithEvents tbglassNRW As TabPage
    Public WithEvents Label65 As Label
    Friend WithEvents PanelOptions5 As PictureBox
    Public WithEvents Label14 As Label
    Public WithEvents Label17 As Label
    Public WithEvents Label18 As Label
    Public WithEvents Label19 As Label
    Public WithEvents Label20 As Label
    Friend WithEvents Ex_GlassFrame_NRC3 As PictureBox
    Friend WithEvents Ex_GlassFrame_NRC4 As PictureBox
    Friend WithEvents Ex_GlassFrame_NRC2 As PictureBox
    Friend WithEvents Ex_GlassFrame_NRC1 As PictureBox
    Friend WithEvents Ex_GlassFrame_NRC0 As PictureBox
    Friend WithEvents pnlDesign As Panel
    Friend WithEvents lblPanelTypeName As Label
    Friend WithEvents pnlPartnumber0 As Panel
    Friend WithEvents lblFrame0PN As Label
    Friend WithEvents lblFrame0OPT As PictureBox
    Friend WithEvents pnlPartnumber2 As Panel
    Friend WithEvents lblFrame2OPT As PictureBox
    Friend WithEvents lblFrame2PN As Label
    Friend WithEvents pnlPartnumber1 As Panel
    Friend WithEvents lblFrame1OPT As PictureBox
    Friend WithEvents lblFrame1PN As Label
    Friend WithEvents TabG_12 As RadioButton
    Friend WithEvents TabG_8 As RadioButton
    Friend WithEvents TabG_3 As RadioButton
End Class
