Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
#If Not ac2011 Then
Imports AcadApp = Autodesk.AutoCAD.ApplicationServices.Core.Application
#Else
Imports AcadApp = Autodesk.AutoCAD.ApplicationServices.Application
#End If


''' <summary>
''' Looks up linetype records in the active drawing's database.
''' </summary>
Public Class aCommLinetypes

    ''' <summary>
    ''' Returns the first linetype whose name equals linetypeName ignoring case, or Nothing when
    ''' none matches or the lookup throws.
    ''' </summary>
    Public Shared Function getLinetype(ByVal linetypeName As String) As LinetypeTableRecord
        Dim mdoc As Document = AcadApp.DocumentManager.MdiActiveDocument
        Dim mdb As Database = mdoc.Database

        getLinetype = Nothing

        'Start the Transaction manager 
        Using tr As Transaction = mdoc.Database.TransactionManager.StartTransaction()
            Try
                ' Returns the Linetypetable of the current database. 
                Dim preLinetypeTable As LinetypeTable
                preLinetypeTable = tr.GetObject(mdb.LinetypeTableId, OpenMode.ForRead)

                'Iterate the Linetypes till the desired linetype is Found 
                For Each prelinetype As ObjectId In preLinetypeTable
                    getLinetype = tr.GetObject(prelinetype, OpenMode.ForRead)

                    'Check if Linetype Name matches with the required Linetype Name 
                    If Not getLinetype Is Nothing Then
                        ' Both sides are upper-cased so "dashed" matches "DASHED"; the first match
                        ' ends the loop.
                        If getLinetype.Name.ToUpper = linetypeName.ToUpper Then
                            Exit For
                        Else
                            ' Cleared so a non-matching record is never returned once the loop
                            ' runs out.
                            getLinetype = Nothing
                        End If
                    End If

                Next
                tr.Commit()
            Catch
                ' The error is swallowed, so a failed lookup shows up only as a Nothing result.
                tr.Abort()
            End Try
        End Using
    End Function
End Class
