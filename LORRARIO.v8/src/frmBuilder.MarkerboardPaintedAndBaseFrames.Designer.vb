Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ex_OffModularPerfo0 As PictureBox
    Friend WithEvents Ex_OffModularFab0 As PictureBox
    Friend WithEvents Ex_OffModularPnt0 As PictureBox
    Friend WithEvents Ex_OffModularAco0 As PictureBox
    Friend WithEvents Tab_Page12 As TabControl
    Friend WithEvents TabPage14 As TabPage
    Public WithEvents Label40 As Label
    Public WithEvents Label41 As Label
    Public WithEvents Label43 As Label
    Friend WithEvents Ex_Markerboard2 As PictureBox
    Friend WithEvents Ex_Markerboard0 As PictureBox
    Friend WithEvents Ex_Markerboard3 As PictureBox
    Friend WithEvents Tab_Page3 As TabControl
    Friend WithEvents TabPage12 As TabPage
    Public WithEvents Label35 As Label
    Public WithEvents Label36 As Label
    Public WithEvents Label38 As Label
    Friend WithEvents Ex_Painted2 As PictureBox
    Friend WithEvents Ex_Painted0 As PictureBox
    Friend WithEvents Ex_Painted3 As PictureBox
    Friend WithEvents Tab_Page14 As TabControl
    Friend WithEvents TabPage21 As TabPage
    Public WithEvents Label86 As Label
    Friend WithEvents picSuperBase32 As PictureBox
    Friend WithEvents TabPage20 As TabPage
    Public WithEvents Label83 As Label
    Public WithEvents Label84 As Label
    Public WithEvents Label85 As Label
    Public WithEvents Label82 As Label
    Public WithEvents Label56 As Label
    Public WithEvents Label81 As Label
    Friend WithEvents picMonolithicBase80 As PictureBox
    Friend WithEvents picMonolithicBase53 As PictureBox
    Friend WithEvents picMonolithicBase64 As PictureBox
    Friend WithEvents picMonolithicBase48 As PictureBox
End Class
