Public Class Enumeradores
    ''' <summary>
    ''' LIBRE lets the user start a run; EN_PROCESO covers the panels while a run is going on.
    ''' </summary>
    Enum MODOVENTANA
        LIBRE
        EN_PROCESO
    End Enum

    ''' <summary>
    ''' The kind of enrolment, sent to the database as @tipo_inscripcion and @es_servicio.
    ''' </summary>
    Enum DESCRIPCION_INSCRIPCION
        MATERIAS
        EXTRAORDINARIA
        EXTEMPORANEA
    End Enum
End Class
