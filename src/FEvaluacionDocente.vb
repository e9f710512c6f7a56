Public Class FEvaluacionDocente

    Private grupoActual As Grupo
    Private DTCiclosVigentes As DataTable
    Dim obj_maestrosxgrupo As MaestroXGrupo


    Public Sub New(ByVal conexion As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        My.Settings.ChangeConnectionString = conexion
        ' Both settings and the query class get the connection string here, before the Load event
        ' runs its first query.
        ConsultasSQL.sqlconexion = conexion

    End Sub

#Region "Métodos del Formulario"

    Private Sub FEvaluacionDocente_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' MostrarPeriodos and IniciarProceso both loop over this table, so it has to be loaded
        ' before either one runs.
        DTCiclosVigentes = ConsultasSQL.ObtenerCiclosVigentes()

        MostrarPeriodos()

    End Sub

    Private Sub b_iniciar_Click(sender As Object, e As EventArgs) Handles b_iniciar.Click

        '1.- Validar que se hayan mostrado los datos de cada uno de los controles
        MostrarDGVS()

        '2.- Se obtiene la información de cada uno de los ciclos vigentes
        IniciarProceso()

    End Sub

    Private Sub b_exportar_grupos_Click(sender As Object, e As EventArgs) Handles btnExGrupos.Click

        Try

            MostrarPanelEspera(True, True)

            If (dgvGrupos.RowCount > 0) Then

                Dim _CExcel As New CExcel.FExcel2()
                _CExcel.ExportarDatosExcel(Me.dgvGrupos, "Grupos", "GRUPOS", 1, "Grupos")
                _CExcel = Nothing

            End If

            ' The Catch skips this line, so after a failed export the button stays visible and the
            ' user can retry.
            btnExGrupos.Visible = False

        Catch ex As Exception

            MessageBox.Show("Ocurrió un error al tratar de exportar el archivo. Por favor, intentelo de nuevo.")

        Finally

            MostrarPanelEspera(False)

        End Try

    End Sub

    Private Sub b_exportar_inscripcion_Click(sender As Object, e As EventArgs) Handles btnExInscrpcion.Click

        Try

            MostrarPanelEspera(True, True)

            If (dgvInscripcion.RowCount > 0) Then

                Dim _CExcel As New CExcel.FExcel2()
                _CExcel.ExportarDatosExcel(Me.dgvInscripcion, "Inscripción", "INSCRIPCIÓN", 1, "Inscripcion")
                _CExcel = Nothing

            End If

            btnExInscrpcion.Visible = False

        Catch ex As Exception

            MessageBox.Show("Ocurrió un error al tratar de exportar el archivo. Por favor, intentelo de nuevo.")

        Finally

            MostrarPanelEspera(False)

        End Try

    End Sub

    Private Sub b_exportar_materias_Click(sender As Object, e As EventArgs) Handles btnExMaterias.Click

        Try

            MostrarPanelEspera(True, True)

            If (dgvMaterias.RowCount > 0) Then

                Dim _CExcel As New CExcel.FExcel2()
                _CExcel.ExportarDatosExcel(Me.dgvMaterias, "Materias", "MATERIAS", 1, "Materias")
                _CExcel = Nothing

            End If

            btnExMaterias.Visible = False

        Catch ex As Exception

            MessageBox.Show("Ocurrió un error al tratar de exportar el archivo. Por favor, intentelo de nuevo.")

        Finally

            MostrarPanelEspera(False)

        End Try

    End Sub

    Private Sub b_exportar_maestros_Click(sender As Object, e As EventArgs) Handles btnExMaestros.Click

        Try

            MostrarPanelEspera(True, True)

            If (dgvMaestros.RowCount > 0) Then

                Dim _CExcel As New CExcel.FExcel2()
                _CExcel.ExportarDatosExcel(Me.dgvMaestros, "Maestros", "MAESTROS", 1, "Maestros")
                _CExcel = Nothing

            End If

            btnExMaestros.Visible = False

        Catch ex As Exception

            MessageBox.Show("Ocurrió un error al tratar de exportar el archivo. Por favor, intentelo de nuevo.")

        Finally

            MostrarPanelEspera(False)

        End Try

    End Sub

    Private Sub b_exportar_maestrosxgrupo_Click(sender As Object, e As EventArgs) Handles bExMatxGpo.Click

        Try

            MostrarPanelEspera(True, True)

            If (dgvMatXGpo.RowCount > 0) Then

                Dim _CExcel As New CExcel.FExcel2()
                _CExcel.ExportarDatosExcel(Me.dgvMatXGpo, "MaestrosxGrupo", "MAESTROSXGRUPO", 1, "MaestrosxGrupo")
                _CExcel = Nothing

            End If

            bExMatxGpo.Visible = False

        Catch ex As Exception

            MessageBox.Show("Ocurrió un error al tratar de exportar el archivo. Por favor, intentelo de nuevo.")

        Finally

            MostrarPanelEspera(False)

        End Try

    End Sub

    Private Sub IniciarProceso()

        'Se despliega el mensaje para espera.
        Me.MostrarPanelEspera(True)

        ' The rows of an earlier run are removed first; then rows from every current cycle are
        ' appended to the same five grids, one cycle after another.
        For Each dgv As DataGridView In {dgvGrupos, dgvInscripcion, dgvMaterias, dgvMaestros, dgvMatXGpo}
            dgv.Rows.Clear()
        Next
        For Each rowCiclo As DataRow In DTCiclosVigentes.Rows
            MostrarInformacionXCiclo(rowCiclo("cicloEscolar"), rowCiclo("periodo"))
        Next

        'Mostrar DGVs
        MostrarDGVS()

        'Se quita el mensaje de espera
        Me.MostrarPanelEspera(False)

    End Sub

    Private Sub MostrarInformacionXCiclo(ciclo As String, periodo As String)

        '1.- Consultar la información de la evaluación docente del ciclo
        Dim DSData As DataSet = ConsultarEvaluacionDocente(ciclo, periodo)
        ' Nothing means a message was already shown. Only this cycle is skipped and the loop goes
        ' on with the next one.
        If (DSData Is Nothing) Then Exit Sub

        '2.- Generar listado de grupos con la informacion de la consulta en el DT        
        Dim listadoGrupos As List(Of Grupo) = GenerarListaDeGrupos(DSData.Tables(evaluacion.grupos))

        'Realizar validaciones
        If (Not ValidarInformacion(DSData, listadoGrupos, ciclo, periodo)) Then Exit Sub

        '3.- Mostrar en DGVs la informacion 
        InsertarGruposEnDGVGrupos(listadoGrupos)

        ' The result-set order is fixed, as evaluacion lists it; the groups are shown through the
        ' Grupo list.
        InsertarDTEnDGV(DSData.Tables(evaluacion.inscritos), Me.dgvInscripcion)
        InsertarDTEnDGV(DSData.Tables(evaluacion.materias), Me.dgvMaterias)

        InsertarDTEnDGV(DSData.Tables(evaluacion.maestros), Me.dgvMaestros)
        InsertarDTEnDGV(DSData.Tables(evaluacion.maestrosxgrupo), Me.dgvMatXGpo)

    End Sub

    Private Function ConsultarEvaluacionDocente(ciclo As String, periodo As String) As DataSet

        Try
            Dim DSDatos As DataSet = ConsultasSQL.ObtenerEvaluacionDocente(ciclo, periodo)
            ' Rows(0) is read only after the check that rows exist. A first cell of "-1" is
            ' treated as a query error, not as data.
            If (DSDatos.Tables.Count = 0 OrElse DSDatos.Tables(0).Rows.Count = 0) Then

                MessageBox.Show(String.Format("No se encontraron datos para el ciclo escolar {0} - {1}.", ciclo, periodo), "SIN RESULTADOS", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Return Nothing

            ElseIf (DSDatos.Tables(0).Rows(0)(0).ToString() = "-1") Then

                MessageBox.Show(String.Format("Ocurrió un error en la consulta para el ciclo escolar {0} - {1}.", ciclo, periodo), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return Nothing

            Else

                Return DSDatos

            End If
        Catch ex As Exception

            MessageBox.Show(String.Format("Ocurrió un error en la consulta para el ciclo escolar {0} - {1}.", ciclo, periodo), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return Nothing

        End Try

    End Function

    Private Function ValidarInformacion(DS As DataSet, listadoGrupos As List(Of Grupo), ciclo As String, periodo As String) As Boolean

        Dim Validar = Function(DT As DataTable) (DT IsNot Nothing AndAlso DT.Rows.Count > 0)

        ' The cycle is accepted only when all five tables have rows and at least one group was
        ' built.
        Dim Valido As Boolean = (DS IsNot Nothing AndAlso Validar(DS.Tables(evaluacion.inscritos)) AndAlso
                                 Validar(DS.Tables(evaluacion.materias)) AndAlso Validar(DS.Tables(evaluacion.grupos)) AndAlso
                                 Validar(DS.Tables(evaluacion.maestros)) AndAlso Validar(DS.Tables(evaluacion.maestrosxgrupo)) AndAlso
                                 listadoGrupos IsNot Nothing) And
                                 (listadoGrupos.Count > 0)

        If (Not Valido) Then
            MessageBox.Show(String.Format("No existen datos suficientes para poder realizar el proceso para el ciclo {0} - {1}", ciclo, periodo), "INFORMACIÓN INCOMPLETA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Return Valido

    End Function

    Private Function GenerarListaDeGrupos(dtGrupos As DataTable) As List(Of Grupo)

        Dim listaGrupos As New List(Of Grupo)

        For Each row As DataRow In dtGrupos.Rows
            InsertaListaGrupos(listaGrupos, row)
        Next

        Return listaGrupos
    End Function

    Private Sub InsertarGruposEnDGVGrupos(listaGrupos As List(Of Grupo))

        For Each itemGrupo As Grupo In listaGrupos
            ' The argument order must match the designer columns: ClaveMateria, ClaveGrupo,
            ' HORARIO, ClaveEscuela, CicloEscolar, Periodo.
            dgvGrupos.Rows.Add(itemGrupo.ClaveMateria, itemGrupo.ClaveGrupo, itemGrupo.Horario, itemGrupo.ClaveEscuela, itemGrupo.CicloEscolar, itemGrupo.Periodo)
        Next

    End Sub

    Private Sub InsertarDTEnDGV(dt As DataTable, dgv As DataGridView)

        'Si el DGV no tiene los encabezados o en DGV no tiene columnas, generarlas, por primera vez
        If (Not dgv.ColumnHeadersVisible OrElse dgv.Columns.Count = 0) Then
            Me.AsignarEncabezadosDesdeDT(dt, dgv)
        End If

        For Each rowData As DataRow In dt.Rows
            ' ItemArray is placed by position, so every cycle's table must keep the same column
            ' count and order as the first.
            dgv.Rows.Add(rowData.ItemArray)
        Next

    End Sub

    Private Sub InsertaListaGrupos(ByRef lista As List(Of Grupo), row As DataRow)

        ' Each of these column names must exist in the groups table, including "horario (texto
        ' libre)" written exactly. A missing name throws.
        Dim nuevoGrupo As New Grupo(row("claveMateria"), row("claveGrupo"), row("no_grupo"), row("maestro"), row("horario (texto libre)"), row("claveEscuela"), row("cicloEscolar"), row("periodo"))

        'Verificar que el grupo no se encuentra en la lista
        If (Not lista.Any(Function(g) g.EsIgualA(nuevoGrupo))) Then lista.Add(nuevoGrupo)

    End Sub

#End Region


#Region "Métodos de Forma"

    ''' <summary>
    ''' Se concatenan los ciclos y periodos y se muestran en el GroupBox
    ''' </summary>
    Private Sub MostrarPeriodos()

        Dim listaCiclosPeriodo As New List(Of String)

        For Each row As DataRow In DTCiclosVigentes.Rows
            listaCiclosPeriodo.Add($"{row("cicloEscolar")} - {row("periodo")}")
        Next

        ' For example, rows ("C1", "1") and ("C1", "2") display as "C1 - 1, C1 - 2".
        lbCicloPeriodo.Text = String.Join(", ", listaCiclosPeriodo)

    End Sub

    ''' <summary>
    ''' Mostrar Panel de Espera de Carga y Desabilita Botón para Generar Proceso
    ''' </summary>
    ''' <param name="mostrar">Indica si se desplegará el panel of no</param>
    ''' <param name="exportar">Indica si es el despliegue de la leyenda para exportar o para generar informacion</param>
    Private Sub MostrarPanelEspera(ByVal mostrar As Boolean, Optional ByVal exportar As Boolean = False)

        If (mostrar) Then
            ' The exportar flag only chooses the wait text. b_iniciar is disabled in both cases.
            lbEspera.Text = If(exportar, "Espere, realizando exportación de datos.....", "Espere, Generando Datos . . .")
        Else
            lbEspera.Text = ""
        End If

        b_iniciar.Enabled = Not mostrar
        lbEspera.Visible = mostrar

        ' The work runs on the UI thread with no message pumping, so without Refresh the wait
        ' label would not paint until the work had finished.
        b_iniciar.Refresh()
        lbEspera.Refresh()

    End Sub

    ''' <summary>
    ''' Cambia el estado de la visibilidad de los DGVS dependiendo de la 
    ''' información que contengan y actualiza el número  de registros 
    ''' de cada DGV
    ''' </summary>
    Private Sub MostrarDGVS()

        MostrarDGV(dgvGrupos, btnExGrupos, lbGrupos)
        MostrarDGV(dgvInscripcion, btnExInscrpcion, lbInscripcion)
        MostrarDGV(dgvMaestros, btnExMaestros, lbMaestros)
        MostrarDGV(dgvMaterias, btnExMaterias, lbMaterias)
        MostrarDGV(dgvMatXGpo, bExMatxGpo, lbMatXGpo)

    End Sub

    Private Sub MostrarDGV(ByRef dgv As DataGridView, btn As Button, lb As Label)

        'Si tiene informacion

        Dim IsInfo As Boolean = (dgv IsNot Nothing AndAlso dgv.RowCount > 0)

        'Cambiar Visibilidad
        dgv.Visible = IsInfo
        btn.Visible = IsInfo
        lb.Text = dgv.RowCount.ToString()

    End Sub

    Sub AsignarEncabezadosDesdeDT(ByVal dt As DataTable, dgv As DataGridView)

        ' Existing columns are removed first, so the grid's columns match the DataTable exactly.
        dgv.Columns.Clear()

        For Each dc As DataColumn In dt.Columns
            Dim columna As New DataGridViewTextBoxColumn()
            columna.Name = dc.ColumnName
            columna.HeaderText = dc.ColumnName
            columna.DataPropertyName = dc.ColumnName
            dgv.Columns.Add(columna)
        Next

    End Sub

#End Region

End Class
