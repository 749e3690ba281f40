''' <summary>
''' Serializable holder for three cloud-service credential strings: cloud name, API key and app
''' secret. Each starts as an empty string rather than Nothing, and the properties store and return
''' values with no checks.
''' </summary>
<Serializable()> _
Public Class AmazonConfigurationSettings
    Public Sub New()
        MyBase.New()
    End Sub
    Private _CloudName As String = ""
    Private _ApiKey As String = ""
    Private _AppSecret As String = ""

    Public Property CloudName() As String
        Get
            Return _CloudName
        End Get
        Set(ByVal value As String)
            _CloudName = value
        End Set
    End Property

    Public Property ApiKey() As String
        Get
            Return _ApiKey
        End Get
        Set(ByVal value As String)
            _ApiKey = value
        End Set
    End Property

    Public Property AppSecret() As String
        Get
            Return _AppSecret
        End Get
        Set(ByVal value As String)
            _AppSecret = value
        End Set
    End Property


End Class
