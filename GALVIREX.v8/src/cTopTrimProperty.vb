''' <summary>
''' Copies the options, part number and name from cPanel(0) at construction. Create a new
''' instance after TopCap changes.
''' </summary>
Public Class cTopTrimProperty
    Inherits cPanelType

    ''' <summary>
    ''' Snapshot fields filled by the constructor. Name and PartNumber return them as they are, and
    ''' Options returns its field only while a top cap is set.
    ''' </summary>
    Dim _options As String
    Dim _Partnumber As String
    Dim _name As String

    Public Sub New(ByVal s As String)
        MyBase.New(s)
        _options = cPanel(0).TopTrimOptions
        ' Shows whatever part number was last stored in pTopcapPN, such as the one StackOn_Add
        ' computes; nothing is looked up here.
        _Partnumber = cPanel(0).pTopcapPN
        ' Maps each known TopCap code to a display name, with "N" giving an empty name. Any other
        ' code leaves _name as Nothing.
        Select Case cPanel(0).TopCap
            Case "HS"
                _name = "Standard Steel"
            Case "HG"
                _name = "Glass Steel"
            Case "A"
                _name = "Aluminum"
            Case "W"
                _name = "Wood"
            Case "N"
                _name = ""
        End Select
    End Sub

#Region "BLOCK: Category - TopTrim"

    <System.ComponentModel.Category("TopTrim")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    <System.ComponentModel.Category("TopTrim")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DisplayName("Part Number")>
    <System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property PartNumber() As String
        Get
            Return _Partnumber
        End Get
    End Property

    <System.ComponentModel.Category("TopTrim")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DefaultValue("xx")>
    Public ReadOnly Property Width() As String
        Get
            ' Has no width source, so the grid always shows "xx".
            Return "xx"
        End Get
    End Property

    <System.ComponentModel.Category("TopTrim")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property Options() As String
        Get
            ' TopCap is read live here, so even an older instance shows blank options once the cap
            ' has become "N", while the copied _options text is kept.
            If cPanel(0).TopCap <> "N" Then
                Return _options
            Else
                Return ""
            End If
        End Get
    End Property

#End Region

End Class
