Imports Autodesk.AutoCAD.Runtime

Namespace GALTEVAN19
    ''' <summary>
    ''' Both hooks are empty, so loading and unloading the assembly run no startup or cleanup code.
    ''' </summary>
    Public Class MyPlugin
        Implements IExtensionApplication

        ' Called when the application is loaded
        Public Sub Initialize() Implements IExtensionApplication.Initialize
        End Sub

        ' Called when the application is unloaded
        Public Sub Terminate() Implements IExtensionApplication.Terminate
        End Sub

    End Class
End Namespace
