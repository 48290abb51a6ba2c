' Stands in for AutoCAD's Autodesk.AutoCAD.DatabaseServices (AcDbMgd), part 1: the in-memory drawing (Database), its
' transactions and object ids, and the helpers GALTEVAN (006) passes around (id collections, id mapping, result
' buffers, annotation-scale contexts).
' A transaction keeps a copy of each object the first time it is opened for write (or upgraded, erased, added to);
' Abort, or Dispose without Commit, puts those copies back and erases the objects added in it. A nested transaction
' that commits hands its copies on to the one around it, so the outer Abort still undoes it.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Geometry

Namespace Autodesk.AutoCAD.DatabaseServices

    Public Enum OpenMode
        ForRead
        ForWrite
    End Enum

    Public Enum FileOpenMode
        OpenForReadAndAllShare
    End Enum

    Public Structure ObjectId
        Friend ReadOnly Obj As DBObject
        Public Shared ReadOnly Null As ObjectId

        Friend Sub New(o As DBObject)
            Obj = o
        End Sub

        ''' <summary>Opens the object in its drawing's newest transaction.</summary>
        Public Function GetObject(mode As OpenMode) As DBObject
            Dim tr = Obj?.Db?.Manager.TopTransaction
            If tr Is Nothing Then Throw New Runtime.Exception("eNoActiveTransactions")
            Return tr.GetObject(Me, mode)
        End Function

        Public Shared Operator =(a As ObjectId, b As ObjectId) As Boolean
            Return a.Obj Is b.Obj
        End Operator

        Public Shared Operator <>(a As ObjectId, b As ObjectId) As Boolean
            Return a.Obj IsNot b.Obj
        End Operator
    End Structure

    Public Class ObjectIdCollection
        Inherits Collections.ObjectModel.Collection(Of ObjectId)
    End Class

    Public Class Database
        Implements IDisposable
        Friend Manager As DatabaseServices.TransactionManager = New DatabaseServices.TransactionManager()
        Friend Blocks As BlockTable, Layers As LayerTable, Linetypes As LinetypeTable, Layouts As DBDictionary
        Private layer0 As ObjectId
        Private lastHandle As Long
        Private ReadOnly scales As New DatabaseServices.ObjectContextManager()

        Public Sub New(buildDefaultDrawing As Boolean, noDocument As Boolean)
            If buildDefaultDrawing Then Build()
        End Sub

        ''' <summary>What every drawing has: model space, layer 0, the standard linetypes and the Model layout.</summary>
        Friend Sub Build()
            Blocks = New BlockTable : Layers = New LayerTable : Linetypes = New LinetypeTable : Layouts = New DBDictionary
            lastHandle = 0
            Register(Blocks) : Register(Layers) : Register(Linetypes) : Register(Layouts)
            Dim modelSpace = Blocks.Add(New BlockTableRecord With {.Name = BlockTableRecord.ModelSpace})
            For Each name In {"ByBlock", "ByLayer", "Continuous"}
                Linetypes.Add(New LinetypeTableRecord With {.Name = name})
            Next
            layer0 = Layers.Add(New LayerTableRecord With {.Name = "0", .Color = Colors.Color.FromColorIndex(Colors.ColorMethod.ByAci, 7),
                                                          .LinetypeObjectId = Linetypes("Continuous")})
            Layouts.Own(New Layout With {.SpaceId = modelSpace})
        End Sub

        ''' <summary>Makes o (and what it owns) part of this drawing, with the next handle.</summary>
        Friend Sub Register(o As DBObject)
            If o.Db IsNot Nothing Then Return
            o.Db = Me
            lastHandle += 1
            o.Handle = lastHandle
            For Each id In o.Items
                Register(id.Obj)
            Next
        End Sub

        Public ReadOnly Property BlockTableId As ObjectId
            Get
                Return Blocks.ObjectId
            End Get
        End Property

        Public ReadOnly Property LayerTableId As ObjectId
            Get
                Return Layers.ObjectId
            End Get
        End Property

        Public ReadOnly Property LinetypeTableId As ObjectId
            Get
                Return Linetypes.ObjectId
            End Get
        End Property

        Public ReadOnly Property LayoutDictionaryId As ObjectId
            Get
                Return Layouts.ObjectId
            End Get
        End Property

        ''' <summary>The stand-in draws in model space only.</summary>
        Public ReadOnly Property CurrentSpaceId As ObjectId
            Get
                Return Blocks(BlockTableRecord.ModelSpace)
            End Get
        End Property

        Public ReadOnly Property Clayer As ObjectId
            Get
                Return layer0
            End Get
        End Property

        Public ReadOnly Property TransactionManager As DatabaseServices.TransactionManager
            Get
                Return Manager
            End Get
        End Property

        Public ReadOnly Property ObjectContextManager As ObjectContextManager
            Get
                Return scales
            End Get
        End Property

        ''' <summary>Reads a drawing written in the stand-in's drawing text (see DrawingText.vb).</summary>
        Public Sub ReadDwgFile(fileName As String, mode As FileOpenMode, allowCPConversion As Boolean, password As String)
            DrawingText.Read(Me, fileName)
        End Sub

        ''' <summary>Makes the model space of source a block named blockName here; the blocks its references use
        ''' come along by name.</summary>
        Public Function Insert(blockName As String, source As Database, preserveSourceDatabase As Boolean) As ObjectId
            Dim block As New BlockTableRecord With {.Name = blockName}
            For Each e In source.Blocks(BlockTableRecord.ModelSpace).Obj.Live
                block.Own(e.CopyTo(Me))
            Next
            Return Blocks.Add(block)
        End Function

        ''' <summary>Copies each object (with what it owns) into owner; mapping gets one primary pair per object.</summary>
        Public Sub DeepCloneObjects(ids As ObjectIdCollection, ownerId As ObjectId, mapping As IdMapping, deferXlation As Boolean)
            For Each id In ids
                Dim copy = id.Obj.CopyTo(Me)
                ownerId.Obj.Own(copy)
                Manager.TopTransaction?.AddNewlyCreatedDBObject(copy, True)
                mapping.Add(New IdPair(copy.ObjectId, True))
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class HostApplicationServices
        Public Shared ReadOnly Property WorkingDatabase As Database
            Get
                Return ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Database
            End Get
        End Property
    End Class

    Public Class TransactionManager
        Private ReadOnly open As New List(Of Transaction)

        Public Function StartTransaction() As Transaction
            Dim t As New Transaction(Me)
            open.Add(t)
            Return t
        End Function

        Friend ReadOnly Property TopTransaction As Transaction
            Get
                Return open.LastOrDefault()
            End Get
        End Property

        Friend Sub Close(t As Transaction)
            open.Remove(t)
        End Sub

        ''' <summary>The stand-in shows no graphics, so nothing waits to be drawn.</summary>
        Public Sub QueueForGraphicsFlush()
        End Sub
    End Class

    Public Class Transaction
        Implements IDisposable
        Private ReadOnly manager As DatabaseServices.TransactionManager
        Private ReadOnly saved As New Dictionary(Of DBObject, DBObject)
        Private ReadOnly added As New List(Of DBObject)
        Private finished As Boolean

        Friend Sub New(manager As DatabaseServices.TransactionManager)
            Me.manager = manager
        End Sub

        Public ReadOnly Property TransactionManager As DatabaseServices.TransactionManager
            Get
                Return manager
            End Get
        End Property

        Public Function GetObject(id As ObjectId, mode As OpenMode) As DBObject
            Return GetObject(id, mode, False)
        End Function

        Public Function GetObject(id As ObjectId, mode As OpenMode, openErased As Boolean) As DBObject
            If id.Obj Is Nothing Then Throw New Runtime.Exception("eNullObjectId")
            If id.Obj.Erased AndAlso Not openErased Then Throw New Runtime.Exception("eWasErased")
            If mode = OpenMode.ForWrite Then Keep(id.Obj)
            Return id.Obj
        End Function

        Public Sub AddNewlyCreatedDBObject(o As DBObject, add As Boolean)
            If add Then added.Add(o)
        End Sub

        ''' <summary>Keeps o as it is now, the first time it changes in this transaction.</summary>
        Friend Sub Keep(o As DBObject)
            If Not saved.ContainsKey(o) Then saved.Add(o, o.Snapshot())
        End Sub

        Public Sub Commit()
            Finish(True)
        End Sub

        Public Sub Abort()
            Finish(False)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Finish(False)
        End Sub

        Private Sub Finish(keepChanges As Boolean)
            If finished Then Return
            finished = True
            manager.Close(Me)
            Dim outer = manager.TopTransaction
            If keepChanges Then
                If outer Is Nothing Then Return
                For Each kv In saved
                    If Not outer.saved.ContainsKey(kv.Key) Then outer.saved.Add(kv.Key, kv.Value)
                Next
                outer.added.AddRange(added)
            Else
                For Each kv In saved
                    kv.Key.Restore(kv.Value)
                Next
                For Each o In added
                    o.Erased = True
                Next
            End If
        End Sub
    End Class

    Public Class IdMapping
        Inherits Collections.ObjectModel.Collection(Of IdPair)
    End Class

    Public Structure IdPair
        Public ReadOnly Property Value As ObjectId
        Public ReadOnly Property IsPrimary As Boolean

        Friend Sub New(value As ObjectId, isPrimary As Boolean)
            Me.Value = value : Me.IsPrimary = isPrimary
        End Sub
    End Structure

    Public Structure TypedValue
        Friend ReadOnly Value As Object

        Public Sub New(typeCode As Integer, value As Object)
            Me.Value = value
        End Sub
    End Structure

    ''' <summary>UnmanagedObject is what 006 hands to acedCmd (libaccore.so, built from accore.c): a block whose
    ''' first word is the managed function that runs the command and whose second is this buffer.</summary>
    Public Class ResultBuffer
        Implements IDisposable
        Private ReadOnly values As New List(Of TypedValue)
        Private block As IntPtr
        Private self As GCHandle

        <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
        Private Delegate Function Runner(block As IntPtr) As Integer
        Private Shared ReadOnly run As Runner = AddressOf RunCommand

        Public Sub Add(value As TypedValue)
            values.Add(value)
        End Sub

        Public ReadOnly Property UnmanagedObject As IntPtr
            Get
                If block = IntPtr.Zero Then
                    self = GCHandle.Alloc(Me)
                    block = Marshal.AllocHGlobal(2 * IntPtr.Size)
                    Marshal.WriteIntPtr(block, Marshal.GetFunctionPointerForDelegate(run))
                    Marshal.WriteIntPtr(block, IntPtr.Size, GCHandle.ToIntPtr(self))
                End If
                Return block
            End Get
        End Property

        ''' <summary>acedCmd's work: the command and its input reach the host's output.</summary>
        Private Shared Function RunCommand(block As IntPtr) As Integer
            Dim buffer = DirectCast(GCHandle.FromIntPtr(Marshal.ReadIntPtr(block, IntPtr.Size)).Target, ResultBuffer)
            Output.Show("acedCmd", String.Join(" ", buffer.values.Select(Function(v) v.Value)))
            Return 0
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If block = IntPtr.Zero Then Return
            Marshal.FreeHGlobal(block)
            self.Free()
            block = IntPtr.Zero
        End Sub
    End Class

    ''' <summary>Annotation scales: the drawing has the one collection ACDB_ANNOTATIONSCALES, with its current scale.</summary>
    Public Class ObjectContextManager
        Private ReadOnly scales As New ObjectContextCollection()

        Public Function GetContextCollection(name As String) As ObjectContextCollection
            Return If(name = "ACDB_ANNOTATIONSCALES", scales, Nothing)
        End Function
    End Class

    Public Class ObjectContextCollection
        Public ReadOnly Property CurrentContext As New ObjectContext()
    End Class

    Public Class ObjectContext
    End Class

End Namespace
