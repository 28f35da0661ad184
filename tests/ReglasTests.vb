Imports Calcular_Ciclo_Periodo

Public Class ReglasTests

    <Fact>
    Public Sub Horario_reparte_cada_grupo_en_los_turnos_de_su_panel()
        ' 25 regulars in 240 minutes of 30: 8 slots, 4 per slot, 1 in the last; 6 irregulars in
        ' 60 minutes: 2 slots of 3, 3 in the last.
        Dim horario As New Horario(New Carrera("101", "CIVIL"), 25, 6, 240, 60, 30)
        Assert.Equal({4, 1, 3, 3}, {horario.RegularesSimultaneos, horario.RegularesUltimoTurno, horario.IrregularesSimultaneos, horario.IrregularesUltimoTurno})

        ' A changed number per slot changes the last slot.
        horario.RegularesSimultaneos = 7
        Assert.Equal(4, horario.RegularesUltimoTurno)

        ' Date-only mode: no minutes, no slots, the whole group in one.
        Dim soloFecha As New Horario(New Carrera("101", "CIVIL"), 12, 0, 0, 0, 0)
        Assert.Equal({12, 12, 0, 0}, {soloFecha.RegularesSimultaneos, soloFecha.RegularesUltimoTurno, soloFecha.IrregularesSimultaneos, soloFecha.IrregularesUltimoTurno})
    End Sub

    <Fact>
    Public Sub RetornaMinutosTotales_cuenta_cada_dia_del_panel()
        Dim datos As New DatosInscripcion(#1/10/2027 3:00:00 PM#, #1/12/2027#, New TimeSpan(9, 30, 0), New TimeSpan(11, 0, 0))
        Assert.Equal(3 * 90, datos.RetornaMinutosTotales())
    End Sub

    <Fact>
    Public Sub DatosFacultad_Carrera_es_la_clave_de_una_sola_carrera()
        Dim ciclo As New CicloEscolar With {.Ciclo = "2027", .Periodo = "EJ"}
        Dim una As New DatosFacultad(ciclo, New List(Of Carrera) From {New Carrera("101", "CIVIL")}, "L", 1, 0)
        Dim todas As New DatosFacultad(ciclo, New List(Of Carrera) From {New Carrera("101", "CIVIL"), New Carrera("102", "MECANICA")}, "L", 1, 0)
        Assert.Equal("101", una.Carrera())
        Assert.Equal("", todas.Carrera())
    End Sub
End Class
