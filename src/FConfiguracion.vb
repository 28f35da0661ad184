Option Strict On
Option Explicit On

Public Class FConfiguracion

#Region "Declaración de Variables"

    Private lHorarios As List(Of Horario) 'lista que contendrá los horarios para cada carrera, inicializado en el constructor
    Private facultad As String 'nombre de la facultad
    Private datosInscripcion As DatosInscripcion 'Variable que debe de traer todos los datos para Inscripcion de Regulares, se carga en el constructor
    Private datosInscripcion2 As DatosInscripcion 'Variable que debe de traer todos los datos para Inscripcion de Irregulares, se carga en el constructor

#End Region

#Region "Constructor de la clase"

    Public Sub New(ByVal lHorarios As List(Of Horario), ByVal datosInscripcion As DatosInscripcion, ByVal datosInscripcion2 As DatosInscripcion,
                   ByVal condicion As Modalidad.CONDICIONALUMNOS, ByVal tiempo As Int16)
        ' La llamada a InitializeComponent es requerida por el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Me.datosInscripcion = datosInscripcion
        Me.datosInscripcion2 = datosInscripcion2
        Me.lHorarios = lHorarios

        InicializarEncabezados(condicion, tiempo)

        ' Must follow the lHorarios assignment; a Nothing list fails in the For Each.
        InicializaInformacion()

    End Sub

#End Region


    ''' <summary>
    ''' Blocks until the form closes, then returns the kept or discarded schedules.
    ''' </summary>
    Public Function Muestra_Dialogo() As List(Of Horario)
        Me.ShowDialog()
        Return Me.lHorarios
    End Function


#Region "Métodos de eventos"
    Private Sub b_cancelar_Click(sender As Object, e As EventArgs) Handles b_cancelar.Click

        If (Mensajes.MensajePregunta("¿Esta seguro de que desea cancelar el proceso?", "CANCELAR PROCESO")) Then

            ' Only this path returns Nothing from Muestra_Dialogo; closing the window any other
            ' way returns the list, so callers must check for Nothing.
            Me.lHorarios = Nothing
            Me.Close()
        End If

    End Sub

    Private Sub b_actualizar_Click(sender As Object, e As EventArgs) Handles b_actualizar.Click
        Me.Close()
    End Sub

#End Region

#Region "Métodos Privados"

    Private Sub InicializarEncabezados(ByVal condicion As Modalidad.CONDICIONALUMNOS, ByVal tiempo As Int16)

        ' With tiempo = 30 the header reads "Cada 30 minutos".
        lbRegSimultaneos.Text = String.Format("Cada {0} minutos", tiempo)
        lbIrregSimultaneos.Text = String.Format("Cada {0} minutos", tiempo)

        lbRegSobrantes.Text = String.Format("Ultimos {0} minutos", tiempo)
        lbIrregSobrantes.Text = String.Format("Ultimos {0} minutos", tiempo)

        ' Any other condition keeps the designer texts.
        Select Case condicion

            Case Modalidad.CONDICIONALUMNOS.PORSEPARADO
                Me.lbRegulares.Text = "Regulares"
                Me.lbIrregulares.Text = "Irregulares"
            Case Modalidad.CONDICIONALUMNOS.JUNTOS
                lbRegulares.Text = "Alumnos"
                Me.lbIrregulares.Text = "DESHABILITADO"
            Case Modalidad.CONDICIONALUMNOS.SOLOREGULARES
                lbRegulares.Text = "Regulares"
                Me.lbIrregulares.Text = "DESHABILITADO"
            Case Modalidad.CONDICIONALUMNOS.SOLOIRREGULARES
                Me.lbRegulares.Text = "DESHABILITADO"
                Me.lbIrregulares.Text = "Irregulares"

        End Select

    End Sub

    Private Sub InicializaInformacion()

        For Each h As Horario In lHorarios

            Dim configuracionControl As New ControlConfiguracion
            configuracionControl.Dock = DockStyle.Top
            configuracionControl.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            Me.panelConfiguracion.Controls.Add(configuracionControl)
            ' Each row takes child index 0, so with Dock Top it docks below the earlier rows and
            ' the rows appear in lHorarios order, top to bottom.
            Me.panelConfiguracion.Controls.SetChildIndex(configuracionControl, 0)


            'Inicializar los datos
            configuracionControl.LlenarDatos(h)

            Dim panelLin As New Panel
            panelLin.Height = 20
            panelLin.Dock = DockStyle.Top

            Me.panelConfiguracion.Controls.Add(panelLin)
            ' The 20-pixel spacer also goes to index 0, so it sits under the row just added.
            Me.panelConfiguracion.Controls.SetChildIndex(panelLin, 0)


        Next

    End Sub

#End Region

End Class
