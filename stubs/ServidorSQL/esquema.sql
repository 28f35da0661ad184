-- Stand-in for the faculty's SQL Server database (stubs/ServidorSQL), in PostgreSQL: the tables that
-- MSQL's statements name, what the stored procedures need, and the four stored procedures as
-- functions. Each function takes the SQL Server parameters named p_<name>, with a default of NULL
-- ("all") for those that MSQL may leave out, and returns one refcursor for each result set.

CREATE TABLE Carreras (
    clave_carrera integer PRIMARY KEY,
    nombre varchar(100) NOT NULL,
    clave_grado varchar(2) NOT NULL
);

CREATE TABLE PlanesEstudios (
    clave_plan_estudios integer,
    clave_carrera integer REFERENCES Carreras,
    plan_vigente integer NOT NULL,
    PRIMARY KEY (clave_plan_estudios, clave_carrera)
);

CREATE TABLE DetallesPeriodos (
    periodo varchar(2) PRIMARY KEY,
    clave_tipo_periodo integer NOT NULL,
    activo integer NOT NULL,
    orden integer NOT NULL
);

CREATE TABLE CiclosEscolares (
    clave_ciclo_escolar varchar(4),
    periodo varchar(2) REFERENCES DetallesPeriodos,
    PRIMARY KEY (clave_ciclo_escolar, periodo)
);

CREATE TABLE DescripcionProcesos (
    id_proceso varchar(2) PRIMARY KEY,
    nombre varchar(100) NOT NULL
);

CREATE TABLE TiposProcesos (
    id_tipo_proceso integer PRIMARY KEY,
    nombre varchar(100) NOT NULL
);

CREATE TABLE CalendarioProcesos (
    id serial PRIMARY KEY,
    id_proceso varchar(2) REFERENCES DescripcionProcesos,
    id_tipo_proceso integer REFERENCES TiposProcesos,
    clave_ciclo_escolar varchar(4) NOT NULL,
    periodo varchar(2) NOT NULL,
    fecha_inicial timestamp NOT NULL,
    fecha_final timestamp NOT NULL
);

CREATE TABLE AlumnosCarreras (
    clave_unica numeric(10,0),
    clave_carrera integer REFERENCES Carreras,
    clave_plan_estudios integer,
    clave_area_especializacion integer,
    generacion integer,
    clave_grado varchar(2),
    activo integer,
    clave_estatus integer,
    PRIMARY KEY (clave_unica, clave_carrera)
);

-- The student's current career, plan and semester.
CREATE TABLE AlumnosDatosFacultad (
    clave_unica numeric(10,0) PRIMARY KEY,
    clave_carrera integer,
    clave_plan_estudios integer,
    semestre_actual integer
);

-- Averages by type: 'G' or 'I'.
CREATE TABLE PromediosAlumnos (
    clave_unica numeric(10,0),
    tipo_promedio varchar(1),
    promedio numeric(5,2),
    PRIMARY KEY (clave_unica, tipo_promedio)
);

-- Who is pre-registered for a cycle and period, for which kind of enrolment (0 subjects,
-- 1 extraordinary, 2 extemporaneous), as a regular (R) or irregular (I) student.
CREATE TABLE Preinscripciones (
    clave_unica numeric(10,0),
    clave_ciclo_escolar varchar(4),
    periodo varchar(2),
    tipo_inscripcion integer NOT NULL,
    tipo_alumno varchar(1) NOT NULL,
    PRIMARY KEY (clave_unica, clave_ciclo_escolar, periodo)
);

-- The students loaded for a run by Inserta_AlumnosTipoAlumnoInscripcion3.
CREATE TABLE AlumnosTipoAlumnoInscripcion (
    clave_unica numeric(10,0),
    clave_ciclo_escolar varchar(4),
    periodo varchar(2),
    tipo_inscripcion integer,
    tipo_alumno varchar(1),
    fecha timestamp,
    PRIMARY KEY (clave_unica, clave_ciclo_escolar, periodo, tipo_inscripcion)
);

