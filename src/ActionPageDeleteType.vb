' Defines the settings edited for a page that deletes a record, along with two reusable settings
' objects: one records whether to remove the row or to update a field, and one describes a
' notification mail. ActionPageDeleteType owns one instance of each, created with its defaults,
' and exposes them as grid properties with custom editors. Its prompt and result messages are
' copied from FormHome.AppSettings when it is created. Unlike the add and edit page types, it
' keeps no reference to an owning ActionPage and has no page title.
Imports System.ComponentModel
Imports System.Drawing.Design

''' <summary>
''' Defaults to a real delete. UpdateFieldname starts empty and UpdateFieldValue starts as the
''' literal "deleted", so the field-update alternative has no field name until one is set.
''' </summary>
<Serializable> Public Class RecordDeleteSettings
    Private _DeleteRecord As Boolean = True
    Private _UpdateFieldname As String = ""
    Private _UpdateFieldValue As String = "deleted"

    Public Property DeleteRecord As Boolean
        Get
            Return _DeleteRecord
        End Get
        Set(ByVal light As Boolean)
            _DeleteRecord = light
        End Set
    End Property

    Public Property UpdateFieldname As String
        Get
            Return _UpdateFieldname
        End Get
        Set(ByVal f As String)
            _UpdateFieldname = f
        End Set
    End Property

    Public Property UpdateFieldValue As String
        Get
            Return _UpdateFieldValue
        End Get
        Set(ByVal value As String)
            _UpdateFieldValue = value
        End Set
    End Property
End Class
''' <summary>
''' Mail sending is off by default. Title and body start empty, and the recipient holds the literal
''' text DEFAULT_EMAIL until it is replaced.
''' </summary>
<Serializable> Public Class SendActionMailSettings
    Private _recemail As String
    Private _SendMail As Boolean = False
    Private _MailTitle As String = ""
    Private _MailBody As String = ""
    Private _ReceipientEmail As String = "DEFAULT_EMAIL"

    Public Property SendMail As Boolean
        Get
            Return _SendMail
        End Get
        Set(ByVal value As Boolean)
            _SendMail = value
        End Set
    End Property
    <DisplayName("Mail Title")>
    Public Property MailTitle As String
        Get
            Return _MailTitle
        End Get
        Set(ByVal value As String)
            _MailTitle = value
        End Set
    End Property
    ''' <summary>
    ''' Edited with CustomHtmlEditor, and the body is kept exactly as the text that editor returns.
    ''' </summary>
    <Editor(GetType(CustomHtmlEditor), GetType(UITypeEditor)), DisplayName("Mail Body")>
    Public Property MailBody As String
        Get
            Return _MailBody
        End Get
        Set(ByVal value As String)
            _MailBody = value
        End Set
    End Property
    Public Property ReceipientEmail As String
        Get
            Return _ReceipientEmail
        End Get
        Set(ByVal value As String)
            _ReceipientEmail = value
        End Set
    End Property
End Class


''' <summary>
''' Uses the implicit parameterless constructor, so all of its state comes from the field
''' initializers below.
''' </summary>
<Serializable> Public Class ActionPageDeleteType
    ''' <summary>
    ''' Both settings objects are created per instance. The setters replace the whole object and
    ''' also accept Nothing.
    ''' </summary>
    Private _deletesetting As RecordDeleteSettings = New RecordDeleteSettings
    Private _mailsetting As SendActionMailSettings = New SendActionMailSettings
    Private _PromptMessageBeforeDelete As String = FormHome.AppSettings.PromptMessageBeforeDelete
    Private _MessageAfterDelete As String = FormHome.AppSettings.MessageAfterDelete
    ''' <summary>
    ''' Stays Nothing until a target page is chosen in the grid.
    ''' </summary>
    Private _RedirectToAfterDelete As String
    Private _ActionAfterDelete As String = ""
    Private _ActionBeforeDelete As String = ""
    ''' <summary>
    ''' Shares category "01. General" with the message and action settings, while the mail settings
    ''' sit in "02. General", which sorts after it in the grid.
    ''' </summary>
    <Editor(GetType(RecordDeleteSettingEditor), GetType(UITypeEditor)), Category("01. General"),
        Description("Select how record will be delete. Wheather to Delete the record from the table or  update the record field as 'deleted'"),
        DisplayName("Record Delete Settings")>
    Public Property DeleteMethod As RecordDeleteSettings
        Get
            Return _deletesetting
        End Get
        Set(ByVal value As RecordDeleteSettings)
            _deletesetting = value
        End Set
    End Property
    <DisplayName("Mail Action Settings"), Category("02. General")>
    <Editor(GetType(SendMailActionEditor), GetType(UITypeEditor))>
    Public Property MailAction As SendActionMailSettings
        Get
            Return _mailsetting
        End Get
        Set(ByVal value As SendActionMailSettings)
            _mailsetting = value
        End Set
    End Property
    <Category("01. General"), Description("Flash Message Before Deleting The Record")>
    Public Property PromptMessageBeforeDelete As String
        Get
            Return _PromptMessageBeforeDelete
        End Get
        Set(ByVal value As String)
            _PromptMessageBeforeDelete = value
        End Set
    End Property
    <Category("01. General"), Description("Flash Message After Record Delete")>
    Public Property MessageAfterDelete As String
        Get
            Return _MessageAfterDelete
        End Get
        Set(ByVal value As String)
            _MessageAfterDelete = value
        End Set
    End Property
    <TypeConverter(GetType(ActionPageListConverter)), Category("01. General"), DisplayName("Redirect To After Delete"), Description("Page To Go To After Record Delete")>
    Public Property RedirectToAfterDelete As String
        Get
            Return _RedirectToAfterDelete
        End Get
        Set(ByVal value As String)
            _RedirectToAfterDelete = value
        End Set
    End Property
    <Category("01. General"), Description("Php Statment to Execute After  Record Delete"), DisplayName("Action After Delete")>
    <Editor(GetType(ModelActionEditor), GetType(UITypeEditor))>
    Public Property ActionAfterDelete As String
        Get
            Return _ActionAfterDelete
        End Get
        Set(ByVal value As String)
            _ActionAfterDelete = value
        End Set
    End Property
    <Category("01. General"), Description("Php Statment to Execute Before Record Delete"), DisplayName("Action Before Delete")>
    <Editor(GetType(ModelActionEditor), GetType(UITypeEditor))>
    Public Property ActionBeforeDelete As String
        Get
            Return _ActionBeforeDelete
        End Get
        Set(ByVal value As String)
            _ActionBeforeDelete = value
        End Set
    End Property
End Class
