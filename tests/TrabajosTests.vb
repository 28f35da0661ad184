Imports System.Reflection

''' <summary>
''' The jobs of the program, each run as a user would in FGenerar against the SQL Server stand-in,
''' with its modal windows answered by Dialogos.
''' </summary>
Public Class TrabajosTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own Dialogos. Its timer starts at construction, so every modal window
    ''' opened during the test is answered from its queue until Dispose stops it.
    ''' </summary>
    Private ReadOnly dialogos As New Dialogos()
    ''' <summary>
    ''' Set only by Iniciar. It stays Nothing in tests that build the wizard directly, which is why
    ''' Dispose uses ?.
    ''' </summary>
    Private ventana As FGenerar

    ''' <summary>
    ''' Each selector picks one wizard radio button, so a test states its modality as a type, a
    ''' condition and a mode for Dialogos.Modalidad.
    ''' </summary>
    Private Shared ReadOnly Ordinarios As RadioButtonDe = Function(a) a.rbOrdinarios
    Private Shared ReadOnly Extemporaneos As RadioButtonDe = Function(a) a.rbExtemporaneos
    Private Shared ReadOnly Juntos As RadioButtonDe = Function(a) a.rbRegIrregJuntos
    Private Shared ReadOnly PorSeparado As RadioButtonDe = Function(a) a.rbRegIrregSeparados
    Private Shared ReadOnly FechaYHora As RadioButtonDe = Function(a) a.rbFechaHora
    Private Shared ReadOnly SoloFecha As RadioButtonDe = Function(a) a.rbSoloFecha

    Public Sub New()
        Entorno.VaciarAsignaciones()
    End Sub

    Private Sub Iniciar(tipo As RadioButtonDe, condicion As RadioButtonDe, modo As RadioButtonDe)
        ' This answer is queued before the window is created because the wizard opens while
        ' FGenerar is created or shown. The tests right after Iniciar already see panels shaped by
        ' the chosen modality.
        dialogos.Agregar(Dialogos.Modalidad(tipo, condicion, modo))
        ' "795" is the faculty whose careers, processes and students all these tests use.
        ventana = New FGenerar(Entorno.Conexion, "795")
        ventana.Show()
    End Sub

    ''' <summary>
    ''' Grade, cycle 2027, period EJ, career (0 is "TODAS LAS CARRERAS") and the first process.
    ''' </summary>
    Private Sub Elegir(grado As String, carrera As Integer)
        With ventana.ControlDatosFacultad1
            .cbxGrados.SelectedValue = grado
            .cbxCiclos.SelectedValue = "2027"
            .cbxPeriodos.SelectedValue = "EJ"
            .cbxCarreras.SelectedValue = carrera
            ' The process is set last because its list fills only once grade, cycle and period are
            ' set. Index 1 is the first entry after "Seleccionar".
            .cbxProceso.SelectedIndex = 1
        End With
    End Sub

    Private Shared Sub Fechas(panel As ControlDatosInscripcion, inicio As Date, fin As Date)
        panel.dtpFechaInicial.Value = inicio
        ' The pickers carry a check box, and an unchecked picker counts as no date given, as the
        ' "una fecha inicial" step of Generar_avisa_una_falta_a_la_vez shows.
        panel.dtpFechaInicial.Checked = True
        panel.dtpFechaFinal.Value = fin
        panel.dtpFechaFinal.Checked = True
    End Sub

    Private Shared Sub Horas(panel As ControlDatosInscripcion, inicio As TimeSpan, fin As TimeSpan)
        ' Only the time of day is read from these pickers, so today's date plus the span gives a
        ' valid value.
        panel.dtpHoraInicio.Value = Date.Today + inicio
        panel.dtpHoraInicio.Checked = True
        panel.dtpHoraFin.Value = Date.Today + fin
        panel.dtpHoraFin.Checked = True
    End Sub

    ''' <summary>
    ''' Civil engineering's ordinary students together, by date and hour, from 11 to 13 January.
    ''' </summary>
    Private Sub IniciarCivilConHoras(inicio As TimeSpan, fin As TimeSpan, minutos As String)
        Iniciar(Ordinarios, Juntos, FechaYHora)
        Elegir("L", 101)
        Fechas(ventana.ControlDatosInscripcion1, #1/11/2027#, #1/13/2027#)
        Horas(ventana.ControlDatosInscripcion1, inicio, fin)
        ' The minutes-per-slot items are strings, so "15" or "30" is selected as text.
        ventana.ControlDatosTiempos1.cbxTiempo.SelectedItem = minutos
    End Sub

    Private Sub Generar(ParamArray respuestas() As Action(Of Form))
        ' The answers are queued before the click because the job runs inside the click and opens
        ' its message boxes there.
        dialogos.Agregar(respuestas)
        ventana.b_calcular.PerformClick()
        ' A pending answer means the job stopped earlier than expected, and an unexpected window
        ' means it asked more than expected.
        Assert.Equal(0, dialogos.Pendientes)
        Assert.Empty(dialogos.Inesperadas)
    End Sub

    Private Shared Function Asignaciones(Optional donde As String = "TRUE") As DataTable
        ' Rows are ordered by career and then by orden, so a column can be compared directly with
        ' an expected sequence.
        Return Entorno.Consultar("SELECT clave_unica, clave_carrera, tipo_alumno, fecha, hora, orden, es_servicio FROM AlumnosFechaInscripciones WHERE " & donde & " ORDER BY clave_carrera, orden")
    End Function

    Private Shared Function Columna(Of T)(tabla As DataTable, nombre As String) As IEnumerable(Of T)
        Return tabla.AsEnumerable().Select(Function(f) CType(f(nombre), T)).ToList()
    End Function

    Private Shared Function Textos(combo As ComboBox) As IEnumerable(Of String)
        ' GetItemText gives the text shown for a data-bound item, so the lists are compared as the
        ' user sees them.
        Return combo.Items.Cast(Of Object).Select(Function(i) combo.GetItemText(i)).ToList()
    End Function

    <Fact>
    Public Sub Asistente_pide_la_condicion_solo_a_los_ordinarios()
        Using asistente As New FOpcionesMostrarControlesInicio()
            asistente.Show()
            asistente.rbExtraordinarios.Checked = True
            ' Extraordinary students have no condition step, so one Continuar goes straight to the
            ' mode step and the button reads "Comenzar".
            asistente.btnContinuar.PerformClick()
            Assert.True(asistente.tlpTipoAsignacion.Visible)
            Assert.Equal("Comenzar", asistente.btnContinuar.Text)

            asistente.btnAnterior.PerformClick()
            Assert.True(asistente.tlpTiposAlumno.Visible)
            asistente.rbOrdinarios.Checked = True
            ' Ordinary students do get the condition step, and the button reads "Siguiente"
            ' because another step follows.
            asistente.btnContinuar.PerformClick()
            Assert.True(asistente.tlpCondicion.Visible)
            Assert.Equal("Siguiente", asistente.btnContinuar.Text)
        End Using

        ' Shown a second time, the wizard starts again at the student type.
        Using asistente As New FOpcionesMostrarControlesInicio()
            ' The two answers serve the two MostrarDialogo calls in order. The second passes
            ' Nothing as the condition because extemporaneous students have no such step.
            dialogos.Agregar(Dialogos.Modalidad(Ordinarios, Juntos, FechaYHora),
                             Sub(f)
                                 Dialogos.Modalidad(Extemporaneos, Nothing, SoloFecha)(f)
                                 ' Closed here too, should its buttons do nothing.
                                 f.DialogResult = DialogResult.Cancel
                             End Sub)
            asistente.MostrarDialogo()
            Dim segunda As Modalidad = asistente.MostrarDialogo()
            ' Only the second result is checked. It carries the second answer's choices, not the
            ' first's.
            Assert.Equal(Modalidad.TIPOALUMNOS.EXTEMPORANEOS, segunda.Tipo)
            Assert.Equal(Modalidad.MODOASIGNACION.SOLOFECHA, segunda.Modo)
        End Using
    End Sub

    <Fact>
    Public Sub Por_separado_con_horas_muestra_dos_paneles_y_el_tiempo()
        Iniciar(Ordinarios, PorSeparado, FechaYHora)
        ' In separate mode with hours, a second panel for irregulars appears along with its hour
        ' row and the minutes-per-slot control.
        Assert.True(ventana.ControlDatosInscripcion2.Visible)
        Assert.Equal("Datos inscripción alumnos (regulares)", ventana.ControlDatosInscripcion1.lbTitulo.Text)
        Assert.Equal("Datos inscripción alumnos (irregulares)", ventana.ControlDatosInscripcion2.lbTitulo.Text)
        Assert.True(ventana.ControlDatosInscripcion2.tlpHora.Visible)
        Assert.True(ventana.ControlDatosTiempos1.Visible)
    End Sub

    <Fact>
    Public Sub Datos_de_facultad_se_llenan_en_cascada()
        Iniciar(Ordinarios, Juntos, SoloFecha)
        With ventana.ControlDatosFacultad1
            Assert.Equal({"Licenciatura", "Posgrado", "Seleccionar", "Tecnico"}, Textos(.cbxGrados).OrderBy(Function(t) t))
            ' Cycles are compared in the order shown, newest first after "Seleccionar". Grades are
            ' sorted first, because their order is not asserted.
            Assert.Equal({"Seleccionar", "2027", "2026", "2025"}, Textos(.cbxCiclos))

            .cbxCiclos.SelectedValue = "2027"
            Assert.Equal({"Seleccionar", "EJ", "AD"}, Textos(.cbxPeriodos))
            .cbxPeriodos.SelectedValue = "EJ"
            ' The processes wait for the grade, and follow it when it changes.
            Assert.Empty(Textos(.cbxProceso))
            ' Grade "P" brings its careers and its single process, and switching to "L" replaces
            ' the process list.
            .cbxGrados.SelectedValue = "P"
            Assert.Equal({"DOCTORADO EN INGENIERIA", "MAESTRIA EN ESTRUCTURAS", "Seleccionar", "TODAS LAS CARRERAS"}, Textos(.cbxCarreras).OrderBy(Function(t) t))
            Assert.Equal({"Seleccionar", "INSCRIPCION POSGRADO - ORDINARIO (2027-01-12 - 2027-01-18)"}, Textos(.cbxProceso))
            .cbxGrados.SelectedValue = "L"
            Assert.Equal({"INSCRIPCION LICENCIATURA - EXTEMPORANEO (2027-01-21 - 2027-01-23)", "INSCRIPCION LICENCIATURA - ORDINARIO (2027-01-10 - 2027-01-20)", "Seleccionar"}, Textos(.cbxProceso).OrderBy(Function(t) t))

            ' Cycle 2025 has no processes for EJ, so a message box opens, and its Aceptar answer
            ' is queued before the change.
            dialogos.Agregar(Dialogos.Aceptar)
            .cbxCiclos.SelectedValue = "2025"
            .cbxPeriodos.SelectedValue = "EJ"
            Assert.Equal("NO SE ENCONTRÓ PROCESO: No se encontraron procesos de preinscripcion para el ciclo escolar seleccionado.", dialogos.Mensajes.Last())

            ' Nivel takes a third digit only in place of a selected one.
            Dim teclear = GetType(ControlDatosFacultad).GetMethod("TbxNivel_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
            .tbxNivel.Text = "12"
            Dim tecla As New KeyPressEventArgs("3"c)
            ' The handler is private, so it is reached by reflection. Handled set to True means
            ' the key was refused.
            teclear.Invoke(ventana.ControlDatosFacultad1, {.tbxNivel, tecla})
            Assert.True(tecla.Handled)
            .tbxNivel.SelectionStart = 1
            ' With one of the two characters selected, the typed digit replaces it, the length
            ' stays at two, and the key passes.
            .tbxNivel.SelectionLength = 1
            tecla = New KeyPressEventArgs("3"c)
            teclear.Invoke(ventana.ControlDatosFacultad1, {.tbxNivel, tecla})
            Assert.False(tecla.Handled)
        End With
    End Sub

    <Fact>
    Public Sub Un_proceso_habilita_el_panel_en_sus_fechas()
        Iniciar(Ordinarios, Juntos, SoloFecha)
        Elegir("L", 101)
        Dim panel As ControlDatosInscripcion = ventana.ControlDatosInscripcion1
        Assert.True(panel.Enabled)
        ' The panel is enabled and its pickers are bounded by the chosen process's dates, 10 to 20
        ' January.
        Assert.Equal(#1/10/2027#, panel.dtpFechaInicial.MinDate)
        Assert.Equal(#1/20/2027#, panel.dtpFechaFinal.MaxDate)

        ' Index 0 is "Seleccionar", which disables the panel again.
        ventana.ControlDatosFacultad1.cbxProceso.SelectedIndex = 0
        Assert.False(panel.Enabled)

        ' The process alone decides, whether a career is chosen yet or not.
        ventana.ControlDatosFacultad1.cbxCarreras.SelectedIndex = 0
        ventana.ControlDatosFacultad1.cbxProceso.SelectedIndex = 1
        Assert.True(panel.Enabled)

        ' A period with no processes drops the other period's process.
        dialogos.Agregar(Dialogos.Aceptar)
        ' Period AD of 2027 has no processes, so after the Aceptar answer the process list is
        ' empty and the panel is disabled.
        ventana.ControlDatosFacultad1.cbxPeriodos.SelectedValue = "AD"
        Assert.Equal(0, dialogos.Pendientes)
        Assert.Empty(Textos(ventana.ControlDatosFacultad1.cbxProceso))
        Assert.False(panel.Enabled)
    End Sub

    <Fact>
    Public Sub Generar_avisa_una_falta_a_la_vez()
        Iniciar(Ordinarios, Juntos, FechaYHora)
        ' No to the averages warning stops everything.
        Generar(Dialogos.No)
        Assert.Single(dialogos.Mensajes)

        ' Each attempt answers Si to the averages warning and Aceptar to the single warning that
        ' follows, then returns that warning's text.
        Dim avisoAlGenerar = Function() As String
                                 Generar(Dialogos.Si, Dialogos.Aceptar)
                                 Return dialogos.Mensajes.Last()
                             End Function
        Dim facultad As ControlDatosFacultad = ventana.ControlDatosFacultad1
        Dim panel As ControlDatosInscripcion = ventana.ControlDatosInscripcion1
        ' The time per slot is set first so that it stays out of the way until the last check,
        ' which clears it.
        ventana.ControlDatosTiempos1.cbxTiempo.SelectedItem = "15"
        ' Each tuple pairs the item the next warning must name with the action that supplies it.
        ' The list follows the order in which Generar checks, since it reports one missing item
        ' per attempt.
        Dim pasos As New List(Of Tuple(Of String, Action)) From {
            Tuple.Create(Of String, Action)("un grado", Sub() facultad.cbxGrados.SelectedValue = "L"),
            Tuple.Create(Of String, Action)("una carrera", Sub() facultad.cbxCarreras.SelectedValue = 101),
            Tuple.Create(Of String, Action)("un ciclo escolar", Sub() facultad.cbxCiclos.SelectedValue = "2027"),
            Tuple.Create(Of String, Action)("un periodo", Sub()
                                                               ' A period with no processes leaves none chosen.
                                                               dialogos.Agregar(Dialogos.Aceptar)
                                                               facultad.cbxPeriodos.SelectedValue = "AD"
                                                           End Sub),
            Tuple.Create(Of String, Action)("un proceso", Sub()
                                                               ' Returning to EJ restores the process list, so
                                                               ' index 1 exists again.
                                                               facultad.cbxPeriodos.SelectedValue = "EJ"
                                                               facultad.cbxProceso.SelectedIndex = 1
                                                           End Sub),
            Tuple.Create(Of String, Action)("una fecha inicial", Sub() panel.dtpFechaInicial.Checked = True),
            Tuple.Create(Of String, Action)("una fecha final", Sub() panel.dtpFechaFinal.Checked = True),
            Tuple.Create(Of String, Action)("una hora de inicio", Sub() Horas(panel, New TimeSpan(11, 0, 0), New TimeSpan(9, 0, 0)))}
        For Each paso In pasos
            Assert.Equal("SELECCIÓN REQUERIDA: Es necesario seleccionar " & paso.Item1 & ".", avisoAlGenerar())
            paso.Item2.Invoke()
        Next
        Assert.Equal("HORA INVÁLIDA: La hora de inicio no puede ser superior a la hora de fin.", avisoAlGenerar())

        panel.dtpFechaInicial.Value = #1/15/2027#
        ' The hours are now valid and the dates reversed, 15 to 12 January, which brings the date
        ' warning.
        panel.dtpFechaFinal.Value = #1/12/2027#
        Horas(panel, New TimeSpan(9, 0, 0), New TimeSpan(11, 0, 0))
        Assert.Equal("FECHA INVÁLIDA: La fecha de inicio no puede ser superior a la fecha de fin.", avisoAlGenerar())

        panel.dtpFechaFinal.Value = #1/16/2027#
        ' Setting -1 clears the time per slot, the last required item.
        ventana.ControlDatosTiempos1.cbxTiempo.SelectedIndex = -1
        Assert.Equal("SELECCIÓN REQUERIDA: Es necesario seleccionar el tiempo por turno.", avisoAlGenerar())
        ' None of the refused attempts wrote an assignment.
        Assert.Empty(Asignaciones().Rows)
    End Sub

    <Fact>
    Public Sub Solo_fecha_ordena_por_promedio_con_la_fecha_de_inicio()
        Iniciar(Ordinarios, Juntos, SoloFecha)
        Assert.False(ventana.ControlDatosInscripcion2.Visible)
        Assert.False(ventana.ControlDatosInscripcion1.tlpHora.Visible)
        Assert.False(ventana.ControlDatosTiempos1.Visible)
        Elegir("L", 101)
        Fechas(ventana.ControlDatosInscripcion1, #1/11/2027#, #1/13/2027#)
        Generar(Dialogos.Si)

        Dim asignadas As DataTable = Asignaciones()
        ' All 14 ordinary civil students get the start date, and with no hours given, hour is
        ' stored as 0.
        Assert.Equal(Enumerable.Repeat(#1/11/2027#, 14), Columna(Of Date)(asignadas, "fecha"))
        Assert.Equal(Enumerable.Repeat(0D, 14), Columna(Of Decimal)(asignadas, "hora"))
        Dim porPromedio = Entorno.Consultar("SELECT F.orden FROM AlumnosFechaInscripciones F INNER JOIN PromediosAlumnos P ON P.clave_unica = F.clave_unica AND P.tipo_promedio = 'G' ORDER BY P.promedio DESC")
        ' The 14 students are sorted by descending 'G' average and their orden values read 1 to
        ' 14, so the best average comes first.
        Assert.Equal(Enumerable.Range(1, 14), Columna(Of Integer)(porPromedio, "orden"))

        ' The 4 extraordinary students of the career are pre-registered too, and have no date.
        Dim resumen As String = ventana.tb_resultados.Text
        Assert.Contains("Alumnos PROCESADOS: 14", resumen)
        ' 18 pre-registered students is the 14 processed plus the 4 extraordinary ones.
        Assert.Contains("Alumnos PRE-INSCRITOS es: 18", resumen)
        Assert.Contains("Existen diferencias", resumen)
        Assert.Contains("250044", resumen)
    End Sub

    <Fact>
    Public Sub Fecha_y_hora_asigna_los_turnos_que_el_dialogo_confirma()
        ' Each day from 9:30 to 11:00 gives 90 minutes, which is 6 slots of 15.
        IniciarCivilConHoras(New TimeSpan(9, 30, 0), New TimeSpan(11, 0, 0), "15")

        ' 3 days of 6 slots for 14 students: 1 per slot; the user makes it 2.
        Dim mostrado As String = Nothing
        Generar(Dialogos.Si, Sub(f)
                                 Dim configuracion = DirectCast(f, FConfiguracion)
                                 Dim fila = configuracion.panelConfiguracion.Controls.OfType(Of ControlConfiguracion).Single()
                                 ' The row is captured as the dialog shows it before the change:
                                 ' career, total regulars, regulars per slot and regulars in the
                                 ' last slot.
                                 mostrado = String.Join(" ", fila.lbCarrera.Text, fila.lbTotalReg.Text, fila.nudRegSimultaneos.Value, fila.lbRegUltimos.Text)
                                 fila.nudRegSimultaneos.Value = 2
                                 ' Actualizar confirms the edited value of 2 per slot.
                                 configuracion.b_actualizar.PerformClick()
                             End Sub)
        Assert.Equal("INGENIERIA CIVIL 14 1 1", mostrado)

        Dim asignadas As DataTable = Asignaciones()
        ' Hours are stored as decimal h.mm, so 9.45 is 9:45. At 2 per slot, 6 slots take 12
        ' students on day one, and the remaining 2 start again at 9:30.
        Assert.Equal({9.3D, 9.3D, 9.45D, 9.45D, 10D, 10D, 10.15D, 10.15D, 10.3D, 10.3D, 10.45D, 10.45D, 9.3D, 9.3D}, Columna(Of Decimal)(asignadas, "hora"))
        Assert.Equal(Enumerable.Repeat(#1/11/2027#, 12).Concat({#1/12/2027#, #1/12/2027#}), Columna(Of Date)(asignadas, "fecha"))
        Assert.Equal(Enumerable.Range(1, 14), Columna(Of Integer)(asignadas, "orden"))
    End Sub

    <Fact>
    Public Sub Cancelar_en_el_dialogo_no_asigna_y_muestra_el_resumen()
        IniciarCivilConHoras(New TimeSpan(9, 0, 0), New TimeSpan(11, 0, 0), "30")
        ' Si answers the averages warning, Cancelar closes the configuration dialog, and the last
        ' Si answers the question that follows.
        Generar(Dialogos.Si, Sub(f) DirectCast(f, FConfiguracion).b_cancelar.PerformClick(), Dialogos.Si)

        Assert.Empty(Asignaciones().Rows)
        ' The summary is still shown with 0 processed, while the 18 pre-registered are counted.
        Assert.Contains("Alumnos PROCESADOS: 0", ventana.tb_resultados.Text)
        Assert.Contains("Alumnos PRE-INSCRITOS es: 18", ventana.tb_resultados.Text)
    End Sub

    <Fact>
    Public Sub Por_separado_da_a_cada_grupo_las_fechas_de_su_panel()
        Iniciar(Ordinarios, PorSeparado, SoloFecha)
        Elegir("L", 102)
        Fechas(ventana.ControlDatosInscripcion1, #1/11/2027#, #1/11/2027#)
        ' Regulars take the dates of the first panel and irregulars those of the second, and each
        ' group's orden starts at 1.
        Fechas(ventana.ControlDatosInscripcion2, #1/14/2027#, #1/14/2027#)
        Generar(Dialogos.Si)

        Dim regulares As DataTable = Asignaciones("tipo_alumno = 'R'")
        Dim irregulares As DataTable = Asignaciones("tipo_alumno = 'I'")
        Assert.Equal(Enumerable.Repeat(#1/11/2027#, 6), Columna(Of Date)(regulares, "fecha"))
        Assert.Equal(Enumerable.Range(1, 6), Columna(Of Integer)(regulares, "orden"))
        Assert.Equal(Enumerable.Repeat(#1/14/2027#, 4), Columna(Of Date)(irregulares, "fecha"))
        Assert.Equal(Enumerable.Range(1, 4), Columna(Of Integer)(irregulares, "orden"))
    End Sub

    <Fact>
    Public Sub Todas_las_carreras_avisa_la_que_no_tiene_alumnos_y_sigue()
        Iniciar(Ordinarios, Juntos, SoloFecha)
        ' Career 0 is "TODAS LAS CARRERAS".
        Elegir("L", 0)
        Fechas(ventana.ControlDatosInscripcion1, #1/11/2027#, #1/11/2027#)
        ' Aceptar answers the warning for the career with no pre-registered students, and the job
        ' goes on with the other careers.
        Generar(Dialogos.Si, Dialogos.Aceptar)

        Assert.Contains("SIN ALUMNOS PREINSCRITOS: No se encontraron alumnos preinscritos en la carrera de INGENIERIA EN COMPUTACION", dialogos.Mensajes)
        Assert.Equal(Enumerable.Range(1, 14), Columna(Of Integer)(Asignaciones("clave_carrera = 101"), "orden"))
        Assert.Equal(Enumerable.Range(1, 10), Columna(Of Integer)(Asignaciones("clave_carrera = 102"), "orden"))
        ' 24 processed is civil's 14 plus the 10 of career 102.
        Assert.Contains("Alumnos PROCESADOS: 24", ventana.tb_resultados.Text)
    End Sub

    <Fact>
    Public Sub Una_carrera_ya_asignada_se_recalcula_solo_si_el_usuario_quiere()
        Iniciar(Ordinarios, Juntos, SoloFecha)
        Elegir("L", 101)
        Fechas(ventana.ControlDatosInscripcion1, #1/11/2027#, #1/11/2027#)
        Generar(Dialogos.Si)
        ' The new date is set on a career that already has assignments, so the next run asks
        ' before recomputing.
        Fechas(ventana.ControlDatosInscripcion1, #1/12/2027#, #1/12/2027#)

        ' No keeps the existing dates.
        Generar(Dialogos.Si, Dialogos.No)
        Assert.StartsWith("ALUMNOS YA PROCESADOS: Todos los alumnos de la carrera INGENIERIA CIVIL ya tienen un horario asignado", dialogos.Mensajes.Last())
        Assert.Equal(Enumerable.Repeat(#1/11/2027#, 14), Columna(Of Date)(Asignaciones(), "fecha"))

        Generar(Dialogos.Si, Dialogos.Si)
        ' Si replaces the earlier assignments instead of adding to them: still 14 rows, all with
        ' the new date.
        Assert.Equal(Enumerable.Repeat(#1/12/2027#, 14), Columna(Of Date)(Asignaciones(), "fecha"))
    End Sub

    <Fact>
    Public Sub Cancelar_en_la_ventana_detiene_la_asignacion_en_curso()
        Iniciar(Ordinarios, Juntos, SoloFecha)
        Elegir("L", 101)
        Fechas(ventana.ControlDatosInscripcion1, #1/11/2027#, #1/11/2027#)

        ' The user presses Cancelar while the label shows the fifth of the 14 students, and
        ' confirms; the fifth is still assigned, the loop stops at the sixth.
        AddHandler ventana.lbEspera.TextChanged,
            Sub()
                ' The click is posted rather than performed inside TextChanged, so it runs once
                ' the job's loop hands control back to the message queue.
                If ventana.lbEspera.Text.StartsWith("Alumnos: 5 ") Then ventana.BeginInvoke(New Action(AddressOf ventana.b_cancelar.PerformClick))
            End Sub
        ' The second Si confirms the cancel question.
        Generar(Dialogos.Si, Dialogos.Si)
        Assert.Equal("CANCELAR PROCESO: ¿Está seguro que desea cancelar el Proceso?", dialogos.Mensajes.Last())
        Assert.Equal(Enumerable.Range(1, 5), Columna(Of Integer)(Asignaciones(), "orden"))
        Assert.Contains("Alumnos PROCESADOS: 5", ventana.tb_resultados.Text)
        ' The wait label is hidden once the job stops.
        Assert.False(ventana.lbEspera.Visible)
    End Sub

    <Fact>
    Public Sub Nueva_asignacion_vuelve_al_asistente_y_recarga_las_listas()
        Iniciar(Ordinarios, Juntos, SoloFecha)
        Elegir("L", 101)
        ' Nueva asignación reopens the wizard, and this answer chooses extemporaneous students by
        ' date only.
        dialogos.Agregar(Dialogos.Modalidad(Extemporaneos, Nothing, SoloFecha))
        ventana.btnNuevaAsignacion.PerformClick()

        Assert.Equal("Datos inscripción alumnos (extemporáneos)", ventana.ControlDatosInscripcion1.lbTitulo.Text)
        ' The lists are reset: the grade goes back to index 0 and the careers lose their data
        ' source.
        Assert.Equal(0, ventana.ControlDatosFacultad1.cbxGrados.SelectedIndex)
        Assert.Null(ventana.ControlDatosFacultad1.cbxCarreras.DataSource)

        ' Extemporaneous students go out as such.
        Elegir("L", 102)
        Fechas(ventana.ControlDatosInscripcion1, #1/15/2027#, #1/15/2027#)
        Generar(Dialogos.Si)
        ' All 3 students of career 102 are stored with the EXTEMPORANEA value in es_servicio.
        Assert.Equal(Enumerable.Repeat(CInt(Enumeradores.DESCRIPCION_INSCRIPCION.EXTEMPORANEA), 3), Columna(Of Integer)(Asignaciones(), "es_servicio"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dialogos.Dispose()
        ' The timer is stopped before the window is disposed, which happens only if Iniciar
        ' created it.
        ventana?.Dispose()
    End Sub
End Class
