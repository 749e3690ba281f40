' Serializable holder for outgoing-mail settings: the sender's name and address, plus SMTP host,
' port, username and password. Every value is a string that starts empty, and the properties pass
' values through unchanged. The Category and DisplayName attributes put the sender fields and the
' SMTP fields in separate groups with readable names in a property grid.
Imports System.ComponentModel

<Serializable()> _
Public Class EmailConfigurationSettings
    Public Sub New()
        MyBase.New()
    End Sub
    Private _FromName As String = ""
    Private _Email As String = ""
    Private _SMTPHost As String = ""
    ''' <summary>
    ''' The port is kept as text, so code opening a connection must turn it into a number and handle
    ''' an empty or non-numeric value.
    ''' </summary>
    Private _SMTPPort As String = ""
    Private _SMTPUsername As String = ""
    Private _SMTPPassword As String = ""
    <CategoryAttribute("Senders Detail"), _
       DisplayNameAttribute("Sender Name")>
    Public Property FromName() As String
        Get
            Return _FromName
        End Get
        Set(ByVal value As String)
            _FromName = value
        End Set
    End Property
    <CategoryAttribute("Senders Detail"), _
        DisplayNameAttribute("Sender Email")>
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property
    <CategoryAttribute("To Use SMTP Server"), _
      DisplayNameAttribute("SMTP Host Server")>
    Public Property SMTPHost() As String
        Get
            Return _SMTPHost
        End Get
        Set(ByVal value As String)
            _SMTPHost = value
        End Set
    End Property
    <CategoryAttribute("To Use SMTP Server"), _
      DisplayNameAttribute("SMTP Server Port")>
    Public Property SMTPPort() As String
        Get
            Return _SMTPPort
        End Get
        Set(ByVal value As String)
            _SMTPPort = value
        End Set
    End Property
    <CategoryAttribute("To Use SMTP Server"), _
     DisplayNameAttribute("SMTP Username"), Description("SMTP Username or Email Address")>
    Public Property SMTPUsername() As String
        Get
            Return _SMTPUsername
        End Get
        Set(ByVal value As String)
            _SMTPUsername = value
        End Set
    End Property
    <CategoryAttribute("To Use SMTP Server"), _
    DisplayNameAttribute("SMTP Password")>
    Public Property SMTPPassword() As String
        Get
            Return _SMTPPassword
        End Get
        Set(ByVal value As String)
            _SMTPPassword = value
        End Set
    End Property


End Class
