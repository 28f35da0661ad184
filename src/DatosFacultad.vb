Imports Calcular_Ciclo_Periodo
''' <summary>
''' The faculty data chosen for a run: cycle and period, the careers to process, grade and level.
''' </summary>
Public Class DatosFacultad
    Public Property CicloEscolar As CicloEscolar
    Public Property LCarreras As List(Of Carrera)
    Public Property Grado As String
    Public Property Nivel As Short

    ''' <summary>
    ''' The process only limits the panels' dates, so it is not kept.
    ''' </summary>
    Public Sub New(cicloEscolar As CicloEscolar, lCarreras As List(Of Carrera), grado As String, proceso As Integer, nivel As Short)
        Me.CicloEscolar = cicloEscolar
        Me.LCarreras = lCarreras
        Me.Grado = grado
        Me.Nivel = nivel
    End Sub

    ''' <summary>
    ''' The key of the one career chosen; empty when "TODAS LAS CARRERAS" gave several, so that the
    ''' queries take every career.
    ''' </summary>
    Public Function Carrera() As String
        Return If(LCarreras.Count = 1, LCarreras(0).Clave, "")
    End Function
End Class
