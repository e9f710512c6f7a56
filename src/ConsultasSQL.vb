''' <summary>
''' Runs two stored procedures over the connection string in the shared sqlconexion field, which
''' must be set before either call; each call opens and disposes its own connection.
''' </summary>
Module ConsultasSQL
    'Declaramos las varibles para la conexion

    Public sqlconexion As String

    Friend Function ObtenerCiclosVigentes() As DataTable
        Dim DT As New DataTable
        Using cn As New SqlClient.SqlConnection(sqlconexion)
            Using cmd As New SqlClient.SqlCommand("RetornaCiclosVigentes", cn)
                cmd.CommandType = CommandType.StoredProcedure
                Using adp As New SqlClient.SqlDataAdapter(cmd)
                    ' Fill opens and closes the connection itself, since it starts closed.
                    adp.Fill(DT)
                End Using

            End Using
        End Using
        Return DT
    End Function


    Friend Function ObtenerEvaluacionDocente(ciclo As String, periodo As String) As DataSet

        Dim DS As New DataSet

        Using cn As New SqlClient.SqlConnection(sqlconexion)
            Using cmd As New SqlClient.SqlCommand("Consultas_Evaluacion_Docente", cn)
                cmd.CommandType = CommandType.StoredProcedure
                ' Allows 180 seconds instead of the default 30 for the procedure to finish.
                cmd.CommandTimeout = 180
                cmd.Parameters.Add("@ciclo", SqlDbType.Char, 9).Value = ciclo
                cmd.Parameters.Add("@periodo", SqlDbType.Char, 2).Value = periodo


                Using adp As New SqlClient.SqlDataAdapter(cmd)
                    cn.Open()
                    ' Fill adds one table to the DataSet for each result set the procedure
                    ' returns.
                    adp.Fill(DS)
                End Using
            End Using
        End Using
        Return DS
    End Function
End Module
