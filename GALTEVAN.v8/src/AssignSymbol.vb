' Replaces selected panel block references with symbol blocks. The symbol name is built from the
' first two characters of each reference's IText attribute plus a panel-type suffix. The new
' reference's attributes are then filled from the symbol definition's default values.
' Place2D3DSymbol builds a combined "ppb_" block on first use; it nests the 2d symbol and its "-3"
' 3d counterpart on their own layers and copies the 2d attribute definitions into it.
' Place3DSymbol and Place2DSymbol insert a single symbol directly. All three read defaults through
' getAttributeValues into an 18-slot array, which AssignAttiributeValue writes back by tag.
' manageLayers then freezes, thaws and hides attributes according to the current view direction.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports acApp = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports acDB = Autodesk.AutoCAD.DatabaseServices
Imports acEd = Autodesk.AutoCAD.EditorInput
Imports acGeo = Autodesk.AutoCAD.Geometry
Imports acGi = Autodesk.AutoCAD.GraphicsInterface
Imports acRt = Autodesk.AutoCAD.Runtime

Public Class AssignSymbol

    ''' <summary>
    ''' Calls the native acedCmd entry point in accore.dll. It takes the unmanaged pointer of a
    ''' ResultBuffer whose items form a command name and its arguments; runBlockIconCommand is the
    ''' caller in this class.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("accore.dll", CallingConvention:=System.Runtime.InteropServices.CallingConvention.Cdecl, EntryPoint:="acedCmd")>
    Private Shared Function acedCmd(ByVal resbuf As IntPtr) As Integer
    End Function


    ''' <summary>
    ''' Attribute tag names shared by getAllAttributeValues and AssignAttiributeValue. A tag matches
    ''' when it is contained in one of these strings, case-sensitively, so these exact spellings
    ''' must agree with the tags in the symbol blocks.
    ''' </summary>
    Dim attDefsPartNum As String = "PartNum"
    Dim attDefsEnterpriseCode As String = "Enterprise Code"
    Dim attDefsCatalogCode As String = "Mfg"
    Dim attDefsQty As String = "Qty"
    Dim attDefsOptions As String = "Options"
    Dim attDefsTag1 As String = "Tag1"
    Dim attDefsTag2 As String = "Tag2"
    Dim attDefsTag3 As String = "Tag3"
    Dim attDefsTag4 As String = "Tag4"
    Dim attDefsTag5 As String = "Tag5"
    Dim attDefsDescrip As String = "Descrip"
    Dim attDefsIText As String = "IText"
    Dim attDefsIText2 As String = "IText2"
    Dim attDefsIText3 As String = "IText3"
    Dim attDefsIText4 As String = "IText4"
    Dim attDefsIText5 As String = "IText5"
    Dim attDefsIText6 As String = "IText6"

    ''' <summary>
    ''' Connection tags; their values occupy slots 14 to 17 of the attribute value array.
    ''' </summary>
    Dim attDefsConn1 As String = "Conn1"
    Dim attDefsConn2 As String = "Conn2"
    Dim attDefsConn3 As String = "Conn3"
    Dim attDefsConn4 As String = "Conn4"

    ''' <summary>
    ''' True only when VIEWDIR equals (0,0,1), meaning the view looks straight down the Z axis. For
    ''' example, a view direction of (1,-1,1) gives False. A default (0,0,0) point also falls to the
    ''' Else branch and returns False.
    ''' </summary>
    Private Function isPlanView() As Boolean

        ' VIEWDIR comes back as an Object and is converted to a Point3d here.
        Dim dGetSysVarViewDir As acGeo.Point3d = acApp.GetSystemVariable("VIEWDIR")

        If Not dGetSysVarViewDir = Nothing Then

            Dim dManuver As acGeo.Point3d = New acGeo.Point3d(0, 0, 1)

            If dGetSysVarViewDir = dManuver Then
                Return True
            Else
                Return False
            End If

        Else

            Return False

        End If

    End Function

    ''' <summary>
    ''' Makes layer state and attribute visibility follow the view. In plan view the 2d layer is
    ''' thawed, the 3d layer is frozen and every attribute is shown. In any other view this is
    ''' reversed and attributes are hidden. Place2D3DSymbol calls it after each replacement.
    ''' </summary>
    Private Sub manageLayers()

        'to check if required layers exist
        Dim acDoc As Document = acApp.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database
        Dim ed As Editor = acDoc.Editor

        Dim ss_strLayer2d As String = LayerManager.pp2dLayerName
        Dim ss_strLayer3d As String = LayerManager.pp3dLayerName

        ' Each freeze or thaw call below is made only for a layer that exists, so a drawing
        ' lacking one of the layers is still handled.
        Dim bool2dLayer As Boolean = layerToolsMethods.existLayer(ss_strLayer2d)
        Dim bool3dLayer As Boolean = layerToolsMethods.existLayer(ss_strLayer3d)

        If isPlanView() Then

            'check to make sure the necessary layers are present
            If bool2dLayer = True Then

                Call LayerManager.thaw2dLayer()

            End If

            If bool3dLayer = True Then

                Call LayerManager.freeze3dLayer()

            End If

        Else

            'check to make sure the necessary layers are present
            If bool2dLayer = True Then

                Call LayerManager.freeze2dLayer()

            End If

            If bool3dLayer = True Then

                Call LayerManager.thaw3dLayer()

            End If

        End If

        ' A regen is needed only if at least one layer's frozen state may have changed.
        If bool2dLayer = True OrElse bool3dLayer = True Then

            ed.Regen()

        End If

        ' The attribute pass works on the block references returned by
        ' blockToolsMethods.getAllBlockReferences, not just the ones placed by this class.
        Dim acIdColl As acDB.ObjectIdCollection = blockToolsMethods.getAllBlockReferences(Nothing, True, True, Nothing)

        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction

            For Each id As ObjectId In acIdColl

                Dim br As acDB.BlockReference = TryCast(acTrans.GetObject(id, acDB.OpenMode.ForRead), acDB.BlockReference)

                If Not br Is Nothing Then

                    ' References without attributes are skipped, so their entities stay open for
                    ' read only.
                    If br.AttributeCollection.Count > 0 Then
                        For Each attrRef As ObjectId In br.AttributeCollection
                            Dim acAttRef As acDB.AttributeReference = TryCast(acTrans.GetObject(attrRef, OpenMode.ForRead), AttributeReference)
                            ' isPlanView re-reads VIEWDIR for each attribute. The view does not
                            ' change inside this loop, so every attribute gets the same answer.
                            If isPlanView() Then
                                If Not acAttRef.Visible Then
                                    ' The attribute is opened for write only when its visibility
                                    ' actually differs, so attributes already in the right state
                                    ' are not modified.
                                    acAttRef.UpgradeOpen()
                                    acAttRef.Visible = True
                                End If
                            Else
                                If acAttRef.Visible Then
                                    acAttRef.UpgradeOpen()
                                    acAttRef.Visible = False
                                End If
                            End If
                        Next
                    End If
                End If

            Next

            ' Without this commit the transaction is disposed and aborts, and every visibility
            ' change above is lost.
            acTrans.Commit()

        End Using
    End Sub

    ''' <summary>
    ''' Adds an AttributeReference to br for each non-constant AttributeDefinition in btr and
    ''' returns a dictionary from each new reference's id to a cAttributeInfo. Each entry holds the
    ''' definition's untransformed position, its alignment point and whether the justification is
    ''' other than BaseLeft. It returns Nothing when btr has no attribute definitions. br must
    ''' already be in the database and writable, because AppendAttribute needs an owner. The Place
    ''' methods append br to the current space before calling AssignAttiributeValue, which calls
    ''' this.
    ''' </summary>
    Private Function getDictionaryAttributeInformation(ByVal acTrans As Transaction, ByVal btr As acDB.BlockTableRecord, ByVal br As acDB.BlockReference) As Dictionary(Of acDB.ObjectId, cAttributeInfo)

        ' Check the block table record for attribute definitions

        If btr.HasAttributeDefinitions Then

            Dim dicAttrInfo As Dictionary(Of acDB.ObjectId, cAttributeInfo) = New Dictionary(Of ObjectId, cAttributeInfo)

            Using btrEnum As acDB.BlockTableRecordEnumerator = btr.GetEnumerator

                Do While btrEnum.MoveNext

                    Dim id As ObjectId = btrEnum.Current
                    Dim att As acDB.AttributeDefinition = TryCast(acTrans.GetObject(id, OpenMode.ForRead), acDB.AttributeDefinition)

                    If Not att Is Nothing Then

                        ' Constant attributes are stored only in the definition, so no reference
                        ' is created for them.
                        If Not att.Constant Then

                            ' Create the attribute reference
                            Dim attRef As acDB.AttributeReference = New acDB.AttributeReference

                            ' Set the attribute information

                            attRef.SetAttributeFromBlock(att, br.BlockTransform)
                            ' Positions are moved from block space into the reference's world
                            ' placement. For example, a definition at (10,0,0) in a reference
                            ' rotated 90 degrees at (100,100,0) lands at (100,110,0).
                            attRef.Position = att.Position.TransformBy(br.BlockTransform)

                            ' The alignment point is used only by non-BaseLeft justifications, so
                            ' it is transformed only in that case.
                            If Not att.Justify = acDB.AttachmentPoint.BaseLeft Then

                                attRef.AlignmentPoint = att.AlignmentPoint.TransformBy(br.BlockTransform)

                            End If

                            ' Multiline attributes must rebuild their MText layout after the
                            ' position changes.
                            If attRef.IsMTextAttribute Then

                                attRef.UpdateMTextAttribute()

                            End If

                            Dim acDoc As Document = acApp.DocumentManager.MdiActiveDocument
                            ' The new reference must be appended to br and then added to the
                            ' transaction, in that order, before it is saved.
                            Dim objId As ObjectId = br.AttributeCollection.AppendAttribute(attRef)
                            acTrans.AddNewlyCreatedDBObject(attRef, True)

                            ' store in dictionary

                            dicAttrInfo.Add(objId, New cAttributeInfo(att.Position, att.AlignmentPoint, Not att.Justify = acDB.AttachmentPoint.BaseLeft))

                        End If

                    End If

                Loop

            End Using

            ' A dictionary is returned even when every definition was constant; in that case it is
            ' empty.
            Return dicAttrInfo

        Else

            Return Nothing

        End If

    End Function

    ''' <summary>
    ''' Fills the attributes of a freshly inserted reference br of block btr. It first creates the
    ''' attribute references from btr's definitions, then overwrites each one's text from values by
    ''' tag. The work runs in a transaction nested in the caller's, so it is kept only when the
    ''' outer transaction commits.
    ''' </summary>
    Public Sub AssignAttiributeValue(ByVal psEnterpriseCode As String, ByVal values() As String, ByVal btr As acDB.BlockTableRecord, ByVal br As acDB.BlockReference)

        Dim acDoc As Document = acApp.DocumentManager.MdiActiveDocument
        Dim ed As Editor = acDoc.Editor
        Dim acCurDb As Database = acDoc.Database
        ' values uses the layout filled by getAllAttributeValues and getAttributeValues. It needs
        ' at least 18 entries; slot 0 holds the catalog code (Mfg) and slot 4 the enterprise code,
        ' used when psEnterpriseCode is Nothing. Each value is written only when
        ' CommonValid.str accepts it; otherwise the text copied from the definition stays.
        Dim PartNum As String = values(1)
        Dim Symbol2d As String = values(2)
        Dim Symbol3d As String = values(3)
        Dim CatalogCode As String = values(0)
        Dim EnterpriseCode As String = If(psEnterpriseCode, values(4))
        Dim Options As String = values(5)
        Dim IText As String = values(6)
        Dim IText2 As String = values(7)
        Dim IText3 As String = values(8)
        Dim IText4 As String = values(9)
        Dim IText5 As String = values(10)
        Dim IText6 As String = values(11)
        Dim Qty As String = values(12)
        Dim Descrip As String = values(13)
        Dim Conn1 As String = values(14)
        Dim Conn2 As String = values(15)
        Dim Conn3 As String = values(16)
        Dim Conn4 As String = values(17)

        ' Both symbol layers are thawed before the attributes are created. manageLayers later
        ' freezes whichever one the current view does not need.
        LayerManager.thaw2dLayer()
        LayerManager.thaw3dLayer()

        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction

            ' Its dictionary is not used here; the call is made to add the attribute references to
            ' br.
            getDictionaryAttributeInformation(acTrans, btr, br)

            ' The loop sees the references just appended above, since they are now in
            ' br.AttributeCollection.
            For Each attrRef As ObjectId In br.AttributeCollection

                Dim acAttRef As acDB.AttributeReference = TryCast(acTrans.GetObject(attrRef, OpenMode.ForWrite), acDB.AttributeReference)

                If Not acAttRef Is Nothing Then

                    ' The tests run in a fixed order and the first match wins. Because matching is
                    ' containment, a tag such as "Conn" would match Conn1, which is tested before
                    ' Conn2.
                    If attDefsPartNum.Contains(acAttRef.Tag) Then

                        If CommonValid.str(PartNum) Then
                            acAttRef.TextString = PartNum
                        End If

                    ElseIf attDefsEnterpriseCode.Contains(acAttRef.Tag) Then

                        If CommonValid.str(EnterpriseCode) Then
                            acAttRef.TextString = EnterpriseCode
                        End If

                    ElseIf attDefsCatalogCode.Contains(acAttRef.Tag) Then

                        If CommonValid.str(CatalogCode) Then
                            acAttRef.TextString = CatalogCode
                        End If

                    ElseIf attDefsQty.Contains(acAttRef.Tag) Then

                        If CommonValid.str(Qty) Then
                            acAttRef.TextString = Qty
                        End If

                    ElseIf attDefsOptions.Contains(acAttRef.Tag) Then

                        If CommonValid.str(Options) Then
                            acAttRef.TextString = Options
                        End If

                    ElseIf attDefsDescrip.Contains(acAttRef.Tag) Then

                        If CommonValid.str(Descrip) Then
                            acAttRef.TextString = Descrip
                        End If

                    ElseIf attDefsIText.Contains(acAttRef.Tag) Then

                        If CommonValid.str(IText) Then
                            acAttRef.TextString = IText
                        End If

                    ElseIf attDefsIText2.Contains(acAttRef.Tag) Then

                        If CommonValid.str(IText2) Then
                            acAttRef.TextString = IText2
                        End If

                    ElseIf attDefsIText3.Contains(acAttRef.Tag) Then

                        If CommonValid.str(IText3) Then
                            acAttRef.TextString = IText3
                        End If

                    ElseIf attDefsIText4.Contains(acAttRef.Tag) Then

                        If CommonValid.str(IText4) Then
                            acAttRef.TextString = IText4
                        End If

                    ElseIf attDefsIText5.Contains(acAttRef.Tag) Then

                        If CommonValid.str(IText5) Then
                            acAttRef.TextString = IText5
                        End If

                    ElseIf attDefsIText6.Contains(acAttRef.Tag) Then

                        If CommonValid.str(IText6) Then
                            acAttRef.TextString = IText6
                        End If

                    ElseIf attDefsConn1.Contains(acAttRef.Tag) Then

                        If CommonValid.str(Conn1) Then
                            acAttRef.TextString = Conn1
                        End If

                    ElseIf attDefsConn2.Contains(acAttRef.Tag) Then

                        If CommonValid.str(Conn2) Then
                            acAttRef.TextString = Conn2
                        End If

                    ElseIf attDefsConn3.Contains(acAttRef.Tag) Then

                        If CommonValid.str(Conn3) Then
                            acAttRef.TextString = Conn3
                        End If

                    ElseIf attDefsConn4.Contains(acAttRef.Tag) Then

                        If CommonValid.str(Conn4) Then
                            acAttRef.TextString = Conn4
                        End If


                    End If
                End If

            Next

            ' Commits the nested transaction; the changes become permanent only when the caller's
            ' transaction commits too.
            acTrans.Commit()

        End Using

    End Sub

    ''' <summary>
    ''' Appends "-3" to a non-empty name, giving the name of the 3d variant. For example, "ABW12"
    ''' becomes "ABW12-3". For an empty name the function returns Nothing.
    ''' </summary>
    Private Function makeUniqueSymbol3d(ByVal symbol3d As String) As String

        If Not symbol3d = "" Then

            makeUniqueSymbol3d = symbol3d & "-3"

        End If

    End Function


    ''' <summary>
    ''' Creates a block named blockName at the origin. It nests a reference to the 2d symbol on the
    ''' 2d layer and a reference to its "-3" 3d variant on the 3d layer. It also gives the block its
    ''' own copies of the 2d symbol's attribute definitions. acBlkTbl must already be open for
    ''' write, as the Place2D3DSymbol transaction does.
    ''' </summary>
    Private Sub makeBlockDef(ByVal acCurDb As Database, ByVal acBlkTbl As acDB.BlockTable, ByVal symbol2d As String, ByVal symbol3d As String, ByVal blockName As String)

        ' The layers are created first so the existence checks below can put each nested reference
        ' on its layer.
        Call LayerManager.create2dLayer()
        Call LayerManager.create3dLayer()

        Dim ss_strLayer2d As String = LayerManager.pp2dLayerName
        Dim ss_strLayer3d As String = LayerManager.pp3dLayerName

        ' When only one symbol name is given, it is used for both the 2d and the 3d part.
        If symbol3d = "" Then

            symbol3d = symbol2d

        End If

        If symbol2d = "" Then

            symbol2d = symbol3d

        End If

        Dim symbol3dModify As String

        ' The 3d name gets "-3" unless it already ends with it. For example, "ABW12" becomes
        ' "ABW12-3", while "ABW12-3" is left as is.
        If Not symbol3d.Substring(symbol3d.Length - 2) = "-3" Then

            symbol3dModify = makeUniqueSymbol3d(symbol3d)

        Else

            symbol3dModify = symbol3d

        End If

        ' This transaction is nested in the caller's, so the new definition is saved only when the
        ' caller commits.
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction

            'Create Block Table Record, populate, and add
            Dim acBtr As acDB.BlockTableRecord = New acDB.BlockTableRecord
            ' The name must not already be in the table; Place2D3DSymbol calls this only after
            ' checking Has(blockName).
            acBtr.Name = blockName
            acBtr.Origin = New acGeo.Point3d(0, 0, 0)

            ' The new record must be added to the block table before entities can be appended to
            ' it.
            acBlkTbl.Add(acBtr)
            acTrans.AddNewlyCreatedDBObject(acBtr, True)

            'idLists for what we need/want to do with block
            Dim idListAtts As acDB.ObjectIdCollection = New acDB.ObjectIdCollection
            ' idListAtts holds the 2d symbol's attribute definitions to copy; idListObjs collects
            ' the ids of the copies.
            Dim idListObjs As acDB.ObjectIdCollection = New acDB.ObjectIdCollection

            ' create block reference for 2d
            If acBlkTbl.Has(symbol2d) Then

                ' The nested reference is placed at the origin, the same base point as the new
                ' block, so it lines up with the symbol's own origin.
                Dim btr1 As acDB.BlockTableRecord = acTrans.GetObject(acBlkTbl.Item(symbol2d), acDB.OpenMode.ForRead)
                Dim br1 As acDB.BlockReference = New acDB.BlockReference(New acGeo.Point3d(0, 0, 0), btr1.ObjectId)

                'set layer for symbol to 2d auxillaries layer
                If layerToolsMethods.existLayer(LayerManager.pp2dLayerName) Then

                    ' The layer is assigned only if it exists, so a missing layer leaves the
                    ' nested reference on the current layer.
                    br1.Layer = ss_strLayer2d

                End If

                ' The reference is appended to the new block before the transaction is told about
                ' it, in the order the database needs.
                acBtr.AppendEntity(br1)
                acTrans.AddNewlyCreatedDBObject(br1, True)
                'is attribute definition - add to list
                For Each strItem As ObjectId In btr1

                    'get the entity instance
                    Dim ent As acDB.Entity = TryCast(acTrans.GetObject(strItem, acDB.OpenMode.ForRead), acDB.Entity)

                    ' Only ATTDEF entities are collected, so the new block's attributes come from
                    ' the 2d symbol alone. Entities that fail the cast are skipped because the
                    ' type test repeats the check.
                    If ent.GetRXClass.DxfName.ToUpper = "ATTDEF" Then

                        If TypeOf ent Is acDB.AttributeDefinition Then

                            idListAtts.Add(strItem)

                        End If

                    End If
                Next
            End If

            ' The 3d part is optional; if no "-3" block exists, the new block holds only the 2d
            ' reference.
            If acBlkTbl.Has(symbol3dModify) Then

                Dim btr2 As acDB.BlockTableRecord = acTrans.GetObject(acBlkTbl.Item(symbol3dModify), acDB.OpenMode.ForRead)
                Dim br2 As acDB.BlockReference = New acDB.BlockReference(New acGeo.Point3d(0, 0, 0), btr2.ObjectId)

                'set layer for symbol to 3d auxillaries layer
                If layerToolsMethods.existLayer(LayerManager.pp3dLayerName) Then

                    ' The nested 3d reference goes on the 3d layer so manageLayers can freeze or
                    ' thaw it independently of the 2d one.
                    br2.Layer = ss_strLayer3d

                End If

                acBtr.AppendEntity(br2)
                acTrans.AddNewlyCreatedDBObject(br2, True)

            End If

            'duplicate attributes and add to new dictionary
            ' Clone the objects to insert and add them to the database

            Dim mapping As acDB.IdMapping = New acDB.IdMapping()
            ' The collected definitions are deep-cloned into the current space, and each primary
            ' clone's id is gathered. AssumeOwnershipOf then moves those clones into the new
            ' block. This gives the block top-level attribute definitions, which
            ' AssignAttiributeValue later turns into references.
            acCurDb.DeepCloneObjects(idListAtts, acCurDb.CurrentSpaceId(), mapping, False)

            ' Collect the cloned objects


            For Each map As acDB.IdPair In mapping

                ' Only primary pairs are the clones of the requested definitions; the other pairs
                ' map objects they own.
                If map.IsPrimary Then

                    Dim acEnt As acDB.Entity = CType(acTrans.GetObject(map.Value, acDB.OpenMode.ForRead), acDB.Entity)

                    If Not acEnt Is Nothing Then

                        idListObjs.Add(acEnt.ObjectId)

                    End If

                End If

            Next

            'add id list to block def
            acBtr.AssumeOwnershipOf(idListObjs)

            ' BLOCKICON is run on the new name to generate its preview image while the definition
            ' is still in this transaction.
            runBlockIconCommand(blockName)

            ' The "Block built." message appears only if the name is present in the table.
            If acBlkTbl.Has(blockName) Then

                acApp.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbLf & "Block built.")

            End If

            ' Commits the nested transaction, keeping the new block definition once the caller
            ' also commits.
            acTrans.Commit()

        End Using
    End Sub

    ''' <summary>
    ''' Builds a command result buffer of "._BLOCKICON" and the block name and passes it to acedCmd.
    ''' The "." prefix uses the built-in command and the "_" prefix uses its English name.
    ''' </summary>
    Private Sub runBlockIconCommand(ByVal blockName As String)

        Using resbuf As New acDB.ResultBuffer
            resbuf.Add(New acDB.TypedValue(acRt.LispDataType.Text, "._BLOCKICON"))
            resbuf.Add(New acDB.TypedValue(acRt.LispDataType.Text, blockName))
            ' The ResultBuffer is disposed when the Using block ends, after the synchronous call
            ' returns.
            acedCmd(resbuf.UnmanagedObject)
        End Using

    End Sub
    ''' <summary>
    ''' Inserts a reference to nameOfBlock at pos in model space of the working database, commits,
    ''' and returns the new reference's id.
    ''' </summary>
    Private Function CreateBlock(ByVal nameOfBlock As String, ByVal pos As Point3d) As ObjectId

        Dim db As Database = HostApplicationServices.WorkingDatabase

        Using DbTrans As Transaction = db.TransactionManager.StartTransaction

            Dim BlkTbl As BlockTable = CType(DbTrans.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)

            ' Model space is opened for write because the new reference is appended to it.
            Dim BlkTblRec As BlockTableRecord = CType(DbTrans.GetObject(BlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)

            ' The block table indexer looks up the record id by name.
            Dim BlkRef As New BlockReference(pos, BlkTbl(nameOfBlock))

            BlkTblRec.AppendEntity(BlkRef)

            DbTrans.AddNewlyCreatedDBObject(BlkRef, True)

            CreateBlock = BlkRef.ObjectId

            DbTrans.Commit()

        End Using
    End Function


    ''' <summary>
    ''' Reads default attribute values from the block definition btrId2d into the 18-slot layout. It
    ''' then fills slots 2 and 3 with the symbol names, which no attribute supplies.
    ''' </summary>
    Private Function getAttributeValues(ByVal acActiveDoc As Document, ByVal btrId2d As ObjectId, ByVal symbol2d As String, ByVal symbol3d As String) As String()

        ' A one-element array is the starting value; it is replaced with the 18-slot array when
        ' the definition opens.
        Dim values(0) As String

        ' This transaction comes from the document's manager and is nested in the caller's open
        ' transaction.
        Using acTrans As Transaction = acActiveDoc.TransactionManager.StartTransaction

            'get symbol2d
            Dim btr As acDB.BlockTableRecord = acTrans.GetObject(btrId2d, acDB.OpenMode.ForRead)

            If Not btr Is Nothing Then

                ' Slots whose tags are missing from the definition stay Nothing, and
                ' AssignAttiributeValue then leaves those attributes as the definition's text.
                values = getAllAttributeValues(acTrans, btr)

            End If

            acTrans.Commit()

        End Using

        ' values.Count counts array elements, so an array from getAllAttributeValues always has
        ' 18.
        If values.Count > 0 Then

            values(2) = symbol2d
            values(3) = symbol3d

        End If

        getAttributeValues = values

    End Function

    ''' <summary>
    ''' Collects each attribute definition's default TextString into an 18-slot array, with the slot
    ''' chosen by tag. The order is 0 Mfg, 1 PartNum, 4 Enterprise Code, 5 Options, 6–11 IText to
    ''' IText6, 12 Qty, 13 Descrip and 14–17 Conn1 to Conn4. This is the layout
    ''' AssignAttiributeValue reads; slots 2 and 3 are left for the symbol names.
    ''' </summary>
    Private Function getAllAttributeValues(ByVal acTrans As Transaction, ByVal btr As acDB.BlockTableRecord) As String()

        ' Dim values(17) gives indices 0 through 17, which is 18 elements.
        Dim values(17) As String

        'get attribute def
        If btr.HasAttributeDefinitions Then

            ' The enumerator is disposed explicitly after the loop rather than through Using.
            Dim btrEnum As acDB.BlockTableRecordEnumerator = btr.GetEnumerator

            Do While btrEnum.MoveNext

                Dim id As ObjectId = btrEnum.Current

                ' Handle the object, if an attribute definition
                On Error Resume Next
                ' On Error Resume Next is active from here on, so a failing statement is skipped
                ' instead of ending the method.
                Dim att As acDB.AttributeDefinition = TryCast(acTrans.GetObject(id, OpenMode.ForRead), acDB.AttributeDefinition)

                If Not att Is Nothing Then


                    ' The containment rules match AssignAttiributeValue's, so a tag maps to the
                    ' same slot in both directions. When two definitions match the same slot, the
                    ' later one overwrites the earlier.
                    If attDefsCatalogCode.Contains(att.Tag) Then

                        values(0) = att.TextString

                    ElseIf attDefsPartNum.Contains(att.Tag) Then

                        values(1) = att.TextString

                    ElseIf attDefsEnterpriseCode.Contains(att.Tag) Then

                        values(4) = att.TextString

                    ElseIf attDefsOptions.Contains(att.Tag) Then

                        values(5) = att.TextString

                    ElseIf attDefsIText.Contains(att.Tag) Then

                        values(6) = att.TextString

                    ElseIf attDefsIText2.Contains(att.Tag) Then

                        values(7) = att.TextString

                    ElseIf attDefsIText3.Contains(att.Tag) Then

                        values(8) = att.TextString

                    ElseIf attDefsIText4.Contains(att.Tag) Then

                        values(9) = att.TextString

                    ElseIf attDefsIText5.Contains(att.Tag) Then

                        values(10) = att.TextString

                    ElseIf attDefsIText6.Contains(att.Tag) Then

                        values(11) = att.TextString

                    ElseIf attDefsQty.Contains(att.Tag) Then

                        values(12) = att.TextString

                    ElseIf attDefsDescrip.Contains(att.Tag) Then

                        values(13) = att.TextString

                    ElseIf attDefsConn1.Contains(att.Tag) Then

                        values(14) = att.TextString

                    ElseIf attDefsConn2.Contains(att.Tag) Then

                        values(15) = att.TextString

                    ElseIf attDefsConn3.Contains(att.Tag) Then

                        values(16) = att.TextString

                    ElseIf attDefsConn4.Contains(att.Tag) Then

                        values(17) = att.TextString

                    End If

                End If

            Loop

            If Not btrEnum Is Nothing Then

                DirectCast(btrEnum, IDisposable).Dispose()

            End If


        End If

        ' Returns the 18-slot array even when btr has no attribute definitions; in that case every
        ' slot is Nothing.
        getAllAttributeValues = values

    End Function

    ''' <summary>
    ''' Returns the id of the named block table record in db, or in the active document's database
    ''' when db is Nothing. It returns ObjectId.Null when the lookup fails.
    ''' </summary>
    Private Function getBlockTableRecordId(ByVal blockName As String, ByVal db As acDB.Database) As acDB.ObjectId

        Dim acCurDb As acDB.Database

        If db Is Nothing Then

            acCurDb = acApp.DocumentManager.MdiActiveDocument.Database()

        Else

            acCurDb = db

        End If

        ' A new ObjectId is ObjectId.Null; it stays so unless the record is found.
        Dim objBtrId As acDB.ObjectId = New acDB.ObjectId

        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction

            Try

                ' The block table indexer looks up the name; any exception here goes to the Catch.
                Dim BlkTbl As acDB.BlockTable = acTrans.GetObject(acCurDb.BlockTableId, acDB.OpenMode.ForRead)
                Dim BlkTblRec As acDB.BlockTableRecord = TryCast(acTrans.GetObject(BlkTbl(blockName), acDB.OpenMode.ForRead), acDB.BlockTableRecord)

                If Not BlkTblRec Is Nothing Then

                    objBtrId = BlkTblRec.ObjectId

                End If


                acTrans.Commit()

            Catch

                ' Aborting discards the read-only transaction; objBtrId keeps its null value for
                ' the caller to test.
                acTrans.Abort()

            End Try
        End Using
        Return objBtrId
    End Function

    ''' <summary>
    ''' Swaps each selected block reference that has an IText attribute for a combined "ppb_" symbol
    ''' block. The new reference keeps the old position and rotation. It then fills the new
    ''' reference's attributes and updates layers and visibility for the current view.
    ''' </summary>
    Public Sub Place2D3DSymbol(ByVal strPanelType As String)

        Dim acDoc As Document = acApp.DocumentManager.MdiActiveDocument
        Dim acCurDb As acDB.Database = acDoc.Database
        Dim acBlkTbl As acDB.BlockTable
        Dim symbol As String = ""

        'create lock in case backgrounds in use
        Dim docLock As DocumentLock = acDoc.LockDocument

        'Get selection set
        Using acTrans As acDB.Transaction = acCurDb.TransactionManager.StartTransaction

            ' The selection prompt runs inside the open transaction, after the document lock is
            ' taken.
            Dim oPromptSelectionResult As acEd.PromptSelectionResult = acDoc.Editor.GetSelection

            ' The block table is opened for write because makeBlockDef may add a new record to it.
            acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, acDB.OpenMode.ForWrite)

            If oPromptSelectionResult.Status = acEd.PromptStatus.OK Then

                Dim oSelectionSet As acEd.SelectionSet = oPromptSelectionResult.Value

                ' symbol is reset for each object so a prefix from a previous selection is not
                ' reused.
                For Each oSelectedObject As acEd.SelectedObject In oSelectionSet
                    symbol = ""

                    If Not IsDBNull(oSelectedObject) Then

                        Dim acBlkRef As acDB.BlockReference = TryCast(acTrans.GetObject(oSelectedObject.ObjectId, acDB.OpenMode.ForRead), acDB.BlockReference)
                        ' Selected entities that are not block references are skipped.
                        If acBlkRef Is Nothing Then Continue For

                        ' Position and rotation are captured before the original is erased so the
                        ' replacement can take its place.
                        Dim pntPos As acGeo.Point3d = acBlkRef.Position
                        Dim dAngle As Double = acBlkRef.Rotation

                        'get symbol type from block reference
                        If acBlkRef.AttributeCollection.Count >= 1 Then

                            For Each attrRef As ObjectId In acBlkRef.AttributeCollection

                                Dim acAttRefNew As acDB.AttributeReference = TryCast(acTrans.GetObject(attrRef, OpenMode.ForRead), acDB.AttributeReference)

                                If acAttRefNew.Tag.ToUpper = attDefsIText.ToUpper Then

                                    ' The prefix is the first two characters of the IText value,
                                    ' upper-cased; an empty value gives no prefix.
                                    symbol = Left(UCase(CStr(acAttRefNew.TextString)), 2)
                                    GoTo FoundPrefix

                                End If

                            Next

                            ' exit if attribute value not found
