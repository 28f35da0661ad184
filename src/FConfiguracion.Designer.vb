<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConfiguracion
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.b_actualizar = New System.Windows.Forms.Button()
        Me.b_cancelar = New System.Windows.Forms.Button()
        Me.panelConfiguracion = New System.Windows.Forms.Panel()
        Me.lbRegSobrantes = New System.Windows.Forms.Label()
        Me.lbRegulares = New System.Windows.Forms.Label()
        Me.lbTotalReg = New System.Windows.Forms.Label()
        Me.lbRegSimultaneos = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbTotalIrreg = New System.Windows.Forms.Label()
        Me.lbIrregSimultaneos = New System.Windows.Forms.Label()
        Me.lbIrregSobrantes = New System.Windows.Forms.Label()
        Me.lbCarreras = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbIrregulares = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'b_actualizar
        '
        Me.b_actualizar.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.b_actualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b_actualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.b_actualizar.ForeColor = System.Drawing.Color.Blue
        Me.b_actualizar.Location = New System.Drawing.Point(602, 3)
        Me.b_actualizar.Name = "b_actualizar"
        Me.b_actualizar.Size = New System.Drawing.Size(88, 29)
        Me.b_actualizar.TabIndex = 1
        Me.b_actualizar.Text = "Continuar"
        Me.b_actualizar.UseVisualStyleBackColor = False
        '
        'b_cancelar
        '
        Me.b_cancelar.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.b_cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b_cancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.b_cancelar.ForeColor = System.Drawing.Color.Red
        Me.b_cancelar.Location = New System.Drawing.Point(696, 3)
        Me.b_cancelar.Name = "b_cancelar"
        Me.b_cancelar.Size = New System.Drawing.Size(88, 29)
        Me.b_cancelar.TabIndex = 1
        Me.b_cancelar.Text = "Cancelar"
        Me.b_cancelar.UseVisualStyleBackColor = False
        '
        'panelConfiguracion
        '
        Me.panelConfiguracion.AutoScroll = True
        Me.panelConfiguracion.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.panelConfiguracion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelConfiguracion.Location = New System.Drawing.Point(3, 73)
        Me.panelConfiguracion.Name = "panelConfiguracion"
        Me.panelConfiguracion.Size = New System.Drawing.Size(781, 385)
        Me.panelConfiguracion.TabIndex = 8
        '
        'lbRegSobrantes
        '
        Me.lbRegSobrantes.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRegSobrantes.AutoSize = True
        Me.lbRegSobrantes.Location = New System.Drawing.Point(156, 15)
        Me.lbRegSobrantes.Name = "lbRegSobrantes"
        Me.lbRegSobrantes.Size = New System.Drawing.Size(72, 13)
        Me.lbRegSobrantes.TabIndex = 15
        Me.lbRegSobrantes.Text = "Hora final"
        Me.lbRegSobrantes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRegulares
        '
        Me.lbRegulares.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRegulares.AutoSize = True
        Me.lbRegulares.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRegulares.ForeColor = System.Drawing.Color.Navy
        Me.lbRegulares.Location = New System.Drawing.Point(309, 0)
        Me.lbRegulares.Name = "lbRegulares"
        Me.lbRegulares.Size = New System.Drawing.Size(231, 13)
        Me.lbRegulares.TabIndex = 10
        Me.lbRegulares.Text = "Regulares"
        Me.lbRegulares.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTotalReg
        '
        Me.lbTotalReg.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTotalReg.AutoSize = True
        Me.lbTotalReg.Location = New System.Drawing.Point(3, 15)
        Me.lbTotalReg.Name = "lbTotalReg"
        Me.lbTotalReg.Size = New System.Drawing.Size(70, 13)
        Me.lbTotalReg.TabIndex = 12
        Me.lbTotalReg.Text = "Total"
        Me.lbTotalReg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRegSimultaneos
        '
        Me.lbRegSimultaneos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRegSimultaneos.Location = New System.Drawing.Point(79, 15)
        Me.lbRegSimultaneos.Name = "lbRegSimultaneos"
        Me.lbRegSimultaneos.Size = New System.Drawing.Size(71, 13)
        Me.lbRegSimultaneos.TabIndex = 14
        Me.lbRegSimultaneos.Text = "Hora inicial"
        Me.lbRegSimultaneos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 306.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lbCarreras, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lbIrregulares, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbRegulares, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.07692!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 76.92308!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(781, 64)
        Me.TableLayoutPanel1.TabIndex = 18
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Controls.Add(Me.lbTotalIrreg, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lbIrregSimultaneos, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lbIrregSobrantes, 2, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(546, 17)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(232, 44)
        Me.TableLayoutPanel2.TabIndex = 19
        '
        'lbTotalIrreg
        '
        Me.lbTotalIrreg.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTotalIrreg.AutoSize = True
        Me.lbTotalIrreg.Location = New System.Drawing.Point(3, 15)
        Me.lbTotalIrreg.Name = "lbTotalIrreg"
        Me.lbTotalIrreg.Size = New System.Drawing.Size(71, 13)
        Me.lbTotalIrreg.TabIndex = 13
        Me.lbTotalIrreg.Text = "Total"
        Me.lbTotalIrreg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbIrregSimultaneos
        '
        Me.lbIrregSimultaneos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbIrregSimultaneos.AutoSize = True
        Me.lbIrregSimultaneos.Location = New System.Drawing.Point(80, 15)
        Me.lbIrregSimultaneos.Name = "lbIrregSimultaneos"
        Me.lbIrregSimultaneos.Size = New System.Drawing.Size(71, 13)
        Me.lbIrregSimultaneos.TabIndex = 16
        Me.lbIrregSimultaneos.Text = "Por hora"
        Me.lbIrregSimultaneos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbIrregSobrantes
        '
        Me.lbIrregSobrantes.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbIrregSobrantes.AutoSize = True
        Me.lbIrregSobrantes.Location = New System.Drawing.Point(157, 15)
        Me.lbIrregSobrantes.Name = "lbIrregSobrantes"
        Me.lbIrregSobrantes.Size = New System.Drawing.Size(72, 13)
        Me.lbIrregSobrantes.TabIndex = 17
        Me.lbIrregSobrantes.Text = "Hora final"
        Me.lbIrregSobrantes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCarreras
        '
        Me.lbCarreras.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbCarreras.AutoSize = True
        Me.lbCarreras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCarreras.ForeColor = System.Drawing.Color.Navy
        Me.lbCarreras.Location = New System.Drawing.Point(3, 0)
        Me.lbCarreras.Name = "lbCarreras"
        Me.lbCarreras.Size = New System.Drawing.Size(300, 13)
        Me.lbCarreras.TabIndex = 9
        Me.lbCarreras.Text = "Carreras"
        Me.lbCarreras.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel3.Controls.Add(Me.lbTotalReg, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lbRegSobrantes, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lbRegSimultaneos, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(309, 17)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(231, 44)
        Me.TableLayoutPanel3.TabIndex = 20
        '
        'lbIrregulares
        '
        Me.lbIrregulares.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbIrregulares.AutoSize = True
        Me.lbIrregulares.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbIrregulares.ForeColor = System.Drawing.Color.Navy
        Me.lbIrregulares.Location = New System.Drawing.Point(546, 0)
        Me.lbIrregulares.Name = "lbIrregulares"
        Me.lbIrregulares.Size = New System.Drawing.Size(232, 13)
        Me.lbIrregulares.TabIndex = 11
        Me.lbIrregulares.Text = "Irregulares"
        Me.lbIrregulares.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.panelConfiguracion, 0, 1)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(28, 12)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.4013!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 84.5987!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(787, 461)
        Me.TableLayoutPanel4.TabIndex = 19
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.Controls.Add(Me.b_actualizar, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.b_cancelar, 2, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(28, 499)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(787, 35)
        Me.TableLayoutPanel5.TabIndex = 20
        '
        'FConfiguracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(842, 546)
        Me.Controls.Add(Me.TableLayoutPanel5)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FConfiguracion"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verificar Número de Alumnos Asignados"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents b_actualizar As System.Windows.Forms.Button
    Friend WithEvents b_cancelar As System.Windows.Forms.Button
    Friend WithEvents panelConfiguracion As System.Windows.Forms.Panel
    Friend WithEvents lbRegulares As System.Windows.Forms.Label
    Friend WithEvents lbTotalReg As System.Windows.Forms.Label
    Friend WithEvents lbRegSobrantes As System.Windows.Forms.Label
    Friend WithEvents lbRegSimultaneos As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbTotalIrreg As System.Windows.Forms.Label
    Friend WithEvents lbIrregSimultaneos As System.Windows.Forms.Label
    Friend WithEvents lbIrregSobrantes As System.Windows.Forms.Label
    Friend WithEvents lbCarreras As System.Windows.Forms.Label
    Friend WithEvents lbIrregulares As System.Windows.Forms.Label
End Class
