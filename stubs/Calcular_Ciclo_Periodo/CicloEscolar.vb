''' <summary>
''' Stand-in for the CicloEscolar of the Calcular_Ciclo_Periodo library, which can't be had here: a
''' school cycle and one of its periods.
''' </summary>
Public Class CicloEscolar
    Public Property Ciclo As String
    Public Property Periodo As String
End Class
