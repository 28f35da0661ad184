Public Class ControlDatosInscripcion
    Private numPantalla As Short ' Numero de pantalla al mostrar el control.
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Establece si el control se mostrará o no
    ''' </summary>
    ''' <param name="mostrar">Si es true mostrará el control al usuario, si es false lo ocultará</param>
    ''' <param name="modalidad">La modalidad con la que trabajar</param>
    ''' <param name="numPantalla">Número de pantalla que tendrá al mostrarse</param>
    Public Sub MostrarControl(ByVal mostrar As Boolean, ByVal modalidad As Modalidad, ByVal numPantalla As Short)
        ' When hiding, the current values and title are left unchanged.
        Me.Visible = mostrar

        If mostrar Then
            ' numPantalla must be stored before ColocarTitulo, because the PORSEPARADO suffix
            ' depends on it.
            Me.numPantalla = numPantalla
            ColocarTitulo(modalidad)
            CargarControlesAMostrar(modalidad)
            ' The control always starts disabled. HabilitarControl(True, proceso) must be called
            ' to load the period's date range.
            HabilitarControl(False)
        End If
    End Sub

    ''' <summary>
    ''' Habilitará o deshabilitará el control de DateTimePickers para fechas
    ''' </summary>
    ''' <param name="habilitar">Si es true se habilitarán, si es falso se deshabilitarán</param>
    Public Sub HabilitarControl(ByVal habilitar As Boolean, Optional ByVal proceso As Integer = 0)
        If habilitar Then
            ObtenerRangoFechas(proceso)
        End If
        ' The hours are reset to unchecked midnight on both enabling and disabling.
        InicializarHoras()
        Me.Enabled = habilitar
    End Sub

    Private Sub ObtenerRangoFechas(proceso As Integer)
        Dim dtFechas As DataTable = MSQL.RegresaFechasProceso(proceso)
        ' Only the first row is read. The query must return at least one row with non-null dates.
        Dim fechaInicialPeriodo As Date = CDate(dtFechas.Rows(0).Item("fecha_inicial"))
        Dim fechaFinalPeriodo As Date = CDate(dtFechas.Rows(0).Item("fecha_final"))
        AsignarRangoFechas(dtpFechaInicial, fechaInicialPeriodo, fechaFinalPeriodo, True)
        AsignarRangoFechas(dtpFechaFinal, fechaInicialPeriodo, fechaFinalPeriodo, False)
    End Sub

    ''' <summary>
    ''' Asignará los valores de las fechas a los DateTimePicker
    ''' </summary>
    ''' <param name="dtp">El DateTimePicker al que se le asignará. No obtendrá valor, solo un rango de valores manual</param>
    ''' <param name="fechaInicial">Fecha de inicio</param>
    ''' <param name="fechaFinal">Fecha de fin</param>
    ''' <param name="inicial">Si es true se establecerá el primer valor sera la fechaInicial, si es false será fechaFinal</param>
    Private Sub AsignarRangoFechas(ByVal dtp As DateTimePicker, ByVal fechaInicial As Date,
                                   ByVal fechaFinal As Date, ByVal inicial As Boolean)

        ' Widen the range before setting Value: DateTimePicker throws if Value falls outside
        ' MinDate and MaxDate, or if a new MinDate exceeds the current MaxDate. The Value is
        ' always one of the two bounds, so narrowing afterwards cannot throw unless fechaInicial
        ' is later than fechaFinal.
        dtp.MinDate = DateTimePicker.MinimumDateTime
        dtp.MaxDate = DateTimePicker.MaximumDateTime
        dtp.Value = If(inicial, fechaInicial, fechaFinal)

        dtp.MinDate = fechaInicial
        dtp.MaxDate = fechaFinal
        ' Left unchecked so the user must pick a date explicitly, which ValidarDateTimePickers
        ' requires.
        dtp.Checked = False
    End Sub

    ''' <summary>
    ''' Inicializa las horas de Inicio y Fin para el día actual
    ''' </summary>
    Private Sub InicializarHoras()
        dtpHoraInicio.Value = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 0, 0, 0)
        dtpHoraFin.Value = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 0, 0, 0)
        dtpHoraInicio.Checked = False
        dtpHoraFin.Checked = False
    End Sub

    ''' <summary>
    ''' Coloca el título del control en base a la modalidad actual
    ''' </summary>
    ''' <param name="modalidad">La Modalidad actual con la que se trabaja</param>
    Private Sub ColocarTitulo(ByVal modalidad As Modalidad)
        Dim titulo As String = "Datos inscripción alumnos "
        Dim sufijo As String = ""

        Select Case modalidad.Tipo
            Case Modalidad.TIPOALUMNOS.ORDINARIO
                sufijo = ObtenerSufijoOrdinario(modalidad.Condicion)
            Case Modalidad.TIPOALUMNOS.EXTRAORDINARIO
                sufijo = "(extraordinarios)"
            Case Modalidad.TIPOALUMNOS.EXTEMPORANEOS
                sufijo = "(extemporáneos)"
        End Select

        lbTitulo.Text = titulo & sufijo
    End Sub

    ''' <summary>
    ''' Regresa el sufijo que llevará el título para el caso de ordinarios
    ''' </summary>
    ''' <param name="condicion">La condición en la que están los alumnos que se mostrarán en el control</param>
    Private Function ObtenerSufijoOrdinario(ByVal condicion As Modalidad.CONDICIONALUMNOS) As String
        Select Case condicion
            Case Modalidad.CONDICIONALUMNOS.JUNTOS
                Return "(ordinarios)"
            Case Modalidad.CONDICIONALUMNOS.SOLOREGULARES
                Return "(solo regulares)"
            Case Modalidad.CONDICIONALUMNOS.SOLOIRREGULARES
                Return "(solo irregulares)"
            Case Modalidad.CONDICIONALUMNOS.PORSEPARADO
                ' Any screen number other than 1 or 2 leaves the title without a suffix.
                Select Case numPantalla
                    Case 1
                        Return "(regulares)"
                    Case 2
                        Return "(irregulares)"
                End Select
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Mostrará u ocultará los controles necesarios en base a la modalidad
    ''' </summary>
    ''' <param name="modalidad">La modalidad actual sobre la que se trabaja</param>
    Private Sub CargarControlesAMostrar(ByVal modalidad As Modalidad)
        tlpHora.Visible = modalidad.Modo = Modalidad.MODOASIGNACION.FECHAYHORA
    End Sub

    ''' <summary>
    ''' Validará que se hayan introducido todos los datos requeridos en el control
    ''' </summary>
    ''' <param name="datosInscripcion">Objeto al que se le asignarán los datos introducidos del control</param>
    ''' <returns>Si los datos son correctos regresa True, de lo contrario regresará False para algún campo inválido</returns>
    Public Function ValidarDatosInscripcion(ByRef datosInscripcion As DatosInscripcion)
        ' AndAlso stops at the first failure, so only one message is shown, in this order.
        If ValidarDateTimePickers(dtpFechaInicial, "una fecha inicial") AndAlso
            ValidarDateTimePickers(dtpFechaFinal, "una fecha final") AndAlso
            ValidarDateTimePickers(dtpHoraInicio, "una hora de inicio") AndAlso
            ValidarDateTimePickers(dtpHoraFin, "una hora de fin") AndAlso
            ValidarInicioFinDateTimePickers(dtpFechaInicial, dtpFechaFinal, "fecha") AndAlso
            ValidarInicioFinDateTimePickers(dtpHoraInicio, dtpHoraFin, "hora") Then

            ' Only the time of day is passed for the hours. When they are hidden, both are 00:00.
            datosInscripcion = New DatosInscripcion(dtpFechaInicial.Value, dtpFechaFinal.Value,
                                                    dtpHoraInicio.Value.TimeOfDay, dtpHoraFin.Value.TimeOfDay)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Validará que el DateTimePicker de inicio (pareja) posea una selección menor o igual al selecionado en el de fin
    ''' </summary>
    ''' <param name="dtpInicio">El DateTimePicker de inicio</param>
    ''' <param name="dtpFin">El DateTimePicker de fin</param>
    ''' <param name="texto">Un texto descriptivo de lo que representan los DateTimePickers</param>
    Private Function ValidarInicioFinDateTimePickers(ByVal dtpInicio As DateTimePicker, ByVal dtpFin As DateTimePicker,
                                                     ByVal texto As String)
        ' Full values are compared, but the hour pickers only change the time and both start on
        ' today's date. The comparison therefore works on the time of day, and hidden hours (both
        ' 00:00) pass.
        If dtpInicio.Value > dtpFin.Value Then
            Mensajes.MensajeAviso(String.Format("La {0} de inicio no puede ser superior a la {1} de fin.", texto, texto),
                                  String.Format("{0} INVÁLIDA", texto.ToUpper))
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Validará que el DateTimePicker tenga un valor seleccionado siempre y cuando esté disponible este.
    ''' </summary>
    ''' <param name="dtp">El DateTimePicker a verificar</param>
    ''' <param name="texto">Un texto descriptivo de lo que representa el DateTimePicker</param>
    Private Function ValidarDateTimePickers(ByVal dtp As DateTimePicker, ByVal texto As String) As Boolean
        ' Visible reads false while tlpHora is hidden, so the hour pickers are only required in
        ' FECHAYHORA mode. A picker inside a disabled control also reads as not enabled and is
        ' skipped.
        If dtp.Enabled AndAlso Not dtp.Checked AndAlso dtp.Visible Then
            Mensajes.MensajeAviso(String.Format("Es necesario seleccionar {0}.", texto), "SELECCIÓN REQUERIDA")
            Return False
        End If

        Return True
    End Function
End Class
