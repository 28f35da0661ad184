''' <summary>
''' One career's students for a run: how many there are, regular and irregular, how many share one
''' slot of tiempo minutes so that each group fits in its panel's minutes, and how many fall in the
''' last slot.
''' </summary>
Public Class Horario
    Public Property Carrera As Carrera
    Public Property TotalRegulares As Integer
    Public Property TotalIrregulares As Integer
    ''' <summary>
    ''' Students per slot; the verification dialog may change them.
    ''' </summary>
    Public Property RegularesSimultaneos As Integer
    Public Property IrregularesSimultaneos As Integer

    ''' <summary>
    ''' With tiempo 0 (date-only mode) there are no slots and the whole group shares one.
    ''' </summary>
    Public Sub New(carrera As Carrera, cantRegulares As Integer, cantIrregulares As Integer,
                   minutosPanel1 As Integer, minutosPanel2 As Integer, tiempo As Short)
        Me.Carrera = carrera
        TotalRegulares = cantRegulares
        TotalIrregulares = cantIrregulares
        RegularesSimultaneos = AlumnosPorTurno(cantRegulares, minutosPanel1, tiempo)
        IrregularesSimultaneos = AlumnosPorTurno(cantIrregulares, minutosPanel2, tiempo)
    End Sub

    Public ReadOnly Property RegularesUltimoTurno As Integer
        Get
            Return AlumnosUltimoTurno(TotalRegulares, RegularesSimultaneos)
        End Get
    End Property

    Public ReadOnly Property IrregularesUltimoTurno As Integer
        Get
            Return AlumnosUltimoTurno(TotalIrregulares, IrregularesSimultaneos)
        End Get
    End Property

    ''' <summary>
    ''' 25 students in 240 minutes of 30-minute slots (8 slots) give 4 per slot.
    ''' </summary>
    Private Shared Function AlumnosPorTurno(cantidad As Integer, minutos As Integer, tiempo As Short) As Integer
        Dim turnos As Integer = If(tiempo > 0, minutos \ tiempo, 0)
        If turnos <= 0 Then Return cantidad
        Return CInt(Math.Ceiling(cantidad / turnos))
    End Function

    ''' <summary>
    ''' 25 students, 4 per slot: 6 full slots and 1 student in the last one.
    ''' </summary>
    Private Shared Function AlumnosUltimoTurno(cantidad As Integer, porTurno As Integer) As Integer
        If porTurno <= 0 Then Return 0
        Dim resto As Integer = cantidad Mod porTurno
        Return If(resto = 0, Math.Min(cantidad, porTurno), resto)
    End Function
End Class
