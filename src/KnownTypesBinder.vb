Imports System.Runtime.Serialization

''' <summary>
''' Binder for the project and settings files that BinaryFormatter reads. Only this program's own
''' types, plain values, colours, sizes and points, and lists and dictionaries of them are read;
''' any other type named in the file stops the read with a SerializationException, before an
''' object of it is made.
''' </summary>
Public Class KnownTypesBinder
    Inherits SerializationBinder

    Private Shared ReadOnly KnownGenerics As Type() = {GetType(List(Of )), GetType(Dictionary(Of ,)), GetType(KeyValuePair(Of ,)),
        GetType(EqualityComparer(Of )).Assembly.GetType("System.Collections.Generic.GenericEqualityComparer`1"),
        GetType(EqualityComparer(Of )).Assembly.GetType("System.Collections.Generic.ObjectEqualityComparer`1")}

    Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
        Dim found As Type = Type.GetType(typeName & ", " & assemblyName, False)
        If found Is Nothing OrElse Not IsKnown(found) Then
            Throw New SerializationException("The file holds a type that is not read: " & typeName)
        End If
        Return found
    End Function

    Private Shared Function IsKnown(t As Type) As Boolean
        If t.IsArray Then Return IsKnown(t.GetElementType())
        If t.IsGenericType Then
            Return KnownGenerics.Contains(t.GetGenericTypeDefinition()) AndAlso t.GetGenericArguments().All(AddressOf IsKnown)
        End If
        Return t.Assembly Is GetType(KnownTypesBinder).Assembly OrElse t.IsPrimitive OrElse t.IsEnum OrElse
            t Is GetType(String) OrElse t Is GetType(Decimal) OrElse t Is GetType(DateTime) OrElse t Is GetType(Color) OrElse t Is GetType(Size) OrElse t Is GetType(Point)
    End Function
End Class
