<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlConfiguracion
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpFila = New System.Windows.Forms.TableLayoutPanel()
        Me.lbCarrera = New System.Windows.Forms.Label()
        Me.lbTotalReg = New System.Windows.Forms.Label()
        Me.nudRegSimultaneos = New System.Windows.Forms.NumericUpDown()
        Me.lbRegUltimos = New System.Windows.Forms.Label()
        Me.lbTotalIrreg = New System.Windows.Forms.Label()
        Me.nudIrregSimultaneos = New System.Windows.Forms.NumericUpDown()
        Me.lbIrregUltimos = New System.Windows.Forms.Label()
        Me.tlpFila.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpFila: the columns line up with FConfiguracion's headers.
        '
        Me.tlpFila.ColumnCount = 7
        Me.tlpFila.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 306.0!))
        For i As Integer = 1 To 6
            Me.tlpFila.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Next
        Me.tlpFila.Controls.Add(Me.lbCarrera, 0, 0)
        Me.tlpFila.Controls.Add(Me.lbTotalReg, 1, 0)
        Me.tlpFila.Controls.Add(Me.nudRegSimultaneos, 2, 0)
        Me.tlpFila.Controls.Add(Me.lbRegUltimos, 3, 0)
        Me.tlpFila.Controls.Add(Me.lbTotalIrreg, 4, 0)
        Me.tlpFila.Controls.Add(Me.nudIrregSimultaneos, 5, 0)
        Me.tlpFila.Controls.Add(Me.lbIrregUltimos, 6, 0)
        Me.tlpFila.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFila.Name = "tlpFila"
        Me.tlpFila.RowCount = 1
        Me.tlpFila.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        For Each etiqueta As System.Windows.Forms.Label In {Me.lbCarrera, Me.lbTotalReg, Me.lbRegUltimos, Me.lbTotalIrreg, Me.lbIrregUltimos}
            etiqueta.Dock = System.Windows.Forms.DockStyle.Fill
            etiqueta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Next
        Me.lbCarrera.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbCarrera.Name = "lbCarrera"
        Me.lbTotalReg.Name = "lbTotalReg"
        Me.lbRegUltimos.Name = "lbRegUltimos"
        Me.lbTotalIrreg.Name = "lbTotalIrreg"
        Me.lbIrregUltimos.Name = "lbIrregUltimos"
        Me.nudRegSimultaneos.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nudRegSimultaneos.Name = "nudRegSimultaneos"
        Me.nudRegSimultaneos.Size = New System.Drawing.Size(60, 20)
        Me.nudIrregSimultaneos.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nudIrregSimultaneos.Name = "nudIrregSimultaneos"
        Me.nudIrregSimultaneos.Size = New System.Drawing.Size(60, 20)
        '
        'ControlConfiguracion
        '
        Me.Controls.Add(Me.tlpFila)
        Me.Name = "ControlConfiguracion"
        Me.Size = New System.Drawing.Size(781, 30)
        Me.tlpFila.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpFila As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbCarrera As System.Windows.Forms.Label
    Friend WithEvents lbTotalReg As System.Windows.Forms.Label
    Friend WithEvents nudRegSimultaneos As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbRegUltimos As System.Windows.Forms.Label
    Friend WithEvents lbTotalIrreg As System.Windows.Forms.Label
    Friend WithEvents nudIrregSimultaneos As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbIrregUltimos As System.Windows.Forms.Label
End Class
