Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ex_Wood0 As PictureBox
    Friend WithEvents Ex_Wood3 As PictureBox
    Friend WithEvents TabPage26 As TabPage
    Public WithEvents Label88 As Label
    Friend WithEvents Ex_WoodSet5 As PictureBox
    Friend WithEvents Ex_WoodSet6 As PictureBox
    Friend WithEvents Ex_WoodSet4 As PictureBox
    Friend WithEvents Ex_WoodSet7 As PictureBox
    Public WithEvents Label79 As Label
    Friend WithEvents Ex_WoodSet9 As PictureBox
    Public WithEvents Label78 As Label
    Public WithEvents Label77 As Label
    Public WithEvents Label80 As Label
    Public WithEvents Label76 As Label
    Friend WithEvents Ex_WoodSet8 As PictureBox
    Friend WithEvents TabG_14 As RadioButton
    Friend WithEvents TabG_15 As RadioButton
    Friend WithEvents TabG_13 As RadioButton
    Friend WithEvents pnlDesign As Panel
    Friend WithEvents pnlPartnumber7 As Panel
    Friend WithEvents lblFrame7OPT As PictureBox
    Friend WithEvents lblFrame7PN As Label
    Friend WithEvents pnlPartnumber4 As Panel
    Friend WithEvents lblFrame4PN As Label
    Friend WithEvents lblFrame4OPT As PictureBox
    Friend WithEvents pnlPartnumber6 As Panel
End Class
