' Queues commands on the active AutoCAD document and checks the block table for named blocks. The
' send helpers prefix a command word and route through acadCommand, and sendPpnCommand checks
' blockExist first.
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Public Class autoCadCommand


    ''' <summary>
    ''' SendStringToExecute queues the text to run once the current command ends, with the document
    ''' activated and no echo. The vbCr acts as Enter.
    ''' </summary>
    Public Sub acadCommand(ByRef Cmd As String)

        Dim myDoc As Autodesk.AutoCAD.ApplicationServices.Document = Application.DocumentManager.MdiActiveDocument

        myDoc.SendStringToExecute(Cmd & vbCr, True, False, False)

    End Sub

    Public Sub sendPpnCommand(ByVal blkName As String)

        If Me.blockExist(blkName) Then
            ' Chooses WSPPN or PPN using Programe's workspace check.
            If Programe.isWorkSpace() Then
                acadCommand("WSPPN " & blkName & " N")
            Else
                acadCommand("PPN " & blkName & " N")
            End If
        Else
            MsgBox("Block - (" & blkName & ") does not exist." & Chr(13) & "Please build panel type first.", MsgBoxStyle.Information, "ProjectPanel")
        End If

    End Sub

    Public Sub sendBuildMultAssyNewCommand(ByVal FilePath As String)
        acadCommand("BuildMultAssyNew " & FilePath)
    End Sub

    Public Sub sendPPCommand(ByVal symbol As String)
        acadCommand("PP " & symbol)
    End Sub

    Public Sub sendClipboardCommand(ByVal clip As String)
        acadCommand(clip)
    End Sub

    ''' <summary>
    ''' Opens the block table for read in its own transaction, and reports whether a block
    ''' definition with that name exists in the active drawing.
    ''' </summary>
    Public Function blockExist(ByVal blkName As String) As Boolean
        Dim doc As Autodesk.AutoCAD.ApplicationServices.Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database
        Dim ed As Editor = doc.Editor
        Dim bResult As Boolean
        Using acTrans As Transaction = db.TransactionManager.StartTransaction
            Dim blkTable As BlockTable = CType(acTrans.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)
            If blkTable.Has(blkName) Then bResult = True
            acTrans.Commit()
            acTrans.Dispose()
        End Using

        blockExist = bResult
    End Function

End Class
