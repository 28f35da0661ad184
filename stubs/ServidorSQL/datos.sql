-- Sample data for the SQL Server stand-in (stubs/ServidorSQL): one faculty's careers, cycles,
-- periods, process calendar and pre-registered students.

INSERT INTO Carreras VALUES
    (101, 'INGENIERIA CIVIL', 'L'), (102, 'INGENIERIA MECANICA', 'L'), (103, 'INGENIERIA EN COMPUTACION', 'L'),
    (104, 'INGENIERIA TOPOGRAFICA', 'L'), (201, 'TECNICO EN CONSTRUCCION', 'T'),
    (301, 'MAESTRIA EN ESTRUCTURAS', 'M'), (302, 'DOCTORADO EN INGENIERIA', 'D');

-- 104 has no current plan, so it is listed nowhere; 103 has no pre-registered students.
INSERT INTO PlanesEstudios VALUES
    (2015, 101, 0), (2020, 101, 1), (2020, 102, 1), (2021, 103, 1), (2010, 104, 0), (2018, 201, 1), (2019, 301, 1), (2019, 302, 1);

INSERT INTO DetallesPeriodos VALUES ('EJ', 1, 1, 1), ('AD', 1, 1, 2), ('VE', 2, 0, 3), ('IV', 2, 0, 4);

INSERT INTO CiclosEscolares SELECT c::varchar, p FROM generate_series(2024, 2027) c, unnest(ARRAY['EJ', 'AD', 'VE', 'IV']) p;

INSERT INTO DescripcionProcesos VALUES ('01', 'INSCRIPCION LICENCIATURA'), ('07', 'INSCRIPCION POSGRADO');
INSERT INTO TiposProcesos VALUES (3, 'BAJAS'), (5, 'ORDINARIO'), (10, 'ALTAS'), (11, 'EXTEMPORANEO');

INSERT INTO CalendarioProcesos (id_proceso, id_tipo_proceso, clave_ciclo_escolar, periodo, fecha_inicial, fecha_final) VALUES
    ('01', 5, 2027, 'EJ', '2027-01-10', '2027-01-20'),
    ('01', 11, 2027, 'EJ', '2027-01-21', '2027-01-23'),
    ('07', 5, 2027, 'EJ', '2027-01-12', '2027-01-18'),
    ('01', 3, 2027, 'EJ', '2027-02-01', '2027-02-05'),
    ('01', 5, 2026, 'AD', '2026-08-03', '2026-08-07'),
    ('07', 10, 2026, 'AD', '2026-08-10', '2026-08-12');

-- 47 students: 101 has 14 ordinary, 4 extraordinary; 102 has 10 ordinary, 3 extemporaneous;
-- 201 has 6, 301 has 6, 302 has 4. Every third student is irregular.
CREATE TEMP TABLE muestra AS
SELECT n, 250000 + n AS clave_unica,
       CASE WHEN n <= 14 OR n BETWEEN 41 AND 44 THEN 101 WHEN n <= 24 OR n >= 45 THEN 102
            WHEN n <= 30 THEN 201 WHEN n <= 36 THEN 301 ELSE 302 END AS clave_carrera,
       CASE WHEN n BETWEEN 41 AND 44 THEN 1 WHEN n >= 45 THEN 2 ELSE 0 END AS tipo_inscripcion
FROM generate_series(1, 47) n;

INSERT INTO AlumnosDatosFacultad
SELECT M.clave_unica, M.clave_carrera, P.clave_plan_estudios, n % 8 + 1
FROM muestra M INNER JOIN PlanesEstudios P ON P.clave_carrera = M.clave_carrera AND P.plan_vigente = 1;

INSERT INTO AlumnosCarreras
SELECT AD.clave_unica, AD.clave_carrera, AD.clave_plan_estudios, 0, 2020 + n % 5, C.clave_grado, 1, 5
FROM muestra M INNER JOIN AlumnosDatosFacultad AD ON AD.clave_unica = M.clave_unica
INNER JOIN Carreras C ON C.clave_carrera = AD.clave_carrera;

INSERT INTO PromediosAlumnos
SELECT clave_unica, 'G', 6 + (n * 37 % 40) / 10.0 FROM muestra
UNION ALL SELECT clave_unica, 'I', 6 + (n * 53 % 40) / 10.0 FROM muestra;

INSERT INTO Preinscripciones
SELECT clave_unica, '2027', 'EJ', tipo_inscripcion, CASE WHEN n % 3 = 0 THEN 'I' ELSE 'R' END FROM muestra;
