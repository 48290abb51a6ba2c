' Base class for the property-grid wrappers. It holds the SIF tag 3 text passed to its constructor
' as its one editable property.
Imports System.Drawing.Design
Imports System.Windows.Forms.Design

''' <summary>
''' Tag3 is the property the grid selects first when an object of this type is shown.
''' </summary>
<System.ComponentModel.DefaultProperty("Tag3")>
Public Class cPanelType
    Dim _sifTag3 As String


    Public Sub New(ByVal st3 As String)
        _sifTag3 = st3
    End Sub


#Region "BLOCK: Category - SIF Tag"
    <System.ComponentModel.Category("SIF Tag")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(False)>
    <System.ComponentModel.ParenthesizePropertyName(True)>
    <System.ComponentModel.DefaultValue("")>
    <System.ComponentModel.Description("Enter sif tag 3")>
    Public Property Tag3() As String
        Get
            Return _sifTag3
        End Get
        Set(ByVal value As String)
            _sifTag3 = value
        End Set
    End Property

#End Region
End Class
