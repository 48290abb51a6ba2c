' Manages two fixed layers for 2D and 3D symbols through layerToolsMethods. The create routines
' add a layer only when it is missing, with ACI 2 (yellow) for 2D and ACI 3 (green) for 3D, both
' with the Continuous linetype. The freeze and thaw routines act only on layers that exist. Names
' and descriptions are shared writable fields, so changing one redirects every routine.
Imports System

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Colors

Imports Autodesk.AutoCAD.Windows.ToolPalette

Public Class LayerManager

    Public Shared pp2dLayerName As String = "ps2D"
    Public Shared pp2dLayerDesc As String = "ProjectSymbols 2D symbols"
    Public Shared pp3dLayerName As String = "ps3D"
    Public Shared pp3dLayerDesc As String = "ProjectSymbols 3D symbols"

    Public Shared Sub create2dLayer()
        If layerToolsMethods.existLayer(pp2dLayerName) = False Then
            layerToolsMethods.createLayer(pp2dLayerName, CShort(2), "Continuous", pp2dLayerDesc)
        End If
    End Sub

    Public Shared Sub create3dLayer()
        If layerToolsMethods.existLayer(pp3dLayerName) = False Then
            layerToolsMethods.createLayer(pp3dLayerName, CShort(3), "Continuous", pp3dLayerDesc)
        End If
    End Sub

    ''' <summary>
    ''' Freezing goes through setLayerState, which leaves the layer thawed when it is the current
    ''' layer.
    ''' </summary>
    Public Shared Sub freeze2dLayer()
        If layerToolsMethods.existLayer(pp2dLayerName) Then
            layerToolsMethods.layerFreeze(pp2dLayerName)
        End If
    End Sub

    Public Shared Sub freeze3dLayer()
        If layerToolsMethods.existLayer(pp3dLayerName) Then
            layerToolsMethods.layerFreeze(pp3dLayerName)
        End If
    End Sub

    Public Shared Sub thaw2dLayer()
        If layerToolsMethods.existLayer(pp2dLayerName) Then
            layerToolsMethods.layerThaw(pp2dLayerName)
        End If
    End Sub

    Public Shared Sub thaw3dLayer()
        If layerToolsMethods.existLayer(pp3dLayerName) Then
            layerToolsMethods.layerThaw(pp3dLayerName)
        End If
    End Sub

End Class
