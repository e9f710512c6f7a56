' The jobs of FEvaluacionDocente run as a user runs them: the window is shown, its buttons clicked, its labels
' and exported workbooks read, against the SQL Server stand-in started here on a free port.
Public Class PruebasEvaluacionDocente
    Implements IDisposable

    Private ReadOnly avisos As New List(Of String)
    Private ReadOnly reloj As New Windows.Forms.Timer() With {.Interval = 100}
    Private ventana As FEvaluacionDocente

    ''' <summary>
    ''' Shows the window connected to a stand-in that serves the folder; a timer closes each message box it shows, keeping its caption.
    ''' </summary>
    Private Sub Abrir(Optional carpeta As String = "datos")
        AddHandler reloj.Tick, Sub()
                                   For Each aviso In Application.OpenForms.OfType(Of Form)().Where(Function(f) f IsNot ventana).ToList()
                                       avisos.Add(aviso.Text)
                                       aviso.Close()
                                   Next
                               End Sub
        reloj.Start()
        Dim escucha As New TcpListener(IPAddress.Loopback, 0)
        escucha.Start()
        Dim servidor As New Thread(Sub() ServidorSQL.ServidorSQL.Atender(escucha, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, carpeta)))
        servidor.IsBackground = True
        servidor.Start()
        ventana = New FEvaluacionDocente($"Data Source=127.0.0.1,{CType(escucha.LocalEndpoint, IPEndPoint).Port};User ID=prueba;Password=prueba")
        ventana.Show()
    End Sub

    ''' <summary>
    ''' Brings the control's tab to the front, as a user does before using it.
    ''' </summary>
    Private Function Ver(nombre As String) As Control
        Dim control = ventana.Controls.Find(nombre, True)(0)
        If TypeOf control.Parent Is TabPage Then CType(control.Parent.Parent, TabControl).SelectedTab = control.Parent
        Return control
    End Function

    Private Sub Clic(nombre As String)
        CType(Ver(nombre), Button).PerformClick()
    End Sub

    Private Shared ReadOnly Documentos As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

    <Fact>
    Public Sub AlAbrirMuestraLosCiclosVigentes()
        Abrir()
        Assert.Equal("2026-2027 - 1, 2026-2027 - 2", Ver("lab_ciclo_periodo").Text)
    End Sub

    <Fact>
    Public Sub GenerarLlenaLasCincoPestanasConCadaGrupoUnaVez()
        Abrir()
        ' Four group rows in the current cycles, one group with two teachers: three groups. A second click shows them again, not twice.
        For vez = 1 To 2
            Clic("b_iniciar")
            Assert.Equal({"3", "4", "3", "3", "4"}, {"lab_grupos", "lab_inscripcion", "lab_materias", "lab_maestros", "lab_maestrosxgrupo"}.Select(Function(n) Ver(n).Text))
        Next
        Assert.All({"grupos", "inscripcion", "materias", "maestros", "maestrosxgrupo"}, Sub(n) Assert.True(Ver("b_exportar_" & n).Visible))
        Assert.Empty(avisos)
    End Sub

    <Fact>
    Public Sub ExportarEscribeElLibroDeCadaPestanaYOcultaSuBoton()
        Abrir()
        Clic("b_iniciar")
        For Each n In {"grupos", "inscripcion", "materias", "maestros", "maestrosxgrupo"}
            Clic("b_exportar_" & n)
            Assert.False(Ver("b_exportar_" & n).Visible)
        Next
        For Each libro In {"Inscripcion", "Materias", "Maestros", "MaestrosxGrupo"}
            Assert.True(File.Exists(Path.Combine(Documentos, libro & ".xlsx")))
        Next
        Using libro As New XLWorkbook(Path.Combine(Documentos, "Grupos.xlsx"))
            Dim hoja = libro.Worksheet(1)
            Assert.Equal("Grupos", hoja.Name)
            Assert.Equal("GRUPOS", hoja.Cell(1, 1).GetText())
            Assert.Equal({"ClaveMateria", "ClaveGrupo", "HORARIO (texto libre)", "ClaveEscuela", "CicloEscolar", "Periodo"}, hoja.Row(2).Cells(1, 6).Select(Function(c) c.GetText()))
            Assert.Equal({"MAT101", "A", "LUN, MIE 7:00-9:00", "ESC1", "2026-2027", "1"}, hoja.Row(3).Cells(1, 6).Select(Function(c) c.GetText()))
            Assert.Equal(5, hoja.LastRowUsed().RowNumber())
        End Using
    End Sub

    <Fact>
    Public Sub ExportarQueFallaAvisaYConservaElBoton()
        Abrir()
        Clic("b_iniciar")
        ' A folder where the workbook goes: it can't be written.
        Dim destino = Path.Combine(Documentos, "Maestros.xlsx")
        File.Delete(destino)
        Directory.CreateDirectory(destino)
        Try
            Clic("b_exportar_maestros")
            Assert.Equal(1, avisos.Count)
            Assert.True(Ver("b_exportar_maestros").Visible)
        Finally
            Directory.Delete(destino)
        End Try
    End Sub

    <Fact>
    Public Sub GenerarOmiteElCicloSinResultadosYElIncompleto()
        ' C1 has no rows, C2 has no teachers, C3 is complete.
        Dim carpeta = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        File.WriteAllText(Path.Combine(carpeta, "ciclos.csv"), $"cicloEscolar,periodo,vigente{vbLf}C1,1,1{vbLf}C2,1,1{vbLf}C3,1,1")
        For Each tabla In {"inscritos", "materias", "grupos", "maestros", "maestrosxgrupo"}
            File.WriteAllText(Path.Combine(carpeta, tabla & ".csv"), $"claveMateria,claveGrupo,no_grupo,maestro,horario (texto libre),claveEscuela,cicloEscolar,periodo{vbLf}M,A,1,P,H,E,C3,1" &
                              If(tabla = "maestros", "", $"{vbLf}M,A,1,P,H,E,C2,1"))
        Next
        Abrir(carpeta)
        Clic("b_iniciar")
        Assert.Equal({"SIN RESULTADOS", "INFORMACIÓN INCOMPLETA"}, avisos)
        Assert.Equal({"1", "1"}, {Ver("lab_grupos").Text, Ver("lab_inscripcion").Text})
    End Sub

    <Fact>
    Public Sub GenerarConUnaConsultaQueFallaAvisaYPermiteReintentar()
        ' The server can't answer the query: its evaluation tables are missing.
        Dim carpeta = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        File.WriteAllText(Path.Combine(carpeta, "ciclos.csv"), $"cicloEscolar,periodo,vigente{vbLf}C1,1,1")
        Abrir(carpeta)
        Clic("b_iniciar")
        Assert.Equal({"ERROR"}, avisos)
        Assert.True(Ver("b_iniciar").Enabled)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Dispose()
        ventana.Dispose()
    End Sub

End Class
