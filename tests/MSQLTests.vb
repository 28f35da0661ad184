Imports Calcular_Ciclo_Periodo

''' <summary>
''' MSQL's own functions against the SQL Server stand-in and its sample data.
''' </summary>
Public Class MSQLTests
    ''' <summary>
    ''' Every test in this class reads and loads cycle 2027, period EJ, which is the cycle and
    ''' period the sample data is set up for.
    ''' </summary>
    Private ReadOnly ciclo As New CicloEscolar With {.Ciclo = "2027", .Periodo = "EJ"}

    Public Sub New()
        ' xUnit builds a new instance for each test, so both assignment tables are emptied before
        ' every test in this class.
        Entorno.VaciarAsignaciones()
    End Sub

    <Fact>
    Public Sub Procedimiento_sin_carrera_ni_tipo_toma_todos_los_alumnos_mejor_promedio_primero()
        ' @carrera and @nivel are left out of the load, @tipoAlumno, @nivel and @carrera out of the
        ' query: every grade-L ordinary student of 101 and 102, loaded once though loaded twice.
        Dim todas As New DatosFacultad(ciclo, New List(Of Carrera) From {New Carrera("101", "CIVIL"), New Carrera("102", "MECANICA")}, "L", 1, 0)
        Assert.True(MSQL.InsertaAlumnosTipoAlumnoInscripcionBD(todas, #1/10/2027#, Enumeradores.DESCRIPCION_INSCRIPCION.MATERIAS))
        ' The repeated load also returns True, so loading the same students twice is accepted
        ' rather than reported as a failure.
        Assert.True(MSQL.InsertaAlumnosTipoAlumnoInscripcionBD(todas, #1/10/2027#, Enumeradores.DESCRIPCION_INSCRIPCION.MATERIAS))

        Dim alumnos As DataTable = MSQL.RegresaAlumnosTipoAlumnoInscripcionBD("", "", "795", ciclo, "L", 0, Enumeradores.DESCRIPCION_INSCRIPCION.MATERIAS)
        Assert.Equal(24, alumnos.Rows.Count)
        ' Both the irregular ('I') and the regular ('R') types come back, because the type filter
        ' is empty.
        Assert.Equal({"I", "R"}, alumnos.AsEnumerable().Select(Function(f) f.Field(Of String)("tipo_alumno")).Distinct().OrderBy(Function(t) t))

        ' Faculty 795 orders by the 'G' average.
        Dim promedios = Entorno.Consultar("SELECT clave_unica, promedio FROM PromediosAlumnos WHERE tipo_promedio = 'G'").AsEnumerable().ToDictionary(Function(f) f(0).ToString(), Function(f) CDec(f(1)))
        ' Keeps the order the procedure returned and maps each row to its 'G' average. A student
        ' with no such average would throw here.
        Dim enOrden = alumnos.AsEnumerable().Select(Function(f) promedios(f("clave_unica").ToString())).ToList()
        ' The two sequences are equal only if the list is already non-increasing. Students with
        ' tied averages may come in either order.
        Assert.Equal(enOrden.OrderByDescending(Function(p) p), enOrden)
    End Sub

    <Fact>
    Public Sub Resultados_traen_preinscritos_y_los_que_no_tienen_fecha()
        Dim civil As New DatosFacultad(ciclo, New List(Of Carrera) From {New Carrera("101", "CIVIL")}, "L", 1, 0)
        ' With the irregular filter "I", table 0 holds a single count and table 1 has one row per
        ' student. Before any assignment, both give 5.
        Dim resultados As DataSet = MSQL.ConsultaResultadosOrdenInscripcionBD(civil, "I")
        ' Students 3, 6, 9, 12 (ordinary) and 42 (extraordinary) are civil's irregulars.
        Assert.Equal(5, CInt(resultados.Tables(0).Rows(0)(0)))
        Assert.Equal(5, resultados.Tables(1).Rows.Count)

        MSQL.InsertaAlumnosTipoAlumnoInscripcionBD(civil, #1/10/2027#, Enumeradores.DESCRIPCION_INSCRIPCION.MATERIAS)
        MSQL.InsertaAlumnosTipoAlumnoInscripcionBD(civil, #1/10/2027#, Enumeradores.DESCRIPCION_INSCRIPCION.EXTRAORDINARIA)
        For Each tipo In {Enumeradores.DESCRIPCION_INSCRIPCION.MATERIAS, Enumeradores.DESCRIPCION_INSCRIPCION.EXTRAORDINARIA}
            For Each alumno As DataRow In MSQL.RegresaAlumnosTipoAlumnoInscripcionBD("I", "101", "795", ciclo, "L", 0, tipo).Rows
                ' The hour is passed as text in the decimal h.mm form, so "9.3" is 9:30.
                Assert.True(MSQL.InsertaAlumnosFechaInscripcionBD(alumno, #1/11/2027#, "9.3", 1, tipo))
            Next
        Next

        resultados = MSQL.ConsultaResultadosOrdenInscripcionBD(civil, "I")
        ' Once all five have a date, table 1 is left with a single row whose first value is 0.
        Assert.Equal("0", resultados.Tables(1).Rows.Cast(Of DataRow).Single()(0).ToString())
    End Sub

    <Fact>
    Public Sub ConsultaAlumnos_de_varias_carreras_trae_todas()
        Dim alumnos As DataTable = MSQL.ConsultaAlumnos(New List(Of Carrera) From {New Carrera("101", "CIVIL"), New Carrera("102", "MECANICA")}, 0)
        ' Distinct keeps the order in which values first appear, so every 101 row comes before the
        ' first 102 row.
        Assert.Equal({101, 102}, alumnos.AsEnumerable().Select(Function(f) CInt(f("clave_carrera"))).Distinct())
        Assert.Equal(31, alumnos.Rows.Count)
    End Sub

    <Fact>
    Public Sub Una_sentencia_que_falla_llega_como_MSQL_dice()
        Dim civil As New DatosFacultad(ciclo, New List(Of Carrera) From {New Carrera("101", "CIVIL")}, "L", 1, 0)
        MSQL.InsertaAlumnosTipoAlumnoInscripcionBD(civil, #1/10/2027#, Enumeradores.DESCRIPCION_INSCRIPCION.MATERIAS)
        Dim alumno As DataRow = MSQL.RegresaAlumnosTipoAlumnoInscripcionBD("", "101", "795", ciclo, "L", 0, 0).Rows(0)

        ' The hour is no number, so the procedure fails and MSQL gives False.
        Assert.False(MSQL.InsertaAlumnosFechaInscripcionBD(alumno, #1/11/2027#, "nueve", 1, 0))
        ' The failed call leaves no row behind in the date table.
        Assert.Empty(Entorno.Consultar("SELECT 1 FROM AlumnosFechaInscripciones").Rows)
    End Sub
End Class
