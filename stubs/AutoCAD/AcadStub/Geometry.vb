' Stands in for AutoCAD's Autodesk.AutoCAD.Geometry (AcDbMgd): the points, vectors and matrices GALTEVAN (006) uses.
' A Matrix3d here places a block: rotation about Z, then a move (the only transforms the stand-in's drawing makes).
Namespace Autodesk.AutoCAD.Geometry

    Public Structure Point3d
        Public ReadOnly Property X As Double
        Public ReadOnly Property Y As Double
        Public ReadOnly Property Z As Double

        Public Sub New(x As Double, y As Double, z As Double)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub

        Public Function Coordinate(i As Integer) As Double
            Return {X, Y, Z}(i)
        End Function

        Public Function TransformBy(m As Matrix3d) As Point3d
            Return m.Apply(Me)
        End Function

        Public Shared Operator =(a As Point3d, b As Point3d) As Boolean
            Return a.X = b.X AndAlso a.Y = b.Y AndAlso a.Z = b.Z
        End Operator

        Public Shared Operator <>(a As Point3d, b As Point3d) As Boolean
            Return Not a = b
        End Operator

        ''' <summary>"x,y,z" as typed at a point prompt and written in the drawing text.</summary>
        Public Overrides Function ToString() As String
            ' The numbers are rounded to six places and joined without parentheses; AutoCAD's
            ' Point3d.ToString wraps them in parentheses and does not round them.
            Return String.Join(",", {X, Y, Z}.Select(Function(v) Math.Round(v, 6).ToString(Globalization.CultureInfo.InvariantCulture)))
        End Function

        ''' <summary>Reads "x,y" or "x,y,z"; False for anything else.</summary>
        Friend Shared Function TryParse(text As String, ByRef p As Point3d) As Boolean
            Dim c As New List(Of Double)
            For Each s In If(text, "").Split(","c)
                Dim v As Double
                If Not Double.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, v) Then Return False
                c.Add(v)
            Next
            If c.Count < 2 OrElse c.Count > 3 Then Return False
            p = New Point3d(c(0), c(1), If(c.Count = 3, c(2), 0))
            Return True
        End Function
    End Structure

    Public Structure Point2d
        Public ReadOnly Property X As Double
        Public ReadOnly Property Y As Double

        Public Sub New(x As Double, y As Double)
            Me.X = x : Me.Y = y
        End Sub

        Public Function GetVectorTo(p As Point2d) As Vector2d
            Return New Vector2d(p.X - X, p.Y - Y)
        End Function
    End Structure

    Public Structure Vector2d
        Private ReadOnly dx, dy As Double

        Public Sub New(x As Double, y As Double)
            dx = x : dy = y
        End Sub

        ''' <summary>Angle from the X axis, 0 to 2π.</summary>
        Public ReadOnly Property Angle As Double
            Get
                Dim a = Math.Atan2(dy, dx)
                Return If(a < 0, a + 2 * Math.PI, a)
            End Get
        End Property
    End Structure

    Public Structure Vector3d
        Private ReadOnly dx, dy, dz As Double

        Public Sub New(x As Double, y As Double, z As Double)
            dx = x : dy = y : dz = z
        End Sub

        Public Shared Operator =(a As Vector3d, b As Vector3d) As Boolean
            Return a.dx = b.dx AndAlso a.dy = b.dy AndAlso a.dz = b.dz
        End Operator

        Public Shared Operator <>(a As Vector3d, b As Vector3d) As Boolean
            Return Not a = b
        End Operator
    End Structure

    Public Structure Matrix3d
        Private ReadOnly angle As Double
        Private ReadOnly move As Point3d

        Private Sub New(angle As Double, move As Point3d)
            Me.angle = angle : Me.move = move
        End Sub

        ''' <summary>Puts a block's base point at position, turned by rotation about Z (radians).</summary>
        Friend Shared Function Placement(position As Point3d, rotation As Double, basePoint As Point3d) As Matrix3d
            Dim turned = New Matrix3d(rotation, Nothing).Apply(basePoint)
            Return New Matrix3d(rotation, New Point3d(position.X - turned.X, position.Y - turned.Y, position.Z - turned.Z))
        End Function

        Friend ReadOnly Property Rotation As Double
            Get
                Return angle
            End Get
        End Property

        Friend Function Apply(p As Point3d) As Point3d
            Dim c = Math.Cos(angle), s = Math.Sin(angle)
            Return New Point3d(c * p.X - s * p.Y + move.X, s * p.X + c * p.Y + move.Y, p.Z + move.Z)
        End Function
    End Structure

End Namespace
