''' <summary>
''' Wraps MessageBox.Show for the program's modal dialogs. The yes/no helpers return True only when
''' the user picks Yes, one with a question icon and one with a warning icon. The three-button
''' helper returns the raw DialogResult so callers can tell No from Cancel. Error dialogs always use
''' the title "ERROR". The error and warning overloads that take a Control focus and select it once
''' the dialog closes, and information dialogs only show text.
''' </summary>
Module Mensajes

    Friend Function MensajePregunta(texto As String, titulo As String) As Boolean
        Dim resultado As DialogResult = MessageBox.Show(texto, titulo, MessageBoxButtons.YesNo,
                                                        MessageBoxIcon.Question)
        Return (resultado = DialogResult.Yes)
    End Function

    Friend Function MensajePreguntaAdv(texto As String, titulo As String) As Boolean
        Dim resultado As DialogResult = MessageBox.Show(texto, titulo, MessageBoxButtons.YesNo,
                                                        MessageBoxIcon.Warning)
        Return (resultado = DialogResult.Yes)
    End Function

    Friend Function MensajePreguntaCancelar(texto As String, titulo As String) As DialogResult
        Return MessageBox.Show(texto, titulo, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
    End Function

    Friend Sub MensajeError(texto As String)
        MessageBox.Show(texto, "ERROR", MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
    End Sub

    Friend Sub MensajeError(texto As String, control As Control)
        MessageBox.Show(texto, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        control.Focus()
        control.Select()
    End Sub

    Friend Sub MensajeAviso(texto As String, titulo As String)
        MessageBox.Show(texto, titulo, MessageBoxButtons.OK,
                        MessageBoxIcon.Warning)
    End Sub

    Friend Sub MensajeAviso(texto As String, titulo As String, control As Control)
        MessageBox.Show(texto, titulo, MessageBoxButtons.OK,
                        MessageBoxIcon.Warning)
        control.Focus()
        control.Select()
    End Sub

    Friend Sub MensajeInformacion(texto As String, titulo As String)
        MessageBox.Show(texto, titulo, MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
    End Sub

End Module
