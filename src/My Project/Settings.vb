Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Reemplaza en tiempo de ejecución la cadena de conexión de la configuración.
        ''' </summary>
        Public WriteOnly Property ChangeConnectionString() As String
            Set(value As String)
                Me("ConnectionString") = value
            End Set
        End Property

    End Class

End Namespace
