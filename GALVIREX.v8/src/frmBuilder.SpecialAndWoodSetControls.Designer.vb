Partial Class frmBuilder
    Inherits System.Windows.Forms.Form
    Friend WithEvents Ex_Special_3 As PictureBox
    Friend WithEvents Ex_Special_2 As PictureBox
    Friend WithEvents Ex_Special_1 As PictureBox
    Friend WithEvents Ex_Special_0 As PictureBox
    Friend WithEvents Tab_Page4 As TabControl
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents Label95 As Label
    Friend WithEvents Ex_WoodSet_7 As PictureBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Ex_WoodSet_6 As PictureBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Ex_WoodSet_5 As PictureBox
    Friend WithEvents Label45 As Label
    Friend WithEvents Ex_WoodSet_4 As PictureBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Ex_WoodSet_3 As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Ex_WoodSet_2 As PictureBox
    Friend WithEvents Tab_Page8 As TabControl
    Friend WithEvents Tab_Page5 As TabControl
    Friend WithEvents Tab_Page9 As TabControl
    Friend WithEvents TabPage12 As TabPage
    Friend WithEvents Label104 As Label
    Friend WithEvents Ex_Fab_Green7 As PictureBox
    Friend WithEvents Label84 As Label
    Friend WithEvents Ex_Fab_Green0 As PictureBox
    Friend WithEvents Label86 As Label
    Friend WithEvents Ex_Fab_Green1 As PictureBox
    Friend WithEvents Label87 As Label
    Friend WithEvents Ex_Fab_Green2 As PictureBox
    Friend WithEvents Label90 As Label
    Friend WithEvents Ex_Fab_Green3 As PictureBox
End Class
