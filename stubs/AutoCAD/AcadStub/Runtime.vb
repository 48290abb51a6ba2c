' Stands in for AutoCAD's Autodesk.AutoCAD.Runtime and Autodesk.AutoCAD.Colors (AcDbMgd/AcMgd): the command and
' plug-in markers the host (AcadHost) looks for, the AutoCAD exception, RXClass names and ACI colours as 006 uses them.
Namespace Autodesk.AutoCAD.Runtime

    ''' <summary>Marks a plug-in method the host runs when its command name is typed.</summary>
    <AttributeUsage(AttributeTargets.Method, AllowMultiple:=True)>
    Public Class CommandMethodAttribute
        Inherits Attribute
        Public ReadOnly Property CommandName As String

        Public Sub New(groupName As String, commandName As String, flags As CommandFlags)
            Me.CommandName = commandName
        End Sub

        Public Sub New(commandName As String)
            Me.CommandName = commandName
        End Sub
    End Class

    Public Enum CommandFlags
        Modal
    End Enum

    ''' <summary>The host creates every public class of the plug-in that implements this and calls Initialize after
    ''' loading it, Terminate when it quits.</summary>
    Public Interface IExtensionApplication
        Sub Initialize()
        Sub Terminate()
    End Interface

    Public Enum LispDataType
        Text
    End Enum

    Public Class Exception
        Inherits System.Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class RXObject
        Public Function GetRXClass() As RXClass
            Return New RXClass(DxfName)
        End Function

        ''' <summary>The DXF name of the object's class, as GetRXClass reports it.</summary>
        Friend Overridable ReadOnly Property DxfName As String
            Get
                Return Me.GetType().Name.ToUpperInvariant()
            End Get
        End Property
    End Class

    Public Class RXClass
        Public ReadOnly Property DxfName As String

        Friend Sub New(dxfName As String)
            Me.DxfName = dxfName
        End Sub
    End Class

End Namespace

Namespace Autodesk.AutoCAD.Colors

    Public Enum ColorMethod
        ByAci
    End Enum

    Public Class Color
        Public ReadOnly Property ColorIndex As Short

        Private Sub New(index As Short)
            ColorIndex = index
        End Sub

        Public Shared Function FromColorIndex(method As ColorMethod, index As Short) As Color
            Return New Color(index)
        End Function
    End Class

End Namespace
