' Pairs a name, given at construction, with a block of code text that starts empty and is hidden
' from the property grid, so only the name is shown there.
Imports System.ComponentModel

<Serializable> Public Class CodeLayout
    Private _name As String = ""
    Private _code As String = ""
    Public Sub New(ByVal n As String)
        _name = n
    End Sub

    Public Property Name As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    <Browsable(False)>
    Public Property Code As String
        Get
            Return _code
        End Get
        Set(ByVal value As String)
            _code = value
        End Set
    End Property


End Class
