''' <summary>
''' Type converter that offers a fixed array of strings as a drop-down list for a string property in
''' a property grid.
''' </summary>
Public Class OptionsList
    Inherits System.ComponentModel.StringConverter

    Dim _Options As String()

    Public Sub New(ByVal Opt As String())
        _Options = Opt
    End Sub

    ''' <summary>
    ''' True turns the drop-down on. GetStandardValuesExclusive is not overridden, so values outside
    ''' the list can still be typed.
    ''' </summary>
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(_Options)
    End Function

End Class
