Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ex_FabHard2 As PictureBox
    Friend WithEvents Tab_Page4 As TabControl
    Friend WithEvents TabPage4 As TabPage
    Public WithEvents Label12 As Label
    Friend WithEvents Ex_PortedSlat2 As PictureBox
    Public WithEvents Label14 As Label
    Public WithEvents Label16 As Label
    Friend WithEvents Ex_PortedFab2 As PictureBox
    Friend WithEvents Ex_PortedFab3 As PictureBox
    Friend WithEvents Tab_Page1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Public WithEvents Label11 As Label
    Public WithEvents Label10 As Label
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Friend WithEvents Ex_Fabric1 As PictureBox
    Friend WithEvents Ex_Fabric2 As PictureBox
    Friend WithEvents Ex_Fabric0 As PictureBox
    Friend WithEvents Ex_Fabric3 As PictureBox
    Friend WithEvents TabPage2 As TabPage
    Public WithEvents Label13 As Label
    Public WithEvents Label8 As Label
    Public WithEvents Label9 As Label
    Friend WithEvents Ex_Acoustic2 As PictureBox
    Friend WithEvents Ex_Acoustic0 As PictureBox
    Friend WithEvents Ex_Acoustic3 As PictureBox
    Friend WithEvents Tab_Page8 As TabControl
    Friend WithEvents TabPage18 As TabPage
    Public WithEvents Label55 As Label
    Friend WithEvents Ex_OffModularWood0 As PictureBox
    Public WithEvents Label54 As Label
    Friend WithEvents Ex_OffModularTrans0 As PictureBox
    Public WithEvents Label49 As Label
    Public WithEvents Label50 As Label
    Public WithEvents Label51 As Label
    Public WithEvents Label53 As Label
End Class
