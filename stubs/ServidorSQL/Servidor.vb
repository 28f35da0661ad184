' Stand-in for SQL Server, which can't be had here. It listens on loopback, speaks as much of TDS
' 7.4 as SqlClient uses (no encryption), and hands each statement and stored procedure to
' PostgreSQL, where esquema.sql holds the tables and the procedures.
'   dotnet ServidorSQL.dll <port> <PostgreSQL connection string>
Imports System.Globalization
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading
Imports NpgsqlTypes

Module Servidor

    Sub Main(args As String())
        Dim oyente As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        oyente.Start()
        Console.WriteLine("ServidorSQL escuchando en 127.0.0.1:" & args(0))
        Do
            Dim cliente As TcpClient = oyente.AcceptTcpClient()
            Dim sesion As New Sesion(cliente, args(1))
            Dim hilo As New Thread(AddressOf sesion.Atender) With {.IsBackground = True}
            hilo.Start()
        Loop
    End Sub

End Module

''' <summary>
''' One client connection, with its own PostgreSQL connection.
''' </summary>
Public Class Sesion
    Private Const SP_EXECUTESQL As Integer = 10
    Private ReadOnly cliente As TcpClient
    Private ReadOnly flujo As NetworkStream
    Private ReadOnly cadenaPg As String
    Private pg As NpgsqlConnection
    Private tamanoPaquete As Integer = 4096

    Public Sub New(cliente As TcpClient, cadenaPg As String)
        Me.cliente = cliente
        Me.flujo = cliente.GetStream()
        Me.cadenaPg = cadenaPg
    End Sub

    Public Sub Atender()
        Try
            Do
                Dim tipo As Byte
                Dim mensaje As Byte() = LeerMensaje(tipo)
                If mensaje Is Nothing Then Exit Do
                Select Case tipo
                    Case &H12 : Enviar(RespuestaPrelogin())
                    Case &H10 : Enviar(IniciarSesion(mensaje))
                    Case &H1 : Enviar(EjecutarLote(mensaje))
                    Case &H3 : Enviar(EjecutarRpc(mensaje))
                    Case &H6
                        Dim e As New EscritorTds()
                        e.Fin(EscritorTds.DONE, EscritorTds.ATENCION, 0)
                        Enviar(e.Contenido())
                End Select
            Loop
        Catch ex As IOException
        Finally
            pg?.Dispose()
            cliente.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Joins the packets of one message until the one marked end of message; Nothing once the
    ''' client has closed the connection.
    ''' </summary>
    Private Function LeerMensaje(ByRef tipo As Byte) As Byte()
        Dim mensaje As New MemoryStream()
        Do
            Dim encabezado As Byte() = LeerExacto(8)
            If encabezado Is Nothing Then Return Nothing
            tipo = encabezado(0)
            Dim largo As Integer = (CInt(encabezado(2)) << 8) Or encabezado(3)
            Dim cuerpo As Byte() = LeerExacto(largo - 8)
            If cuerpo Is Nothing Then Return Nothing
            mensaje.Write(cuerpo, 0, cuerpo.Length)
            If (encabezado(1) And 1) = 1 Then Return mensaje.ToArray()
        Loop
    End Function

    Private Function LeerExacto(cantidad As Integer) As Byte()
        Dim datos(cantidad - 1) As Byte
        Dim leidos As Integer = 0
        While leidos < cantidad
            Dim n As Integer = flujo.Read(datos, leidos, cantidad - leidos)
            If n = 0 Then Return Nothing
            leidos += n
        End While
        Return datos
    End Function

    ''' <summary>
    ''' Sends a tabular response in packets no larger than the packet size agreed at login.
    ''' </summary>
    Private Sub Enviar(datos As Byte())
        Dim numero As Byte = 1
        Dim inicio As Integer = 0
        Do
            Dim largo As Integer = Math.Min(tamanoPaquete - 8, datos.Length - inicio)
            Dim ultimo As Boolean = inicio + largo >= datos.Length
            Dim total As Integer = largo + 8
            Dim encabezado As Byte() = {4, CByte(If(ultimo, 1, 0)), CByte(total >> 8), CByte(total And &HFF), 0, 51, numero, 0}
            flujo.Write(encabezado, 0, 8)
            flujo.Write(datos, inicio, largo)
            inicio += largo
            numero = CByte((numero + 1) Mod 256)
            If ultimo Then Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' VERSION, ENCRYPTION (not supported, so nothing is encrypted), INSTOPT, THREADID and MARS.
    ''' </summary>
    Private Function RespuestaPrelogin() As Byte()
        Dim opciones As Byte()() = {New Byte() {16, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim e As New EscritorTds()
        Dim desplazamiento As Integer = opciones.Length * 5 + 1
        For i As Integer = 0 To opciones.Length - 1
            e.Bytes(New Byte() {CByte(i), CByte(desplazamiento >> 8), CByte(desplazamiento And &HFF), 0, CByte(opciones(i).Length)})
            desplazamiento += opciones(i).Length
        Next
        e.Bytes(New Byte() {&HFF})
        For Each opcion As Byte() In opciones
            e.Bytes(opcion)
        Next
        Return e.Contenido()
    End Function

    ''' <summary>
    ''' Takes the packet size from LOGIN7, opens the PostgreSQL connection and answers with the
    ''' database, collation and packet size, LOGINACK and DONE. User and password are not checked.
    ''' </summary>
    Private Function IniciarSesion(login As Byte()) As Byte()
        tamanoPaquete = BitConverter.ToInt32(login, 8)
        pg = New NpgsqlConnection(cadenaPg)
        pg.Open()
        Dim e As New EscritorTds()
        e.CambioEntorno(1, pg.Database, "master")
        e.CambioIntercalacion()
        e.AceptarSesion()
        e.CambioEntorno(4, tamanoPaquete.ToString(), "4096")
        e.Fin(EscritorTds.DONE, 0, 0)
        Return e.Contenido()
    End Function

    Private Function EjecutarLote(mensaje As Byte()) As Byte()
        Dim lector As New LectorTds(mensaje)
        lector.SaltarEncabezados()
        Dim sql As String = lector.Texto(lector.Restan \ 2)
        Dim e As New EscritorTds()
        Try
            Dim filas As Integer = Ejecutar(TraducirSql(sql), New Dictionary(Of String, Object), e, EscritorTds.DONE)
            e.Fin(EscritorTds.DONE, EscritorTds.CON_CUENTA, filas)
        Catch ex As Exception When TypeOf ex Is NpgsqlException OrElse TypeOf ex Is NotSupportedException
            e.ErrorSql(ex.Message, "")
            e.Fin(EscritorTds.DONE, EscritorTds.CON_ERROR, 0)
        End Try
        Return e.Contenido()
    End Function

    ''' <summary>
    ''' sp_executesql (by its procedure id or name) runs its @stmt with the named values; any other
    ''' name is a stored procedure, called with the parameters that came.
    ''' </summary>
    Private Function EjecutarRpc(mensaje As Byte()) As Byte()
        Dim lector As New LectorTds(mensaje)
        Dim e As New EscritorTds()
        Dim procedimiento As String = ""
        Try
            lector.SaltarEncabezados()
            Dim largoNombre As Integer = lector.UInt16()
            If largoNombre = &HFFFF Then
                If lector.UInt16() <> SP_EXECUTESQL Then Throw New NotSupportedException("Solo se admite sp_executesql por su número")
                procedimiento = "sp_executesql"
            Else
                procedimiento = lector.Texto(largoNombre)
            End If
            lector.UInt16()

            Dim posicionales As New List(Of Object)
            Dim parametros As New Dictionary(Of String, Object)
            While lector.Restan > 0
                Dim nombre As String = lector.Texto(lector.Byte1())
                lector.Byte1()
                Dim valor As Object = lector.Valor()
                If nombre = "" Then posicionales.Add(valor) Else parametros(nombre) = valor
            End While

            Dim filas As Integer
            If procedimiento.ToLowerInvariant() = "sp_executesql" Then
                filas = Ejecutar(TraducirSql(CStr(posicionales(0))), parametros, e, EscritorTds.DONEINPROC)
            Else
                filas = EjecutarProcedimiento(procedimiento, parametros, e)
            End If
            e.EstadoRetorno(0)
            e.Fin(EscritorTds.DONEPROC, EscritorTds.CON_CUENTA, filas)
        Catch ex As Exception When TypeOf ex Is NpgsqlException OrElse TypeOf ex Is NotSupportedException
            e.ErrorSql(ex.Message, procedimiento)
            e.Fin(EscritorTds.DONEPROC, EscritorTds.CON_ERROR, 0)
        End Try
        Return e.Contenido()
    End Function

    ''' <summary>
    ''' Runs a statement and writes each result set; returns the rows a statement without results
    ''' changed.
    ''' </summary>
    Private Function Ejecutar(sql As String, parametros As Dictionary(Of String, Object), e As EscritorTds, tokenFin As Byte) As Integer
        Using comando As New NpgsqlCommand(sql, pg)
            AgregarParametros(comando, parametros)
            Using lector As NpgsqlDataReader = comando.ExecuteReader()
                Do
                    If lector.FieldCount > 0 Then e.Resultado(lector, tokenFin)
                Loop While lector.NextResult()
                Return Math.Max(lector.RecordsAffected, 0)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Each procedure is a PostgreSQL function whose parameters are named p_ and the SQL Server
    ''' name, and which returns one refcursor for each result set. A parameter that did not come
    ''' takes the function's default.
    ''' </summary>
    Private Function EjecutarProcedimiento(nombre As String, parametros As Dictionary(Of String, Object), e As EscritorTds) As Integer
        Dim argumentos As New List(Of String)
        For Each parametro As String In parametros.Keys
            argumentos.Add(String.Format("p_{0} => {1}", parametro.TrimStart("@"c), parametro))
        Next
        Dim cursores As New List(Of String)
        Using transaccion As NpgsqlTransaction = pg.BeginTransaction()
            Using comando As New NpgsqlCommand(String.Format("SELECT * FROM {0}({1})", nombre, String.Join(", ", argumentos)), pg, transaccion)
                AgregarParametros(comando, parametros)
                Using lector As NpgsqlDataReader = comando.ExecuteReader()
                    While lector.Read()
                        cursores.Add(lector.GetString(0))
                    End While
                End Using
            End Using
            Dim filas As Integer = 0
            For Each cursor As String In cursores
                Using comando As New NpgsqlCommand(String.Format("FETCH ALL FROM ""{0}""", cursor.Replace("""", """""")), pg, transaccion)
                    Using lector As NpgsqlDataReader = comando.ExecuteReader()
                        filas = e.Resultado(lector, EscritorTds.DONEINPROC)
                    End Using
                End Using
            Next
            transaccion.Commit()
            Return filas
        End Using
    End Function

    ''' <summary>
    ''' Values go to PostgreSQL as text of unknown type, so that each takes the type its place in
    ''' the statement gives it, as SQL Server converts them.
    ''' </summary>
    Private Sub AgregarParametros(comando As NpgsqlCommand, parametros As Dictionary(Of String, Object))
        For Each parametro In parametros
            Dim valor As Object = parametro.Value
            Dim texto As Object
            If valor Is DBNull.Value Then
                texto = DBNull.Value
            ElseIf TypeOf valor Is Date Then
                texto = CDate(valor).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
            ElseIf TypeOf valor Is Boolean Then
                texto = If(CBool(valor), "1", "0")
            Else
                texto = Convert.ToString(valor, CultureInfo.InvariantCulture)
            End If
            comando.Parameters.Add(New NpgsqlParameter(parametro.Key, NpgsqlDbType.Unknown) With {.Value = texto})
        Next
    End Sub

    ''' <summary>
    ''' The T-SQL forms that MSQL's statements use and PostgreSQL lacks: SELECT [DISTINCT] TOP n
    ''' becomes a LIMIT n at the end.
    ''' </summary>
    Public Shared Function TraducirSql(sql As String) As String
        Dim top As Match = Regex.Match(sql, "^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s+(\d+)\s", RegexOptions.IgnoreCase)
        If Not top.Success Then Return sql
        Return top.Groups(1).Value & sql.Substring(top.Length).TrimEnd().TrimEnd(";"c) & " LIMIT " & top.Groups(2).Value
    End Function
End Class
