<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOpcionesMostrarControlesInicio
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnContinuar = New System.Windows.Forms.Button()
        Me.lbTipoAsignacion = New System.Windows.Forms.Label()
        Me.lbCondicion = New System.Windows.Forms.Label()
        Me.lbTiposAlumno = New System.Windows.Forms.Label()
        Me.tlpTiposAlumno = New System.Windows.Forms.TableLayoutPanel()
        Me.rbExtemporaneos = New System.Windows.Forms.RadioButton()
        Me.rbExtraordinarios = New System.Windows.Forms.RadioButton()
        Me.rbOrdinarios = New System.Windows.Forms.RadioButton()
        Me.tlpCondicion = New System.Windows.Forms.TableLayoutPanel()
        Me.rbRegIrregSeparados = New System.Windows.Forms.RadioButton()
        Me.rbRegulares = New System.Windows.Forms.RadioButton()
        Me.RbIrregulares = New System.Windows.Forms.RadioButton()
        Me.rbRegIrregJuntos = New System.Windows.Forms.RadioButton()
        Me.tlpTipoAsignacion = New System.Windows.Forms.TableLayoutPanel()
        Me.rbFechaHora = New System.Windows.Forms.RadioButton()
        Me.rbSoloFecha = New System.Windows.Forms.RadioButton()
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpBotones = New System.Windows.Forms.TableLayoutPanel()
        Me.btnAnterior = New System.Windows.Forms.Button()
        Me.PanelOpciones = New System.Windows.Forms.Panel()
        Me.tlpTiposAlumno.SuspendLayout()
        Me.tlpCondicion.SuspendLayout()
        Me.tlpTipoAsignacion.SuspendLayout()
        Me.tlpPrincipal.SuspendLayout()
        Me.tlpBotones.SuspendLayout()
        Me.PanelOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnContinuar
        '
        Me.btnContinuar.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContinuar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContinuar.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.btnContinuar.ForeColor = System.Drawing.Color.Blue
        Me.btnContinuar.Location = New System.Drawing.Point(182, 3)
        Me.btnContinuar.Name = "btnContinuar"
        Me.btnContinuar.Size = New System.Drawing.Size(142, 33)
        Me.btnContinuar.TabIndex = 4
        Me.btnContinuar.Text = "Continuar"
        Me.btnContinuar.UseVisualStyleBackColor = True
        '
        'lbTipoAsignacion
        '
        Me.lbTipoAsignacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTipoAsignacion.AutoSize = True
        Me.lbTipoAsignacion.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTipoAsignacion.Location = New System.Drawing.Point(3, 0)
        Me.lbTipoAsignacion.Margin = New System.Windows.Forms.Padding(3, 0, 3, 10)
        Me.lbTipoAsignacion.Name = "lbTipoAsignacion"
        Me.lbTipoAsignacion.Size = New System.Drawing.Size(321, 22)
        Me.lbTipoAsignacion.TabIndex = 5
        Me.lbTipoAsignacion.Text = "Tipo de asignación"
        '
        'lbCondicion
        '
        Me.lbCondicion.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbCondicion.AutoSize = True
        Me.lbCondicion.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCondicion.Location = New System.Drawing.Point(3, 0)
        Me.lbCondicion.Margin = New System.Windows.Forms.Padding(3, 0, 3, 10)
        Me.lbCondicion.Name = "lbCondicion"
        Me.lbCondicion.Size = New System.Drawing.Size(321, 22)
        Me.lbCondicion.TabIndex = 6
        Me.lbCondicion.Text = "Condición"
        '
        'lbTiposAlumno
        '
        Me.lbTiposAlumno.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTiposAlumno.AutoSize = True
        Me.lbTiposAlumno.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTiposAlumno.Location = New System.Drawing.Point(3, 0)
        Me.lbTiposAlumno.Margin = New System.Windows.Forms.Padding(3, 0, 3, 10)
        Me.lbTiposAlumno.Name = "lbTiposAlumno"
        Me.lbTiposAlumno.Size = New System.Drawing.Size(321, 24)
        Me.lbTiposAlumno.TabIndex = 9
        Me.lbTiposAlumno.Text = "Tipo de alumnos"
        '
        'tlpTiposAlumno
        '
        Me.tlpTiposAlumno.ColumnCount = 1
        Me.tlpTiposAlumno.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTiposAlumno.Controls.Add(Me.lbTiposAlumno, 0, 0)
        Me.tlpTiposAlumno.Controls.Add(Me.rbOrdinarios, 0, 1)
        Me.tlpTiposAlumno.Controls.Add(Me.rbExtraordinarios, 0, 3)
        Me.tlpTiposAlumno.Controls.Add(Me.rbExtemporaneos, 0, 2)
        Me.tlpTiposAlumno.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpTiposAlumno.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpTiposAlumno.Location = New System.Drawing.Point(0, 0)
        Me.tlpTiposAlumno.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpTiposAlumno.Name = "tlpTiposAlumno"
        Me.tlpTiposAlumno.RowCount = 5
        Me.tlpTiposAlumno.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpTiposAlumno.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpTiposAlumno.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpTiposAlumno.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpTiposAlumno.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTiposAlumno.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTiposAlumno.Size = New System.Drawing.Size(327, 181)
        Me.tlpTiposAlumno.TabIndex = 15
        '
        'rbExtemporaneos
        '
        Me.rbExtemporaneos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbExtemporaneos.AutoSize = True
        Me.rbExtemporaneos.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rbExtemporaneos.Location = New System.Drawing.Point(3, 63)
        Me.rbExtemporaneos.Name = "rbExtemporaneos"
        Me.rbExtemporaneos.Size = New System.Drawing.Size(321, 20)
        Me.rbExtemporaneos.TabIndex = 12
        Me.rbExtemporaneos.TabStop = True
        Me.rbExtemporaneos.Text = "Extemporáneos (Sin inscribir)"
        Me.rbExtemporaneos.UseVisualStyleBackColor = True
        '
        'rbExtraordinarios
        '
        Me.rbExtraordinarios.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbExtraordinarios.AutoSize = True
        Me.rbExtraordinarios.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rbExtraordinarios.Location = New System.Drawing.Point(3, 89)
        Me.rbExtraordinarios.Name = "rbExtraordinarios"
        Me.rbExtraordinarios.Size = New System.Drawing.Size(321, 20)
        Me.rbExtraordinarios.TabIndex = 11
        Me.rbExtraordinarios.TabStop = True
        Me.rbExtraordinarios.Text = "Extraordinarios (Sin inscribir)"
        Me.rbExtraordinarios.UseVisualStyleBackColor = True
        '
        'rbOrdinarios
        '
        Me.rbOrdinarios.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbOrdinarios.AutoSize = True
        Me.rbOrdinarios.Checked = True
        Me.rbOrdinarios.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rbOrdinarios.Location = New System.Drawing.Point(3, 37)
        Me.rbOrdinarios.Name = "rbOrdinarios"
        Me.rbOrdinarios.Size = New System.Drawing.Size(321, 20)
        Me.rbOrdinarios.TabIndex = 10
        Me.rbOrdinarios.TabStop = True
        Me.rbOrdinarios.Text = "Ordinarios"
        Me.rbOrdinarios.UseVisualStyleBackColor = True
        '
        'tlpCondicion
        '
        Me.tlpCondicion.ColumnCount = 1
        Me.tlpCondicion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCondicion.Controls.Add(Me.lbCondicion, 0, 0)
        Me.tlpCondicion.Controls.Add(Me.rbRegIrregSeparados, 0, 4)
        Me.tlpCondicion.Controls.Add(Me.rbRegulares, 0, 1)
        Me.tlpCondicion.Controls.Add(Me.RbIrregulares, 0, 2)
        Me.tlpCondicion.Controls.Add(Me.rbRegIrregJuntos, 0, 3)
        Me.tlpCondicion.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpCondicion.Location = New System.Drawing.Point(0, 181)
        Me.tlpCondicion.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpCondicion.Name = "tlpCondicion"
        Me.tlpCondicion.RowCount = 6
        Me.tlpCondicion.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpCondicion.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpCondicion.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpCondicion.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpCondicion.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpCondicion.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCondicion.Size = New System.Drawing.Size(327, 181)
        Me.tlpCondicion.TabIndex = 17
        Me.tlpCondicion.Visible = False
        '
        'rbRegIrregSeparados
        '
        Me.rbRegIrregSeparados.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbRegIrregSeparados.AutoSize = True
        Me.rbRegIrregSeparados.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rbRegIrregSeparados.Location = New System.Drawing.Point(3, 110)
        Me.rbRegIrregSeparados.Name = "rbRegIrregSeparados"
        Me.rbRegIrregSeparados.Size = New System.Drawing.Size(321, 20)
        Me.rbRegIrregSeparados.TabIndex = 10
        Me.rbRegIrregSeparados.TabStop = True
        Me.rbRegIrregSeparados.Text = "Regulares e Irregulares (Por separado)"
        Me.rbRegIrregSeparados.UseVisualStyleBackColor = True
        '
        'rbRegulares
        '
        Me.rbRegulares.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbRegulares.Checked = True
        Me.rbRegulares.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rbRegulares.Location = New System.Drawing.Point(3, 35)
        Me.rbRegulares.Name = "rbRegulares"
        Me.rbRegulares.Size = New System.Drawing.Size(321, 17)
        Me.rbRegulares.TabIndex = 0
        Me.rbRegulares.TabStop = True
        Me.rbRegulares.Text = "Solo regulares"
        Me.rbRegulares.UseVisualStyleBackColor = True
        '
        'RbIrregulares
        '
        Me.RbIrregulares.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RbIrregulares.AutoSize = True
        Me.RbIrregulares.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RbIrregulares.Location = New System.Drawing.Point(3, 58)
        Me.RbIrregulares.Name = "RbIrregulares"
        Me.RbIrregulares.Size = New System.Drawing.Size(321, 20)
        Me.RbIrregulares.TabIndex = 8
        Me.RbIrregulares.TabStop = True
        Me.RbIrregulares.Text = "Solo Irregulares"
        Me.RbIrregulares.UseVisualStyleBackColor = True
        '
        'rbRegIrregJuntos
        '
        Me.rbRegIrregJuntos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbRegIrregJuntos.AutoSize = True
        Me.rbRegIrregJuntos.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rbRegIrregJuntos.Location = New System.Drawing.Point(3, 84)
        Me.rbRegIrregJuntos.Name = "rbRegIrregJuntos"
        Me.rbRegIrregJuntos.Size = New System.Drawing.Size(321, 20)
        Me.rbRegIrregJuntos.TabIndex = 9
        Me.rbRegIrregJuntos.TabStop = True
        Me.rbRegIrregJuntos.Text = "Regulares e Irregulares (Juntos)"
        Me.rbRegIrregJuntos.UseVisualStyleBackColor = True
        '
        'tlpTipoAsignacion
        '
        Me.tlpTipoAsignacion.ColumnCount = 1
        Me.tlpTipoAsignacion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTipoAsignacion.Controls.Add(Me.lbTipoAsignacion, 0, 0)
        Me.tlpTipoAsignacion.Controls.Add(Me.rbFechaHora, 0, 1)
        Me.tlpTipoAsignacion.Controls.Add(Me.rbSoloFecha, 0, 2)
        Me.tlpTipoAsignacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpTipoAsignacion.Location = New System.Drawing.Point(0, 362)
        Me.tlpTipoAsignacion.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpTipoAsignacion.Name = "tlpTipoAsignacion"
        Me.tlpTipoAsignacion.RowCount = 4
        Me.tlpTipoAsignacion.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpTipoAsignacion.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpTipoAsignacion.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpTipoAsignacion.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTipoAsignacion.Size = New System.Drawing.Size(327, 181)
        Me.tlpTipoAsignacion.TabIndex = 16
        Me.tlpTipoAsignacion.Visible = False
        '
        'rbFechaHora
        '
        Me.rbFechaHora.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbFechaHora.AutoSize = True
        Me.rbFechaHora.Checked = True
        Me.rbFechaHora.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rbFechaHora.Location = New System.Drawing.Point(3, 35)
        Me.rbFechaHora.Name = "rbFechaHora"
        Me.rbFechaHora.Size = New System.Drawing.Size(321, 20)
        Me.rbFechaHora.TabIndex = 6
        Me.rbFechaHora.TabStop = True
        Me.rbFechaHora.Text = "Fecha y hora"
        Me.rbFechaHora.UseVisualStyleBackColor = True
        '
        'rbSoloFecha
        '
        Me.rbSoloFecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbSoloFecha.AutoSize = True
        Me.rbSoloFecha.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rbSoloFecha.Location = New System.Drawing.Point(3, 61)
        Me.rbSoloFecha.Name = "rbSoloFecha"
        Me.rbSoloFecha.Size = New System.Drawing.Size(321, 20)
        Me.rbSoloFecha.TabIndex = 8
        Me.rbSoloFecha.TabStop = True
        Me.rbSoloFecha.Text = "Solo fecha"
        Me.rbSoloFecha.UseVisualStyleBackColor = True
        '
        'tlpPrincipal
        '
        Me.tlpPrincipal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpPrincipal.ColumnCount = 1
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPrincipal.Controls.Add(Me.tlpBotones, 0, 1)
        Me.tlpPrincipal.Controls.Add(Me.PanelOpciones, 0, 0)
        Me.tlpPrincipal.Location = New System.Drawing.Point(26, 16)
        Me.tlpPrincipal.Margin = New System.Windows.Forms.Padding(30)
        Me.tlpPrincipal.Name = "tlpPrincipal"
        Me.tlpPrincipal.RowCount = 2
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPrincipal.Size = New System.Drawing.Size(333, 285)
        Me.tlpPrincipal.TabIndex = 18
        '
        'tlpBotones
        '
        Me.tlpBotones.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpBotones.ColumnCount = 3
        Me.tlpBotones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.tlpBotones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpBotones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.tlpBotones.Controls.Add(Me.btnAnterior, 0, 0)
        Me.tlpBotones.Controls.Add(Me.btnContinuar, 2, 0)
        Me.tlpBotones.Location = New System.Drawing.Point(3, 242)
        Me.tlpBotones.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.tlpBotones.Name = "tlpBotones"
        Me.tlpBotones.RowCount = 1
        Me.tlpBotones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBotones.Size = New System.Drawing.Size(327, 40)
        Me.tlpBotones.TabIndex = 20
        '
        'btnAnterior
        '
        Me.btnAnterior.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnterior.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnterior.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.btnAnterior.ForeColor = System.Drawing.Color.Red
        Me.btnAnterior.Location = New System.Drawing.Point(3, 3)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(141, 34)
        Me.btnAnterior.TabIndex = 19
        Me.btnAnterior.Text = "Anterior"
        Me.btnAnterior.UseVisualStyleBackColor = True
        '
        'PanelOpciones
        '
        Me.PanelOpciones.AutoSize = True
        Me.PanelOpciones.Controls.Add(Me.tlpTipoAsignacion)
        Me.PanelOpciones.Controls.Add(Me.tlpCondicion)
        Me.PanelOpciones.Controls.Add(Me.tlpTiposAlumno)
        Me.PanelOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelOpciones.Location = New System.Drawing.Point(3, 3)
        Me.PanelOpciones.Name = "PanelOpciones"
        Me.PanelOpciones.Size = New System.Drawing.Size(327, 226)
        Me.PanelOpciones.TabIndex = 19
        '
        'FOpcionesMostrarControlesInicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(385, 316)
        Me.ControlBox = False
        Me.Controls.Add(Me.tlpPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FOpcionesMostrarControlesInicio"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elegir alumnos"
        Me.TopMost = True
        Me.tlpTiposAlumno.ResumeLayout(False)
        Me.tlpTiposAlumno.PerformLayout()
        Me.tlpCondicion.ResumeLayout(False)
        Me.tlpCondicion.PerformLayout()
        Me.tlpTipoAsignacion.ResumeLayout(False)
        Me.tlpTipoAsignacion.PerformLayout()
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        Me.tlpBotones.ResumeLayout(False)
        Me.PanelOpciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnContinuar As Button
    Friend WithEvents lbTipoAsignacion As Label
    Friend WithEvents lbCondicion As Label
    Friend WithEvents lbTiposAlumno As Label
    Friend WithEvents tlpTiposAlumno As TableLayoutPanel
    Friend WithEvents tlpTipoAsignacion As TableLayoutPanel
    Friend WithEvents tlpCondicion As TableLayoutPanel
    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents PanelOpciones As Panel
    Friend WithEvents tlpBotones As TableLayoutPanel
    Friend WithEvents btnAnterior As Button
    Friend WithEvents rbExtraordinarios As RadioButton
    Friend WithEvents rbOrdinarios As RadioButton
    Friend WithEvents rbSoloFecha As RadioButton
    Friend WithEvents rbFechaHora As RadioButton
    Friend WithEvents rbRegulares As RadioButton
    Friend WithEvents RbIrregulares As RadioButton
    Friend WithEvents rbRegIrregSeparados As RadioButton
    Friend WithEvents rbRegIrregJuntos As RadioButton
    Friend WithEvents rbExtemporaneos As RadioButton
End Class
