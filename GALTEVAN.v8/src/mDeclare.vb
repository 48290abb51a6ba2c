' Provides a helper that lifts 2D AutoCAD points onto the XY plane.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DBObjects
Imports Autodesk.AutoCAD.EditorInput
Imports Microsoft.Win32
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.Colors
Friend Module mDeclare
    ''' <summary>
    ''' Keeps X and Y and sets Z to 0, so (2.5, 4) becomes (2.5, 4, 0).
    ''' </summary>
    Public Function Convert3d(pt As Point2d) As Point3d
        Convert3d = New Point3d(pt.X, pt.Y, 0)
    End Function
End Module
