Partial Public Class frmBuilder
    Inherits Form

    ''' <summary>
    ''' Panels 1 to 7 are Public while index 0 is Friend, so code in other assemblies may use them.
    ''' </summary>
    Public WithEvents OutsidePanel_4 As Panel
    Public WithEvents OutsidePanel_6 As Panel
    Public WithEvents OutsidePanel_7 As Panel
    Public WithEvents OutsidePanel_5 As Panel
    Public WithEvents OutsidePanel_3 As Panel
    Public WithEvents OutsidePanel_1 As Panel
    Public WithEvents OutsidePanel_2 As Panel
    Public WithEvents InsidePanel_3 As Panel
    Public WithEvents InsidePanel_4 As Panel
    Public WithEvents InsidePanel_5 As Panel
    Public WithEvents InsidePanel_6 As Panel
    Public WithEvents InsidePanel_7 As Panel
    Public WithEvents InsidePanel_1 As Panel
    Public WithEvents InsidePanel_2 As Panel

End Class
