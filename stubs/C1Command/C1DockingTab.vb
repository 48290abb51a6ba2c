' Stand-in for ComponentOne's C1.Win.Command C1DockingTab / C1DockingTabPage (not to be had here):
' a plain Windows Forms tab control and page holding the members the builders' designers set.
Namespace C1.Win.Command

    Public Enum TabSizeModeEnum
        [Default] = 0
        Fit = 1
        Flat = 2
    End Enum

    Public Class C1DockingTab
        Inherits System.Windows.Forms.TabControl
        Implements System.ComponentModel.ISupportInitialize

        Public Property BorderStyle As System.Windows.Forms.BorderStyle
        Public Property Indent As Integer
        Public Property SelectedTabBold As Boolean
        Public Property TabSizeMode As TabSizeModeEnum
        Public Property TabsSpacing As Integer

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DockingTabPage
        Inherits System.Windows.Forms.TabPage

        Public Property TabBackColor As System.Drawing.Color
        Public Property TabBackColorSelected As System.Drawing.Color
        Public Property TabForeColor As System.Drawing.Color
        Public Property TabForeColorSelected As System.Drawing.Color
    End Class
End Namespace