-- Each student's enrolment date, hour (H.MM) and order.
CREATE TABLE AlumnosFechaInscripciones (
    clave_unica numeric(10,0),
    clave_ciclo_escolar varchar(4),
    periodo varchar(2),
    fecha timestamp,
    hora numeric(4,2),
    orden integer,
    tipo_alumno varchar(1),
    es_servicio integer,
    clave_plan_estudios integer,
    clave_carrera integer,
    generacion integer,
    PRIMARY KEY (clave_unica, clave_ciclo_escolar, periodo)
);

-- The pre-registered students with their current career, plan, generation, semester and grade.
CREATE VIEW AlumnosPreinscritos AS
SELECT P.clave_unica, P.clave_ciclo_escolar, P.periodo, P.tipo_inscripcion, P.tipo_alumno,
       AD.clave_carrera, AD.clave_plan_estudios, AC.generacion, AD.semestre_actual, C.clave_grado
FROM Preinscripciones P
INNER JOIN AlumnosDatosFacultad AD ON AD.clave_unica = P.clave_unica
INNER JOIN AlumnosCarreras AC ON AC.clave_unica = AD.clave_unica AND AC.clave_carrera = AD.clave_carrera
                             AND AC.clave_plan_estudios = AD.clave_plan_estudios
INNER JOIN Carreras C ON C.clave_carrera = AD.clave_carrera;

-- Whether a pre-registered student fits a run's grade ('P' is every grade but L and T), career
-- and level (the semester the student goes into); a NULL career or level means all.
CREATE FUNCTION alumno_en_seleccion(a AlumnosPreinscritos, p_grado varchar, p_carrera integer, p_nivel integer)
RETURNS boolean AS $$
    SELECT ((p_grado = 'P' AND a.clave_grado NOT IN ('L', 'T')) OR a.clave_grado = p_grado)
       AND (p_carrera IS NULL OR a.clave_carrera = p_carrera)
       AND (p_nivel IS NULL OR a.semestre_actual + 1 = p_nivel)
$$ LANGUAGE sql STABLE;

CREATE FUNCTION tiene_fecha(p_clave_unica numeric, p_ciclo varchar, p_periodo varchar)
RETURNS boolean AS $$
    SELECT EXISTS (SELECT 1 FROM AlumnosFechaInscripciones F
                   WHERE F.clave_unica = p_clave_unica AND F.clave_ciclo_escolar = p_ciclo AND F.periodo = p_periodo)
$$ LANGUAGE sql STABLE;

-- Loads the students pre-registered for this kind of enrolment; a student already loaded stays as is.
CREATE FUNCTION Inserta_AlumnosTipoAlumnoInscripcion3(p_ciclo varchar, p_periodo varchar, p_tipo_inscripcion integer,
    p_fecha timestamp, p_grado varchar, p_carrera integer DEFAULT NULL, p_nivel integer DEFAULT NULL)
RETURNS SETOF refcursor AS $$
BEGIN
    INSERT INTO AlumnosTipoAlumnoInscripcion (clave_unica, clave_ciclo_escolar, periodo, tipo_inscripcion, tipo_alumno, fecha)
    SELECT A.clave_unica, A.clave_ciclo_escolar, A.periodo, A.tipo_inscripcion, A.tipo_alumno, p_fecha
    FROM AlumnosPreinscritos A
    WHERE A.clave_ciclo_escolar = p_ciclo AND A.periodo = p_periodo AND A.tipo_inscripcion = p_tipo_inscripcion
      AND alumno_en_seleccion(A, p_grado, p_carrera, p_nivel)
    ON CONFLICT DO NOTHING;
END
$$ LANGUAGE plpgsql;

-- The loaded students, best average of type p_tipoPromedio first; procesado is 1 once the student
-- has a date for the cycle and period.
CREATE FUNCTION Regresa_AlumnosTipoAlumnoInscripcion(p_facultad varchar, p_ciclo varchar, p_periodo varchar,
    p_claveGrado varchar, p_tipoPromedio varchar, p_tipo_inscripcion integer, p_tipoAlumno varchar DEFAULT NULL,
    p_nivel integer DEFAULT NULL, p_carrera integer DEFAULT NULL)
