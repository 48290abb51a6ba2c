Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ex_BaseFrame_1 As PictureBox
    Friend WithEvents Ex_BaseFrame_2 As PictureBox
    Public WithEvents btHelp As ToolStripButton
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents PanelOptions1 As PictureBox
    Public WithEvents _lblComm_21 As Label
    Public WithEvents _lblComm_20 As Label
    Public WithEvents _lblComm_17 As Label
    Public WithEvents _lblComm_18 As Label
    Public WithEvents _lblComm_19 As Label
    Public WithEvents _lblComm_3 As Label
    Public WithEvents Label67 As Label
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents Ex_OpenBaseFrame_3 As PictureBox
    Friend WithEvents Ex_OpenBaseFrame_4 As PictureBox
    Friend WithEvents Ex_OpenBaseFrame_5 As PictureBox
    Friend WithEvents Ex_OpenBaseFrame_0 As PictureBox
    Friend WithEvents Ex_OpenBaseFrame_1 As PictureBox
    Friend WithEvents Ex_OpenBaseFrame_2 As PictureBox
    Public WithEvents Label68 As Label
    Public WithEvents Label69 As Label
    Public WithEvents Label70 As Label
    Public WithEvents Label71 As Label
    Public WithEvents Label72 As Label
    Public WithEvents Label73 As Label
    Friend WithEvents TabPage17 As TabPage
    Friend WithEvents Ex_Special_8 As PictureBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Ex_Special_7 As PictureBox
    Friend WithEvents Label40 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Ex_Special_6 As PictureBox
    Friend WithEvents Ex_Special_5 As PictureBox
    Friend WithEvents Ex_Special_4 As PictureBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
End Class
