' Stand-in for SQL Server (part of stubs/ServidorSQL): the pieces of the TDS 7.4 protocol that
' SqlClient uses, read from its messages and written back as tokens.
Imports System.Globalization

''' <summary>
''' Reads the values of one client message: little-endian numbers, UTF-16 text and the typed
''' parameter values of an RPC request.
''' </summary>
Public Class LectorTds
    Private ReadOnly datos As Byte()
    Public Posicion As Integer

    Public Sub New(datos As Byte())
        Me.datos = datos
    End Sub

    Public ReadOnly Property Restan As Integer
        Get
            Return datos.Length - Posicion
        End Get
    End Property

    Public Function Bytes(cantidad As Integer) As Byte()
        Dim parte(cantidad - 1) As Byte
        Array.Copy(datos, Posicion, parte, 0, cantidad)
        Posicion += cantidad
        Return parte
    End Function

    Public Function Byte1() As Byte
        Posicion += 1
        Return datos(Posicion - 1)
    End Function

    Public Function UInt16() As Integer
        Posicion += 2
        Return BitConverter.ToUInt16(datos, Posicion - 2)
    End Function

    Public Function Int32() As Integer
        Posicion += 4
        Return BitConverter.ToInt32(datos, Posicion - 4)
    End Function

    Public Function Texto(caracteres As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(caracteres * 2))
    End Function

    ''' <summary>
    ''' Skips ALL_HEADERS, which starts SQL batches and RPC requests.
    ''' </summary>
    Public Sub SaltarEncabezados()
        ' The transaction descriptor and request count in these headers are never read; SQL Server
        ' uses the descriptor to run the request inside the client's open transaction.
        Dim total As Integer = BitConverter.ToInt32(datos, Posicion)
        Posicion += total
    End Sub

    ''' <summary>
    ''' One parameter value after its TYPE_INFO; DBNull for a null.
    ''' </summary>
    Public Function Valor() As Object
        Dim tipo As Byte = Byte1()
        Select Case tipo
            Case &H26 ' INTN
                Byte1()
                Select Case Byte1()
                    Case 0 : Return DBNull.Value
                    Case 1 : Return Byte1()
                    Case 2 : Return BitConverter.ToInt16(Bytes(2), 0)
                    Case 4 : Return Int32()
                    Case Else : Return BitConverter.ToInt64(Bytes(8), 0)
                End Select
            Case &H68 ' BITN
                Byte1()
                If Byte1() = 0 Then Return DBNull.Value
                Return Byte1() <> 0
            Case &H6D ' FLTN
                Byte1()
                Select Case Byte1()
                    Case 0 : Return DBNull.Value
                    Case 4 : Return BitConverter.ToSingle(Bytes(4), 0)
                    Case Else : Return BitConverter.ToDouble(Bytes(8), 0)
                End Select
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                Byte1()
                Byte1()
                Dim escala As Byte = Byte1()
                Dim largo As Integer = Byte1()
                If largo = 0 Then Return DBNull.Value
                Dim positivo As Boolean = Byte1() = 1
                Dim magnitud(15) As Byte
                Array.Copy(Bytes(largo - 1), magnitud, largo - 1)
                Return New Decimal(BitConverter.ToInt32(magnitud, 0), BitConverter.ToInt32(magnitud, 4),
                                   BitConverter.ToInt32(magnitud, 8), Not positivo, escala)
            Case &H6F ' DATETIMN
                Byte1()
                Select Case Byte1()
                    Case 0 : Return DBNull.Value
                    Case 4
                        Dim dias As Integer = UInt16()
                        Return New Date(1900, 1, 1).AddDays(dias).AddMinutes(UInt16())
                    Case Else
                        Dim dias As Integer = Int32()
                        Dim tics As UInteger = BitConverter.ToUInt32(Bytes(4), 0)
                        Return New Date(1900, 1, 1).AddDays(dias).AddMilliseconds(Math.Round(tics / 0.3))
                End Select
            Case &H28 ' DATEN
                If Byte1() = 0 Then Return DBNull.Value
                Return Date.MinValue.AddDays(Dias3())
            Case &H2A ' DATETIME2N
                Dim escala As Byte = Byte1()
                Dim largo As Integer = Byte1()
                If largo = 0 Then Return DBNull.Value
                Dim hora(7) As Byte
                Array.Copy(Bytes(largo - 3), hora, largo - 3)
                Dim tics As Long = BitConverter.ToInt64(hora, 0) * CLng(10 ^ (7 - escala))
                Return Date.MinValue.AddDays(Dias3()).AddTicks(tics)
            Case &HE7, &HA7, &HEF, &HAF ' NVARCHAR, VARCHAR, NCHAR, CHAR
                Dim largoMaximo As Integer = UInt16()
                Bytes(5)
                Dim contenido As Byte() = If(largoMaximo = &HFFFF, Plp(), Corto())
                If contenido Is Nothing Then Return DBNull.Value
                ' VARCHAR and CHAR bytes are decoded as Latin-1 whatever their five collation
                ' bytes say, while SQL Server decodes them with the code page of the collation
                ' that came.
                Return If(tipo = &HE7 OrElse tipo = &HEF, Encoding.Unicode.GetString(contenido), Encoding.Latin1.GetString(contenido))
            Case &H63, &H23 ' NTEXT, TEXT
                Int32()
                Bytes(5)
                Dim largo As Integer = Int32()
                If largo < 0 Then Return DBNull.Value
                Dim contenido As Byte() = Bytes(largo)
                Return If(tipo = &H63, Encoding.Unicode.GetString(contenido), Encoding.Latin1.GetString(contenido))
        End Select
        ' Types not listed, such as binary, GUID, money or time, end here with
        ' NotSupportedException, which Sesion returns as an error; SQL Server accepts them as
        ' parameters.
        Throw New NotSupportedException(String.Format("Tipo de parámetro TDS 0x{0:X2} no soportado", tipo))
    End Function

    Private Function Dias3() As Integer
        Dim b As Byte() = Bytes(3)
        Return b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16)
    End Function

    Private Function Corto() As Byte()
        Dim largo As Integer = UInt16()
        If largo = &HFFFF Then Return Nothing
        Return Bytes(largo)
    End Function

    ''' <summary>
    ''' A partially length-prefixed value: its total length, then chunks until one of length 0.
    ''' </summary>
    Private Function Plp() As Byte()
        Dim total As Long = BitConverter.ToInt64(Bytes(8), 0)
        If total = -1 Then Return Nothing
        Dim contenido As New MemoryStream()
        Do
            Dim trozo As Integer = Int32()
            If trozo = 0 Then Exit Do
            contenido.Write(Bytes(trozo), 0, trozo)
        Loop
        Return contenido.ToArray()
    End Function
End Class

''' <summary>
''' Writes the tokens of one server message.
''' </summary>
Public Class EscritorTds
    Private ReadOnly flujo As New MemoryStream()
    Private ReadOnly w As New BinaryWriter(flujo)

    Public Const DONE As Byte = &HFD
    Public Const DONEPROC As Byte = &HFE
    Public Const DONEINPROC As Byte = &HFF
    Public Const MAS As Integer = &H1
    Public Const CON_ERROR As Integer = &H2
    Public Const CON_CUENTA As Integer = &H10
    Public Const ATENCION As Integer = &H20

    ''' <summary>
    ''' Latin1_General_CI_AS, the collation of every text column and of the database.
    ''' </summary>
    Private Shared ReadOnly Intercalacion As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Function Contenido() As Byte()
        Return flujo.ToArray()
    End Function

    Public Sub Bytes(valor As Byte())
        w.Write(valor)
    End Sub

    Private Sub BVarchar(texto As String)
        w.Write(CByte(texto.Length))
        w.Write(Encoding.Unicode.GetBytes(texto))
    End Sub

    ''' <summary>
    ''' A token whose body is preceded by its length in two bytes.
    ''' </summary>
    Private Sub ConLargo(token As Byte, cuerpo As Action(Of EscritorTds))
        Dim interno As New EscritorTds()
        cuerpo(interno)
        Dim datos As Byte() = interno.Contenido()
        w.Write(token)
        w.Write(CUShort(datos.Length))
        w.Write(datos)
    End Sub

    Public Sub CambioEntorno(tipo As Byte, nuevo As String, anterior As String)
        ConLargo(&HE3, Sub(e)
                           e.w.Write(tipo)
                           e.BVarchar(nuevo)
                           e.BVarchar(anterior)
                       End Sub)
    End Sub

    Public Sub CambioIntercalacion()
        ConLargo(&HE3, Sub(e)
                           e.w.Write(CByte(7))
                           e.w.Write(CByte(5))
                           e.w.Write(Intercalacion)
                           e.w.Write(CByte(0))
                       End Sub)
    End Sub

    ''' <summary>
    ''' LOGINACK for TDS 7.4.
    ''' </summary>
    Public Sub AceptarSesion()
        ConLargo(&HAD, Sub(e)
                           e.w.Write(CByte(1))
                           e.w.Write(New Byte() {&H74, 0, 0, 4})
                           e.BVarchar("ServidorSQL")
                           e.w.Write(New Byte() {16, 0, 0, 0})
                       End Sub)
    End Sub

    Public Sub Fin(token As Byte, estado As Integer, filas As Long)
        w.Write(token)
        w.Write(CUShort(estado))
        ' CurCmd is always 0 here, while SQL Server puts in it the code of the statement that
        ' finished.
        w.Write(CUShort(0))
        w.Write(filas)
    End Sub

    Public Sub EstadoRetorno(valor As Integer)
        w.Write(CByte(&H79))
        w.Write(valor)
    End Sub

    ''' <summary>
    ''' An ERROR token of class 16, which SqlClient raises as a SqlException.
    ''' </summary>
    Public Sub ErrorSql(mensaje As String, procedimiento As String)
        If mensaje.Length > 2000 Then mensaje = mensaje.Substring(0, 2000)
        ConLargo(&HAA, Sub(e)
                           e.w.Write(50000)
                           e.w.Write(CByte(1))
                           e.w.Write(CByte(16))
                           e.w.Write(CUShort(mensaje.Length))
                           e.w.Write(Encoding.Unicode.GetBytes(mensaje))
                           e.BVarchar("ServidorSQL")
                           e.BVarchar(procedimiento)
                           e.w.Write(1)
                       End Sub)
    End Sub

    ''' <summary>
    ''' One result set: COLMETADATA, a ROW for each row, and the given DONE token with the count.
    ''' Each column is sent as the nearest SQL Server type of its PostgreSQL type.
    ''' </summary>
    Public Function Resultado(lector As NpgsqlDataReader, tokenFin As Byte) As Integer
        Dim esquema = lector.GetColumnSchema()
        Dim columnas As New List(Of Columna)
        For i As Integer = 0 To lector.FieldCount - 1
            columnas.Add(New Columna(lector.GetName(i), lector.GetFieldType(i), lector.GetDataTypeName(i), esquema(i).NumericScale))
        Next

        w.Write(CByte(&H81))
        w.Write(CUShort(columnas.Count))
        For Each columna As Columna In columnas
            w.Write(0)
            ' Flags 1 marks every column nullable, whatever the PostgreSQL column allows; SQL
            ' Server sends each column's own nullability.
            w.Write(CUShort(1))
            w.Write(columna.Tipo)
            Select Case columna.Tipo
                Case &HE7
                    w.Write(CUShort(8000))
                    w.Write(Intercalacion)
                Case &H6A
                    ' Every decimal column is declared with length 17 and precision 38 whatever
                    ' its real precision; only the scale comes from PostgreSQL, while SQL Server
                    ' sends the declared precision and its matching length.
                    w.Write(CByte(17))
                    w.Write(CByte(38))
                    w.Write(CByte(columna.Escala))
                Case &H28
                Case Else
                    w.Write(CByte(columna.Largo))
            End Select
            BVarchar(columna.Nombre)
        Next

        Dim filas As Integer = 0
        While lector.Read()
            w.Write(CByte(&HD1))
            For i As Integer = 0 To columnas.Count - 1
                EscribirValor(columnas(i), lector.GetValue(i))
            Next
            filas += 1
        End While
        Fin(tokenFin, MAS Or CON_CUENTA, filas)
        Return filas
    End Function

    Private Sub EscribirValor(columna As Columna, valor As Object)
        If valor Is DBNull.Value Then
            If columna.Tipo = &HE7 Then w.Write(CUShort(&HFFFF)) Else w.Write(CByte(0))
            Return
        End If
        Select Case columna.Tipo
            Case &H68
                w.Write(CByte(1))
                w.Write(CBool(valor))
            Case &H26
                w.Write(CByte(columna.Largo))
                Select Case columna.Largo
                    Case 2 : w.Write(CShort(valor))
                    Case 4 : w.Write(CInt(valor))
                    Case Else : w.Write(CLng(valor))
                End Select
            Case &H6D
                w.Write(CByte(8))
                w.Write(CDbl(valor))
            Case &H6A
                Dim entero As Decimal = Decimal.Round(CDec(valor) * CDec(10 ^ columna.Escala))
                Dim partes As Integer() = Decimal.GetBits(Math.Abs(entero))
                w.Write(CByte(17))
                w.Write(CByte(If(entero < 0, 0, 1)))
                w.Write(partes(0))
                w.Write(partes(1))
                w.Write(partes(2))
                w.Write(0)
            Case &H28
                Dim dias As Integer = CInt(CDate(valor).Date.Ticks \ TimeSpan.TicksPerDay)
                w.Write(CByte(3))
                w.Write(New Byte() {CByte(dias And &HFF), CByte((dias >> 8) And &HFF), CByte(dias >> 16)})
            Case &H6F
                Dim fecha As Date = CDate(valor)
                w.Write(CByte(8))
                w.Write((fecha.Date - New Date(1900, 1, 1)).Days)
                w.Write(CUInt(Math.Round(fecha.TimeOfDay.TotalMilliseconds * 0.3)))
            Case Else
                Dim texto As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(valor, CultureInfo.InvariantCulture))
                w.Write(CUShort(texto.Length))
                w.Write(texto)
        End Select
    End Sub

    ''' <summary>
    ''' A column's name and the TDS type it is sent as: INTN, BITN, FLTN, DECIMALN (a numeric with a
    ''' declared scale), DATEN, DATETIMN or, for anything else, NVARCHAR(4000).
    ''' </summary>
    Private Class Columna
        Public Nombre As String
        Public Tipo As Byte = &HE7
        Public Largo As Integer
        Public Escala As Integer

        Public Sub New(nombre As String, tipoNet As Type, tipoPg As String, escala As Integer?)
            Me.Nombre = nombre
            If tipoNet Is GetType(Short) Then
                Tipo = &H26 : Largo = 2
            ElseIf tipoNet Is GetType(Integer) Then
                Tipo = &H26 : Largo = 4
            ElseIf tipoNet Is GetType(Long) Then
                Tipo = &H26 : Largo = 8
            ElseIf tipoNet Is GetType(Boolean) Then
                Tipo = &H68 : Largo = 1
            ElseIf tipoNet Is GetType(Double) OrElse tipoNet Is GetType(Single) Then
                Tipo = &H6D : Largo = 8
            ElseIf tipoNet Is GetType(Decimal) Then
                If escala.HasValue Then
                    Tipo = &H6A : Me.Escala = escala.Value
                Else
                    Tipo = &H6D : Largo = 8
                End If
            ElseIf tipoNet Is GetType(Date) Then
                If tipoPg = "date" Then Tipo = &H28 Else Tipo = &H6F : Largo = 8
            End If
        End Sub
    End Class
End Class
