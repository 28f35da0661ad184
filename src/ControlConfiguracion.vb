''' <summary>
''' One career's row in "Verificar Número de Alumnos Asignados": for regulars and irregulars the
''' total, the students per slot, which the user may change, and those in the last slot.
''' </summary>
Public Class ControlConfiguracion
    Private horario As Horario

    ''' <summary>
    ''' The row keeps the schedule only once both groups are filled, so filling them changes
    ''' nothing in it.
    ''' </summary>
    Public Sub LlenarDatos(horario As Horario)
        lbCarrera.Text = horario.Carrera.Nombre
        lbTotalReg.Text = horario.TotalRegulares.ToString
        lbTotalIrreg.Text = horario.TotalIrregulares.ToString
        LlenarSimultaneos(nudRegSimultaneos, horario.TotalRegulares, horario.RegularesSimultaneos)
        LlenarSimultaneos(nudIrregSimultaneos, horario.TotalIrregulares, horario.IrregularesSimultaneos)
        Me.horario = horario
        MostrarUltimoTurno()
    End Sub

    ''' <summary>
    ''' A group has at least one student per slot and at most all of them in one.
    ''' </summary>
    Private Sub LlenarSimultaneos(nud As NumericUpDown, total As Integer, simultaneos As Integer)
        nud.Minimum = Math.Min(total, 1)
        nud.Maximum = total
        nud.Value = simultaneos
        nud.Enabled = total > 0
    End Sub

    Private Sub MostrarUltimoTurno()
        lbRegUltimos.Text = horario.RegularesUltimoTurno.ToString
        lbIrregUltimos.Text = horario.IrregularesUltimoTurno.ToString
    End Sub

    Private Sub nudSimultaneos_ValueChanged(sender As Object, e As EventArgs) Handles nudRegSimultaneos.ValueChanged, nudIrregSimultaneos.ValueChanged
        If horario Is Nothing Then Return
        horario.RegularesSimultaneos = CInt(nudRegSimultaneos.Value)
        horario.IrregularesSimultaneos = CInt(nudIrregSimultaneos.Value)
        MostrarUltimoTurno()
    End Sub
End Class
