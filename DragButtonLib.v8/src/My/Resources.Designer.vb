Option Strict On
Option Explicit On

Namespace My.Resources

    'Strongly typed access to My\Resources.resx (DragButtonLib.v8.Resources).
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("DragButtonLib.v8.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Complete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Complete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Incomplete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Incomplete"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
