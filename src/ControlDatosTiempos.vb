Public Class ControlDatosTiempos

    ''' <summary>
    ''' Shows or hides the control; each time it is shown, no time is picked.
    ''' </summary>
    Public Sub MostrarControl(mostrar As Boolean)
        Me.Visible = mostrar
        cbxTiempo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Hands out the minutes per slot the user picked, or warns and returns False when none is.
    ''' </summary>
    Public Function ValidarSeleccionTiempo(ByRef tiempo As Int16, modalidad As Modalidad) As Boolean
        If cbxTiempo.SelectedIndex < 0 Then
            Mensajes.MensajeAviso("Es necesario seleccionar el tiempo por turno.", "SELECCIÓN REQUERIDA")
            Return False
        End If

        tiempo = CShort(cbxTiempo.SelectedItem)
        Return True
    End Function
End Class
