''' <summary>
''' Stand-in for the CiclosEscolaresFacade of the Calcular_Ciclo_Periodo library, which can't be had
''' here: builds the CicloEscolar for a cycle key and a period code.
''' </summary>
Public Class CiclosEscolaresFacade
    Public Sub New(cadenaConexion As String)
    End Sub

    Public Function Crear(ciclo As String, periodo As String) As CicloEscolar
        Return New CicloEscolar With {.Ciclo = ciclo, .Periodo = periodo}
    End Function
End Class