FoundPrefix:

                            ' With no IText attribute, or an empty IText value, symbol stays empty
                            ' and the selection is left unchanged.
                            If symbol <> "" Then

                                ' For example, an IText of "ab-100" with panel type "W12" gives
                                ' "ABW12", its 3d form "ABW12-3", and the combined block
                                ' "ppb_ABW12".
                                Dim symbol2d As String = symbol & strPanelType
                                'Selves need 3d to automatically search
                                Dim symbol3d As String = String.Format("{0}-3", symbol2d)
                                Dim symbolBlock As String = String.Format("ppb_{0}", symbol2d)

                                ' Both the 2d and the 3d symbol must be defined; otherwise this
                                ' selection is skipped without a message.
                                If acBlkTbl.Has(symbol2d) Then

                                    If acBlkTbl.Has(symbol3d) Then

                                        'erase existing standard
                                        Dim acEnt1 As acDB.Entity = TryCast(acTrans.GetObject(oSelectedObject.ObjectId, acDB.OpenMode.ForWrite), acDB.Entity)
                                        ' The original reference is erased in this same
                                        ' transaction, so the erase and the insertion below commit
                                        ' together.
                                        acEnt1.Erase()

                                        ' The lookup uses the definition's id so
                                        ' getAttributeValues can open it in its own nested
                                        ' transaction.
                                        Dim id2d As ObjectId = getBlockTableRecordId(symbol2d, acDoc.Database())

                                        If Not id2d = ObjectId.Null Then

                                            ' Defaults come from the 2d symbol's definitions.
                                            ' These are the same definitions makeBlockDef copies
                                            ' into the combined block, so the tags line up.
                                            Dim values() As String = getAttributeValues(acDoc, id2d, symbol2d, symbol3d)

                                            If values.Count > 0 Then

                                                ' The combined block is built only once per drawing;
                                                ' later selections reuse the existing definition.
                                                If Not acBlkTbl.Has(symbolBlock) Then

                                                    makeBlockDef(acCurDb, acBlkTbl, symbol2d, symbol3d, symbolBlock)

                                                End If

                                                If acBlkTbl.Has(symbolBlock) Then

                                                    Dim btr As acDB.BlockTableRecord = acTrans.GetObject(acBlkTbl.Item(symbolBlock), OpenMode.ForRead)
                                                    ' The combined block is inserted at the erased
                                                    ' reference's position, with its rotation set below.
                                                    Dim br As acDB.BlockReference = New acDB.BlockReference(pntPos, btr.ObjectId)
                                                    br.Rotation = dAngle

                                                    Dim acBlkTblRec As acDB.BlockTableRecord
                                                    ' The new reference goes into the current space,
                                                    ' model or paper, and must be appended before
                                                    ' AssignAttiributeValue adds attributes to it.
                                                    acBlkTblRec = acTrans.GetObject(acCurDb.CurrentSpaceId, OpenMode.ForWrite)
                                                    acBlkTblRec.AppendEntity(br)
                                                    acTrans.AddNewlyCreatedDBObject(br, True)


                                                    ' Passing Nothing for the enterprise code makes
                                                    ' AssignAttiributeValue use the value read from the
                                                    ' definition, in slot 4.
                                                    AssignAttiributeValue(Nothing, values, btr, br)
                                                    'make sure graphics look should be correct
                                                    Call manageLayers()

                                                End If

                                            End If

                                        Else

                                            MsgBox("Block - " & symbol2d & " not found." & vbCr & "Please build panel type first.", MsgBoxStyle.Information, "ProjectPanel - Assign")

                                        End If

                                    End If
                                End If

                            End If

                        End If

                    End If

                Next

                ' The commit runs only after a successful selection; otherwise the transaction is
                ' disposed and aborts.
                acTrans.Commit()

            End If

            ' The lock is released before the transaction is disposed at the end of the Using
            ' block.
            docLock.Dispose()

        End Using


    End Sub

    ''' <summary>
    ''' Swaps each selected block reference that has an IText attribute for the 3d symbol
    ''' "&lt;prefix&gt;&lt;panel type&gt;-3" at the same position and rotation. Its attributes are
    ''' filled from that symbol's own definitions. A message is shown when the 3d block is missing.
    ''' </summary>
    Public Sub Place3DSymbol(ByVal strPanelType As String)

        Dim acDoc As Document = acApp.DocumentManager.MdiActiveDocument
        Dim acCurDb As acDB.Database = acDoc.Database
        Dim acBlkTbl As acDB.BlockTable
        Dim symbol As String = ""

        'create lock in case backgrounds in use
        Dim docLock As DocumentLock
        'Get selection set
        Using acTrans As acDB.Transaction = acCurDb.TransactionManager.StartTransaction

            ' Here the selection prompt runs before the document lock is taken.
            Dim oPromptSelectionResult As acEd.PromptSelectionResult = acDoc.Editor.GetSelection

            docLock = acDoc.LockDocument

            acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, acDB.OpenMode.ForWrite)

            If oPromptSelectionResult.Status = acEd.PromptStatus.OK Then

                Dim oSelectionSet As acEd.SelectionSet = oPromptSelectionResult.Value

                For Each oSelectedObject As acEd.SelectedObject In oSelectionSet
                    symbol = ""

                    If Not IsDBNull(oSelectedObject) Then

                        Dim dwgUnit As String = String.Empty
                        Dim blkObjId As ObjectId = oSelectedObject.ObjectId
                        Dim acBlkRef As acDB.BlockReference = TryCast(acTrans.GetObject(oSelectedObject.ObjectId, acDB.OpenMode.ForRead), acDB.BlockReference)
                        If acBlkRef Is Nothing Then Continue For
                        Dim blkRefExtents As acDB.Extents3d = acBlkRef.GeometricExtents

                        Dim blkLength As Double = Math.Abs(blkRefExtents.MinPoint.Y - blkRefExtents.MaxPoint.Y)
                        Dim blkWidth As Double = Math.Abs(blkRefExtents.MinPoint.X - blkRefExtents.MaxPoint.X)

                        Dim pntPos As acGeo.Point3d = acBlkRef.Position
                        Dim dAngle As Double = acBlkRef.Rotation

                        'get symbol type from block reference
                        If acBlkRef.AttributeCollection.Count >= 1 Then

                            For Each attrRef As ObjectId In acBlkRef.AttributeCollection

                                Dim acAttRefNew As acDB.AttributeReference = TryCast(acTrans.GetObject(attrRef, OpenMode.ForRead), acDB.AttributeReference)

                                If acAttRefNew.Tag.ToUpper = attDefsIText.ToUpper Then

                                    symbol = Left(UCase(CStr(acAttRefNew.TextString)), 2)
                                    GoTo FoundPrefix

                                End If

                            Next

                            ' exit if attribute value not found
FoundPrefix:

                            If symbol <> "" Then

                                Dim symbol2d As String = symbol & strPanelType
                                'Selves need 3d to automatically search
                                Dim symbol3d As String = String.Format("{0}-3", symbol2d)

                                ' Only the 3d block is needed; the 2d name is built just to fill
                                ' slot 2 of the values.
                                If acBlkTbl.Has(symbol3d) Then

                                    'erase existing standard
                                    Dim acEnt1 As acDB.Entity
                                    acEnt1 = TryCast(acTrans.GetObject(oSelectedObject.ObjectId, acDB.OpenMode.ForWrite), acDB.Entity)
                                    ' The original is erased before the replacement is inserted;
                                    ' both changes commit with this transaction.
                                    acEnt1.Erase()
                                    Dim id3d As ObjectId = getBlockTableRecordId(symbol3d, acDoc.Database())

                                    If Not id3d = ObjectId.Null Then

                                        ' Defaults come from the 3d symbol's definitions, which
                                        ' are also the definitions the inserted reference uses.
                                        Dim values() As String = getAttributeValues(acDoc, id3d, symbol2d, symbol3d)

                                        If values.Count > 0 Then

                                            ' The 3d symbol is inserted directly, without a
                                            ' combined block and without the layer and visibility
                                            ' pass done by Place2D3DSymbol.
                                            Dim btr As acDB.BlockTableRecord = acTrans.GetObject(acBlkTbl.Item(symbol3d), OpenMode.ForRead)
                                            Dim br As acDB.BlockReference = New acDB.BlockReference(pntPos, btr.ObjectId)
                                            br.Rotation = dAngle

                                            Dim acBlkTblRec As acDB.BlockTableRecord
                                            acBlkTblRec = acTrans.GetObject(acCurDb.CurrentSpaceId, OpenMode.ForWrite)
                                            acBlkTblRec.AppendEntity(br)
                                            acTrans.AddNewlyCreatedDBObject(br, True)

                                            ' The enterprise code again comes from slot 4 of the
                                            ' definition's values.
                                            AssignAttiributeValue(Nothing, values, btr, br)


                                        End If

                                    End If
                                Else

                                    ' The message names the missing 3d block; nothing is erased
                                    ' for this selection.
                                    MsgBox("Block - " & symbol3d & " not found." & vbCr & "Please build panel type first.", MsgBoxStyle.Information, "ProjectPanel - Assign")

                                End If

                            End If

                        End If

                    End If

                Next

                acTrans.Commit()

            End If

            docLock.Dispose()

        End Using


    End Sub

    ''' <summary>
    ''' Swaps each selected block reference that has an IText attribute for the 2d symbol
    ''' "&lt;prefix&gt;&lt;panel type&gt;" at the same position and rotation. Its attributes are
    ''' filled from that symbol's definitions, and a message is shown when the symbol is missing.
    ''' </summary>
    Public Sub Place2DSymbol(ByVal strPanelType As String)

        Dim acDoc As Document = acApp.DocumentManager.MdiActiveDocument
        Dim acCurDb As acDB.Database = acDoc.Database
        Dim acBlkTbl As acDB.BlockTable
        Dim symbol As String = ""


        'Get selection set
        Using acTrans As acDB.Transaction = acCurDb.TransactionManager.StartTransaction

            Dim oPromptSelectionResult As acEd.PromptSelectionResult = acDoc.Editor.GetSelection

            'create lock in case backgrounds in use
            Dim docLock As DocumentLock = acDoc.LockDocument

            acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, acDB.OpenMode.ForWrite)

            If oPromptSelectionResult.Status = acEd.PromptStatus.OK Then

                Dim oSelectionSet As acEd.SelectionSet = oPromptSelectionResult.Value

                For Each oSelectedObject As acEd.SelectedObject In oSelectionSet
                    symbol = ""

                    'Check to make sure a valid SelectedObject object was returned
                    If Not IsDBNull(oSelectedObject) Then

                        Dim dwgUnit As String = String.Empty
                        Dim blkObjId As ObjectId = oSelectedObject.ObjectId

                        ' Open the selected object for read
                        Dim acBlkRef As acDB.BlockReference = TryCast(acTrans.GetObject(oSelectedObject.ObjectId, acDB.OpenMode.ForRead), acDB.BlockReference)
                        If acBlkRef Is Nothing Then Continue For

                        Dim blkRefExtents As acDB.Extents3d = acBlkRef.GeometricExtents
                        Dim blkLength As Double = Math.Abs(blkRefExtents.MinPoint.Y - blkRefExtents.MaxPoint.Y)
                        Dim blkWidth As Double = Math.Abs(blkRefExtents.MinPoint.X - blkRefExtents.MaxPoint.X)
                        'get location and rotation
                        Dim pntPos As acGeo.Point3d = acBlkRef.Position
                        Dim dAngle As Double = acBlkRef.Rotation

                        'get symbol type from block reference
                        If acBlkRef.AttributeCollection.Count >= 1 Then

                            For Each attrRef As ObjectId In acBlkRef.AttributeCollection

                                Dim acAttRefNew As acDB.AttributeReference = TryCast(acTrans.GetObject(attrRef, OpenMode.ForRead), acDB.AttributeReference)

                                ' The literal "ITEXT" matches the same tag as attDefsIText.ToUpper
                                ' in the other Place methods.
                                If acAttRefNew.Tag.ToUpper = "ITEXT" Then

                                    symbol = Left(UCase(CStr(acAttRefNew.TextString)), 2)
                                    GoTo FoundPrefix

                                End If

                            Next

                            ' exit if attribute value not found
