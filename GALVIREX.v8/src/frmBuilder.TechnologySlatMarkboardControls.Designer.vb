Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ex_Fabric_1 As PictureBox
    Friend WithEvents Ex_Fabric_0 As PictureBox
    Friend WithEvents TabPage26 As TabPage
    Friend WithEvents Label119 As Label
    Friend WithEvents Ex_Technology_1 As PictureBox
    Friend WithEvents Label120 As Label
    Friend WithEvents Ex_Technology_4 As PictureBox
    Friend WithEvents Ex_Technology_6 As PictureBox
    Friend WithEvents Label89 As Label
    Friend WithEvents Ex_Technology_3 As PictureBox
    Friend WithEvents Label88 As Label
    Friend WithEvents Label121 As Label
    Friend WithEvents Ex_Technology_2 As PictureBox
    Friend WithEvents Label122 As Label
    Friend WithEvents Ex_Technology_5 As PictureBox
    Friend WithEvents Tab_Page2 As TabControl
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Label42 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Ex_Slat_1 As PictureBox
    Friend WithEvents Ex_Slat_0 As PictureBox
    Friend WithEvents TabPage21 As TabPage
    Friend WithEvents Label106 As Label
    Friend WithEvents Ex_Slat_Tech1 As PictureBox
    Friend WithEvents Label105 As Label
    Friend WithEvents Ex_Slat_Tech2 As PictureBox
    Friend WithEvents Label85 As Label
    Friend WithEvents Ex_Slat_Tech3 As PictureBox
    Friend WithEvents Tab_Page3 As TabControl
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Ex_Markboard_3 As PictureBox
End Class
