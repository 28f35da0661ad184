''' <summary>
''' Holds three enum settings: student type, student condition and assignment mode. Tipo and Modo
''' start at -1, which matches no named member until they are set, and Condicion starts as JUNTOS.
''' </summary>
Public Class Modalidad
    Enum TIPOALUMNOS
        ORDINARIO
        EXTRAORDINARIO
        EXTEMPORANEOS
    End Enum
    Enum CONDICIONALUMNOS
        SOLOREGULARES
        SOLOIRREGULARES
        JUNTOS
        PORSEPARADO
    End Enum
    Enum MODOASIGNACION
        FECHAYHORA
        SOLOFECHA
    End Enum

    Private _tipo As TIPOALUMNOS = -1
    Public Property Tipo() As TIPOALUMNOS
        Get
            Return _tipo
        End Get
        Set(ByVal value As TIPOALUMNOS)
            _tipo = value
        End Set
    End Property

    Private _condicion As CONDICIONALUMNOS = CONDICIONALUMNOS.JUNTOS
    Public Property Condicion() As CONDICIONALUMNOS
        Get
            Return _condicion
        End Get
        Set(ByVal value As CONDICIONALUMNOS)
            _condicion = value
        End Set
    End Property

    Private _modo As MODOASIGNACION = -1
    Public Property Modo() As MODOASIGNACION
        Get
            Return _modo
        End Get
        Set(ByVal value As MODOASIGNACION)
            _modo = value
        End Set
    End Property
End Class