FoundPrefix:

                            If symbol <> "" Then

                                ' For example, prefix "AB" with panel type "W12" gives the 2d
                                ' block "ABW12".
                                Dim symbolBlock As String = symbol & strPanelType

                                ' Only the 2d block is required; the "-3" name below is used only
                                ' to fill slot 3.
                                If acBlkTbl.Has(symbolBlock) Then

                                    Dim acEnt1 As acDB.Entity
                                    acEnt1 = TryCast(acTrans.GetObject(oSelectedObject.ObjectId, acDB.OpenMode.ForWrite), acDB.Entity)
                                    acEnt1.Erase()

                                    Dim idBtr As ObjectId = getBlockTableRecordId(symbolBlock, acDoc.Database())

                                    If Not idBtr = ObjectId.Null Then

                                        ' Slot 3 receives the derived 3d name, such as "ABW12-3",
                                        ' even if no block by that name exists.
                                        Dim values() As String = getAttributeValues(acDoc, idBtr, symbolBlock, String.Format("{0}-3", symbolBlock))

                                        If values.Count > 0 Then

                                            ' The 2d definition is inserted directly into the
                                            ' current space, with no combined block.
                                            Dim btr As acDB.BlockTableRecord = acTrans.GetObject(acBlkTbl.Item(symbolBlock), OpenMode.ForRead)
                                            Dim br As acDB.BlockReference = New acDB.BlockReference(pntPos, btr.ObjectId)
                                            br.Rotation = dAngle
                                            Dim acBlkTblRec As acDB.BlockTableRecord
                                            acBlkTblRec = acTrans.GetObject(acCurDb.CurrentSpaceId, OpenMode.ForWrite)
                                            acBlkTblRec.AppendEntity(br)
                                            acTrans.AddNewlyCreatedDBObject(br, True)

                                            AssignAttiributeValue(Nothing, values, btr, br)

                                        End If

                                    End If

                                Else

                                    ' The message names the missing 2d block, and the selection is
                                    ' left in place.
                                    MsgBox("Block - " & symbolBlock & " not found." & vbCr & "Please build panel type first.", MsgBoxStyle.Information, "ProjectPanel - Assign")

                                End If

                            End If

                        End If

                    End If

                Next

                ' Commits the erasures, insertions and attribute values from the nested
                ' transactions, which are saved together.
                acTrans.Commit()

            End If

            docLock.Dispose()

        End Using


    End Sub

End Class
