''' <summary>
''' The typed DataSet that FGenerar's designer binds, with the tables its BindingSources name.
''' </summary>
Partial Public Class DataSet1
    Inherits DataSet

    Public Sub New()
        DataSetName = "DataSet1"
        ' Each Tables.Add(name) creates an empty DataTable with no columns or rows, and binding
        ' finds these tables only by these exact names, so a rename here must be matched wherever
        ' they are bound.
        Tables.Add("DataTableCiclosEscolares")
        Tables.Add("MateriasxPlanEstudio")
        Tables.Add("Consulta_AlumnosFechasInscripcion")
    End Sub
End Class

Namespace DataSet1TableAdapters

    Public Class DataTableCiclosEscolaresTableAdapter
        Inherits System.ComponentModel.Component
        ''' <summary>
        ''' ClearBeforeFill is an auto-property that starts as False and is only stored here.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean
    End Class

    Public Class MateriasxPlanEstudioTableAdapter
        Inherits System.ComponentModel.Component
        Public Property ClearBeforeFill As Boolean
    End Class

    Public Class Consulta_AlumnosFechasInscripcionTableAdapter
        Inherits System.ComponentModel.Component
        Public Property ClearBeforeFill As Boolean
    End Class

End Namespace
