' Gives the property grid only two of a parent object's settings: the display type and the record
' format. The values are not stored here but passed through to the late-bound parent, which must
' have DisplayType and RecordFilter members.
Imports System.ComponentModel

<Serializable>
Public Class FieldDisplayNoneTagCustomProp
    Private Parent As Object
    Sub New(ByVal ParentClass As Object)
        Parent = ParentClass
    End Sub

    <Category("01. Display Type"), Description("How to render the field record with html view. you can use custom display and provide your own custom view"), TypeConverter(GetType(ViewTagList))> Public Property DisplayType() As String
        Get
            Return Parent.DisplayType
        End Get

        Set(ByVal value As String)
            Parent.DisplayType = value
        End Set
    End Property


    ''' <summary>
    ''' Stored in the parent's RecordFilter member, not under the grid name.
    ''' </summary>
    <Description("PHP statements to format record field before display "), TypeConverter(GetType(RecordFormatList)), Category("01. Display Type")> Public Property FormatRecordField() As String
        Get
            Return Parent.RecordFilter
        End Get

        Set(ByVal value As String)
            Parent.RecordFilter = value
        End Set
    End Property


End Class
