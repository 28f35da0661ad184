''' <summary>
''' A Windows form that assigns each pre-registered student of the chosen careers an enrolment date,
''' and optionally a time slot, stores it through MSQL, and then shows a summary. On load it asks
''' for a modality, which decides whether regular and irregular students get separate panels and
''' whether times are assigned. Pressing Calcular validates the panels into the datosFacultad,
''' datosInscripcion, datosInscripcion2 and tiempo fields. It then inserts the students, builds one
''' Horario per career and walks each career's unprocessed students in order. The per-student loops
''' pump window messages so that Cancelar can set the shared cancelar flag, which the loops check
''' before each student.
''' </summary>
Public Class FGenerar
    Private modalidad As Modalidad
    Private datosFacultad As DatosFacultad
    Private datosInscripcion, datosInscripcion2 As DatosInscripcion
    Private tiempo As Int16
    Private EsDoblePanel, cancelar As Boolean
    Private facultad As String

    Public Sub New(cadena_conexion As String, facultad As String)
        InitializeComponent()
        ' Both the application settings and the MSQL helper get the same connection string, so
        ' every query made from this form uses it.
        My.Settings.ChangeConnectionString = cadena_conexion
        MSQL.SqlConexion = cadena_conexion
        Me.facultad = facultad
    End Sub

    Private Sub FGenerar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error while wiring or loading is shown in full, and the form closes rather than
        ' staying open half-loaded.
        Try
            AsignarAddHandlers()
            CargarPantalla()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub ObtenerModalidad()
        Dim formModalidad As New FOpcionesMostrarControlesInicio()
        modalidad = formModalidad.MostrarDialogo()
    End Sub

    ''' <summary>
    ''' The modality must be read first because MostrarCamposLlenar and the later assignment steps
    ''' read the modalidad field. This also runs again from btnNuevaAsignacion, which is why the
    ''' handler is wired separately in Load and not here.
    ''' </summary>
    Private Sub CargarPantalla()
        ObtenerModalidad()
        ControlDatosFacultad1.LlenarComboboxes()
        MostrarCamposLlenar()
        CambiarModoVentana(Enumeradores.MODOVENTANA.LIBRE)
    End Sub

    Private Sub AsignarAddHandlers()
        AddHandler ControlDatosFacultad1.CbxProcesosIndexChanged, AddressOf CargarDatosInscripcion
    End Sub

    ''' <summary>
    ''' Receives the process id chosen in the faculty control. Any value of 0 or below disables the
    ''' inscription panels, and panel 2 is only touched in double-panel mode.
    ''' </summary>
    Private Sub CargarDatosInscripcion(proceso As Integer)
        Dim procesoSeleccionado As Boolean = proceso > 0
        ControlDatosInscripcion1.HabilitarControl(procesoSeleccionado, proceso)
        If EsDoblePanel Then
            ControlDatosInscripcion2.HabilitarControl(procesoSeleccionado, proceso)
        End If
    End Sub

    Private Sub MostrarCamposLlenar()
        MostrarUserDatosInscripcion()
    End Sub

    Private Sub MostrarUserDatosInscripcion()
        ' EsDoblePanel is set only here, and every later step that splits regular from irregular
        ' students reads it.
        EsDoblePanel = modalidad.Condicion = Modalidad.CONDICIONALUMNOS.PORSEPARADO

        ' Double-panel mode shares the table 50/50, and single mode gives column 0 all the width
        ' and collapses column 1.
        tlpDatosInscripcion.ColumnStyles(0).Width = If(EsDoblePanel, 50, 100)
        tlpDatosInscripcion.ColumnStyles(1).Width = If(EsDoblePanel, 50, 0)

        ControlDatosInscripcion1.MostrarControl(True, modalidad, 1)
        ControlDatosInscripcion2.MostrarControl(EsDoblePanel, modalidad, 2)
        ControlDatosTiempos1.MostrarControl(modalidad.Modo = Modalidad.MODOASIGNACION.FECHAYHORA)

    End Sub

    ''' <summary>
    ''' Each validator is called on its own line, so all of them run even when an earlier one fails.
    ''' Nothing else in this class assigns datosFacultad, datosInscripcion, datosInscripcion2 or
    ''' tiempo, and the assignment steps read these fields afterwards. Panel 2 counts as valid
    ''' outside double-panel mode, and the time selection counts as valid in date-only mode.
    ''' </summary>
    Private Function SeleccionValida()
        Dim datosPanel1Validos, datosPanel2Validos, datosTiempoValidos, datosFacultadValidos As Boolean
        Try
            datosFacultadValidos = ControlDatosFacultad1.ValidarDatosFacultad(datosFacultad)
            datosPanel1Validos = ControlDatosInscripcion1.ValidarDatosInscripcion(datosInscripcion)
            datosPanel2Validos = Not EsDoblePanel OrElse ControlDatosInscripcion2.ValidarDatosInscripcion(datosInscripcion2)
            datosTiempoValidos = modalidad.Modo = Modalidad.MODOASIGNACION.SOLOFECHA OrElse ControlDatosTiempos1.ValidarSeleccionTiempo(tiempo, modalidad)

            Return datosFacultadValidos AndAlso datosPanel1Validos AndAlso datosPanel2Validos AndAlso datosTiempoValidos
        Catch
            Mensajes.MensajeError("Ocurrió un error al validar la información ingresada. Por favor intentelo de nuevo.")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' LIBRE and EN_PROCESO are mutually exclusive: only one of Calcular and Cancelar is enabled at
    ''' a time. Entering EN_PROCESO also clears the previous results.
    ''' </summary>
    Private Sub CambiarModoVentana(modo As Enumeradores.MODOVENTANA)
        If (modo = Enumeradores.MODOVENTANA.LIBRE) Then
            lbEspera.Visible = False
            lbEspera.BringToFront()
            b_calcular.Enabled = True
            b_cancelar.Enabled = False
        ElseIf (modo = Enumeradores.MODOVENTANA.EN_PROCESO) Then
            lbEspera.Visible = True
            lbEspera.BringToFront()
            b_calcular.Enabled = False
            b_cancelar.Enabled = True
            tb_resultados.Text = ""
        End If
    End Sub

    Private Sub b_calcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_calcular.Click
        ' The user must confirm this warning before anything is validated or written.
        If Not Mensajes.MensajePreguntaAdv("Antes de continuar, es necesario haber calculado el promedio de los alumnos desde el sistema SIAE." & vbCrLf & vbCrLf &
                                             "Ruta: Alumnos > Calcula Promedios > Promedio normal." & vbCrLf & vbCrLf &
                                             "Si no ha realizado este paso, el proceso puede generar resultados incorrectos." & vbCrLf & vbCrLf &
                                             "¿Desea continuar de todos modos?", "ADVERTENCIA") Then Return

        If SeleccionValida() Then
            CambiarModoVentana(Enumeradores.MODOVENTANA.EN_PROCESO)
            ProcesarAsignacion()
        End If
    End Sub

    Private Sub b_cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_cancelar.Click
        ' The flag is only read by the per-student loops, between students. Cancelar can be
        ' pressed during them because ActualizaLbEspera calls DoEvents.
        If Mensajes.MensajePregunta("¿Está seguro que desea cancelar el Proceso?", "CANCELAR PROCESO") Then
            cancelar = True
            CambiarModoVentana(Enumeradores.MODOVENTANA.LIBRE)
        End If
    End Sub

    Private Sub btnNuevaAsignacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevaAsignacion.Click
        CargarPantalla()
    End Sub

    Private Sub ProcesarAsignacion()
        Try
            ' Resets the flag so that a cancel from an earlier run does not stop this one.
            cancelar = False

            Dim listadoHorarios As List(Of Horario)
            Dim alumnosProcesados As Int64 = 0
            ' A failed insert returns early, skipping the summary, but Finally still puts the
            ' window back into LIBRE.
            If Not InsertarAlumnosTipoInscripcion() Then Return
            listadoHorarios = ObtenerListadoHorarios()
            ' An empty list, or Nothing when the dialog was cancelled, sets cancelar, so no student
            ' is assigned and only the summary is shown.
            If listadoHorarios Is Nothing OrElse listadoHorarios.Count = 0 Then cancelar = True
            If Not cancelar Then ColocarOrdenInscripcion(listadoHorarios, alumnosProcesados)
            MostrarResumenFinal(alumnosProcesados)

        Catch
            Mensajes.MensajeError("Ocurrió un error durante el proceso. Por favor intentelo de nuevo.")
        Finally
            CambiarModoVentana(Enumeradores.MODOVENTANA.LIBRE)
        End Try
    End Sub

    Private Function InsertarAlumnosTipoInscripcion() As Boolean
        Dim respuesta = MSQL.InsertaAlumnosTipoAlumnoInscripcionBD(datosFacultad, datosInscripcion.FechaInicio, ObtenerDescripcionInscripcion)
        If Not respuesta Then Mensajes.MensajeError("Ocurrió un error al cargar la informacion de los alumnos")
        Return respuesta
    End Function

    ''' <summary>
    ''' In date-and-time mode, the FConfiguracion dialog receives the computed list and its result
    ''' replaces it. An empty list skips the dialog.
    ''' </summary>
    Private Function ObtenerListadoHorarios() As List(Of Horario)
        Dim lcarrerasxhoras As New List(Of Horario)
        GenerarVariables(lcarrerasxhoras)
        If lcarrerasxhoras.Count = 0 Then
            Return lcarrerasxhoras
        End If

        If modalidad.Modo = Modalidad.MODOASIGNACION.FECHAYHORA Then
            Dim configurador As New FConfiguracion(lcarrerasxhoras, datosInscripcion, datosInscripcion2,
                                               modalidad.Condicion, tiempo)
            lcarrerasxhoras = configurador.Muestra_Dialogo()
        End If

        Return lcarrerasxhoras
    End Function

    ''' <summary>
    ''' Every career adds a Horario, including one with no pre-registered students.
    ''' ValidarAlumnosInsertar's return value is ignored, so the counts come from whatever rows are
    ''' left in the table (zero if none).
    ''' </summary>
    Private Sub GenerarVariables(ByRef lcarrerasxhoras As List(Of Horario))
        For Each carrera As Carrera In datosFacultad.LCarreras
            RegresaListaCarrerasxHoras(carrera, lcarrerasxhoras)
        Next
    End Sub

    Private Sub RegresaListaCarrerasxHoras(carrera As Carrera, ByRef lhorarios As List(Of Horario))
        Dim cantRegulares, cantIrregulares As Int32
        cantRegulares = 0
        cantIrregulares = 0
        Dim DTAlumnosInsertar As New DataTable
        ValidarAlumnosInsertar(carrera, DTAlumnosInsertar)

        ' In separate mode, rows are split by the tipo_alumno column. Otherwise every row counts
        ' as regular and irregulares stays 0. For example, 30 rows with 20 "R" and 10 "I" give 20
        ' and 10 in separate mode, and 30 and 0 otherwise.
        If modalidad.Condicion = Modalidad.CONDICIONALUMNOS.PORSEPARADO Then
            cantRegulares = (From fila As DataRow In DTAlumnosInsertar.AsEnumerable() _
                            Where fila.Field(Of String)("tipo_alumno") = "R" _
                            Select fila).Count()
            cantIrregulares = (From fila As DataRow In DTAlumnosInsertar.AsEnumerable() _
                            Where fila.Field(Of String)("tipo_alumno") = "I" _
                            Select fila).Count()
        Else
            cantRegulares = DTAlumnosInsertar.Rows.Count
        End If

        ' Panel 2's total minutes are 0 when there is no second panel's data.
        lhorarios.Add(New Horario(carrera, cantRegulares, cantIrregulares, datosInscripcion.RetornaMinutosTotales,
                                  If(datosInscripcion2 Is Nothing, 0, datosInscripcion2.RetornaMinutosTotales), tiempo))
    End Sub

    ''' <summary>
    ''' Interprets RegresarTipoAlumnosInscripcion's code. For -1 it warns and returns False. For 0
    ''' (everyone already processed), the user may delete that career's schedules for the cycle, and
    ''' the query then runs again so the table holds the now-unprocessed students.
    ''' </summary>
    Private Function ValidarAlumnosInsertar(carrera As Carrera, ByRef DTAlumnosInsertar As DataTable)
        Dim resultado = RegresarTipoAlumnosInscripcion(carrera, TipoAlumno(), DTAlumnosInsertar)

        If resultado = -1 Then 'NO LOGRA RECUPERAR ALUMNOS 
            Mensajes.MensajeAviso(String.Format("No se encontraron alumnos preinscritos en la carrera de {0}", carrera.Nombre), "SIN ALUMNOS PREINSCRITOS")
            Return False
        End If

        If resultado = 0 Then
            Dim respuesta As Boolean = Mensajes.MensajePregunta(String.Format("Todos los alumnos de la carrera {0} ya tienen un horario asignado", carrera.Nombre) + vbCrLf + "¿Desea eliminarlos para volver a recalcularlos?", "ALUMNOS YA PROCESADOS")

            If Not respuesta Then Return False

            MSQL.EliminarHorarioAlumnosBD(carrera, datosFacultad.CicloEscolar)
            RegresarTipoAlumnosInscripcion(carrera, TipoAlumno(), DTAlumnosInsertar)
        End If

        Return True
    End Function

    ''' <summary>
    ''' For each career, panel 1 (regulars, or all students) is done before panel 2 (irregulars),
    ''' and both add to the same processed counter.
    ''' </summary>
    Private Sub ColocarOrdenInscripcion(lHorarios As List(Of Horario), ByRef alumnosProcesados As Int64)
        For Each horario As Horario In lHorarios
            If modalidad.Modo = Modalidad.MODOASIGNACION.FECHAYHORA Then
                OrdenInscripcionXCarreraFechaYHora(horario, datosInscripcion, horario.RegularesSimultaneos, 1, alumnosProcesados)
                If EsDoblePanel Then OrdenInscripcionXCarreraFechaYHora(horario, datosInscripcion2, horario.IrregularesSimultaneos, 2, alumnosProcesados)
            Else
                OrdenInscripcionXCarreraSoloFecha(horario, datosInscripcion, 1, alumnosProcesados)
                If EsDoblePanel Then OrdenInscripcionXCarreraSoloFecha(horario, datosInscripcion2, 2, alumnosProcesados)
            End If

        Next
    End Sub

    Private Sub OrdenInscripcionXCarreraSoloFecha(horario As Horario, datosInscripcion As DatosInscripcion,
                                             numeroPanel As Int16, ByRef alumnosProcesados As Int64)

        Dim DTAlumnosInsertar As DataTable = New DataTable
        ' Only code 0 (all already processed) stops here. Code -1 leaves the empty table as it is,
        ' so the loop below runs zero times.
        Dim resultado As Boolean = RegresarTipoAlumnosInscripcion(horario.Carrera, TipoAlumno(numeroPanel), DTAlumnosInsertar) <> 0

        If Not resultado Then Return

        Dim descripcion As Enumeradores.DESCRIPCION_INSCRIPCION = ObtenerDescripcionInscripcion()
        Dim fechaActual As Date = datosInscripcion.FechaInicio

        ' Every student gets the same start date and hour 0.0, with a 1-based order number within
        ' this career and panel. A failed insert is reported and skipped, and only successful
        ' inserts are counted.
        For i As Integer = 0 To DTAlumnosInsertar.Rows.Count - 1
            If cancelar Then Return
            ActualizaLbEspera("Alumnos: " & (i + 1).ToString & " de:  " & DTAlumnosInsertar.Rows.Count.ToString)

            If Not MSQL.InsertaAlumnosFechaInscripcionBD(DTAlumnosInsertar.Rows(i), fechaActual, 0.0,
                                                                (i + 1), descripcion) Then
                Mensajes.MensajeError(String.Format("No se pudo asignar un horario al alumno: {0}.", DTAlumnosInsertar.Rows(i)("clave_unica")))
            Else
                alumnosProcesados += 1
            End If
        Next
    End Sub

    Private Sub OrdenInscripcionXCarreraFechaYHora(horario As Horario, datosInscripcion As DatosInscripcion,
                     AlumnosMismaHora As Integer, numeroPanel As Int16, ByRef alumnosProcesados As Int64)

        Dim DTAlumnosInsertar As DataTable = New DataTable
        Dim resultado As Boolean = RegresarTipoAlumnosInscripcion(horario.Carrera, TipoAlumno(numeroPanel), DTAlumnosInsertar) <> 0

        If Not resultado Then Return

        Dim descripcion As Enumeradores.DESCRIPCION_INSCRIPCION = ObtenerDescripcionInscripcion()
        Dim fechaActual As Date = datosInscripcion.FechaInicio
        ' Times are carried as H.MM doubles (see HoraHMM) so that SumarMinutos and ExcedeHoraFin
        ' can step them.
        Dim horaActual As Double = HoraHMM(datosInscripcion.HoraInicio)
        Dim contadorAlumnos As Int32 = 0

        For i As Integer = 0 To DTAlumnosInsertar.Rows.Count - 1
            If cancelar Then Return
            ActualizaLbEspera("Alumnos: " & (i + 1).ToString & " de:  " & DTAlumnosInsertar.Rows.Count.ToString)

            contadorAlumnos += 1

            ' This check runs before each insert. For example, with start 09:00, end 10:00, tiempo
            ' 15 and 2 students per slot: students 1–2 get 9.00, 3–4 get 9.15, 5–6 get 9.30 and
            ' 7–8 get 9.45, because 585+15 is not greater than 600. Student 9, at 10.00, would end
            ' at 615, so the time resets to 9.00 on the next day. If even the first slot does not
            ' fit, every student moves on by one day.
            If ExcedeHoraFin(horaActual, HoraHMM(datosInscripcion.HoraFin)) Then
                horaActual = HoraHMM(datosInscripcion.HoraInicio)
                fechaActual = fechaActual.AddDays(1)
            End If

            If Not MSQL.InsertaAlumnosFechaInscripcionBD(DTAlumnosInsertar.Rows(i), fechaActual, horaActual,
                                                                (i + 1), descripcion) Then
                Mensajes.MensajeError(String.Format("No se pudo asignar un horario al alumno: {0}.", DTAlumnosInsertar.Rows(i)("clave_unica")))
            Else
                alumnosProcesados += 1
            End If

            ' The counter is incremented before the insert, so a failed insert still takes a place
            ' in its slot. A value below 1 for AlumnosMismaHora gives each student a slot of their
            ' own.
            If (contadorAlumnos >= AlumnosMismaHora) Then
                SumarMinutos(horaActual)
                contadorAlumnos = 0
            End If
        Next
    End Sub


    ''' <summary>
    ''' Returns -1 when the query gives nothing or no rows, and then leaves DTAlumnosInsertar
    ''' untouched. Returns 0 when rows exist but none has procesado = 0. Returns 1 when some are
    ''' pending. Clone keeps the schema with no rows, so callers still get a usable empty table.
    ''' </summary>
    Private Function RegresarTipoAlumnosInscripcion(carrera As Carrera, tipoAlumno As String, ByRef DTAlumnosInsertar As DataTable) As Int16
        Dim dtAlumnos As DataTable = MSQL.RegresaAlumnosTipoAlumnoInscripcionBD(tipoAlumno, carrera.Clave, facultad, datosFacultad.CicloEscolar, datosFacultad.Grado, datosFacultad.Nivel, ObtenerDescripcionInscripcion)

        If dtAlumnos Is Nothing OrElse dtAlumnos.Rows.Count = 0 Then Return -1

        Dim resultadosFiltro As DataRow() = dtAlumnos.Select("procesado = 0")
        DTAlumnosInsertar = If(resultadosFiltro.Length > 0, resultadosFiltro.CopyToDataTable, dtAlumnos.Clone())

        If DTAlumnosInsertar Is Nothing OrElse DTAlumnosInsertar.Rows.Count = 0 Then Return 0

        Return 1
    End Function

    Private Sub ActualizaLbEspera(texto As String)
        lbEspera.Text = texto
        ' Refresh repaints the label at once, before control returns to the loop.
        lbEspera.Refresh()
        ' Lets the window handle a press on Cancelar while the per-student loops run.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Adds tiempo minutes to an H.MM value, carrying into the hour. For example, 9.45 + 15 gives
    ''' 60 minutes, which becomes 10.00. CInt rounds the fractional part, so 0.45*100 evaluating
    ''' just under 45 still gives 45. Hours are not wrapped at 24.
    ''' </summary>
    Private Sub SumarMinutos(ByRef hora As Double)
        Dim nhora As Int32 = Int(hora)
        Dim minutos As Double = hora - nhora
        Dim nminutos As Int32 = CInt(minutos * 100)
        nminutos = nminutos + tiempo
        nhora = nhora + nminutos \ 60
        nminutos = nminutos Mod 60
        hora = nhora + nminutos / 100
    End Sub

    ''' <summary>
    ''' A time of day as H.MM, the form SumarMinutos and ExcedeHoraFin read: 09:30 gives 9.3.
    ''' </summary>
    Private Function HoraHMM(hora As TimeSpan) As Double
        Return hora.Hours + hora.Minutes / 100
    End Function

    ''' <summary>
    ''' Converts both H.MM values to minutes since midnight. Returns True when a slot that starts at
    ''' horaActual and lasts tiempo minutes would end strictly after horaFin, so a slot ending
    ''' exactly at the end time is allowed.
    ''' </summary>
    Public Function ExcedeHoraFin(horaActual As Double, horaFin As Double) As Boolean
        Dim nhora As Int32 = Int(horaActual)
        Dim minutos As Double = horaActual - nhora
        Dim nminutos As Int32 = CInt(minutos * 100)
        Dim minutosHoraActual As Int32 = nhora * 60 + nminutos
        Dim minutosHoraTiempoAsignado As Int32 = minutosHoraActual + tiempo

        nhora = Int(horaFin)
        minutos = horaFin - nhora
        nminutos = CInt(minutos * 100)
        Dim minutosHoraFin As Int32 = nhora * 60 + nminutos

        Return minutosHoraTiempoAsignado > minutosHoraFin
    End Function

    Private Function ObtenerDescripcionInscripcion() As Enumeradores.DESCRIPCION_INSCRIPCION
        ' Extemporaneous and extraordinary types have their own descriptions, and every other type
        ' falls back to MATERIAS.
        Select Case modalidad.Tipo
            Case Modalidad.TIPOALUMNOS.EXTEMPORANEOS
                Return Enumeradores.DESCRIPCION_INSCRIPCION.EXTEMPORANEA
            Case Modalidad.TIPOALUMNOS.EXTRAORDINARIO
                Return Enumeradores.DESCRIPCION_INSCRIPCION.EXTRAORDINARIA
        End Select

        Return Enumeradores.DESCRIPCION_INSCRIPCION.MATERIAS
    End Function

    ''' <summary>
    ''' In double-panel mode, panel 1 maps to "R", panel 2 to "I", and any other number (including
    ''' the default 0) to "". Otherwise the condition decides the value, and the panel number is
    ''' ignored. Calls without a panel number in double-panel mode therefore pass "".
    ''' </summary>
    Function TipoAlumno(Optional numeroPanel As Int16 = 0) As String
        If EsDoblePanel Then
            Select Case numeroPanel
                Case 1
                    Return "R"
                Case 2
                    Return "I"
                Case Else
                    Return ""
            End Select
        End If

        Select Case modalidad.Condicion
            Case Modalidad.CONDICIONALUMNOS.SOLOREGULARES
                Return "R"
            Case Modalidad.CONDICIONALUMNOS.SOLOIRREGULARES
                Return "I"
            Case Else
                Return ""
        End Select
    End Function

    Private Sub MostrarResumenFinal(ByRef alumnosProcesados As Int64)
        Dim ds As DataSet = MSQL.ConsultaResultadosOrdenInscripcionBD(datosFacultad, TipoAlumno())
        Dim resultados As String = String.Format("Resultados de la Asignación del Orden de Inscripción para el ciclo {0} - {1}",
                datosFacultad.CicloEscolar.Ciclo, datosFacultad.CicloEscolar.Periodo) & vbCrLf & vbCrLf

        ' The pre-registered count is the first cell of table 0. Table 1 lists students whose data
        ' differs, or a single "0" when there are none.
        If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
            tb_resultados.Text = ""

            resultados += "Alumnos PROCESADOS: " & alumnosProcesados & vbCrLf

            If Not ds.Tables(0) Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then
                resultados += "Alumnos PRE-INSCRITOS es: " & ds.Tables(0).Rows(0).Item(0).ToString & vbCrLf & vbCrLf
            End If

            If Not ds.Tables(1) Is Nothing AndAlso ds.Tables(1).Rows.Count > 0 AndAlso CStr(ds.Tables(1).Rows(0).Item(0)).Trim <> "0" Then
                'El valor es 0 cuando no hay diferencia, de lo contrario trae el ID del alumno diferente
                resultados += "Existen diferencias entre los PRE-INSCRITOS y Alumnos con FECHA DE INSCRIPCIÓN " & vbCrLf & vbCrLf
                For i As Int32 = 0 To ds.Tables(1).Rows.Count - 1
                    resultados = resultados & ds.Tables(1).Rows(i).Item(0) & vbCrLf
                Next
            End If
        Else
            MessageBox.Show("No se lograron recopilar los resultados", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If

        ' Results are appended below the existing text. Even when the query fails, the header line
        ' is still shown.
        tb_resultados.Text = tb_resultados.Text & vbCrLf & resultados
        tb_resultados.Visible = True
        tb_resultados.Refresh()
    End Sub
End Class
