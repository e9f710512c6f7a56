''' <summary>
''' Runs the form on a connection string taken from settings.
''' </summary>
Module Inicio

    Sub Main()
        Application.Run(New FEvaluacionDocente(My.Settings.ConnectionString))
    End Sub

End Module
