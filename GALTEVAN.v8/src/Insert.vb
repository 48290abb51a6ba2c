' Places blocks into the active drawing in two ways. One inserts an existing block definition
' named from a panel type and fills its attributes from parallel tag and value lists. The other
' copies an external drawing file in as a new block definition. Both public routines lock the
' active document, work in one transaction and ask for an insertion point. They commit only when a
' point is given, so cancelling leaves the drawing unchanged.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Windows


Public Class Insert


    ''' <summary>
    ''' Creates one attribute reference for each attribute definition in the block, placed through
    ''' the reference's transform so it follows the insertion point, scale and rotation. A
    ''' definition whose tag is in listTags gets the value at the same index in listValues, and the
    ''' others keep their default text. The lookup uses BinarySearch, so listTags must be sorted in
    ''' default string order and aligned index by index with listValues. Tag matching is
    ''' case-sensitive.
    ''' </summary>
    Private Shared Sub ApplyAttibutes(ByRef db As Database,
                                      ByRef tr As Transaction,
                                      ByVal bref As BlockReference,
                                      ByVal listTags As List(Of String),
                                      ByVal listValues As List(Of String))

        Dim btr As BlockTableRecord = tr.GetObject(bref.BlockTableRecord,
                                                   OpenMode.ForRead)

        For Each objId As ObjectId In btr

            Dim ent As Entity = tr.GetObject(objId, OpenMode.ForRead)
            If TypeOf ent Is AttributeDefinition Then

                Dim attDef As AttributeDefinition = ent
                Dim attRef As New AttributeReference()
                attRef.SetAttributeFromBlock(attDef, bref.BlockTransform)
                bref.AttributeCollection.AppendAttribute(attRef)
                tr.AddNewlyCreatedDBObject(attRef, True)

                If listTags.Contains(attDef.Tag) Then

                    Dim foundIndex As Integer = listTags.BinarySearch(attDef.Tag)

                    If foundIndex >= 0 Then
                        CType(attRef, DBText).TextString = listValues(foundIndex)
                        ' Recomputes the alignment point after the text change, which matters for
                        ' attributes that are not left-justified.
                        CType(attRef, DBText).AdjustAlignment(db)
                    End If

                End If

            End If

        Next



    End Sub

    ''' <summary>
    ''' The last four characters of pnlType are removed before "_ELE" is added, so "ABCD1234" looks
    ''' up the block "ABCD_ELE". An empty value only shows a warning. A non-empty value shorter than
    ''' four characters makes Remove throw before the Try starts.
    ''' </summary>
    Public Shared Sub AttributedBlockInsert(pnlType As String)

        Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim strPnl As String = pnlType

        Select Case strPnl
            Case ""
                MsgBox("You must select a panel type first", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "  No Panel Type Selected")
                Exit Sub
            Case Else
                strPnl = strPnl.Remove(Len(strPnl) - 4)
        End Select

        Dim blkName As String = strPnl & "_ELE"

        Dim mat As Matrix3d = ed.CurrentUserCoordinateSystem

        Try
            Using doc.LockDocument

                Dim db As Database = doc.Database

                Using tr As Transaction = db.TransactionManager.StartTransaction

                    doc.TransactionManager.EnableGraphicsFlush(True)
                    Dim bt As BlockTable = tr.GetObject(db.BlockTableId, OpenMode.ForWrite)

                    If Not bt.Has(blkName) Then

                        Core.Application.ShowAlertDialog("Block " & blkName & " does not exist." & vbCr & "Please Build it first.")
                        ' Leaving inside the Using blocks disposes the transaction without a
                        ' commit, which rolls it back.
                        Exit Sub
                    End If

                    Dim ptres As PromptPointResult = ed.GetPoint(vbLf & "Specify insertion point: ")

                    If ptres.Status <> PromptStatus.OK Then
                        ed.WriteMessage(vbLf & "Failed to insert block")
                        Exit Sub
                    End If

                    Dim cs As BlockTableRecord = tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite)
                    Dim coc As ObjectContextCollection = db.ObjectContextManager.GetContextCollection("ACDB_ANNOTATIONSCALES")
                    Dim pt As Point3d = ptres.Value
                    Dim br As New BlockReference(pt, bt(blkName))

                    ' The picked point is in UCS coordinates, and this transform moves the
                    ' reference into world coordinates aligned with the UCS. For example, with the
                    ' UCS turned 90 degrees about Z, a pick at (10,0,0) lands at (0,10,0) and the
                    ' block is rotated 90 degrees.
                    br.TransformBy(mat)

                    ' Attaches the drawing's current annotation scale to the reference.
                    br.AddContext(coc.CurrentContext)

                    cs.AppendEntity(br)
                    tr.AddNewlyCreatedDBObject(br, True)

                    ' Runs only after the reference is appended and registered, because the new
                    ' attribute references become owned by it. The fixed tag list is already
                    ' sorted, as the binary search requires.
                    ApplyAttibutes(db, tr, br,
                                   New List(Of String) From {"TAG1", "TAG2", "TAG3", "TAG4"},
                                   New List(Of String) From {"Value #1", "Value #2", "Value #3", "Value #4"})

                    br.RecordGraphicsModified(True)

                    tr.TransactionManager.QueueForGraphicsFlush()
                    tr.Commit()

                End Using
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are reported here; any other exception leaves the
            ' method.
            Core.Application.ShowAlertDialog(ex.Message)
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Reads dwgName into a separate database, copies it into the current drawing as a block
    ''' definition named after the file name of dwgName, then places one reference at the picked point in model space.
    ''' </summary>
    Public Shared Sub InsertDwg(ByVal dwgName As String)
        Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim bid2 As ObjectId
        Using docLock As DocumentLock = doc.LockDocument
            Dim db As Database = doc.Database
            Using trans As Transaction = db.TransactionManager.StartTransaction
                Dim blockId As ObjectId = db.BlockTableId
                Dim blkTable As BlockTable
                blkTable = TryCast(blockId.GetObject(OpenMode.ForRead), BlockTable)

                Dim modelSpaceId As ObjectId = blkTable(BlockTableRecord.ModelSpace)
                Dim modelSpace As BlockTableRecord
                modelSpace = TryCast(modelSpaceId.GetObject(OpenMode.ForWrite), BlockTableRecord)

                ' The side database is created with no default objects and no document. It is read
                ' with shared access and disposed as soon as its contents are copied.
                Using dwgDb As New Database(False, True)
                    dwgDb.ReadDwgFile(dwgName, FileOpenMode.OpenForReadAndAllShare, True, String.Empty)
                    bid2 = db.Insert(System.IO.Path.GetFileNameWithoutExtension(dwgName), dwgDb, True)
                End Using

                Dim promptPointOptions As New PromptPointOptions(vbLf + "Insertion Point")
                Dim promptAngleOptions As New PromptAngleOptions(vbLf + "Insert Rotation")
                Dim promptPointResult As PromptPointResult = ed.GetPoint(promptPointOptions)
                ' The angle is asked for even when the point prompt was cancelled, and a cancelled
                ' angle leaves the rotation at zero.
                Dim promptAngleResult As PromptDoubleResult = ed.GetAngle(promptAngleOptions)

                ' When no point is given, nothing is committed, so the block definition copied in
                ' above is rolled back as well.
                If promptPointResult.Status = PromptStatus.OK Then
                    Dim randomPoint As Point3d = promptPointResult.Value
                    Dim randomRotatedRef As New BlockReference(randomPoint, bid2)
                    If promptAngleResult.Status = PromptStatus.OK Then
                        randomRotatedRef.Rotation = promptAngleResult.Value
                    End If

                    modelSpace.AppendEntity(randomRotatedRef)
                    trans.AddNewlyCreatedDBObject(randomRotatedRef, True)
                    trans.Commit()

                End If
            End Using
        End Using
    End Sub

End Class
