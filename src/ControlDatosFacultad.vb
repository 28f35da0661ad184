' A user control that walks the user through a cascade of comboboxes (grade, career, school cycle,
' period and enrollment process), loads each list from MSQL queries and packs the final choices
' into a DatosFacultad. Choosing a grade loads its careers and re-runs the period handler.
' Choosing a cycle loads its periods. A period together with a grade loads the processes. Every
' list starts with a "Seleccionar" row at index 0 with value -1, which the handlers and
' ValidaCombobox treat as no choice, and a process change is passed outward through
' CbxProcesosIndexChanged.
Imports Calcular_Ciclo_Periodo
Public Class ControlDatosFacultad

    ''' <summary>
    ''' Carries the selected process id, or 0 when no real process is chosen.
    ''' </summary>
    Public Event CbxProcesosIndexChanged(proceso As Integer)

    ''' <summary>
    ''' Enables all five comboboxes. When limpiarDatos is true, it also resets every selection,
    ''' keeping the grade and cycle lists but unbinding and disabling the lists that depend on them.
    ''' </summary>
    Public Sub HabilitarPantalla(limpiarDatos)
        cbxGrados.Enabled = True
        cbxCarreras.Enabled = True
        cbxCiclos.Enabled = True
        cbxPeriodos.Enabled = True
        cbxProceso.Enabled = True
        If limpiarDatos Then
            ' Setting SelectedIndex to -1 can raise the matching SelectedIndexChanged handler, so
            ' clearing grades or cycles may also clear the dependent comboboxes below them.
            VaciarCombobox(cbxGrados, False, True)
            VaciarCombobox(cbxCarreras, True, False)
            VaciarCombobox(cbxCiclos, False, True)
            VaciarCombobox(cbxPeriodos, True, False)
            VaciarCombobox(cbxProceso, True, False)
        End If
    End Sub

    Private Sub VaciarCombobox(ByRef combobox As ComboBox, borrarDatos As Boolean, habilitado As Boolean)
        combobox.SelectedIndex = -1
        If borrarDatos Then
            combobox.DataSource = Nothing
        End If
        combobox.Enabled = habilitado
    End Sub

    ''' <summary>
    ''' Only grades and cycles are filled here; careers, periods and processes fill later through
    ''' the selection handlers.
    ''' </summary>
    Public Sub LlenarComboboxes()
        HabilitarPantalla(True)
        LlenarComboboxGrados()
        LlenarComboBoxCiclosEscolares()
    End Sub

    Private Sub LlenarComboboxGrados()
        ' The query runs outside the Try, so a failure in it does not reach this error message.
        Dim DT As DataTable = MSQL.ObtenerGrados
        Try
            ' The DT variable is replaced with a copy whose first row is the placeholder.
            GenerarOpcionSeleccionar(DT)

            cbxGrados.DataSource = DT
            cbxGrados.DisplayMember = "grado"
            cbxGrados.ValueMember = "id"

        Catch ex As Exception
            Mensajes.MensajeError("Se produjo un error al obtener los grados. Por favor, inténtelo de nuevo.")
        End Try
    End Sub

    Private Sub LlenarComboBoxCarreras(grado As String)
        Dim DT As DataTable = MSQL.ObtenerCarrerasVigentes(grado)
        Try
            ' Careers also get a trailing row with value 0. RegresaCarrerasParaCalcular expands
            ' that row into every listed career.
            GenerarOpcionSeleccionar(DT, "TODAS LAS CARRERAS")

            cbxCarreras.DataSource = DT
            cbxCarreras.DisplayMember = "nombre"
            cbxCarreras.ValueMember = "clave_carrera"

        Catch ex As Exception
            Mensajes.MensajeError("Se produjo un error al obtener las carreras. Por favor, inténtelo de nuevo.")
        End Try
    End Sub

    Private Sub LlenarComboBoxProceso(ciclo As String, periodo As String, grado As String)
        Dim DT As DataTable = MSQL.RegresaCalendarioProcesos(ciclo, periodo, grado)
        Try
            ' With no rows the previous list is dropped, and the combobox is disabled with no
            ' placeholder.
            If DT.Rows.Count = 0 Then
                Mensajes.MensajeAviso("No se encontraron procesos de preinscripcion para el ciclo escolar seleccionado.", "NO SE ENCONTRÓ PROCESO")
                VaciarCombobox(cbxProceso, True, False)
            Else

                GenerarOpcionSeleccionar(DT)

                cbxProceso.DataSource = DT
                cbxProceso.DisplayMember = "proceso"
                cbxProceso.ValueMember = "id"
            End If

        Catch ex As Exception
            Mensajes.MensajeError("Se produjo un error al obtener los procesos. Por favor, inténtelo de nuevo.")
        End Try
    End Sub

    Private Sub LlenarComboBoxCiclosEscolares()
        Dim DT As DataTable = MSQL.ObtenerCiclos
        Try
            GenerarOpcionSeleccionar(DT)

            cbxCiclos.DataSource = DT
            cbxCiclos.DisplayMember = "ciclo"
            cbxCiclos.ValueMember = "id"

        Catch ex As Exception
            Mensajes.MensajeError("Se produjo un error al obtener los ciclos escolares. Por favor, inténtelo de nuevo.")
        End Try
    End Sub

    Private Sub LlenarComboBoxPeriodos(ciclo As String)
        Dim DT As DataTable = MSQL.ObtenerPeriodos(ciclo)
        Try
            GenerarOpcionSeleccionar(DT)

            cbxPeriodos.DataSource = DT
            cbxPeriodos.DisplayMember = "periodo"
            cbxPeriodos.ValueMember = "id"

        Catch ex As Exception
            Mensajes.MensajeError("Se produjo un error al obtener los periodos. Por favor, inténtelo de nuevo.")
        End Try
    End Sub

    ''' <summary>
    ''' Clone copies the columns but no rows. The placeholder values fill the first two columns, so
    ''' each query's table must have the value column first and the text column second. Source rows
    ''' keep their order. For example, grades A and B become [Seleccionar(-1), A, B], and careers C1
    ''' and C2 with textoTodas become [Seleccionar(-1), C1, C2, TODAS(0)]. ByRef makes the caller's
    ''' variable point to the new table.
    ''' </summary>
    Private Sub GenerarOpcionSeleccionar(ByRef DT As DataTable, Optional textoTodas As String = "")
        Dim nuevoDT As DataTable = DT.Clone
        nuevoDT.Rows.Add(-1, "Seleccionar")
        Dim row As DataRow
        For Each row In DT.Rows
            nuevoDT.ImportRow(row)
        Next
        If textoTodas <> "" Then
            nuevoDT.Rows.Add(0, textoTodas)
        End If

        DT = nuevoDT
    End Sub

    ''' <summary>
    ''' Checks the comboboxes in a fixed order and stops at the first one without a real choice,
    ''' which shows one warning. datosFacultad is assigned only on success. An empty tbxNivel gives
    ''' level 0.
    ''' </summary>
    Public Function ValidarDatosFacultad(ByRef datosFacultad As DatosFacultad) As Boolean
        If (ValidaCombobox(cbxGrados, "un grado") AndAlso
            ValidaCombobox(cbxCarreras, "una carrera") AndAlso
            ValidaCombobox(cbxCiclos, "un ciclo escolar") AndAlso
            ValidaCombobox(cbxPeriodos, "un periodo") AndAlso
            ValidaCombobox(cbxProceso, "un proceso")) Then

            ' The cycle and period ids chosen by the user are turned into a CicloEscolar through a
            ' facade on the MSQL connection.
            Dim CEfacade As New CiclosEscolaresFacade(MSQL.SqlConexion)
            Dim CE As CicloEscolar = CEfacade.Crear(cbxCiclos.SelectedValue, cbxPeriodos.SelectedValue)
            Dim carreras As List(Of Carrera) = RegresaCarrerasParaCalcular()
            Dim nivel As Int16 = If(Not String.IsNullOrEmpty(tbxNivel.Text), CShort(tbxNivel.Text), 0)

            datosFacultad = New DatosFacultad(CE, carreras, cbxGrados.SelectedValue, cbxProceso.SelectedValue, nivel)

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' When the "all careers" row (value 0) is chosen, the method walks the bound table and skips
    ''' the placeholder (-1) and the all row (0), so rows [-1, 101, 102, 0] yield careers 101 and
    ''' 102. Otherwise the list holds only the selected career.
    ''' </summary>
    Private Function RegresaCarrerasParaCalcular() As List(Of Carrera)
        Dim lista As New List(Of Carrera)

        If cbxCarreras.SelectedValue = 0 Then
            For Each row As DataRow In cbxCarreras.DataSource.Rows
                If {-1, 0}.Contains(CInt(row("clave_carrera"))) Then
                    Continue For
                End If
                lista.Add(New Carrera(row("clave_carrera"), row("nombre")))
            Next
        Else
            ' SelectedItem is the bound DataRowView, so item("nombre") reads that row's name
            ' column.
            lista.Add(New Carrera(cbxCarreras.SelectedValue, cbxCarreras.SelectedItem.item("nombre")))
        End If

        Return lista
    End Function

    Private Function ValidaCombobox(combobox As ComboBox, texto As String) As Boolean
        ' The placeholder at index 0, or no selection at all, counts as no choice.
        If combobox.SelectedIndex <= 0 Then
            Mensajes.MensajeAviso($"Es necesario seleccionar {texto}.", "SELECCIÓN REQUERIDA")
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub CbxGrado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxGrados.SelectedIndexChanged
        Dim grado As String = ""

        ' Index 0 is the placeholder, so only a real grade loads careers.
        If cbxGrados.SelectedIndex > 0 Then
            grado = cbxGrados.SelectedValue
            cbxCarreras.Enabled = True
            LlenarComboBoxCarreras(grado)
        Else
            ' Without a grade, the career list is unbound and emptied so no stale careers stay
            ' selectable.
            cbxCarreras.Enabled = False
            cbxCarreras.DataSource = Nothing
            cbxCarreras.Items.Clear()
        End If
        ' The processes depend on the grade too, so they are loaded again for the new one.
        CbxPeriodos_SelectedIndexChanged(sender, e)
    End Sub
    Private Sub CbxCarrera_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxCarreras.SelectedIndexChanged
        Dim carrera As String = ""

        If cbxCarreras.SelectedIndex > 0 Then
            carrera = cbxCarreras.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' Only a real cycle loads its periods. Otherwise the period list is disabled and emptied.
    ''' </summary>
    Private Sub CbxCiclos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxCiclos.SelectedIndexChanged
        Dim ciclo As String = ""

        If cbxCiclos.SelectedIndex > 0 Then
            ciclo = cbxCiclos.SelectedValue
            cbxPeriodos.Enabled = True
            LlenarComboBoxPeriodos(ciclo)
        Else
            cbxPeriodos.Enabled = False
            cbxPeriodos.DataSource = Nothing
            cbxPeriodos.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Also called from the grade handler, because the process list needs the cycle, the period and
    ''' the grade.
    ''' </summary>
    Private Sub CbxPeriodos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxPeriodos.SelectedIndexChanged
        Dim ciclo As String = cbxCiclos.SelectedValue
        Dim periodo As String = ""
        Dim grado As String = cbxGrados.SelectedValue

        ' ciclo and grado may hold placeholder or empty values, but they are used only after both
        ' indexes pass this check.
        If cbxPeriodos.SelectedIndex > 0 AndAlso cbxGrados.SelectedIndex > 0 Then
            periodo = cbxPeriodos.SelectedValue
            cbxProceso.Enabled = True
            LlenarComboBoxProceso(ciclo, periodo, grado)
        Else
            cbxProceso.Enabled = False
            cbxProceso.DataSource = Nothing
            cbxProceso.Items.Clear()
        End If
    End Sub

    Private Sub CbxProceso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxProceso.SelectedIndexChanged
        Dim proceso As Integer = 0

        ' The placeholder or no selection goes out as 0, which disables the panels.
        If cbxProceso.SelectedIndex > 0 Then
            proceso = cbxProceso.SelectedValue
        End If
        RaiseEvent CbxProcesosIndexChanged(proceso)
    End Sub

    ''' <summary>
    ''' Lets through only control keys, such as backspace, and digits, and caps the field at two
    ''' digits so the CShort in ValidarDatosFacultad gets at most a two-digit number.
    ''' </summary>
    Private Sub TbxNivel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbxNivel.KeyPress
        If Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) Then
            Dim textoActual As String = tbxNivel.Text
            Dim posicionCursor As Integer = tbxNivel.SelectionStart
            Dim longitudSeleccionada As Integer = tbxNivel.SelectionLength
            ' The typed character replaces any selected text. With text "12" and nothing selected
            ' this gives 3 and the digit is rejected; with one character selected it gives 2 and
            ' the digit is allowed.
            Dim longitudNueva As Integer = textoActual.Length - longitudSeleccionada + 1

            ' Verificar si el carácter es un dígito y la longitud resultante excede el límite de 2
            If Char.IsDigit(e.KeyChar) AndAlso longitudNueva > 2 Then
                e.Handled = True
                Return
            End If
        Else
            ' Any key that is neither a control key nor a digit is swallowed.
            e.Handled = True
            Return
        End If
    End Sub

End Class
