' Reads the PROGRAM system variable and reports whether it names the project workspace program.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Windows

Public Class Programe
    Private Const WORKSPACE As String = "prjwrksp"

    Public Shared Function getProgram() As String
        Dim pname As String
        pname = Core.Application.GetSystemVariable("program").ToString
        Return pname
    End Function

    Public Shared Function isWorkSpace() As Boolean

        Dim pname As String = getProgram()
        ' The value is lowercased before comparing, so "PRJWRKSP" and "PrjWrksp" both return True.
        If pname <> Nothing And pname.ToLower = WORKSPACE Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
