''' <summary>
''' What every product's panel model holds (base of the panel classes of the builders).
''' </summary>
Public Class cPanelInfo
    Public PanelColor As Color
    Public Visible As Boolean
    Public StackOnCount As Integer
    Public PartNumber As String
    ' Top cap code: "N", "HS", "HG", "A" or "W".
    Public TopCap As String
    Public Complete As Boolean
    Public TypeDescription As String
    Public FrameOptions As String
    Public FrameON_Counter As Integer
    Public GTable_Counter As Integer
    Public FrameON_Level As Integer()
    Public TopTrimOptions As String
    Public TopTrimON_Counter As Integer
    Public TopTrim_Gtable_Counter As Integer
    Public TopTrimON_Level As Integer()
End Class
