' Provides geometry helpers: angle conversion, polar points, angle from the X axis, and 3D point
' distance. It also includes an interactive prompt that asks for two points in the active drawing
' and returns the distance between them.
Imports Autodesk.AutoCAD.Geometry
Public Class Distance
    Const pi As Double = 3.14159265

    ''' <summary>
    ''' For example, 90 degrees gives 90/180*pi, about 1.5708.
    ''' </summary>
    Public Function DegreeToRadians(ByVal Degrees As Double) As Double
        Return Degrees / 180 * pi
    End Function
    ''' <summary>
    ''' Squaring the planar distance and adding dz squared gives the full 3D Euclidean distance. For
    ''' example, (0,0,0) to (3,4,12) gives 13.
    ''' </summary>
    Public Shared Function CalculateDistance(ByVal sp As Point3d, ByVal ep As Point3d) As Double
        Dim dx As Double = (sp.Coordinate(0) - ep.Coordinate(0))
        Dim dy As Double = (sp.Coordinate(1) - ep.Coordinate(1))
        Dim dz As Double = (sp.Coordinate(2) - ep.Coordinate(2))
        Return System.Math.Sqrt(Math.Pow(System.Math.Sqrt(System.Math.Pow(dx, 2.0) + System.Math.Pow(dy, 2.0)), 2.0) + System.Math.Pow(dz, 2.0))
    End Function

    ''' <summary>
    ''' The angle is in radians and Z is kept from the base point.
    ''' </summary>
    Public Function PolarPoint(ByVal basepoint As Point3d, ByVal angle As Double, ByVal distance As Double) As Point3d
        'calculates a polar point using the base point, the angle and the distance
        Return New Point3d(basepoint.X + distance * Math.Cos(angle), basepoint.Y + distance * Math.Sin(angle), basepoint.Z)
    End Function

    ''' <summary>
    ''' Vector2d.Angle measures counterclockwise from the positive X axis, in the range 0 to 2π.
    ''' </summary>
    Public Function AngleFromXAxis(ByVal pt1 As Point2d, ByVal pt2 As Point2d) As Double
        'calculates the angle between pt1 and pt2 as measured from the X-Axis
        Return pt1.GetVectorTo(pt2).Angle
    End Function
    ''' <summary>
    ''' The second prompt shows a rubber band from the first point. The distance is returned as a
    ''' string, and only a Cancel status returns Nothing.
    ''' </summary>
    Public Shared Function GetPointsFromUser() As String
        Dim cDoc As Autodesk.AutoCAD.ApplicationServices.Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim PointOpts As New Autodesk.AutoCAD.EditorInput.PromptPointOptions("")
        PointOpts.Message = vbLf & "Enter the start point of the line: "
        Dim PointRes As Autodesk.AutoCAD.EditorInput.PromptPointResult = cDoc.Editor.GetPoint(PointOpts)
        Dim First As Autodesk.AutoCAD.Geometry.Point3d = PointRes.Value
        If PointRes.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.Cancel Then Return Nothing
        PointOpts.Message = vbLf & "Enter the end point of the line: "
        PointOpts.UseBasePoint = True
        PointOpts.BasePoint = First
        PointRes = cDoc.Editor.GetPoint(PointOpts)
        Dim Second As Autodesk.AutoCAD.Geometry.Point3d = PointRes.Value
        If PointRes.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.Cancel Then Return Nothing
        Return (CalculateDistance(First, Second))
    End Function
End Class
