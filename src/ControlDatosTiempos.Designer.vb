<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlDatosTiempos
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbTiempo = New System.Windows.Forms.Label()
        Me.cbxTiempo = New System.Windows.Forms.ComboBox()
        Me.lbMinutos = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbTiempo
        '
        Me.lbTiempo.AutoSize = True
        Me.lbTiempo.Location = New System.Drawing.Point(3, 12)
        Me.lbTiempo.Name = "lbTiempo"
        Me.lbTiempo.Text = "Tiempo por turno:"
        '
        'cbxTiempo
        '
        Me.cbxTiempo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTiempo.Items.AddRange(New Object() {"5", "10", "15", "20", "30", "60"})
        Me.cbxTiempo.Location = New System.Drawing.Point(110, 8)
        Me.cbxTiempo.Name = "cbxTiempo"
        Me.cbxTiempo.Size = New System.Drawing.Size(60, 21)
        Me.cbxTiempo.TabIndex = 0
        '
        'lbMinutos
        '
        Me.lbMinutos.AutoSize = True
        Me.lbMinutos.Location = New System.Drawing.Point(176, 12)
        Me.lbMinutos.Name = "lbMinutos"
        Me.lbMinutos.Text = "minutos"
        '
        'ControlDatosTiempos
        '
        Me.Controls.Add(Me.lbTiempo)
        Me.Controls.Add(Me.cbxTiempo)
        Me.Controls.Add(Me.lbMinutos)
        Me.Name = "ControlDatosTiempos"
        Me.Size = New System.Drawing.Size(751, 40)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbTiempo As System.Windows.Forms.Label
    Friend WithEvents cbxTiempo As System.Windows.Forms.ComboBox
    Friend WithEvents lbMinutos As System.Windows.Forms.Label
End Class
