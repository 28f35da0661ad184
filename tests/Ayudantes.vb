Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The SQL Server stand-in the tests run against (stubs/ServidorSQL/levantar.sh starts it), and
''' the run tables emptied before each test that writes them.
''' </summary>
Friend Module Entorno
    Friend ReadOnly Property Conexion As String
        Get
            Dim puerto As String = If(Environment.GetEnvironmentVariable("PUERTO_SQL"), "14330")
            Return String.Format("Server=127.0.0.1,{0};Database=inscripcion;User Id=sa;Password=x", puerto)
        End Get
    End Property

    Friend Sub VaciarAsignaciones()
        MSQL.SqlConexion = Conexion
        Consultar("DELETE FROM AlumnosFechaInscripciones; DELETE FROM AlumnosTipoAlumnoInscripcion")
    End Sub

    Friend Function Consultar(sql As String) As DataTable
        Dim tabla As New DataTable
        MSQL.ConsultaDatos(tabla, sql)
        Return tabla
    End Function
End Module

''' <summary>
''' Answers the program's modal windows from a WinForms Timer, as a user would, one answer for each
''' window in the order they open. The message boxes' titles and texts are kept; a window with no
''' answer left is closed and counted as unexpected.
''' </summary>
Friend Class Dialogos
    Implements IDisposable

    Private ReadOnly respuestas As New Queue(Of Action(Of Form))
    Private ReadOnly atendidas As New HashSet(Of Form)
    Private WithEvents reloj As New Timer With {.Interval = 50}
    Public ReadOnly Mensajes As New List(Of String)
    Public ReadOnly Inesperadas As New List(Of String)

    Public Sub New(ParamArray respuestas() As Action(Of Form))
        Agregar(respuestas)
        reloj.Start()
    End Sub

    Public Sub Agregar(ParamArray respuestas() As Action(Of Form))
        For Each respuesta In respuestas
            Me.respuestas.Enqueue(respuesta)
        Next
    End Sub

    Public ReadOnly Property Pendientes As Integer
        Get
            Return respuestas.Count
        End Get
    End Property

    Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
        Dim ventana As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not atendidas.Contains(f))
        If ventana Is Nothing Then Return
        atendidas.Add(ventana)
        ' Shown again once it has closed, the window is answered again.
        AddHandler ventana.VisibleChanged, Sub() atendidas.Remove(ventana)
        Dim texto As String = TextoMensaje(ventana)
        If texto IsNot Nothing Then Mensajes.Add(ventana.Text & ": " & texto)
        If respuestas.Count = 0 Then
            Inesperadas.Add(ventana.Text & ": " & texto)
            ventana.Close()
        Else
            ' Posted, so that the tick ends first and the timer answers the windows this answer opens.
            ventana.BeginInvoke(respuestas.Dequeue(), ventana)
        End If
    End Sub

    Private Shared Function TextoMensaje(ventana As Form) As String
        Dim campo As FieldInfo = ventana.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(campo Is Nothing, Nothing, CStr(campo.GetValue(ventana)))
    End Function

    ''' <summary>
    ''' Answers the message box with this result, as its button of that result does.
    ''' </summary>
    Public Shared Function Boton(resultado As DialogResult) As Action(Of Form)
        Return Sub(ventana) ventana.DialogResult = resultado
    End Function

    Public Shared ReadOnly Si As Action(Of Form) = Boton(DialogResult.Yes)
    Public Shared ReadOnly No As Action(Of Form) = Boton(DialogResult.No)
    Public Shared ReadOnly Aceptar As Action(Of Form) = Boton(DialogResult.OK)

    ''' <summary>
    ''' Goes through the modality wizard; condition is skipped for the types that have no such step.
    ''' </summary>
    Public Shared Function Modalidad(tipo As RadioButtonDe, condicion As RadioButtonDe, modo As RadioButtonDe) As Action(Of Form)
        Return Sub(ventana)
                   Dim asistente = DirectCast(ventana, FOpcionesMostrarControlesInicio)
                   For Each paso In {tipo, condicion, modo}
                       If paso Is Nothing Then Continue For
                       paso(asistente).Checked = True
                       asistente.btnContinuar.PerformClick()
                   Next
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Dispose()
    End Sub
End Class

Friend Delegate Function RadioButtonDe(asistente As FOpcionesMostrarControlesInicio) As RadioButton
