''' <summary>
''' Bind values for the page open in the designer, from FormHome.ActiveDesignPageFieldValueList: :id
''' and :data.&lt;field&gt; on view and edit pages, and :ActiveUser.&lt;field&gt; once login is
''' configured.
''' </summary>
Public Class ActiveDesignPageFieldValueList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(FormHome.ActiveDesignPageFieldValueList.ToArray())
    End Function

    ''' <summary>
    ''' False lets simple text be typed instead of a bind value.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
