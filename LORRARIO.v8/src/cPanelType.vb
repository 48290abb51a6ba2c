''' <summary>
''' Wraps one editable string, SIF tag 3, for a property grid: the attributes put Tag3 under the
''' "SIF Tag" category, make it browsable and writable, parenthesize its name and describe it.
''' </summary>
<System.ComponentModel.DefaultProperty("Tag3")> Public Class cPanelType
    Private _sifTag3 As String

    Public Sub New(ByVal st3 As String)
        _sifTag3 = st3
    End Sub

    <System.ComponentModel.Category("SIF Tag"),
    System.ComponentModel.Browsable(True),
    System.ComponentModel.ReadOnly(False),
    System.ComponentModel.ParenthesizePropertyName(True),
   System.ComponentModel.DefaultValue(""), System.ComponentModel.Description("Enter sif tag 3")>
    Public Property Tag3() As String
        Get
            Return (_sifTag3)
        End Get
        Set(ByVal Value As String)
            _sifTag3 = Value
        End Set
    End Property
End Class
