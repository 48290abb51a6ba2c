' Stands in for AutoCAD's Autodesk.AutoCAD.EditorInput (AcMgd): the command-line prompts GALTEVAN (006) asks.
' Each prompt is printed and answered by the next typed line (Editor.Input; the host feeds it from its input):
' a point "x,y[,z]", an angle in degrees, a selection of handles as DUMP shows them ("12 15", "#12", or ALL).
' Anything else, or the end of the input, cancels the prompt.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Namespace Autodesk.AutoCAD.EditorInput

    ''' <summary>
    ''' Only Cancel and OK exist here; AutoCAD's PromptStatus also has None, Error, Keyword and
    ''' others.
    ''' </summary>
    Public Enum PromptStatus
        Cancel
        OK
    End Enum

    Public Class PromptPointOptions
        Public Property Message As String
        Public Property UseBasePoint As Boolean
        Public Property BasePoint As Point3d

        Public Sub New(message As String)
            Me.Message = message
        End Sub
    End Class

    Public Class PromptAngleOptions
        Public Property Message As String

        Public Sub New(message As String)
            Me.Message = message
        End Sub
    End Class

    Public Class PromptPointResult
        Public ReadOnly Property Status As PromptStatus
        Public ReadOnly Property Value As Point3d

        Friend Sub New(status As PromptStatus, value As Point3d)
            Me.Status = status : Me.Value = value
        End Sub
    End Class

    Public Class PromptDoubleResult
        Public ReadOnly Property Status As PromptStatus
        Public ReadOnly Property Value As Double

        Friend Sub New(status As PromptStatus, value As Double)
            Me.Status = status : Me.Value = value
        End Sub
    End Class

    Public Class PromptSelectionResult
        Public ReadOnly Property Status As PromptStatus
        Public ReadOnly Property Value As SelectionSet

        Friend Sub New(status As PromptStatus, value As SelectionSet)
            Me.Status = status : Me.Value = value
        End Sub
    End Class

    Public Class SelectionSet
        Inherits Collections.ObjectModel.Collection(Of SelectedObject)
    End Class

    Public Class SelectedObject
        Public ReadOnly Property ObjectId As ObjectId

        Friend Sub New(id As ObjectId)
            ObjectId = id
        End Sub
    End Class

    Public Class Editor
        ''' <summary>Gives the next typed line, or Nothing when the input has ended.</summary>
        Friend Shared Input As Func(Of String) = AddressOf Console.ReadLine
        Private ReadOnly doc As Document

        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub

        ''' <summary>The stand-in's user coordinate system is the world's.</summary>
        Public ReadOnly Property CurrentUserCoordinateSystem As Matrix3d

        Private Function Ask(prompt As String) As String
            Console.Write(prompt.TrimStart(vbLf(0)))
            Return If(Input(), "")
        End Function

        Public Function GetPoint(options As PromptPointOptions) As PromptPointResult
            Dim p As Point3d
            Dim ok = Point3d.TryParse(Ask(options.Message), p)
            Return New PromptPointResult(If(ok, PromptStatus.OK, PromptStatus.Cancel), p)
        End Function

        Public Function GetPoint(message As String) As PromptPointResult
            Return GetPoint(New PromptPointOptions(message))
        End Function

        ''' <summary>
        ''' The typed text is always read as decimal degrees, whatever the drawing's angle units;
        ''' AutoCAD reads it in those units.
        ''' </summary>
        Public Function GetAngle(options As PromptAngleOptions) As PromptDoubleResult
            Dim degrees As Double
            Dim ok = Double.TryParse(Ask(options.Message), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, degrees)
            Return New PromptDoubleResult(If(ok, PromptStatus.OK, PromptStatus.Cancel), degrees * Math.PI / 180)
        End Function

        Public Function GetSelection() As PromptSelectionResult
            Dim picked As New SelectionSet()
            Dim space = doc.Database.Blocks(BlockTableRecord.ModelSpace).Obj
            For Each word In Ask("Select objects: ").Split({" "c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                Dim handle As Long
                For Each o In space.Live.Where(Function(e) word.ToUpperInvariant() = "ALL" OrElse
                                                   (Long.TryParse(word.TrimStart("#"c), handle) AndAlso e.Handle = handle))
                    If Not picked.Any(Function(s) s.ObjectId = o.ObjectId) Then picked.Add(New SelectedObject(o.ObjectId))
                Next
            Next
            Console.WriteLine(picked.Count & " found")
            ' An empty selection gives Cancel here; AutoCAD's GetSelection gives Error when
            ' nothing is selected.
            Return New PromptSelectionResult(If(picked.Count > 0, PromptStatus.OK, PromptStatus.Cancel), picked)
        End Function

        Public Sub WriteMessage(message As String)
            ' Line feeds and carriage returns at either end are dropped and a line break is added,
            ' unlike AutoCAD, which writes the message as given.
            Console.WriteLine(message.Trim(vbLf(0), vbCr(0)))
        End Sub

        ''' <summary>Nothing is drawn; the line shows that the plug-in asked for it.</summary>
        Public Sub Regen()
            Console.WriteLine("Regenerating model.")
        End Sub
    End Class

End Namespace
