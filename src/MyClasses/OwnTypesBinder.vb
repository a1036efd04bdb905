Imports System.Runtime.Serialization

Namespace Global.MyClasses

    ''' <summary>
    ''' Lets a BinaryFormatter make only the types that the program's own files hold: the program's
    ''' own types and the few framework types their graphs use (a generic one with such arguments).
    ''' Any other type stops the reading with a SerializationException.
    ''' </summary>
    Public Class OwnTypesBinder
        Inherits SerializationBinder

        Private Shared ReadOnly _FrameworkTypes As Type() = {GetType(String), GetType(ArrayList), GetType(List(Of )), GetType(Drawing.Point)}

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim t As Type = Type.GetType(typeName & ", " & assemblyName, False)
            If t Is Nothing OrElse Not IsAllowed(t) Then
                Throw New SerializationException("The file holds a type it may not hold: " & typeName)
            End If
            Return t
        End Function

        Private Shared Function IsAllowed(ByVal t As Type) As Boolean
            If t.IsGenericType AndAlso Not t.IsGenericTypeDefinition Then
                Return IsAllowed(t.GetGenericTypeDefinition) AndAlso t.GetGenericArguments.All(AddressOf IsAllowed)
            End If
            Return t.Assembly Is GetType(OwnTypesBinder).Assembly OrElse Array.IndexOf(_FrameworkTypes, t) >= 0
        End Function

    End Class

End Namespace
