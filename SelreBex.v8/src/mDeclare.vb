''' <summary>
''' SelreBex's own globals, shared by cColorACAD and frmColorPicker. Friend, so that the parts that
''' import SelreBex.v8 keep their own mDeclare.
''' </summary>
Friend Module mDeclare
    ' AutoCAD colour index table, filled from 8 to 255 by cColorACAD.SetACADColors.
    Friend ACAD_Color(255) As Color
    Friend ACAD_Color_Red, ACAD_Color_Yellow, ACAD_Color_Green, ACAD_Color_Cyan, ACAD_Color_Blue, ACAD_Color_Magenta, ACAD_Color_White As Color
    ' The picker's ten palette slots, set by frmColorPicker.SetControlArray.
    Friend txtColor(10) As TextBox
    Friend cClr As New cColorACAD
    Friend cmm As New cComm
    Friend IconIcon As Icon
    ' Marker written to and checked in [Program] Name of a colour palette (.pbp) file.
    Friend INIFileName As String = "PanelBuilder"
End Module
