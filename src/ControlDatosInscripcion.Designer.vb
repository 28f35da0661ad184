<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlDatosInscripcion
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.tlpFechas = New System.Windows.Forms.TableLayoutPanel()
        Me.lbFechaInicial = New System.Windows.Forms.Label()
        Me.dtpFechaInicial = New System.Windows.Forms.DateTimePicker()
        Me.LbFechaFinal = New System.Windows.Forms.Label()
        Me.dtpFechaFinal = New System.Windows.Forms.DateTimePicker()
        Me.lbTitulo = New System.Windows.Forms.Label()
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpHora = New System.Windows.Forms.TableLayoutPanel()
        Me.dtpHoraInicio = New System.Windows.Forms.DateTimePicker()
        Me.lbHoraInicio = New System.Windows.Forms.Label()
        Me.dtpHoraFin = New System.Windows.Forms.DateTimePicker()
        Me.lbHoraFin = New System.Windows.Forms.Label()
        Me.tlpFechas.SuspendLayout()
        Me.tlpPrincipal.SuspendLayout()
        Me.tlpHora.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpFechas
        '
        Me.tlpFechas.ColumnCount = 2
        Me.tlpFechas.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpFechas.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpFechas.Controls.Add(Me.lbFechaInicial, 0, 0)
        Me.tlpFechas.Controls.Add(Me.dtpFechaInicial, 1, 0)
        Me.tlpFechas.Controls.Add(Me.LbFechaFinal, 0, 1)
        Me.tlpFechas.Controls.Add(Me.dtpFechaFinal, 1, 1)
        Me.tlpFechas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFechas.Location = New System.Drawing.Point(3, 36)
        Me.tlpFechas.Name = "tlpFechas"
        Me.tlpFechas.RowCount = 2
        Me.tlpFechas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpFechas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpFechas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpFechas.Size = New System.Drawing.Size(397, 81)
        Me.tlpFechas.TabIndex = 0
        '
        'lbFechaInicial
        '
        Me.lbFechaInicial.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbFechaInicial.AutoSize = True
        Me.lbFechaInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFechaInicial.ForeColor = System.Drawing.Color.Navy
        Me.lbFechaInicial.Location = New System.Drawing.Point(3, 13)
        Me.lbFechaInicial.Name = "lbFechaInicial"
        Me.lbFechaInicial.Size = New System.Drawing.Size(84, 13)
        Me.lbFechaInicial.TabIndex = 2
        Me.lbFechaInicial.Text = "Fecha Inicial:"
        '
        'dtpFechaInicial
        '
        Me.dtpFechaInicial.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpFechaInicial.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpFechaInicial.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpFechaInicial.Checked = False
        Me.dtpFechaInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFechaInicial.Location = New System.Drawing.Point(93, 10)
        Me.dtpFechaInicial.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.dtpFechaInicial.Name = "dtpFechaInicial"
        Me.dtpFechaInicial.ShowCheckBox = True
        Me.dtpFechaInicial.Size = New System.Drawing.Size(301, 20)
        Me.dtpFechaInicial.TabIndex = 1
        '
        'LbFechaFinal
        '
        Me.LbFechaFinal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbFechaFinal.AutoSize = True
        Me.LbFechaFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbFechaFinal.ForeColor = System.Drawing.Color.Navy
        Me.LbFechaFinal.Location = New System.Drawing.Point(3, 54)
        Me.LbFechaFinal.Name = "LbFechaFinal"
        Me.LbFechaFinal.Size = New System.Drawing.Size(84, 13)
        Me.LbFechaFinal.TabIndex = 2
        Me.LbFechaFinal.Text = "Fecha Final:"
        '
        'dtpFechaFinal
        '
        Me.dtpFechaFinal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpFechaFinal.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpFechaFinal.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpFechaFinal.Checked = False
        Me.dtpFechaFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFechaFinal.Location = New System.Drawing.Point(93, 50)
        Me.dtpFechaFinal.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.dtpFechaFinal.Name = "dtpFechaFinal"
        Me.dtpFechaFinal.ShowCheckBox = True
        Me.dtpFechaFinal.Size = New System.Drawing.Size(301, 20)
        Me.dtpFechaFinal.TabIndex = 2
        '
        'lbTitulo
        '
        Me.lbTitulo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTitulo.AutoSize = True
        Me.lbTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTitulo.Location = New System.Drawing.Point(3, 10)
        Me.lbTitulo.Margin = New System.Windows.Forms.Padding(3, 10, 3, 10)
        Me.lbTitulo.Name = "lbTitulo"
        Me.lbTitulo.Size = New System.Drawing.Size(397, 13)
        Me.lbTitulo.TabIndex = 12
        Me.lbTitulo.Text = "Datos inscripción"
        '
        'tlpPrincipal
        '
        Me.tlpPrincipal.ColumnCount = 1
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPrincipal.Controls.Add(Me.lbTitulo, 0, 0)
        Me.tlpPrincipal.Controls.Add(Me.tlpFechas, 0, 1)
        Me.tlpPrincipal.Controls.Add(Me.tlpHora, 0, 2)
        Me.tlpPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tlpPrincipal.Name = "tlpPrincipal"
        Me.tlpPrincipal.RowCount = 3
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPrincipal.Size = New System.Drawing.Size(403, 172)
        Me.tlpPrincipal.TabIndex = 13
        '
        'tlpHora
        '
        Me.tlpHora.ColumnCount = 7
        Me.tlpHora.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpHora.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpHora.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 128.0!))
        Me.tlpHora.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpHora.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpHora.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 128.0!))
        Me.tlpHora.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpHora.Controls.Add(Me.dtpHoraInicio, 1, 0)
        Me.tlpHora.Controls.Add(Me.lbHoraInicio, 1, 0)
        Me.tlpHora.Controls.Add(Me.dtpHoraFin, 5, 0)
        Me.tlpHora.Controls.Add(Me.lbHoraFin, 4, 0)
        Me.tlpHora.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpHora.Location = New System.Drawing.Point(3, 123)
        Me.tlpHora.Name = "tlpHora"
        Me.tlpHora.RowCount = 1
        Me.tlpHora.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpHora.Size = New System.Drawing.Size(397, 46)
        Me.tlpHora.TabIndex = 13
        '
        'dtpHoraInicio
        '
        Me.dtpHoraInicio.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpHoraInicio.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpHoraInicio.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpHoraInicio.Checked = False
        Me.dtpHoraInicio.CustomFormat = "HH:mm"
        Me.dtpHoraInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpHoraInicio.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpHoraInicio.Location = New System.Drawing.Point(70, 13)
        Me.dtpHoraInicio.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.dtpHoraInicio.Name = "dtpHoraInicio"
        Me.dtpHoraInicio.ShowCheckBox = True
        Me.dtpHoraInicio.ShowUpDown = True
        Me.dtpHoraInicio.Size = New System.Drawing.Size(122, 20)
        Me.dtpHoraInicio.TabIndex = 5
        '
        'lbHoraInicio
        '
        Me.lbHoraInicio.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbHoraInicio.AutoSize = True
        Me.lbHoraInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHoraInicio.ForeColor = System.Drawing.Color.Navy
        Me.lbHoraInicio.Location = New System.Drawing.Point(22, 16)
        Me.lbHoraInicio.Name = "lbHoraInicio"
        Me.lbHoraInicio.Size = New System.Drawing.Size(42, 13)
        Me.lbHoraInicio.TabIndex = 3
        Me.lbHoraInicio.Text = "Inicio:"
        Me.lbHoraInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpHoraFin
        '
        Me.dtpHoraFin.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpHoraFin.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpHoraFin.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpHoraFin.Checked = False
        Me.dtpHoraFin.CustomFormat = "HH:mm"
        Me.dtpHoraFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpHoraFin.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpHoraFin.Location = New System.Drawing.Point(252, 13)
        Me.dtpHoraFin.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.dtpHoraFin.Name = "dtpHoraFin"
        Me.dtpHoraFin.ShowCheckBox = True
        Me.dtpHoraFin.ShowUpDown = True
        Me.dtpHoraFin.Size = New System.Drawing.Size(122, 20)
        Me.dtpHoraFin.TabIndex = 4
        '
        'lbHoraFin
        '
        Me.lbHoraFin.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbHoraFin.AutoSize = True
        Me.lbHoraFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHoraFin.ForeColor = System.Drawing.Color.Navy
        Me.lbHoraFin.Location = New System.Drawing.Point(218, 16)
        Me.lbHoraFin.Name = "lbHoraFin"
        Me.lbHoraFin.Size = New System.Drawing.Size(28, 13)
        Me.lbHoraFin.TabIndex = 6
        Me.lbHoraFin.Text = "Fin:"
        Me.lbHoraFin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ControlDatosInscripcion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.Controls.Add(Me.tlpPrincipal)
        Me.Name = "ControlDatosInscripcion"
        Me.Size = New System.Drawing.Size(403, 172)
        Me.tlpFechas.ResumeLayout(False)
        Me.tlpFechas.PerformLayout()
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        Me.tlpHora.ResumeLayout(False)
        Me.tlpHora.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpFechas As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbFechaInicial As System.Windows.Forms.Label
    Friend WithEvents LbFechaFinal As System.Windows.Forms.Label
    Friend WithEvents dtpFechaInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbTitulo As System.Windows.Forms.Label
    Friend WithEvents tlpPrincipal As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpHora As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbHoraInicio As System.Windows.Forms.Label
    Friend WithEvents dtpHoraFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbHoraFin As System.Windows.Forms.Label
    Friend WithEvents dtpHoraInicio As System.Windows.Forms.DateTimePicker

End Class
