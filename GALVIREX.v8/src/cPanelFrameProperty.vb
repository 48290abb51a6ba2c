''' <summary>
''' Read-only property-grid view of the panel frame at cPanel(x), in which the SIF tag from
''' cPanelType is the only editable value. Every getter reads cPanel(x) when the grid asks, so it
''' follows changes to that panel and to x, while width stays the fixed text "xx".
''' </summary>
Public Class cPanelFrameProperty
    Inherits cPanelType

    ''' <summary>
    ''' Public, so callers can point the same object at another panel. The grid shows that panel the
    ''' next time it reads the properties.
    ''' </summary>
    Public x As Integer
    Dim _options As String

    Public Sub New(ByVal s As String, ByVal index As Integer)
        MyBase.New(s)
        x = index
    End Sub

#Region "BLOCK: Category - Panel Frame"

    <System.ComponentModel.Category("Panel Frame")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DisplayName("Part Number")>
    <System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property PartNumber() As String
        Get
            Return cPanel(x).PartNumber
        End Get
    End Property

    <System.ComponentModel.Category("Panel Frame")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property Hight() As cHCPanel.PanelHeights
        Get
            ' Returns the enum, so the grid shows a member name such as PH_34 rather than a
            ' number.
            Return cPanel(x).pHeight
        End Get
    End Property

    <System.ComponentModel.Category("Panel Frame")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DefaultValue("xx")>
    Public ReadOnly Property Width() As String
        Get
            Return "xx"
        End Get
    End Property

    <System.ComponentModel.Category("Panel Frame")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property Options() As String
        Get
            Return cPanel(x).FrameOptions
        End Get
    End Property

#End Region

End Class
