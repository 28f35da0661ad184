''' <summary>
''' A career: its key and its name.
''' </summary>
Public Class Carrera
    Public Property Clave As String
    Public Property Nombre As String

    Public Sub New(clave As String, nombre As String)
        Me.Clave = clave
        Me.Nombre = nombre
    End Sub
End Class
