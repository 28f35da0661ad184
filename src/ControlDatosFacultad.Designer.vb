<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlDatosFacultad
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.tlpDatosFacultad = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbProceso = New System.Windows.Forms.Label()
        Me.cbxProceso = New System.Windows.Forms.ComboBox()
        Me.tlpCicloPeriodo = New System.Windows.Forms.TableLayoutPanel()
        Me.lbGrados = New System.Windows.Forms.Label()
        Me.cbxGrados = New System.Windows.Forms.ComboBox()
        Me.lbCiclos = New System.Windows.Forms.Label()
        Me.cbxCiclos = New System.Windows.Forms.ComboBox()
        Me.lbPeriodos = New System.Windows.Forms.Label()
        Me.cbxPeriodos = New System.Windows.Forms.ComboBox()
        Me.lbNivel = New System.Windows.Forms.Label()
        Me.tbxNivel = New System.Windows.Forms.TextBox()
        Me.tlpCarrera = New System.Windows.Forms.TableLayoutPanel()
        Me.lbCarreras = New System.Windows.Forms.Label()
        Me.cbxCarreras = New System.Windows.Forms.ComboBox()
        Me.tlpDatosFacultad.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tlpCicloPeriodo.SuspendLayout()
        Me.tlpCarrera.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpDatosFacultad
        '
        Me.tlpDatosFacultad.ColumnCount = 1
        Me.tlpDatosFacultad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDatosFacultad.Controls.Add(Me.TableLayoutPanel1, 0, 2)
        Me.tlpDatosFacultad.Controls.Add(Me.tlpCicloPeriodo, 0, 0)
        Me.tlpDatosFacultad.Controls.Add(Me.tlpCarrera, 0, 1)
        Me.tlpDatosFacultad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDatosFacultad.Location = New System.Drawing.Point(0, 0)
        Me.tlpDatosFacultad.Name = "tlpDatosFacultad"
        Me.tlpDatosFacultad.RowCount = 3
        Me.tlpDatosFacultad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpDatosFacultad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpDatosFacultad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpDatosFacultad.Size = New System.Drawing.Size(750, 109)
        Me.tlpDatosFacultad.TabIndex = 20
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lbProceso, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbxProceso, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 75)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(744, 29)
        Me.TableLayoutPanel1.TabIndex = 22
        '
        'lbProceso
        '
        Me.lbProceso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbProceso.AutoSize = True
        Me.lbProceso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbProceso.ForeColor = System.Drawing.Color.Navy
        Me.lbProceso.Location = New System.Drawing.Point(3, 8)
        Me.lbProceso.Name = "lbProceso"
        Me.lbProceso.Size = New System.Drawing.Size(69, 13)
        Me.lbProceso.TabIndex = 0
        Me.lbProceso.Text = "Proceso:"
        '
        'cbxProceso
        '
        Me.cbxProceso.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxProceso.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbxProceso.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxProceso.BackColor = System.Drawing.Color.White
        Me.cbxProceso.DisplayMember = "clave_carrera"
        Me.cbxProceso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxProceso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxProceso.ForeColor = System.Drawing.Color.Black
        Me.cbxProceso.FormattingEnabled = True
        Me.cbxProceso.Location = New System.Drawing.Point(78, 3)
        Me.cbxProceso.Name = "cbxProceso"
        Me.cbxProceso.Size = New System.Drawing.Size(663, 23)
        Me.cbxProceso.TabIndex = 5
        '
        'tlpCicloPeriodo
        '
        Me.tlpCicloPeriodo.ColumnCount = 11
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCicloPeriodo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.tlpCicloPeriodo.Controls.Add(Me.lbGrados, 0, 0)
        Me.tlpCicloPeriodo.Controls.Add(Me.cbxGrados, 1, 0)
        Me.tlpCicloPeriodo.Controls.Add(Me.lbCiclos, 3, 0)
        Me.tlpCicloPeriodo.Controls.Add(Me.cbxCiclos, 4, 0)
        Me.tlpCicloPeriodo.Controls.Add(Me.lbPeriodos, 6, 0)
        Me.tlpCicloPeriodo.Controls.Add(Me.cbxPeriodos, 7, 0)
        Me.tlpCicloPeriodo.Controls.Add(Me.lbNivel, 9, 0)
        Me.tlpCicloPeriodo.Controls.Add(Me.tbxNivel, 10, 0)
        Me.tlpCicloPeriodo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpCicloPeriodo.Location = New System.Drawing.Point(3, 3)
        Me.tlpCicloPeriodo.Name = "tlpCicloPeriodo"
        Me.tlpCicloPeriodo.RowCount = 1
        Me.tlpCicloPeriodo.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpCicloPeriodo.Size = New System.Drawing.Size(744, 30)
        Me.tlpCicloPeriodo.TabIndex = 21
        '
        'lbGrados
        '
        Me.lbGrados.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbGrados.AutoSize = True
        Me.lbGrados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbGrados.ForeColor = System.Drawing.Color.Navy
        Me.lbGrados.Location = New System.Drawing.Point(3, 8)
        Me.lbGrados.Name = "lbGrados"
        Me.lbGrados.Size = New System.Drawing.Size(45, 13)
        Me.lbGrados.TabIndex = 7
        Me.lbGrados.Text = "Grado:"
        '
        'cbxGrados
        '
        Me.cbxGrados.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxGrados.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbxGrados.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxGrados.BackColor = System.Drawing.Color.White
        Me.cbxGrados.DisplayMember = "clave_carrera"
        Me.cbxGrados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxGrados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxGrados.ForeColor = System.Drawing.Color.Black
        Me.cbxGrados.FormattingEnabled = True
        Me.cbxGrados.Location = New System.Drawing.Point(54, 3)
        Me.cbxGrados.Name = "cbxGrados"
        Me.cbxGrados.Size = New System.Drawing.Size(103, 23)
        Me.cbxGrados.TabIndex = 8
        '
        'lbCiclos
        '
        Me.lbCiclos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbCiclos.AutoSize = True
        Me.lbCiclos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCiclos.ForeColor = System.Drawing.Color.Navy
        Me.lbCiclos.Location = New System.Drawing.Point(183, 8)
        Me.lbCiclos.Name = "lbCiclos"
        Me.lbCiclos.Size = New System.Drawing.Size(84, 13)
        Me.lbCiclos.TabIndex = 0
        Me.lbCiclos.Text = "Ciclo escolar:"
        '
        'cbxCiclos
        '
        Me.cbxCiclos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxCiclos.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbxCiclos.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxCiclos.BackColor = System.Drawing.Color.White
        Me.cbxCiclos.DisplayMember = "ciclo_periodo"
        Me.cbxCiclos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxCiclos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxCiclos.ForeColor = System.Drawing.Color.Black
        Me.cbxCiclos.FormattingEnabled = True
        Me.cbxCiclos.Location = New System.Drawing.Point(273, 3)
        Me.cbxCiclos.Name = "cbxCiclos"
        Me.cbxCiclos.Size = New System.Drawing.Size(104, 23)
        Me.cbxCiclos.TabIndex = 5
        Me.cbxCiclos.ValueMember = "ciclo_priodo"
        '
        'lbPeriodos
        '
        Me.lbPeriodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPeriodos.AutoSize = True
        Me.lbPeriodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPeriodos.ForeColor = System.Drawing.Color.Navy
        Me.lbPeriodos.Location = New System.Drawing.Point(403, 8)
        Me.lbPeriodos.Name = "lbPeriodos"
        Me.lbPeriodos.Size = New System.Drawing.Size(54, 13)
        Me.lbPeriodos.TabIndex = 8
        Me.lbPeriodos.Text = "Periodo:"
        '
        'cbxPeriodos
        '
        Me.cbxPeriodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxPeriodos.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbxPeriodos.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxPeriodos.BackColor = System.Drawing.Color.White
        Me.cbxPeriodos.DisplayMember = "ciclo_periodo"
        Me.cbxPeriodos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPeriodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxPeriodos.ForeColor = System.Drawing.Color.Black
        Me.cbxPeriodos.FormattingEnabled = True
        Me.cbxPeriodos.Location = New System.Drawing.Point(463, 3)
        Me.cbxPeriodos.Name = "cbxPeriodos"
        Me.cbxPeriodos.Size = New System.Drawing.Size(103, 23)
        Me.cbxPeriodos.TabIndex = 7
        Me.cbxPeriodos.ValueMember = "ciclo_priodo"
        '
        'lbNivel
        '
        Me.lbNivel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbNivel.AutoSize = True
        Me.lbNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNivel.ForeColor = System.Drawing.Color.Navy
        Me.lbNivel.Location = New System.Drawing.Point(592, 8)
        Me.lbNivel.Name = "lbNivel"
        Me.lbNivel.Size = New System.Drawing.Size(40, 13)
        Me.lbNivel.TabIndex = 9
        Me.lbNivel.Text = "Nivel:"
        '
        'tbxNivel
        '
        Me.tbxNivel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxNivel.Location = New System.Drawing.Point(638, 5)
        Me.tbxNivel.Name = "tbxNivel"
        Me.tbxNivel.Size = New System.Drawing.Size(103, 20)
        Me.tbxNivel.TabIndex = 10
        '
        'tlpCarrera
        '
        Me.tlpCarrera.ColumnCount = 2
        Me.tlpCarrera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpCarrera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCarrera.Controls.Add(Me.lbCarreras, 0, 0)
        Me.tlpCarrera.Controls.Add(Me.cbxCarreras, 1, 0)
        Me.tlpCarrera.Location = New System.Drawing.Point(3, 39)
        Me.tlpCarrera.Name = "tlpCarrera"
        Me.tlpCarrera.RowCount = 1
        Me.tlpCarrera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCarrera.Size = New System.Drawing.Size(744, 29)
        Me.tlpCarrera.TabIndex = 20
        '
        'lbCarreras
        '
        Me.lbCarreras.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbCarreras.AutoSize = True
        Me.lbCarreras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCarreras.ForeColor = System.Drawing.Color.Navy
        Me.lbCarreras.Location = New System.Drawing.Point(3, 8)
        Me.lbCarreras.Name = "lbCarreras"
        Me.lbCarreras.Size = New System.Drawing.Size(69, 13)
        Me.lbCarreras.TabIndex = 0
        Me.lbCarreras.Text = "Carrera(s):"
        '
        'cbxCarreras
        '
        Me.cbxCarreras.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxCarreras.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbxCarreras.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxCarreras.BackColor = System.Drawing.Color.White
        Me.cbxCarreras.DisplayMember = "clave_carrera"
        Me.cbxCarreras.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxCarreras.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxCarreras.ForeColor = System.Drawing.Color.Black
        Me.cbxCarreras.FormattingEnabled = True
        Me.cbxCarreras.Location = New System.Drawing.Point(78, 3)
        Me.cbxCarreras.Name = "cbxCarreras"
        Me.cbxCarreras.Size = New System.Drawing.Size(663, 23)
        Me.cbxCarreras.TabIndex = 5
        '
        'ControlDatosFacultad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlpDatosFacultad)
        Me.Name = "ControlDatosFacultad"
        Me.Size = New System.Drawing.Size(750, 109)
        Me.tlpDatosFacultad.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tlpCicloPeriodo.ResumeLayout(False)
        Me.tlpCicloPeriodo.PerformLayout()
        Me.tlpCarrera.ResumeLayout(False)
        Me.tlpCarrera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpDatosFacultad As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpCicloPeriodo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbCiclos As System.Windows.Forms.Label
    Friend WithEvents cbxCiclos As System.Windows.Forms.ComboBox
    Friend WithEvents lbPeriodos As System.Windows.Forms.Label
    Friend WithEvents cbxPeriodos As System.Windows.Forms.ComboBox
    Friend WithEvents tlpCarrera As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbCarreras As System.Windows.Forms.Label
    Friend WithEvents cbxCarreras As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbProceso As System.Windows.Forms.Label
    Friend WithEvents cbxProceso As System.Windows.Forms.ComboBox
    Friend WithEvents lbGrados As System.Windows.Forms.Label
    Friend WithEvents cbxGrados As System.Windows.Forms.ComboBox
    Friend WithEvents lbNivel As System.Windows.Forms.Label
    Friend WithEvents tbxNivel As System.Windows.Forms.TextBox
End Class
