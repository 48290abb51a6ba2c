Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabG_9 As RadioButton
    Friend WithEvents TabG_6 As RadioButton
    Friend WithEvents txtPanelTypeDescription As TextBox
    Friend WithEvents lstTypesList As ListBox
    Friend WithEvents cboTypes As ComboBox
    Friend WithEvents TabG_7 As RadioButton
    Friend WithEvents TabG_5 As RadioButton
    Friend WithEvents TabG_4 As RadioButton
    Friend WithEvents TabG_0 As RadioButton
    Friend WithEvents TabG_10 As RadioButton
    Friend WithEvents TabG_8 As RadioButton
    Friend WithEvents TabG_3 As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents TabG_12 As RadioButton
    Friend WithEvents Tab_Page9 As TabControl
    Friend WithEvents TabPage3 As TabPage
    Public WithEvents Label7 As Label
    Public WithEvents Label6 As Label
    Public WithEvents Label4 As Label
    Public WithEvents Label5 As Label
    Friend WithEvents Ex_Monolithic7 As PictureBox
    Friend WithEvents Ex_Monolithic5 As PictureBox
    Friend WithEvents Ex_Monolithic4 As PictureBox
    Friend WithEvents Ex_Monolithic6 As PictureBox
    Friend WithEvents Tab_Page10 As TabControl
    Friend WithEvents TabPage16 As TabPage
    Public WithEvents Label47 As Label
    Public WithEvents Label48 As Label
    Friend WithEvents Ex_Slat2 As PictureBox
    Friend WithEvents Ex_Slat3 As PictureBox
    Friend WithEvents TabPage17 As TabPage
    Public WithEvents Label45 As Label
End Class
