Public Class FOpcionesMostrarControlesInicio

#Region "Declaraciones"

    ''' <summary>
    ''' Current step: 0 is student type, 1 is condition, 2 is assignment type. The Select Case
    ''' blocks here and in ValidaSeleccion depend on these values.
    ''' </summary>
    Dim numPanel As Int16 = 0
    ''' <summary>
    ''' Objeto de la clase Modalidad.
    ''' </summary>
    Dim modalidad As New Modalidad

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Muestra como diálogo la ventana.
    ''' </summary>
    ''' <returns>Un objeto de tipo Modalidad.</returns>
    Public Function MostrarDialogo() As Modalidad

        ' Se muestra dialógo
        Me.ShowDialog()

        ' Se limpia la ventana
        InicializarVentanas()

        Return modalidad

    End Function

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Evento generado al presionar el botón btnContinuar.
    ''' </summary>
    ''' <param name="sender">Objeto que generó el evento.</param>
    ''' <param name="e">Argumentos del evento.</param>
    Private Sub BtnContinuar_Click(sender As Object, e As EventArgs) Handles btnContinuar.Click

        ' Si no ya se llegó a la última opción
        If numPanel < 2 Then

            ' Se manda a llamar el método para pasar a la siguiente sección
            AvanzarEnFormulario(True)
        Else

            ' Si está seleccionado algún tipo de asignación
            If ValidaSeleccion() Then

                ' Se cierra ventana
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Evento generado al presionar el botón btnAnterior.
    ''' </summary>
    ''' <param name="sender">Objeto que generó el evento.</param>
    ''' <param name="e">Argumentos del evento.</param>
    Private Sub BtnAnterior_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click

        ' Si hay un o más opciones previas
        If numPanel > 0 Then

            ' Se manda a llamar el método para volver a las opciones previas
            AvanzarEnFormulario(False)
        End If
    End Sub

#End Region

#Region "Métodos auxiliares"
    Private Sub AvanzarEnFormulario(avanzar As Boolean)

        ' Si avanza y no es válida la selección se sale del método
        If avanzar AndAlso Not ValidaSeleccion() Then
            ' Going back never validates, so choices already stored in modalidad stay until that
            ' step is confirmed again.
            Return
        End If

        ' Cambia el número de panel
        CambiarPagina(avanzar)

        ' Cambia el panel que se muestra
        Select Case numPanel
            Case 0
                MostrarTableLayoutPanel(tlpTiposAlumno)
            Case 1
                MostrarTableLayoutPanel(tlpCondicion)
            Case 2
                MostrarTableLayoutPanel(tlpTipoAsignacion)
        End Select

        ' Pone los botones en el estado correcto
        EstadoBotones()

    End Sub

    ''' <summary>
    ''' Hides all three steps first so that exactly one is visible. The argument must be one of
    ''' those three panels.
    ''' </summary>
    Private Sub MostrarTableLayoutPanel(ByVal tableLayoutPanel As TableLayoutPanel)
        tlpTiposAlumno.Visible = False
        tlpCondicion.Visible = False
        tlpTipoAsignacion.Visible = False
        tableLayoutPanel.Visible = True
    End Sub
    Private Sub CambiarPagina(ByVal avanzar As Boolean)
        Dim valor As Int16 = 0

        If avanzar Then
            valor = 1
            ' Only ordinary students have a condition step, so any other type jumps straight from
            ' step 0 to step 2 (for example, extraordinary: 0 + 2 = 2).
            If numPanel = 0 And modalidad.Tipo <> Modalidad.TIPOALUMNOS.ORDINARIO Then
                valor = 2
            End If
        Else
            valor = -1
            ' Mirrors the forward skip using the type stored on step 0, so going back from step 2
            ' lands on step 0 (2 - 2 = 0) for non-ordinary students.
            If numPanel = 2 And modalidad.Tipo <> Modalidad.TIPOALUMNOS.ORDINARIO Then
                valor = -2
            End If
        End If

        numPanel += valor

    End Sub

    ''' <summary>
    ''' Checks only the step now shown and stores its choice in modalidad. Any step outside 0 to 2
    ''' returns False.
    ''' </summary>
    Private Function ValidaSeleccion() As Boolean

        Dim seleccionValida As Boolean = False

        Select Case numPanel
            Case 0
                seleccionValida = ValidaSeleccionTiposAlumno()
            Case 1
                seleccionValida = ValidaSeleccionCondicion()
            Case 2
                seleccionValida = ValidaTipoAsignacion()
        End Select

        Return seleccionValida
    End Function
    ''' <summary>
    ''' If nothing is checked, this warns the user and returns False, leaving modalidad.Tipo as it
    ''' was.
    ''' </summary>
    Private Function ValidaSeleccionTiposAlumno()
        If rbOrdinarios.Checked = True Then
            modalidad.Tipo = Modalidad.TIPOALUMNOS.ORDINARIO
        ElseIf rbExtraordinarios.Checked = True Then
            modalidad.Tipo = Modalidad.TIPOALUMNOS.EXTRAORDINARIO
        ElseIf rbExtemporaneos.Checked = True Then
            modalidad.Tipo = Modalidad.TIPOALUMNOS.EXTEMPORANEOS
        Else
            Mensajes.MensajeAviso("Es necesario seleccionar un tipo de alumno.", "SELECCIÓN REQUERIDA")
            Return False
        End If
        Return True
    End Function
    Private Function ValidaSeleccionCondicion()
        If rbRegulares.Checked = True Then
            modalidad.Condicion = Modalidad.CONDICIONALUMNOS.SOLOREGULARES
        ElseIf RbIrregulares.Checked = True Then
            modalidad.Condicion = Modalidad.CONDICIONALUMNOS.SOLOIRREGULARES
        ElseIf rbRegIrregJuntos.Checked = True Then
            modalidad.Condicion = Modalidad.CONDICIONALUMNOS.JUNTOS
        ElseIf rbRegIrregSeparados.Checked = True Then
            modalidad.Condicion = Modalidad.CONDICIONALUMNOS.PORSEPARADO
        Else
            Mensajes.MensajeAviso("Es necesario seleccionar la condición de los alumnos.", "SELECCIÓN REQUERIDA")
            Return False
        End If
        Return True
    End Function
    Private Function ValidaTipoAsignacion()
        If rbFechaHora.Checked = True Then
            modalidad.Modo = Modalidad.MODOASIGNACION.FECHAYHORA
        ElseIf rbSoloFecha.Checked = True Then
            modalidad.Modo = Modalidad.MODOASIGNACION.SOLOFECHA
        Else
            Mensajes.MensajeAviso("Es necesario seleccionar un tipo de asignacion.", "SELECCIÓN REQUERIDA")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Runs after the dialog closes, so the next display starts on the student type step, the only
    ''' one visible, with its buttons.
    ''' </summary>
    Private Sub InicializarVentanas()
        numPanel = 0
        tlpTiposAlumno.Visible = True
        tlpCondicion.Visible = False
        tlpTipoAsignacion.Visible = False

        btnAnterior.Enabled = False
        btnContinuar.Enabled = True
        EstadoBotones()
    End Sub
    ''' <summary>
    ''' Back is enabled on any step other than 0, and on the last step Continue reads "Comenzar".
    ''' </summary>
    Private Sub EstadoBotones()
        ' Si hay alguna opción previa se habilita el botón regresar
        btnAnterior.Enabled = CBool(numPanel)

        ' Se cambia el texto del botón btnContinuar
        btnContinuar.Text = If(numPanel = 2, "Comenzar", "Siguiente")

    End Sub
#End Region
End Class
