' Looks up block definitions and block references in a drawing database. Each method opens its own
' transaction, and if the database is Nothing, the active document's database is used.
Imports Autodesk.AutoCAD.ApplicationServices.Core

Imports Autodesk.AutoCAD.DatabaseServices

Imports Autodesk.AutoCAD.Geometry


Public Class blockToolsMethods
	''' <summary>
	''' This is true when the lookup in the active drawing finds a definition.
	''' </summary>
	Public Shared Function existBlock(ByVal blockName As String) As Boolean

		Return If(Not getBlockTableRecordId(blockName, Nothing) = ObjectId.Null, True, False)

	End Function

	''' <summary>
	''' The BlockTable indexer throws for an unknown name. The Catch aborts the transaction, so the
	''' caller gets ObjectId.Null rather than an exception.
	''' </summary>
	Public Shared Function getBlockTableRecordId(ByVal blockName As String, ByVal db As Database) As ObjectId

		Dim localDb As Database

		If db Is Nothing Then

			localDb = Application.DocumentManager.MdiActiveDocument.Database

		Else

			localDb = db

		End If

		Dim btrId As ObjectId = Nothing

		Using tr As Transaction = localDb.TransactionManager.StartTransaction()

			Try

				Dim bt As BlockTable = CType(tr.GetObject(localDb.BlockTableId, OpenMode.ForRead), BlockTable)

				Dim btr As BlockTableRecord = TryCast(tr.GetObject(bt(blockName), OpenMode.ForRead), BlockTableRecord)

				If btr IsNot Nothing Then btrId = btr.ObjectId

				tr.Commit()

			Catch

				tr.Abort()

			End Try

		End Using

		Return btrId

	End Function

	''' <summary>
	''' Returns the negated position of every distinct POINT entity in the definition, after slot 0.
	''' Slot 0 holds firstVector, or the zero vector when none is given. For example, points at
	''' (2,3,0) twice give one entry, (-2,-3,0). Matches are exact, and the result always has at
	''' least one element.
	''' </summary>
	Public Shared Function getBlockReferenceNodeVectors(ByVal btr As BlockTableRecord, ByVal acTrans As Autodesk.AutoCAD.DatabaseServices.Transaction, ByVal firstVector As Vector3d) As Vector3d()

		Dim vect As Vector3d() = New Vector3d(0) {}

		If Not firstVector = Nothing Then

			vect(0) = firstVector

		End If

		For Each entId As ObjectId In btr

			Dim ent As Entity = CType(acTrans.GetObject(entId, OpenMode.ForRead), Entity)

			If ent.GetRXClass().DxfName = "POINT" Then

				Dim dbpt As DBPoint = TryCast(ent, DBPoint)

				If dbpt IsNot Nothing AndAlso TypeOf dbpt Is DBPoint Then

					Dim p As New Vector3d(-dbpt.Position.X, -dbpt.Position.Y, -dbpt.Position.Z)

					If Not vect.Contains(p) Then

						' This grows the array by one slot while keeping the existing entries, and
						' the new vector is written into that last slot.
						ReDim Preserve vect(vect.Length)

						vect(vect.Count - 1) = p

					End If

				End If

			End If

		Next

		Return vect

	End Function

	''' <summary>
	''' Walks the block of every layout, which is only model space when onlyMS is set. When
	''' blockName is Nothing, every reference passes the name test. When onlyWithAttributes is set,
	''' at least one attribute is also required.
	''' </summary>
	Public Shared Function getAllBlockReferences(ByVal db As Database, ByVal onlyMS As Boolean, ByVal onlyWithAttributes As Boolean, ByVal blockName As String) As ObjectIdCollection

		Dim localDb As Database

		If db Is Nothing Then

			localDb = Application.DocumentManager.MdiActiveDocument.Database

		Else

			localDb = db

		End If

		Dim blockRefIdColl As New ObjectIdCollection

		Using tr As Transaction = localDb.TransactionManager.StartTransaction

			Dim layoutDic As DBDictionary = CType(tr.GetObject(localDb.LayoutDictionaryId, OpenMode.ForRead), DBDictionary)

			For Each layoutEntry As DBDictionaryEntry In layoutDic

				Dim layoutObj As Layout = CType(tr.GetObject(layoutEntry.Value, OpenMode.ForRead), Layout)

				Dim btr As BlockTableRecord = CType(tr.GetObject(layoutObj.BlockTableRecordId, OpenMode.ForRead, False), BlockTableRecord)

				If Not onlyMS OrElse btr.Name = "*Model_Space" Then

					For Each blockRefId As ObjectId In btr

						Dim blockRef As BlockReference = TryCast(tr.GetObject(blockRefId, OpenMode.ForRead), BlockReference)

						If blockRef IsNot Nothing Then

							If (onlyWithAttributes AndAlso blockRef.AttributeCollection.Count > 0 AndAlso blockName Is Nothing) OrElse (onlyWithAttributes AndAlso blockRef.AttributeCollection.Count > 0 AndAlso blockName = blockRef.Name) OrElse (Not onlyWithAttributes AndAlso (blockName = blockRef.Name OrElse blockName Is Nothing)) Then

								blockRefIdColl.Add(blockRef.ObjectId)

							End If

						End If

					Next

				End If

			Next

			tr.Commit()

		End Using

		' An empty result is returned as Nothing rather than as an empty collection, so callers
		' must check for Nothing.
		If blockRefIdColl.Count > 0 Then

			Return blockRefIdColl

		Else

			Return Nothing

		End If

	End Function


End Class
