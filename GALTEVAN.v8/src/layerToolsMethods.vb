' Provides layer lookup, state changes and creation on the active document's database, each call
' in its own transaction. existLayer relies on getLayer returning Nothing for a missing name, and
' layerFreeze and layerThaw pass fixed codes to setLayerState. The short createLayer overloads
' turn a color index and linetype name into objects, then delegate to the overload that builds the
' record.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Colors
Imports System

Public Class layerToolsMethods
    Public Shared Function existLayer(ByVal layerName As String) As Boolean
        If IsNothing(getLayer(layerName)) Then
            Return False
        End If
        Return True
    End Function

    Public Shared Sub layerThaw(ByVal layer As String)
        setLayerState(layer, 2, False)
    End Sub

    Public Shared Function getLayer(ByVal layerName As String) As LayerTableRecord
        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = acDoc.Database
        Dim layerRecord As LayerTableRecord = Nothing

        Using tr As Transaction = acDoc.Database.TransactionManager.StartTransaction
            Try
                Dim lyrTable As LayerTable = DirectCast(tr.GetObject(db.LayerTableId, OpenMode.ForRead), LayerTable)
                ' The layer table indexer throws for an unknown name. The Catch aborts the
                ' transaction and layerRecord stays Nothing, which is what existLayer tests for.
                layerRecord = TryCast(tr.GetObject(lyrTable(layerName), OpenMode.ForRead), LayerTableRecord)
                tr.Commit()

            Catch
                tr.Abort()
            End Try

        End Using
        ' return a null if the layer doesn't exist
        Return layerRecord
    End Function

    ''' <summary>
    ''' caseSwitch selects one change: 0 on, 1 off, 2 thaw, 3 freeze, 4 freeze an xref-dependent
    ''' layer, 5 unlock, 6 lock. Off, freeze and lock skip the current layer. Any other code, or a
    ''' name not in the table, changes nothing, but the regen and commit still run.
    ''' </summary>
    Public Shared Sub setLayerState(
    ByVal layer As String,
    ByVal caseSwitch As Integer,
    ByVal doRegen As Boolean
    )
        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = acDoc.Database

        Using tr As Transaction = db.TransactionManager.StartTransaction

            ' Open the Layer table for read
            Dim lyrTable As LayerTable = TryCast(tr.GetObject(db.LayerTableId, OpenMode.ForRead), LayerTable)

            If lyrTable.Has(layer) = True Then

                Dim lyrTblRcrd As LayerTableRecord = TryCast(tr.GetObject(lyrTable(layer), OpenMode.ForWrite), LayerTableRecord)

                Select Case caseSwitch
                    Case 0
                        ' Turn on the layer if it's off
                        If lyrTblRcrd.IsOff Then
                            lyrTblRcrd.IsOff = False
                        End If
                    Case 1
                        ' Turn off the layer as long as it's not the current layer
                        If db.Clayer <> lyrTblRcrd.ObjectId AndAlso _
                            Not lyrTblRcrd.IsOff Then
                            lyrTblRcrd.IsOff = True
                        End If

                    Case 2
                        ' Thaw the layer if it's frozen
                        If lyrTblRcrd.IsFrozen Then
                            lyrTblRcrd.IsFrozen = False
                        End If

                    Case 3
                        ' Freeze the layer as long as it's not the current layer
                        If db.Clayer <> lyrTblRcrd.ObjectId AndAlso _
                            Not lyrTblRcrd.IsFrozen Then
                            lyrTblRcrd.IsFrozen = True
                        End If

                    Case 4 ' this will freeze a xref layer
                        ' Layer names that come from external references contain a vertical bar,
                        ' as in "Site|Walls", so a local layer is left as it is.
                        If lyrTblRcrd.Name.Contains("|") Then
                            If Not lyrTblRcrd.IsFrozen Then
                                lyrTblRcrd.IsFrozen = True
                            End If
                        End If

                    Case 5
                        ' Unlock the layer if it's locked
                        If lyrTblRcrd.IsLocked Then
                            lyrTblRcrd.IsLocked = False
                        End If

                    Case 6
                        ' Lock the layer as long as it's not the current layer
                        If db.Clayer <> lyrTblRcrd.ObjectId AndAlso _
                            Not lyrTblRcrd.IsLocked Then
                            lyrTblRcrd.IsLocked = True
                        End If

                End Select
            End If

            ' Regenerates the display only on request; layerFreeze and layerThaw both pass False.
            If doRegen Then
                Dim acDocEd As Editor = acDoc.Editor
                acDocEd.Regen()
            End If

            ' Commit changes (if any) and dispose the transaction
            tr.Commit()
        End Using

    End Sub

    ''' <summary>
    ''' Takes a short color index and a linetype name, turns them into a color and a linetype
    ''' record, and discards the record that gets created.
    ''' </summary>
    Public Shared Sub createLayer( _
    ByVal layerName As String, _
    ByVal layerColor As Short, _
    ByVal layerLineType As String, _
    ByVal layerDescription As String)

        Dim aC As Color = Color.FromColorIndex(ColorMethod.ByAci, layerColor)
        Dim lT As LinetypeTableRecord = aCommLinetypes.getLinetype(layerLineType)
        createLayer(layerName, aC, lT, layerDescription)

    End Sub

    ''' <summary>
    ''' Adds a layer with the given color, linetype and description and returns it. It returns
    ''' Nothing and commits nothing when any step in the Try fails, such as a name already in the
    ''' table or a Nothing linetype record.
    ''' </summary>
    Public Shared Function createLayer( _
    ByVal layerName As String, _
    ByVal layerColor As Color, _
    ByVal layerLineType As LinetypeTableRecord, _
    ByVal layerDescription As String) As LayerTableRecord



        Dim acDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = acDoc.Database
        Dim newLayerRecord As LayerTableRecord = Nothing

        Using tr As Transaction = acDoc.Database.TransactionManager.StartTransaction()
            Try
                Dim lyrTable As LayerTable = DirectCast(tr.GetObject(db.LayerTableId, OpenMode.ForWrite), LayerTable)

                newLayerRecord = New LayerTableRecord()
                newLayerRecord.Name = layerName
                newLayerRecord.Color = layerColor
                newLayerRecord.LinetypeObjectId = layerLineType.ObjectId
                lyrTable.Add(newLayerRecord)
                ' The description is set only after the record is in the table and registered with
                ' the transaction.
                tr.AddNewlyCreatedDBObject(newLayerRecord, True)
                newLayerRecord.Description = layerDescription
                tr.Commit()

            Catch
                ' if there is an error then abort the transaction
                tr.Abort()
                newLayerRecord = Nothing
            End Try

        End Using

        Return newLayerRecord


    End Function

    ''' <summary>
    ''' Defaults to ACI 7, the Continuous linetype and an empty description.
    ''' </summary>
    Public Shared Sub createLayer(ByVal layerName As String)

        Dim acaColor As Color = Color.FromColorIndex(ColorMethod.ByAci, 7)
        Dim lT As LinetypeTableRecord = aCommLinetypes.getLinetype("Continuous")
        createLayer(layerName, acaColor, lT, "")

    End Sub

    ''' <summary>
    ''' Same as the name-only overload, but uses the caller's ACI color.
    ''' </summary>
    Public Shared Sub createLayer(ByVal layerName As String, ByVal colorNumber As Short)

        Dim acaColor As Color = Color.FromColorIndex(ColorMethod.ByAci, colorNumber)
        Dim lT As LinetypeTableRecord = aCommLinetypes.getLinetype("Continuous")
        createLayer(layerName, acaColor, lT, "")

    End Sub

    ''' <summary>
    ''' Code 3 freezes the layer unless it is current, and asks for no regen.
    ''' </summary>
    Public Shared Sub layerFreeze(ByVal layer As String)
        setLayerState(layer, 3, False)
    End Sub

End Class
