Partial Class frmBuilder
    Inherits System.Windows.Forms.Form
#Region "MonolithicBase Patio"


    Friend WithEvents picMonolithicBase42 As System.Windows.Forms.PictureBox
    Friend WithEvents picMonolithicBase32 As System.Windows.Forms.PictureBox
#End Region
#Region "Door Panel"
    Friend WithEvents Tab_Page2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Ex_Perforated2 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_Perforated0 As System.Windows.Forms.PictureBox
    Friend WithEvents Tab_Page0 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Ex_Open1 As System.Windows.Forms.PictureBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Ex_Open2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Public WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Ex_DblGlazed2 As System.Windows.Forms.PictureBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Ex_SngGlazed2 As System.Windows.Forms.PictureBox
    Friend WithEvents Tab_Page7 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage25 As System.Windows.Forms.TabPage
    Friend WithEvents picDoorPanel As System.Windows.Forms.PictureBox
    Public WithEvents Label59 As System.Windows.Forms.Label
#End Region
    Friend WithEvents Tab_Page11 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Ex_Translucent2 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_Translucent0 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_Translucent3 As System.Windows.Forms.PictureBox
    Friend WithEvents Tab_Page5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    Friend WithEvents lblStackOn_Indicator0 As Label
    Friend WithEvents lblStackOn_Indicator1 As Label
    Friend WithEvents lblStackOn_Indicator2 As Label
    Public WithEvents Label61 As Label
    Public WithEvents Label60 As Label
    Friend WithEvents Expl_Stackon2 As PictureBox
    Friend WithEvents Expl_Stackon0 As PictureBox
End Class
