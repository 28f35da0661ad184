''' <summary>
''' One enrolment panel's dates and daily hours.
''' </summary>
Public Class DatosInscripcion
    Public Property FechaInicio As Date
    Public Property FechaFin As Date
    Public Property HoraInicio As TimeSpan
    Public Property HoraFin As TimeSpan

    Public Sub New(fechaInicio As Date, fechaFin As Date, horaInicio As TimeSpan, horaFin As TimeSpan)
        Me.FechaInicio = fechaInicio
        Me.FechaFin = fechaFin
        Me.HoraInicio = horaInicio
        Me.HoraFin = horaFin
    End Sub

    ''' <summary>
    ''' The minutes the panel offers: every day from FechaInicio to FechaFin, both included, times
    ''' the minutes from HoraInicio to HoraFin. For example 3 days from 09:00 to 11:00 give 360.
    ''' </summary>
    Public Function RetornaMinutosTotales() As Integer
        Dim dias As Integer = (FechaFin.Date - FechaInicio.Date).Days + 1
        Return dias * CInt((HoraFin - HoraInicio).TotalMinutes)
    End Function
End Class
