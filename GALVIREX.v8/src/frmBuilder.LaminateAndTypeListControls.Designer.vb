Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents OutsideStackOn_2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Tab_Page11 As TabControl
    Friend WithEvents TabPage25 As TabPage
    Friend WithEvents Label63 As Label
    Friend WithEvents Ex_Laminate8 As PictureBox
    Friend WithEvents Label75 As Label
    Friend WithEvents Ex_Laminate7 As PictureBox
    Friend WithEvents Label76 As Label
    Friend WithEvents Ex_Laminate6 As PictureBox
    Friend WithEvents Label77 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents Ex_Laminate5 As PictureBox
    Friend WithEvents Ex_Laminate4 As PictureBox
    Friend WithEvents Label123 As Label
    Friend WithEvents Ex_Laminate2 As PictureBox
    Friend WithEvents Ex_Laminate0 As PictureBox
    Friend WithEvents MarkInside_1 As Label
    Public WithEvents lblStackHeight As Label
    Friend WithEvents MarkOutside_6 As Label
    Friend WithEvents MarkInside_2 As Label
    Public WithEvents picHeightBox As Panel
    Friend WithEvents lblNumberOfStack As Label
    Public WithEvents lblBaseHeight As Label
    Public WithEvents LabelStackHeight As Label
    Public WithEvents LabelBaseHeight As Label
    Public WithEvents lblTotalHeight As Label
    Public WithEvents LabelTotalHeight As Label
    Friend WithEvents lstTypesList As ListBox
    Friend WithEvents pnlSideLabel As Panel
    Friend WithEvents lblSlidingDoorHandedness As Label
    Friend WithEvents Label79 As Label
    Public WithEvents InsidePanel_2 As Panel
    Friend WithEvents cboTypes As ComboBox
    Friend WithEvents mnuDeleteType As ToolStripButton
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents Label96 As Label
    Friend WithEvents txtPanelTypeDescription As TextBox
    Friend WithEvents btnSavePanelType As ToolStripButton
    Friend WithEvents lblProperties As Label
    Friend WithEvents mnuRefreshType As ToolStripButton
End Class
