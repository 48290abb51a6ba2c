' Holds two points and a flag as one value: the constructor sets the position, the alignment point
' and the aligned flag, and a read/write property exposes each of them.
Imports Autodesk.AutoCAD.Geometry

Public Class cAttributeInfo

#Region "Private Member Variables"

    Private _pos As Point3d

    Private _aln As Point3d


#End Region

#Region " Public Member Variables"
    ''' <summary>
    ''' The constructor leaves ecsPt at the default Point3d, so callers must set it themselves.
    ''' </summary>
    Public ecsPt As Point3d
    ''' <summary>
    ''' This field sits in the public region but is private, so it can only be reached through
    ''' IsAligned.
    ''' </summary>
    Private _aligned As Boolean
#End Region

#Region "Constructors"

    Public Sub New(ByVal pos As Point3d, ByVal aln As Point3d, ByVal aligned As Boolean)

        _pos = pos
        _aln = aln
        _aligned = aligned

    End Sub

#End Region

#Region " Public Properties"

    Public Property Position() As Point3d

        Get

            Return _pos

        End Get

        Set(value As Point3d)

            _pos = value

        End Set

    End Property

    Public Property Alignment() As Point3d

        Get

            Return _aln

        End Get

        Set(value As Point3d)

            _aln = value

        End Set

    End Property

    Public Property IsAligned() As Boolean

        Get

            Return _aligned

        End Get

        Set(value As Boolean)

            _aligned = value

        End Set

    End Property

#End Region

End Class