RETURNS SETOF refcursor AS $$
DECLARE alumnos refcursor;
BEGIN
    OPEN alumnos FOR
    SELECT L.clave_unica, L.clave_ciclo_escolar, L.periodo, L.tipo_alumno, A.clave_plan_estudios, A.clave_carrera,
           A.generacion, CASE WHEN tiene_fecha(L.clave_unica, L.clave_ciclo_escolar, L.periodo) THEN 1 ELSE 0 END AS procesado
    FROM AlumnosTipoAlumnoInscripcion L
    INNER JOIN AlumnosPreinscritos A ON A.clave_unica = L.clave_unica AND A.clave_ciclo_escolar = L.clave_ciclo_escolar
                                    AND A.periodo = L.periodo
    LEFT JOIN PromediosAlumnos PR ON PR.clave_unica = L.clave_unica AND PR.tipo_promedio = p_tipoPromedio
    WHERE L.clave_ciclo_escolar = p_ciclo AND L.periodo = p_periodo AND L.tipo_inscripcion = p_tipo_inscripcion
      AND (p_tipoAlumno IS NULL OR L.tipo_alumno = p_tipoAlumno)
      AND alumno_en_seleccion(A, p_claveGrado, p_carrera, p_nivel)
    ORDER BY PR.promedio DESC NULLS LAST, L.clave_unica;
    RETURN NEXT alumnos;
END
$$ LANGUAGE plpgsql;

-- Stores the student's date, hour and order (again, if the student had them); the result is 1.
CREATE FUNCTION Inserta_AlumnosFechaInscripciones3(p_clave_unica numeric, p_fecha timestamp, p_hora numeric,
    p_orden integer, p_ciclo varchar, p_periodo varchar, p_tipo_alumno varchar, p_es_servicio integer,
    p_plan integer, p_carrera integer, p_generacion integer)
RETURNS SETOF refcursor AS $$
DECLARE resultado refcursor;
BEGIN
    INSERT INTO AlumnosFechaInscripciones (clave_unica, clave_ciclo_escolar, periodo, fecha, hora, orden, tipo_alumno,
                                           es_servicio, clave_plan_estudios, clave_carrera, generacion)
    VALUES (p_clave_unica, p_ciclo, p_periodo, p_fecha, p_hora, p_orden, p_tipo_alumno, p_es_servicio, p_plan,
            p_carrera, p_generacion)
    ON CONFLICT (clave_unica, clave_ciclo_escolar, periodo) DO UPDATE
    SET fecha = EXCLUDED.fecha, hora = EXCLUDED.hora, orden = EXCLUDED.orden, tipo_alumno = EXCLUDED.tipo_alumno,
        es_servicio = EXCLUDED.es_servicio, clave_plan_estudios = EXCLUDED.clave_plan_estudios,
        clave_carrera = EXCLUDED.clave_carrera, generacion = EXCLUDED.generacion;
    OPEN resultado FOR SELECT 1 AS resultado;
    RETURN NEXT resultado;
END
$$ LANGUAGE plpgsql;

-- First the count of students pre-registered; then those of them with no date yet, or one row 0.
CREATE FUNCTION Consulta_Resultados_OrdenInscripcion3(p_ciclo varchar, p_periodo varchar, p_grado varchar,
    p_carrera integer DEFAULT NULL, p_nivel integer DEFAULT NULL, p_tipoAlumno varchar DEFAULT NULL)
RETURNS SETOF refcursor AS $$
DECLARE preinscritos refcursor;
        diferentes refcursor;
BEGIN
    CREATE TEMP TABLE seleccion ON COMMIT DROP AS
    SELECT A.clave_unica FROM AlumnosPreinscritos A
    WHERE A.clave_ciclo_escolar = p_ciclo AND A.periodo = p_periodo
      AND (p_tipoAlumno IS NULL OR A.tipo_alumno = p_tipoAlumno)
      AND alumno_en_seleccion(A, p_grado, p_carrera, p_nivel);

    OPEN preinscritos FOR SELECT count(*) AS preinscritos FROM seleccion;
    RETURN NEXT preinscritos;

    OPEN diferentes FOR
    SELECT S.clave_unica FROM seleccion S WHERE NOT tiene_fecha(S.clave_unica, p_ciclo, p_periodo)
    UNION ALL
    SELECT 0::numeric(10,0) WHERE NOT EXISTS (SELECT 1 FROM seleccion S WHERE NOT tiene_fecha(S.clave_unica, p_ciclo, p_periodo))
    ORDER BY 1;
    RETURN NEXT diferentes;
END
$$ LANGUAGE plpgsql;
