' Data access for the program, run against the SQL Server database named by SqlConexion, which
' must be set before any other member is called. Each method opens and disposes its own
' connection. The two ConsultaDatos overloads run ad hoc SQL into a caller's DataTable and let
' exceptions through. Most query helpers build a parameterized statement, pass it to ConsultaDatos
' and turn any exception into Nothing. The stored-procedure methods build their own commands and
' report failure as False or Nothing, so callers must check those values rather than catch errors.
Option Explicit On
Imports System.Data.SqlClient
Imports Calcular_Ciclo_Periodo
Module MSQL

    ''' <summary>
    ''' Connection string shared by every method here; while it is still empty, opening a connection
    ''' throws, and each wrapper below turns that into False or Nothing.
    ''' </summary>
    Friend Property SqlConexion As String = ""

    ''' <summary>
    ''' Runs unparameterized SQL and adds the rows to the caller's table; errors from opening or
    ''' filling go to the caller, which is why every helper wraps its call in a Try.
    ''' </summary>
    Friend Sub ConsultaDatos(ByRef consulta As DataTable, txt_consulta As String)
        Using conexion As New SqlConnection(SqlConexion)
            Dim comando As New SqlCommand(txt_consulta, conexion)
            conexion.Open()
            Using adap As New SqlDataAdapter(comando)

                ' Fill adds rows to whatever the table already holds, so callers pass a fresh
                ' DataTable to get only this result.
                adap.Fill(consulta)
                conexion.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Runs SQL with named parameters; the helpers below use this overload so values never go into
    ''' the SQL text.
    ''' </summary>
    Friend Sub ConsultaDatos(ByRef consulta As DataTable, txt_consulta As String, ParamArray parametros() As SqlParameter)
        Using conexion As New SqlConnection(SqlConexion)
            Dim comando As New SqlCommand(txt_consulta, conexion)
            For Each parametro As SqlParameter In parametros
                ' SqlClient treats a parameter whose Value is Nothing as not supplied, so Nothing
                ' is sent as an empty string instead.
                If parametro.Value Is Nothing Then parametro.Value = ""
                comando.Parameters.Add(parametro)
            Next
            conexion.Open()
            Using adap As New SqlDataAdapter(comando)

                adap.Fill(consulta)
                conexion.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Runs the stored procedure once for the faculty's cycle, period, grade and career. It returns
    ''' True when ExecuteNonQuery completes, however many rows it touched, and False on any
    ''' exception.
    ''' </summary>
    Friend Function InsertaAlumnosTipoAlumnoInscripcionBD(datosFacultad As DatosFacultad, fecha As Date,
                                                          tipoInscripcion As Short) As Boolean
        Try
            Using conexion As New SqlConnection(SqlConexion)
                conexion.Open()
                Using comando As New SqlCommand("Inserta_AlumnosTipoAlumnoInscripcion3", conexion)
                    With comando
                        .CommandType = CommandType.StoredProcedure
                        .Parameters.AddWithValue("@ciclo", datosFacultad.CicloEscolar.Ciclo)
                        .Parameters.AddWithValue("@periodo", datosFacultad.CicloEscolar.Periodo)
                        ' An empty or missing career leaves @carrera out of the call completely,
                        ' rather than sending an empty value.
                        If (Not String.IsNullOrEmpty(datosFacultad.Carrera())) Then
                            .Parameters.AddWithValue("@carrera", datosFacultad.Carrera())
                        End If
                        .Parameters.AddWithValue("@tipo_inscripcion", tipoInscripcion)
                        .Parameters.AddWithValue("@fecha", fecha)
                        .Parameters.AddWithValue("@grado", datosFacultad.Grado)
                        ' Nivel 0 means no level was chosen, so @nivel is left out; any other
                        ' value is passed as given.
                        If datosFacultad.Nivel <> 0 Then
                            .Parameters.AddWithValue("@nivel", datosFacultad.Nivel)
                        End If
                    End With
                    comando.ExecuteNonQuery()
                    Return True
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Function ConsultaResultadosOrdenInscripcionBD(datosFacultad As DatosFacultad, tipoAlumno As String) As DataSet
        Dim resultados As New DataSet
        Try
            Using conexion As New SqlConnection(SqlConexion)
                conexion.Open()
                Using adaptador As New SqlDataAdapter("Consulta_Resultados_OrdenInscripcion3", conexion)
                    adaptador.SelectCommand.CommandType = CommandType.StoredProcedure
                    With adaptador.SelectCommand
                        .Parameters.AddWithValue("@ciclo", datosFacultad.CicloEscolar.Ciclo)
                        .Parameters.AddWithValue("@periodo", datosFacultad.CicloEscolar.Periodo)
                        .Parameters.AddWithValue("@grado", datosFacultad.Grado)
                        If (Not String.IsNullOrEmpty(datosFacultad.Carrera())) Then
                            .Parameters.AddWithValue("@carrera", datosFacultad.Carrera())
                        End If
                        If datosFacultad.Nivel <> 0 Then
                            .Parameters.AddWithValue("@nivel", datosFacultad.Nivel)
                        End If
                        If Not String.IsNullOrEmpty(tipoAlumno) Then
                            .Parameters.AddWithValue("@tipoAlumno", tipoAlumno)
                        End If
                    End With
                    ' The DataSet gets one table for each result set the procedure returns.
                    adaptador.Fill(resultados)
                End Using
                conexion.Close()
            End Using
            Return resultados
        Catch ex As SqlException
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the students the procedure lists for these filters. It returns Nothing when there
    ''' are no rows, when the first cell is -1 or when any exception occurs, so a non-Nothing result
    ''' always has at least one real row.
    ''' </summary>
    Friend Function RegresaAlumnosTipoAlumnoInscripcionBD(tipoAlumno As String, carrera As String, facultad As String, cicloEscolar As CicloEscolar,
                                                          grado As String, nivel As Short, tipoInscripcion As Short) As DataTable
        Dim resultados As New DataTable
        ' The averaging type depends only on the faculty key and is worked out before the
        ' connection opens.
        Dim tipoPromedio As String = RegresaTipoPromedio(facultad)
        Try
            Using conexion As New SqlConnection(SqlConexion)
                conexion.Open()
                Using adaptador As New SqlDataAdapter("Regresa_AlumnosTipoAlumnoInscripcion", conexion)
                    With adaptador.SelectCommand
                        .CommandType = CommandType.StoredProcedure
                        .Parameters.AddWithValue("@facultad", facultad)
                        .Parameters.AddWithValue("@ciclo", cicloEscolar.Ciclo)
                        .Parameters.AddWithValue("@periodo", cicloEscolar.Periodo)
                        If Not String.IsNullOrEmpty(tipoAlumno) Then
                            .Parameters.AddWithValue("@tipoAlumno", tipoAlumno)
                        End If
                        .Parameters.AddWithValue("@claveGrado", grado)
                        .Parameters.AddWithValue("@tipoPromedio", tipoPromedio)
                        If nivel <> 0 Then
                            .Parameters.AddWithValue("@nivel", nivel)
                        End If
                        If Not String.IsNullOrEmpty(carrera) Then
                            .Parameters.AddWithValue("@carrera", carrera)
                        End If
                        .Parameters.AddWithValue("@tipo_inscripcion", tipoInscripcion)
                    End With
                    adaptador.Fill(resultados)
                    ' A first cell of -1 is the procedure's no-result marker. That result is
                    ' dropped, and the method then ends with Nothing.
                    If (resultados.Rows.Count > 0 AndAlso resultados.Rows(0)(0) <> -1) Then
                        Return resultados
                    End If
                End Using
                conexion.Close()
            End Using
        Catch ex As Exception
            Return Nothing
        End Try

        ' Reached when the table is empty or the -1 marker was found.
        Return Nothing
    End Function

    ''' <summary>
    ''' Faculty "795" gives "G" and every other key gives "I"; a Nothing faculty also gives "I".
    ''' </summary>
    Private Function RegresaTipoPromedio(facultad As String) As String
        Return If(facultad = "795", "G", "I")
    End Function

    ''' <summary>
    ''' Saves a student's average for the given career, plan and generation through the stored
    ''' procedure. It returns True once the call completes without checking rows affected, and False
    ''' on any exception.
    ''' </summary>
    Friend Function ActualizaPromedioInscripcionBD(Cadena As String, clave_Unica As String,
                                                   clave_carrera As String, plan_estudios As Short,
                                                   promedio As Double, generacion As Short) As Boolean

        Try
            Using conexion As New SqlConnection(SqlConexion)
                conexion.Open()
                Using comando As New SqlCommand("Actualiza_PromedioInscripcion", conexion)
                    With comando
                        .CommandType = CommandType.StoredProcedure
                        .Parameters.AddWithValue("@clave_unica", clave_Unica)
                        .Parameters.AddWithValue("@promedio", promedio)
                        .Parameters.AddWithValue("@plan", plan_estudios)
                        .Parameters.AddWithValue("@carrera", clave_carrera)
                        .Parameters.AddWithValue("@generacion", generacion)
                    End With
                    comando.ExecuteNonQuery()
                    Return True
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Records one student's enrolment date, time and order, taking cycle, period, type, plan,
    ''' career and generation from the student's row. That row must have all of those columns, or
    ''' the indexer throws and the method returns False.
    ''' </summary>
    Friend Function InsertaAlumnosFechaInscripcionBD(alumno As DataRow, fecha As Date,
                                                     hora As String, orden As Short,
                                                     descripcionInscripcion As Enumeradores.DESCRIPCION_INSCRIPCION) As Boolean
        Try
            Using conexion As New SqlConnection(SqlConexion)
                conexion.Open()
                Using comando As New SqlCommand("Inserta_AlumnosFechaInscripciones3", conexion)
                    With comando
                        .CommandType = CommandType.StoredProcedure
                        .Parameters.AddWithValue("@clave_unica", alumno("clave_unica"))
                        .Parameters.AddWithValue("@fecha", fecha)
                        .Parameters.AddWithValue("@hora", hora)
                        .Parameters.AddWithValue("@orden", orden)
                        .Parameters.AddWithValue("@ciclo", alumno("clave_ciclo_escolar"))
                        .Parameters.AddWithValue("@periodo", alumno("periodo"))
                        .Parameters.AddWithValue("@tipo_alumno", alumno("tipo_alumno"))
                        ' The enum goes in as its numeric value, so reordering
                        ' DESCRIPCION_INSCRIPCION members changes what is stored.
                        .Parameters.AddWithValue("@es_servicio", descripcionInscripcion)
                        .Parameters.AddWithValue("@plan", alumno("clave_plan_estudios"))
                        .Parameters.AddWithValue("@carrera", alumno("clave_carrera"))
                        .Parameters.AddWithValue("@generacion", alumno("generacion"))
                    End With
                    Dim resultado = comando.ExecuteScalar()
                    ' Only a scalar of 1 counts as success. Nothing converts to 0 and gives False,
                    ' and a value that cannot convert throws and is caught as False.
                    If (Convert.ToInt32(resultado) = 1) Then
                        Return True
                    End If
                End Using
                conexion.Close()
            End Using
        Catch ex As Exception
            Return False
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Deletes every schedule row for the career in the given cycle, across all its periods. It
    ''' returns True if the statement ran and False on any exception.
    ''' </summary>
    Friend Function EliminarHorarioAlumnosBD(carrera As Carrera, cicloEscolar As CicloEscolar)
        Dim consulta As New DataTable
        Dim sql As String = "DELETE FROM AlumnosFechaInscripciones WHERE clave_ciclo_escolar = @ciclo AND clave_carrera = @carrera"
        Try
            ' The DELETE runs through the adapter's Fill. The statement still executes, and the
            ' table just stays empty.
            ConsultaDatos(consulta, sql, New SqlParameter("@ciclo", cicloEscolar.Ciclo), New SqlParameter("@carrera", carrera.Clave))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lists the grade options for grades that have at least one current study plan. Any
    ''' clave_grado other than 'L' or 'T' folds into 'P' (Posgrado), so DISTINCT leaves at most
    ''' three rows; for example, clave_grado 'M' becomes P.
    ''' </summary>
    Friend Function ObtenerGrados() As DataTable
        Dim grados As New DataTable

        Dim sql As String = "SELECT DISTINCT
                                       CASE
                                           WHEN C.clave_grado = 'L' THEN 'L'
                                           WHEN C.clave_grado = 'T' THEN 'T'
                                           ELSE 'P'
                                       END AS id,
                                   	CASE
                                           WHEN C.clave_grado = 'L' THEN 'Licenciatura'
                                           WHEN C.clave_grado = 'T' THEN 'Tecnico'
                                           ELSE 'Posgrado'
                                       END AS grado
                                   FROM	
                                   	Carreras C
                                   	INNER JOIN PlanesEstudios PE ON PE.clave_carrera = C.clave_carrera
                                   WHERE 	
                                   	PE.plan_vigente = '1' "

        Try
            ConsultaDatos(grados, sql)
            Return grados
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the three highest cycle keys in descending order, with the same value as both id and
    ''' display text; on error it returns Nothing.
    ''' </summary>
    Friend Function ObtenerCiclos() As DataTable
        Dim ciclos As New DataTable
        Dim sql As String = "SELECT DISTINCT TOP 3 
                                        clave_ciclo_escolar AS id,
                                        clave_ciclo_escolar AS ciclo  
                                  FROM 
                                        CiclosEscolares
                                  ORDER BY id DESC"
        Try
            ConsultaDatos(ciclos, sql)
            Return ciclos
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the periods of one cycle that are active in DetallesPeriodos, ordered by DP.orden. A
    ''' cycle with no active periods gives an empty table, and an error gives Nothing.
    ''' </summary>
    Friend Function ObtenerPeriodos(ciclo As String) As DataTable
        Dim periodos As New DataTable

        Dim sql As String = "SELECT 
                                        CE.periodo AS id, 
                                        CE.periodo AS periodo
                                   FROM 
                                   	    CiclosEscolares CE
                                   	    INNER JOIN DetallesPeriodos DP ON DP.periodo = CE.periodo
                                   WHERE
                                   	    DP.activo = 1
                                   	    AND CE.clave_ciclo_escolar = @ciclo
                                   ORDER BY DP.orden"

        Try
            ConsultaDatos(periodos, sql, New SqlParameter("@ciclo", ciclo))
            Return periodos
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Needs at least one career: an empty list makes LCarreras(0) throw before the Try, so that
    ''' error reaches the caller.
    ''' </summary>
    Friend Function ConsultaAlumnos(LCarreras As List(Of Carrera), nivel As Short) As DataTable
        Dim LAlumnos As New DataTable
        ' Several careers go out as 0, which the query reads as every career.
        Dim carrera = If(LCarreras.Count > 1, "0", LCarreras(0).Clave)

        ' Keeps only active licenciatura enrolments whose faculty data has the same career and
        ' plan, within the listed status codes. @nivel 0 means all levels; nivel 3 keeps students
        ' with semestre_actual 2. Results are sorted by career, then student key.
        Dim sql As String = "SELECT 
                                         AD.clave_unica
                                        ,AC.clave_carrera
                                        ,AC.clave_area_especializacion
                                        ,AD.clave_plan_estudios
                                        ,AC.generacion
                                  FROM
                                        AlumnosCarreras AC
                                        LEFT JOIN AlumnosDatosFacultad AD ON AC.clave_unica = AD.clave_unica 
                                  WHERE
                                            AD.clave_carrera = AC.clave_carrera
                                        AND AD.clave_plan_estudios = AC.clave_plan_estudios 
                                        AND AD.clave_unica IS NOT NULL 
                                        AND AC.activo = 1 
                                        AND AC.clave_grado = 'L' 
	                                    AND AC.clave_estatus IN (5,6,7,9,10,15,3)
	                                    AND (@carrera = 0 OR  AC.clave_carrera = @carrera)
                                        AND (@nivel = 0 OR AD.semestre_actual + 1 = @nivel)
                                 ORDER BY
                                         AC.clave_carrera
                                        ,AD.clave_unica "
        Try
            ' @carrera goes in as the text "0" for several careers or as the one career's key
            ' otherwise, which the query's @carrera = 0 test reads.
            ConsultaDatos(LAlumnos, sql, New SqlParameter("@carrera", carrera), New SqlParameter("@nivel", nivel))
            Return LAlumnos
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns id and a display label, made of process name, type name and date range, for the
    ''' matching calendar entries of a cycle and period.
    ''' </summary>
    Friend Function RegresaCalendarioProcesos(ciclo As String, periodo As String, grado As String) As DataTable
        Dim proceso As New DataTable

        ' Grade 'L' picks process '01' and any grade other than 'L' picks '07'. 'T' meets both
        ' tests, so it gets both '01' and '07' entries, while 'P' gets only '07'.
        Dim sql As String = "SELECT
                                    	 CP.id
                                    	,CONCAT(DP.nombre, ' - ', TP.nombre, ' (',CAST(CP.fecha_inicial AS DATE),' - ',  CAST(CP.fecha_final AS DATE),')') as proceso
                                    FROM CalendarioProcesos CP
                                    INNER JOIN DescripcionProcesos DP ON DP.id_proceso = CP.id_proceso
                                    INNER JOIN TiposProcesos TP ON TP.id_tipo_proceso = CP.id_tipo_proceso
                                    WHERE 
                                    	CP.id_tipo_proceso IN('5','10','11')
                                    	AND
                                    	(
                                    		(@grado IN ('L', 'T') AND CP.id_proceso = '01')
                                    		OR (@grado <> 'L' AND CP.id_proceso = '07')
                                    	)
                                    	AND CP.clave_ciclo_escolar = @ciclo
                                    	AND CP.periodo = @periodo"

        Try
            ConsultaDatos(proceso, sql, New SqlParameter("@grado", grado), New SqlParameter("@ciclo", ciclo), New SqlParameter("@periodo", periodo))
            Return proceso
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes an id from the list RegresaCalendarioProcesos returns and gives that entry's start and
    ''' end dates, or an empty table if the id is unknown.
    ''' </summary>
    Friend Function RegresaFechasProceso(proceso As Integer) As DataTable
        Dim fechas As New DataTable
        Dim sql As String = "SELECT 
                                    fecha_inicial
                                    ,fecha_final
                                    FROM CalendarioProcesos
                                    WHERE id = @proceso"

        Try
            ConsultaDatos(fechas, sql, New SqlParameter("@proceso", proceso))
            Return fechas
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the same L, T and P grouping as ObtenerGrados, so an id from that list selects matching
    ''' careers with a current plan. Any other grade value returns no rows.
    ''' </summary>
    Friend Function ObtenerCarrerasVigentes(grado As String) As DataTable
        Dim carreras As New DataTable
        Dim sql As String = "SELECT DISTINCT 
                                   	    C.clave_carrera, 
                                   	    C.nombre
                                   FROM 
                                   	    Carreras C
                                   	    INNER JOIN PlanesEstudios PE ON PE.clave_carrera = C.clave_carrera
                                   WHERE 
                                   	    PE.plan_vigente = '1'
                                   	    AND 
                                   	    (
                                   	    	(@grado = 'L' AND clave_grado = 'L')
                                   	    	OR (@grado = 'T' AND clave_grado = 'T')
                                   	    	OR (@grado = 'P' AND clave_grado NOT IN ('L','T'))
                                   	    )"
        Try
            ConsultaDatos(carreras, sql, New SqlParameter("@grado", grado))
            Return carreras
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the most recent cycle before the given one whose period has the same period type, and
    ''' returns Nothing when there is none or when anything fails.
    ''' </summary>
    Friend Function RetornarCicloAnterior(cicloEscolar As CicloEscolar) As CicloEscolar

        Dim dtResultado As New DataTable
        Dim query As String
        ' The nested subqueries collect every period that shares the current period's
        ' clave_tipo_periodo, except 'VE' and 'IV'. The top cycle key below the current one is
        ' then taken.
        query =
        "SELECT TOP 1 clave_ciclo_escolar,periodo FROM 
                                    	CiclosEscolares
                                    WHERE 
                                    	periodo IN
                                    	(
                                    	SELECT
                                    		periodo 
                                    		FROM DetallesPeriodos
                                    		WHERE
                                    		clave_tipo_periodo IN
                                    		(
                                    			SELECT clave_tipo_periodo 
                                    			FROM DetallesPeriodos
                                    			WHERE periodo = @periodo
                                    		)
                                    		AND periodo NOT IN ('VE','IV')
                                    	)
                                    	AND clave_ciclo_escolar < @ciclo
                                    ORDER BY clave_ciclo_escolar DESC"

        Try
            ' The facade is built from the same connection string, so it reads the same database.
            Dim facade As New CiclosEscolaresFacade(SqlConexion)
            ConsultaDatos(dtResultado, query, New SqlParameter("@periodo", cicloEscolar.Periodo), New SqlParameter("@ciclo", cicloEscolar.Ciclo))
            ' An empty result makes Rows(0) throw, and the Catch turns that into Nothing.
            Return facade.Crear(dtResultado.Rows(0)("clave_ciclo_escolar"), dtResultado.Rows(0)("periodo"))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Module
