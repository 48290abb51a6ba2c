Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ex_SlidingDoor2 As PictureBox
    Public WithEvents Label56 As Label
    Friend WithEvents Ex_SlidingDoor1 As PictureBox
    Public WithEvents Label55 As Label
    Friend WithEvents Ex_SlidingDoor0 As PictureBox
    Friend WithEvents PanelOptions6 As PictureBox
    Public WithEvents Label53 As Label
    Public WithEvents Tab_Page10 As TabControl
    Friend WithEvents TabPage24 As TabPage
    Friend WithEvents Label125 As Label
    Friend WithEvents Label126 As Label
    Friend WithEvents Label127 As Label
    Friend WithEvents Label128 As Label
    Friend WithEvents Ex_Steel3 As PictureBox
    Friend WithEvents Ex_Steel2 As PictureBox
    Friend WithEvents Ex_Steel1 As PictureBox
    Friend WithEvents Ex_Steel0 As PictureBox
    Friend WithEvents Tab_Page1 As TabControl
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Ex_Fabric_8 As PictureBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Ex_Fabric_7 As PictureBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Ex_Fabric_6 As PictureBox
    Friend WithEvents Ex_Fabric_5 As PictureBox
    Friend WithEvents Ex_Fabric_4 As PictureBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Ex_Fabric_3 As PictureBox
    Friend WithEvents Ex_Fabric_2 As PictureBox
End Class
