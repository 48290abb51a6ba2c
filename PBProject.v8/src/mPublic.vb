' Module-wide public fields holding a name string and an Icon, both starting as Nothing.
Imports System.Drawing

Module mPublic
    ''' <summary>名称</summary>
    Public m_ProjectName As String
    ''' <summary>アイコン</summary>
    Public icon_icon As Icon
End Module
