' Stand-in for the school's SQL Server, which can't be had here. It listens on 127.0.0.1 and speaks the
' part of TDS 7.4 that Mono's System.Data.SqlClient uses for the program's calls: PRELOGIN (encryption
' not supported), LOGIN7 (any login is accepted: sign-in is not rebuilt) and RPC requests for the stored
' procedures RetornaCiclosVigentes and Consultas_Evaluacion_Docente, answered from CSV files, one per
' table with a header row of column names, read at each call.
' Uso: ServidorSQL.exe <puerto> <carpeta de datos>
Public Module ServidorSQL

    ' Latin1_General_CI_AS: LCID 1033, ignoring case, kana type and width; no SQL sort id.
    Private ReadOnly Intercalacion As Byte() = {&H9, &H4, &HD0, &H0, &H0}

    Sub Main(args As String())
        Dim escucha As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        escucha.Start()
        Atender(escucha, args(1))
    End Sub

    ''' <summary>
    ''' Atiende conexión tras conexión, cada una en su propio hilo, con los datos de la carpeta.
    ''' </summary>
    Public Sub Atender(escucha As TcpListener, carpeta As String)
        Do
            Dim cliente = escucha.AcceptTcpClient()
            Dim hilo As New Thread(Sub() Sesion(cliente, carpeta))
            hilo.IsBackground = True
            hilo.Start()
        Loop
    End Sub

    Private Sub Sesion(cliente As TcpClient, carpeta As String)
        Using cliente
            Try
                Dim red = cliente.GetStream()
                Dim tipo As Byte
                Dim mensaje = LeerMensaje(red, tipo)
                While mensaje IsNot Nothing
                    Select Case tipo
                        Case 18 : Enviar(red, New Byte() {0, 0, 16, 0, 6, 1, 0, 22, 0, 1, 4, 0, 23, 0, 1, &HFF, 11, 0, 0, 0, 0, 0, 2, 0})
                        Case 16 : Enviar(red, Login())
                        Case 3 : Enviar(red, Rpc(New BinaryReader(New MemoryStream(mensaje), Encoding.Unicode), carpeta))
                        Case Else : Exit While
                    End Select
                    mensaje = LeerMensaje(red, tipo)
                End While
            Catch ex As Exception
                ' A broken or closed connection ends only this session.
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Reads the packets of one message up to the one marked end of message; Nothing when the client closed.
    ''' </summary>
    Private Function LeerMensaje(red As Stream, ByRef tipo As Byte) As Byte()
        Dim mensaje As New MemoryStream()
        Dim cabecera(7) As Byte
        Do
            If Not Leer(red, cabecera) Then Return Nothing
            tipo = cabecera(0)
            Dim cuerpo(cabecera(2) * 256 + cabecera(3) - 9) As Byte
            If Not Leer(red, cuerpo) Then Return Nothing
            mensaje.Write(cuerpo, 0, cuerpo.Length)
        Loop Until (cabecera(1) And 1) = 1
        Return mensaje.ToArray()
    End Function

    Private Function Leer(red As Stream, bufer As Byte()) As Boolean
        Dim leidos = 0
        While leidos < bufer.Length
            Dim n = red.Read(bufer, leidos, bufer.Length - leidos)
            If n = 0 Then Return False
            leidos += n
        End While
        Return True
    End Function

    ''' <summary>
    ''' Sends a tabular response in packets of at most 4096 bytes, the packet size agreed at login.
    ''' </summary>
    Private Sub Enviar(red As Stream, datos As Byte())
        Dim inicio = 0
        Do
            Dim largo = Math.Min(4088, datos.Length - inicio)
            Dim ultimo = inicio + largo = datos.Length
            red.Write(New Byte() {4, If(ultimo, 1, 0), (largo + 8) >> 8, (largo + 8) And 255, 0, 0, 1, 0}, 0, 8)
            red.Write(datos, inicio, largo)
            inicio += largo
        Loop Until inicio = datos.Length
    End Sub

    Private Function Login() As Byte()
        Dim salida As New MemoryStream()
        Dim w As New BinaryWriter(salida)
        ' ENVCHANGE of the collation, from which the client takes the encoding of CHAR parameters, and of the packet size.
        Token(w, &HE3, New Byte() {7, 5}, Intercalacion, New Byte() {0})
        Token(w, &HE3, New Byte() {4}, BVarChar("4096"), BVarChar("4096"))
        ' LOGINACK: interface T-SQL, TDS 7.4, program name and version.
        Token(w, &HAD, New Byte() {1, &H74, 0, 0, 4}, BVarChar("ServidorSQL"), New Byte() {11, 0, 0, 0})
        Done(w, &HFD, 0, 0)
        Return salida.ToArray()
    End Function

    Private Function Rpc(r As BinaryReader, carpeta As String) As Byte()
        r.ReadBytes(r.ReadInt32() - 4)
        Dim procedimiento = New String(r.ReadChars(r.ReadUInt16()))
        r.ReadUInt16()
        ' Parameters of the CHAR, VARCHAR, NCHAR and NVARCHAR types: name, status, type, size, collation, value.
        Dim parametros As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        While r.BaseStream.Position < r.BaseStream.Length
            Dim nombre = New String(r.ReadChars(r.ReadByte()))
            r.ReadByte()
            Dim tipo = r.ReadByte()
            r.ReadUInt16()
            Dim cotejo = r.ReadBytes(5)
            Dim datos = r.ReadBytes(r.ReadUInt16())
            If tipo = &HE7 OrElse tipo = &HEF Then
                parametros(nombre) = Encoding.Unicode.GetString(datos)
            Else
                Dim pagina = New CultureInfo(BitConverter.ToInt32(cotejo, 0) And &HFFFFF).TextInfo.ANSICodePage
                parametros(nombre) = Encoding.GetEncoding(pagina).GetString(datos)
            End If
        End While

        Dim salida As New MemoryStream()
        Dim w As New BinaryWriter(salida)
        Dim estado = 0
        Select Case procedimiento
            Case "RetornaCiclosVigentes"
                Dim ciclos = LeerTabla(carpeta, "ciclos")
                Dim vigente = Array.IndexOf(ciclos(0), "vigente")
                Resultado(w, ciclos, {"cicloEscolar", "periodo"}, Function(fila) fila(vigente) = "1")
            Case "Consultas_Evaluacion_Docente"
                For Each nombre In [Enum].GetNames(GetType(evaluacion))
                    Dim tabla = LeerTabla(carpeta, nombre)
                    Dim ciclo = Array.IndexOf(tabla(0), "cicloEscolar")
                    Dim periodo = Array.IndexOf(tabla(0), "periodo")
                    Resultado(w, tabla, tabla(0), Function(fila) IgualChar(fila(ciclo), parametros("@ciclo")) AndAlso IgualChar(fila(periodo), parametros("@periodo")))
                Next
            Case Else
                ' ERROR 2812, state 1, class 16: message, server name, procedure name, line.
                Dim mensaje = $"Could not find stored procedure '{procedimiento}'."
                Token(w, &HAA, BitConverter.GetBytes(2812), New Byte() {1, 16}, BitConverter.GetBytes(CUShort(mensaje.Length)),
                      Encoding.Unicode.GetBytes(mensaje), BVarChar("ServidorSQL"), BVarChar(procedimiento), BitConverter.GetBytes(1))
                estado = 2
        End Select
        Done(w, &HFE, estado, 0)
        Return salida.ToArray()
    End Function

    ''' <summary>
    ''' CHAR values compare as SQL Server compares them under a case-insensitive collation: trailing spaces aside.
    ''' </summary>
    Private Function IgualChar(a As String, b As String) As Boolean
        Return String.Equals(a.TrimEnd(" "c), b.TrimEnd(" "c), StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' One table: its header row with the column names first, then its rows.
    ''' </summary>
    Private Function LeerTabla(carpeta As String, nombre As String) As List(Of String())
        Dim filas As New List(Of String())
        Using lector As New FileIO.TextFieldParser(Path.Combine(carpeta, nombre & ".csv"))
            lector.SetDelimiters(",")
            While Not lector.EndOfData
                filas.Add(lector.ReadFields())
            End While
        End Using
        Return filas
    End Function

    ''' <summary>
    ''' One result set: the named columns, as NVARCHAR(4000), of the table's rows that meet the condition.
    ''' </summary>
    Private Sub Resultado(w As BinaryWriter, tabla As List(Of String()), columnas As String(), condicion As Func(Of String(), Boolean))
        w.Write(CByte(&H81))
        w.Write(CUShort(columnas.Length))
        For Each columna In columnas
            w.Write(0)
            w.Write(CUShort(1))
            w.Write(CByte(&HE7))
            w.Write(CUShort(8000))
            w.Write(Intercalacion)
            w.Write(BVarChar(columna))
        Next
        Dim indices = columnas.Select(Function(c) Array.IndexOf(tabla(0), c)).ToArray()
        Dim filas = tabla.Skip(1).Where(condicion).ToList()
        For Each fila In filas
            w.Write(CByte(&HD1))
            For Each i In indices
                Dim valor = Encoding.Unicode.GetBytes(fila(i))
                w.Write(CUShort(valor.Length))
                w.Write(valor)
            Next
        Next
        ' DONEINPROC: more results follow, with the row count.
        Done(w, &HFF, &H11, filas.Count)
    End Sub

    Private Sub Token(w As BinaryWriter, tipo As Byte, ParamArray partes As Byte()())
        Dim contenido = partes.SelectMany(Function(p) p).ToArray()
        w.Write(tipo)
        w.Write(CUShort(contenido.Length))
        w.Write(contenido)
    End Sub

    Private Sub Done(w As BinaryWriter, tipo As Byte, estado As Integer, filas As Long)
        w.Write(tipo)
        w.Write(CUShort(estado))
        w.Write(CUShort(&HC1))
        w.Write(filas)
    End Sub

    Private Function BVarChar(texto As String) As Byte()
        Return New Byte() {CByte(texto.Length)}.Concat(Encoding.Unicode.GetBytes(texto)).ToArray()
    End Function

End Module
