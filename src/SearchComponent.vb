' Holds a search box's placeholder text and whether searching waits for Enter.
Imports System.ComponentModel

<Serializable()> _
Public Class SearchComponent

    <Description("Placeholder")> _
    Public Property Placeholder As String = ""

    <Description("Start searching when enter key is press or start searching as user type")> _
    Public Property SearchOnEnter As Boolean = True

End Class
