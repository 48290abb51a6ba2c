' Stands in for AutoCAD's Autodesk.AutoCAD.DatabaseServices (AcDbMgd), part 2: the drawing's objects as GALTEVAN (006)
' opens them: symbol tables and their records (blocks, layers, linetypes), the layout dictionary, and the entities
' (block references with attribute references, attribute definitions, points).
' Every object keeps the ids of the objects it owns (Items); an erased object stays there, skipped by every listing.
Imports System.Reflection
Imports Autodesk.AutoCAD.Geometry

Namespace Autodesk.AutoCAD.DatabaseServices

    Public Enum AttachmentPoint
        BaseLeft
    End Enum

    Public Class DBObject
        Inherits Runtime.RXObject
        Friend Db As Database
        Friend Handle As Long
        Friend Erased As Boolean
        Friend Items As New List(Of ObjectId)
        Friend Contexts As New List(Of ObjectContext)

        Public ReadOnly Property ObjectId As ObjectId
            Get
                Return New ObjectId(Me)
            End Get
        End Property

        ''' <summary>
        ''' Here this only hands the object to the open transaction to keep. There is no read or
        ''' write open mode to switch, as there is in AutoCAD's UpgradeOpen.
        ''' </summary>
        Public Sub UpgradeOpen()
            Track()
        End Sub

        Public Sub [Erase]()
            Track()
            Erased = True
        End Sub

        Public Sub AddContext(context As ObjectContext)
            Track()
            Contexts.Add(context)
        End Sub

        Friend ReadOnly Property Live As IEnumerable(Of DBObject)
            Get
                Return Items.Select(Function(i) i.Obj).Where(Function(o) Not o.Erased)
            End Get
        End Property

        Friend Function Own(o As DBObject) As ObjectId
            Track()
            Items.Add(o.ObjectId)
            Db?.Register(o)
            Return o.ObjectId
        End Function

        ''' <summary>Lets the drawing's open transaction keep this object as it is before it changes.</summary>
        Friend Sub Track()
            Db?.Manager.TopTransaction?.Keep(Me)
        End Sub

        Friend Function Snapshot() As DBObject
            Dim copy = DirectCast(MemberwiseClone(), DBObject)
            copy.Items = New List(Of ObjectId)(Items)
            copy.Contexts = New List(Of ObjectContext)(Contexts)
            Return copy
        End Function

        Friend Sub Restore(snapshot As DBObject)
            Dim t = Me.GetType()
            Do Until t Is GetType(Runtime.RXObject)
                For Each f In t.GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                    f.SetValue(Me, f.GetValue(snapshot))
                Next
                t = t.BaseType
            Loop
        End Sub

        ''' <summary>A copy for target, not yet in it, with copies of what this owns.</summary>
        Friend Overridable Function CopyTo(target As Database) As DBObject
            Dim copy = Snapshot()
            copy.Db = Nothing : copy.Handle = 0 : copy.Items = New List(Of ObjectId)
            For Each o In Live
                copy.Own(o.CopyTo(target))
            Next
            Return copy
        End Function
    End Class

    Public MustInherit Class SymbolTable
        Inherits DBObject

        Public Function Has(name As String) As Boolean
            Return Find(name) IsNot Nothing
        End Function

        ''' <summary>Throws for a name the table does not have.</summary>
        Default Public ReadOnly Property Item(name As String) As ObjectId
            Get
                Dim record = Find(name)
                If record Is Nothing Then Throw New Runtime.Exception("eKeyNotFound")
                Return record.ObjectId
            End Get
        End Property

        Public Function Add(record As SymbolTableRecord) As ObjectId
            If Has(record.Name) Then Throw New Runtime.Exception("eDuplicateRecordName")
            Return Own(record)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of ObjectId)
            Return Live.Select(Function(o) o.ObjectId).GetEnumerator()
        End Function

        Private Function Find(name As String) As SymbolTableRecord
            Return Live.Cast(Of SymbolTableRecord).FirstOrDefault(Function(r) String.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    Public Class SymbolTableRecord
        Inherits DBObject
        Public Property Name As String
    End Class

    Public Class BlockTable
        Inherits SymbolTable
    End Class

    Public Class LayerTable
        Inherits SymbolTable
    End Class

    Public Class LinetypeTable
        Inherits SymbolTable
    End Class

    Public Class LinetypeTableRecord
        Inherits SymbolTableRecord
    End Class

    Public Class LayerTableRecord
        Inherits SymbolTableRecord
        Public Property Color As Colors.Color
        Public Property LinetypeObjectId As ObjectId
        Public Property Description As String
        Public Property IsOff As Boolean
        Public Property IsFrozen As Boolean
        Public Property IsLocked As Boolean
    End Class

    Public Class BlockTableRecord
        Inherits SymbolTableRecord
        Public Shared ReadOnly ModelSpace As String = "*Model_Space"
        Public Property Origin As Point3d

        Public Function AppendEntity(entity As Entity) As ObjectId
            Return Own(entity)
        End Function

        ''' <summary>Moves the objects from their present owner into this block.</summary>
        Public Sub AssumeOwnershipOf(ids As ObjectIdCollection)
            For Each id In ids
                For Each owner In Db.Blocks.Live.Where(Function(b) b.Items.Contains(id))
                    owner.Track()
                    owner.Items.Remove(id)
                Next
                Own(id.Obj)
            Next
        End Sub

        Public ReadOnly Property HasAttributeDefinitions As Boolean
            Get
                Return Live.OfType(Of AttributeDefinition).Any()
            End Get
        End Property

        Public Function GetEnumerator() As BlockTableRecordEnumerator
            Return New BlockTableRecordEnumerator(Live.Select(Function(o) o.ObjectId).GetEnumerator())
        End Function
    End Class

    Public Class BlockTableRecordEnumerator
        Implements IDisposable
        Private ReadOnly ids As IEnumerator(Of ObjectId)

        Friend Sub New(ids As IEnumerator(Of ObjectId))
            Me.ids = ids
        End Sub

        Public Function MoveNext() As Boolean
            Return ids.MoveNext()
        End Function

        Public ReadOnly Property Current As ObjectId
            Get
                Return ids.Current
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            ids.Dispose()
        End Sub
    End Class

    Public Class Layout
        Inherits DBObject
        Friend SpaceId As ObjectId

        Public ReadOnly Property BlockTableRecordId As ObjectId
            Get
                Return SpaceId
            End Get
        End Property
    End Class

    Public Class DBDictionary
        Inherits DBObject

        Public Function GetEnumerator() As IEnumerator(Of DBDictionaryEntry)
            Return Live.Select(Function(o) New DBDictionaryEntry(o.ObjectId)).GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Entries here hold only the value. AutoCAD's DBDictionaryEntry also gives the Key, which this
    ''' stub does not have.
    ''' </summary>
    Public Structure DBDictionaryEntry
        Public ReadOnly Property Value As ObjectId

        Friend Sub New(value As ObjectId)
            Me.Value = value
        End Sub
    End Structure

    Public Structure Extents3d
        Public ReadOnly Property MinPoint As Point3d
        Public ReadOnly Property MaxPoint As Point3d

        ''' <summary>The box around the points; throws when there are none.</summary>
        Friend Sub New(points As IEnumerable(Of Point3d))
            If Not points.Any() Then Throw New Runtime.Exception("eInvalidExtents")
            MinPoint = New Point3d(points.Min(Function(p) p.X), points.Min(Function(p) p.Y), points.Min(Function(p) p.Z))
            MaxPoint = New Point3d(points.Max(Function(p) p.X), points.Max(Function(p) p.Y), points.Max(Function(p) p.Z))
        End Sub
    End Structure

    Public Class Entity
        Inherits DBObject
        Friend Pos As Point3d
        Public Property Layer As String = "0"
        Public Property Visible As Boolean = True

        ''' <summary>
        ''' Every entity here, texts included, is boxed as its one position point, so the box has no
        ''' size. AutoCAD measures the entity's drawn geometry.
        ''' </summary>
        Public Overridable ReadOnly Property GeometricExtents As Extents3d
            Get
                Return New Extents3d({Pos})
            End Get
        End Property

        Public Overridable Sub TransformBy(transform As Matrix3d)
            Track()
            Pos = transform.Apply(Pos)
        End Sub

        ''' <summary>The stand-in shows no graphics, so there is nothing to redraw.</summary>
        Public Sub RecordGraphicsModified(setModified As Boolean)
        End Sub
    End Class

    Public Class DBPoint
        Inherits Entity

        Public Property Position As Point3d
            Get
                Return Pos
            End Get
            Set(value As Point3d)
                Pos = value
            End Set
        End Property

        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "POINT"
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A text has no DxfName of its own here, so GetRXClass reports DBTEXT, whereas AutoCAD's DXF
    ''' name for it is TEXT.
    ''' </summary>
    Public Class DBText
        Inherits Entity
        Public Property TextString As String = ""
        Public Property AlignmentPoint As Point3d
        Public Property Justify As AttachmentPoint

        Public Property Position As Point3d
            Get
                Return Pos
            End Get
            Set(value As Point3d)
                Pos = value
            End Set
        End Property

        ''' <summary>The stand-in measures no text, so a text keeps the position it was given.</summary>
        Public Sub AdjustAlignment(db As Database)
        End Sub
    End Class

    Public Class AttributeDefinition
        Inherits DBText
        Public Property Tag As String
        Public Property Constant As Boolean

        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "ATTDEF"
            End Get
        End Property
    End Class

    Public Class AttributeReference
        Inherits DBText
        Public Property Tag As String

        ''' <summary>The stand-in's attributes are all single-line.</summary>
        Public ReadOnly Property IsMTextAttribute As Boolean

        ''' <summary>
        ''' This copies only the tag, text, layer, justification and the two points. Unlike
        ''' AutoCAD's, it carries over no height, rotation or other text settings of the definition.
        ''' </summary>
        Public Sub SetAttributeFromBlock(definition As AttributeDefinition, blockTransform As Matrix3d)
            Tag = definition.Tag
            TextString = definition.TextString
            Layer = definition.Layer
            Justify = definition.Justify
            Pos = blockTransform.Apply(definition.Position)
            AlignmentPoint = blockTransform.Apply(definition.AlignmentPoint)
        End Sub

        ''' <summary>
        ''' This does nothing here, while AutoCAD's rebuilds the multiline text of an attribute.
        ''' </summary>
        Public Sub UpdateMTextAttribute()
        End Sub

        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "ATTRIB"
            End Get
        End Property
    End Class

    Public Class BlockReference
        Inherits Entity
        Friend Block As ObjectId
        Public Property Rotation As Double

        Public Sub New(position As Point3d, blockTableRecord As ObjectId)
            Pos = position
            Block = blockTableRecord
        End Sub

        Public Property Position As Point3d
            Get
                Return Pos
            End Get
            Set(value As Point3d)
                Pos = value
            End Set
        End Property

        Public ReadOnly Property BlockTableRecord As ObjectId
            Get
                Return Block
            End Get
        End Property

        Private ReadOnly Property Definition As DatabaseServices.BlockTableRecord
            Get
                Return DirectCast(Block.Obj, DatabaseServices.BlockTableRecord)
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return Definition.Name
            End Get
        End Property

        Public ReadOnly Property BlockTransform As Matrix3d
            Get
                Return Matrix3d.Placement(Pos, Rotation, Definition.Origin)
            End Get
        End Property

        Public ReadOnly Property AttributeCollection As AttributeCollection
            Get
                Return New AttributeCollection(Me)
            End Get
        End Property

        ''' <summary>
        ''' This moves only the insertion point and adds the rotation, and the attribute references
        ''' this owns stay where they are. AutoCAD's TransformBy moves a reference's attributes with
        ''' it.
        ''' </summary>
        Public Overrides Sub TransformBy(transform As Matrix3d)
            MyBase.TransformBy(transform)
            Rotation += transform.Rotation
        End Sub

        ''' <summary>The box around the block's entities (attribute definitions left out) as placed here, and around
        ''' this reference's attributes.</summary>
        Public Overrides ReadOnly Property GeometricExtents As Extents3d
            Get
                Dim points As New List(Of Point3d), m = BlockTransform
                For Each e In Definition.Live.OfType(Of Entity).Where(Function(x) TypeOf x IsNot AttributeDefinition)
                    Dim box = e.GeometricExtents, a = box.MinPoint, b = box.MaxPoint
                    For Each p In {a, b, New Point3d(a.X, b.Y, a.Z), New Point3d(b.X, a.Y, b.Z)}
                        points.Add(m.Apply(p))
                    Next
                Next
                points.AddRange(Live.OfType(Of Entity).Select(Function(x) x.Pos))
                Return New Extents3d(points)
            End Get
        End Property

        ''' <summary>In another drawing the reference uses the block of the same name there, copied over if missing.</summary>
        Friend Overrides Function CopyTo(target As Database) As DBObject
            Dim copy = DirectCast(MyBase.CopyTo(target), BlockReference)
            If Db IsNot target Then
                If Not target.Blocks.Has(Name) Then target.Blocks.Add(DirectCast(Definition.CopyTo(target), SymbolTableRecord))
                copy.Block = target.Blocks(Name)
            End If
            Return copy
        End Function

        Friend Overrides ReadOnly Property DxfName As String
            Get
                Return "INSERT"
            End Get
        End Property
    End Class

    Public Class AttributeCollection
        Private ReadOnly owner As BlockReference

        Friend Sub New(owner As BlockReference)
            Me.owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return owner.Live.Count()
            End Get
        End Property

        Public Function AppendAttribute(attribute As AttributeReference) As ObjectId
            Return owner.Own(attribute)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of ObjectId)
            Return owner.Live.Select(Function(o) o.ObjectId).GetEnumerator()
        End Function
    End Class

End Namespace
