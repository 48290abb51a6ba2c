' Stands in for AutoCAD's Autodesk.AutoCAD.ApplicationServices (AcMgd/AcCoreMgd) and the COM types of
' Autodesk.AutoCAD.Interop, as GALTEVAN (006) uses them: the application with its one open drawing, system
' variables and the command line. What reaches the command line is printed on the console (Output.Show).
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Friend Module Output
    ''' <summary>Prints one line of what reached AutoCAD, e.g. "SendStringToExecute: PP -HC118P_ HHN\r".</summary>
    Friend Sub Show(kind As String, text As String)
        Console.WriteLine(kind & ": " & text.Replace(vbCr, "\r").Replace(vbLf, "\n"))
    End Sub
End Module

Namespace Autodesk.AutoCAD.ApplicationServices

    Public NotInheritable Class Application
        ''' <summary>The application's COM face.</summary>
        Public Shared ReadOnly Property AcadApplication As Object
            Get
                Return New Interop.AcadApplication()
            End Get
        End Property
    End Class

    Public Class DocumentCollection
        ''' <summary>The one drawing the stand-in keeps open; the host's OPEN reads a drawing text into it.</summary>
        Public ReadOnly Property MdiActiveDocument As New Document(New Database(True, False))
    End Class

    Public Class Document
        Public ReadOnly Property Database As Database
        Public ReadOnly Property Editor As Editor

        Friend Sub New(db As Database)
            Database = db
            db.Manager = New TransactionManager()
            Editor = New Editor(Me)
        End Sub

        Public ReadOnly Property TransactionManager As TransactionManager
            Get
                Return DirectCast(Database.Manager, TransactionManager)
            End Get
        End Property

        Public Function LockDocument() As DocumentLock
            Return New DocumentLock()
        End Function

        ''' <summary>Queued for the command line: the stand-in prints it (the commands it names belong to other add-ins).</summary>
        Public Sub SendStringToExecute(command As String, activate As Boolean, wrapUpInactiveDoc As Boolean, echoCommand As Boolean)
            Output.Show("SendStringToExecute", command)
        End Sub
    End Class

    ''' <summary>The stand-in runs everything on one thread, so a lock has nothing to keep out.</summary>
    Public Class DocumentLock
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class TransactionManager
        Inherits DatabaseServices.TransactionManager

        ''' <summary>The stand-in shows no graphics.</summary>
        Public Sub EnableGraphicsFlush(enable As Boolean)
        End Sub
    End Class

End Namespace

Namespace Autodesk.AutoCAD.ApplicationServices.Core

    Public NotInheritable Class Application
        Public Shared ReadOnly Property DocumentManager As New DocumentCollection()

        Private Shared ReadOnly variables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"PROGRAM", "acad"}, {"VIEWDIR", New Point3d(0, 0, 1)}}

        Public Shared Function GetSystemVariable(name As String) As Object
            Dim value As Object = Nothing
            If Not variables.TryGetValue(name, value) Then Throw New Runtime.Exception("eInvalidInput")
            Return value
        End Function

        ''' <summary>The host's SETVAR: a value "x,y,z" is a point, anything else text.</summary>
        Friend Shared Sub SetSystemVariable(name As String, text As String)
            Dim p As Point3d
            variables(name) = If(Point3d.TryParse(text, p), CObj(p), text)
        End Sub

        Public Shared Sub ShowAlertDialog(message As String)
            Output.Show("Alert", message)
        End Sub
    End Class

End Namespace

Namespace Autodesk.AutoCAD.Interop

    Public Class AcadApplication
        Public ReadOnly Property Caption As String = "AcadHost"
        Public ReadOnly Property ActiveDocument As New AcadDocument()
    End Class

    Public Class AcadDocument
        Public Sub SendCommand(command As String)
            Output.Show("SendCommand", command)
        End Sub
    End Class

End Namespace
