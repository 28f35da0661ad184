<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGenerar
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
        Me.components = New System.ComponentModel.Container()
        Me.b_calcular = New System.Windows.Forms.Button()
        Me.DataTableCiclosEscolaresBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New Calcular_Orden_Inscripcion.DataSet1()
        Me.MateriasxPlanEstudioBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.b_cancelar = New System.Windows.Forms.Button()
        Me.DataTableCiclosEscolaresTableAdapter = New Calcular_Orden_Inscripcion.DataSet1TableAdapters.DataTableCiclosEscolaresTableAdapter()
        Me.gb_botones = New System.Windows.Forms.GroupBox()
        Me.tb_resultados = New System.Windows.Forms.TextBox()
        Me.MateriasxPlanEstudioTableAdapter = New Calcular_Orden_Inscripcion.DataSet1TableAdapters.MateriasxPlanEstudioTableAdapter()
        Me.ConsultaAlumnosFechasInscripcionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Consulta_AlumnosFechasInscripcionTableAdapter = New Calcular_Orden_Inscripcion.DataSet1TableAdapters.Consulta_AlumnosFechasInscripcionTableAdapter()
        Me.lbEspera = New System.Windows.Forms.Label()
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.ControlDatosTiempos1 = New Calcular_Orden_Inscripcion.ControlDatosTiempos()
        Me.tlpDatosInscripcion = New System.Windows.Forms.TableLayoutPanel()
        Me.ControlDatosInscripcion1 = New Calcular_Orden_Inscripcion.ControlDatosInscripcion()
        Me.ControlDatosInscripcion2 = New Calcular_Orden_Inscripcion.ControlDatosInscripcion()
        Me.ControlDatosFacultad1 = New Calcular_Orden_Inscripcion.ControlDatosFacultad()
        Me.btnNuevaAsignacion = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.DataTableCiclosEscolaresBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MateriasxPlanEstudioBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConsultaAlumnosFechasInscripcionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpPrincipal.SuspendLayout()
        Me.tlpDatosInscripcion.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'b_calcular
        '
        Me.b_calcular.BackColor = System.Drawing.Color.White
        Me.b_calcular.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b_calcular.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_calcular.ForeColor = System.Drawing.Color.Blue
        Me.b_calcular.Location = New System.Drawing.Point(660, 3)
        Me.b_calcular.Name = "b_calcular"
        Me.b_calcular.Size = New System.Drawing.Size(88, 29)
        Me.b_calcular.TabIndex = 9
        Me.b_calcular.Text = "Generar"
        Me.b_calcular.UseVisualStyleBackColor = False
        '
        'DataTableCiclosEscolaresBindingSource
        '
        Me.DataTableCiclosEscolaresBindingSource.DataMember = "DataTableCiclosEscolares"
        Me.DataTableCiclosEscolaresBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'MateriasxPlanEstudioBindingSource
        '
        Me.MateriasxPlanEstudioBindingSource.DataMember = "MateriasxPlanEstudio"
        Me.MateriasxPlanEstudioBindingSource.DataSource = Me.DataSet1
        '
        'b_cancelar
        '
        Me.b_cancelar.BackColor = System.Drawing.Color.White
        Me.b_cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b_cancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_cancelar.ForeColor = System.Drawing.Color.Red
        Me.b_cancelar.Location = New System.Drawing.Point(566, 3)
        Me.b_cancelar.Name = "b_cancelar"
        Me.b_cancelar.Size = New System.Drawing.Size(88, 29)
        Me.b_cancelar.TabIndex = 9
        Me.b_cancelar.Text = "Cancelar"
        Me.b_cancelar.UseVisualStyleBackColor = False
        '
        'DataTableCiclosEscolaresTableAdapter
        '
        Me.DataTableCiclosEscolaresTableAdapter.ClearBeforeFill = True
        '
        'gb_botones
        '
        Me.gb_botones.Location = New System.Drawing.Point(638, 547)
        Me.gb_botones.Name = "gb_botones"
        Me.gb_botones.Size = New System.Drawing.Size(207, 40)
        Me.gb_botones.TabIndex = 17
        Me.gb_botones.TabStop = False
        '
        'tb_resultados
        '
        Me.tb_resultados.BackColor = System.Drawing.Color.White
        Me.tb_resultados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_resultados.ForeColor = System.Drawing.Color.Black
        Me.tb_resultados.Location = New System.Drawing.Point(3, 3)
        Me.tb_resultados.Margin = New System.Windows.Forms.Padding(3, 3, 3, 10)
        Me.tb_resultados.Multiline = True
        Me.tb_resultados.Name = "tb_resultados"
        Me.tb_resultados.ReadOnly = True
        Me.tb_resultados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_resultados.Size = New System.Drawing.Size(751, 75)
        Me.tb_resultados.TabIndex = 0
        '
        'MateriasxPlanEstudioTableAdapter
        '
        Me.MateriasxPlanEstudioTableAdapter.ClearBeforeFill = True
        '
        'ConsultaAlumnosFechasInscripcionBindingSource
        '
        Me.ConsultaAlumnosFechasInscripcionBindingSource.DataMember = "Consulta_AlumnosFechasInscripcion"
        Me.ConsultaAlumnosFechasInscripcionBindingSource.DataSource = Me.DataSet1
        '
        'Consulta_AlumnosFechasInscripcionTableAdapter
        '
        Me.Consulta_AlumnosFechasInscripcionTableAdapter.ClearBeforeFill = True
        '
        'lbEspera
        '
        Me.lbEspera.BackColor = System.Drawing.Color.White
        Me.lbEspera.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEspera.ForeColor = System.Drawing.Color.Blue
        Me.lbEspera.Location = New System.Drawing.Point(12, 19)
        Me.lbEspera.Name = "lbEspera"
        Me.lbEspera.Size = New System.Drawing.Size(757, 475)
        Me.lbEspera.TabIndex = 16
        Me.lbEspera.Text = "Realizando cálculos, espere . . . "
        Me.lbEspera.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbEspera.Visible = False
        '
        'tlpPrincipal
        '
        Me.tlpPrincipal.ColumnCount = 1
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPrincipal.Controls.Add(Me.ControlDatosTiempos1, 0, 2)
        Me.tlpPrincipal.Controls.Add(Me.tlpDatosInscripcion, 0, 1)
        Me.tlpPrincipal.Controls.Add(Me.ControlDatosFacultad1, 0, 0)
        Me.tlpPrincipal.Location = New System.Drawing.Point(12, 19)
        Me.tlpPrincipal.Name = "tlpPrincipal"
        Me.tlpPrincipal.RowCount = 3
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPrincipal.Size = New System.Drawing.Size(757, 384)
        Me.tlpPrincipal.TabIndex = 18
        '
        'ControlDatosTiempos1
        '
        Me.ControlDatosTiempos1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ControlDatosTiempos1.Location = New System.Drawing.Point(3, 294)
        Me.ControlDatosTiempos1.Name = "ControlDatosTiempos1"
        Me.ControlDatosTiempos1.Size = New System.Drawing.Size(751, 87)
        Me.ControlDatosTiempos1.TabIndex = 21
        '
        'tlpDatosInscripcion
        '
        Me.tlpDatosInscripcion.ColumnCount = 2
        Me.tlpDatosInscripcion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDatosInscripcion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDatosInscripcion.Controls.Add(Me.ControlDatosInscripcion1, 0, 0)
        Me.tlpDatosInscripcion.Controls.Add(Me.ControlDatosInscripcion2, 1, 0)
        Me.tlpDatosInscripcion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDatosInscripcion.Location = New System.Drawing.Point(3, 110)
        Me.tlpDatosInscripcion.Name = "tlpDatosInscripcion"
        Me.tlpDatosInscripcion.RowCount = 1
        Me.tlpDatosInscripcion.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDatosInscripcion.Size = New System.Drawing.Size(751, 178)
        Me.tlpDatosInscripcion.TabIndex = 20
        '
        'ControlDatosInscripcion1
        '
        Me.ControlDatosInscripcion1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.ControlDatosInscripcion1.Location = New System.Drawing.Point(3, 3)
        Me.ControlDatosInscripcion1.Name = "ControlDatosInscripcion1"
        Me.ControlDatosInscripcion1.Size = New System.Drawing.Size(369, 172)
        Me.ControlDatosInscripcion1.TabIndex = 0
        '
        'ControlDatosInscripcion2
        '
        Me.ControlDatosInscripcion2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.ControlDatosInscripcion2.Location = New System.Drawing.Point(378, 3)
        Me.ControlDatosInscripcion2.Name = "ControlDatosInscripcion2"
        Me.ControlDatosInscripcion2.Size = New System.Drawing.Size(370, 172)
        Me.ControlDatosInscripcion2.TabIndex = 1
        '
        'ControlDatosFacultad1
        '
        Me.ControlDatosFacultad1.Location = New System.Drawing.Point(3, 3)
        Me.ControlDatosFacultad1.Name = "ControlDatosFacultad1"
        Me.ControlDatosFacultad1.Size = New System.Drawing.Size(750, 101)
        Me.ControlDatosFacultad1.TabIndex = 21
        '
        'btnNuevaAsignacion
        '
        Me.btnNuevaAsignacion.BackColor = System.Drawing.Color.White
        Me.btnNuevaAsignacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevaAsignacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevaAsignacion.ForeColor = System.Drawing.Color.Green
        Me.btnNuevaAsignacion.Location = New System.Drawing.Point(3, 3)
        Me.btnNuevaAsignacion.Name = "btnNuevaAsignacion"
        Me.btnNuevaAsignacion.Size = New System.Drawing.Size(147, 29)
        Me.btnNuevaAsignacion.TabIndex = 19
        Me.btnNuevaAsignacion.Text = "Nueva asignación"
        Me.btnNuevaAsignacion.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tb_resultados, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 406)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(757, 130)
        Me.TableLayoutPanel1.TabIndex = 20
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.btnNuevaAsignacion, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.b_cancelar, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.b_calcular, 3, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 91)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(751, 36)
        Me.TableLayoutPanel2.TabIndex = 21
        '
        'FGenerar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(794, 548)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.Controls.Add(Me.gb_botones)
        Me.Controls.Add(Me.lbEspera)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(879, 634)
        Me.Name = "FGenerar"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignar orden de inscripción"
        CType(Me.DataTableCiclosEscolaresBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MateriasxPlanEstudioBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConsultaAlumnosFechasInscripcionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpDatosInscripcion.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents b_calcular As System.Windows.Forms.Button
    Friend WithEvents DataSet1 As Calcular_Orden_Inscripcion.DataSet1
    Friend WithEvents b_cancelar As System.Windows.Forms.Button
    Friend WithEvents DataTableCiclosEscolaresBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataTableCiclosEscolaresTableAdapter As Calcular_Orden_Inscripcion.DataSet1TableAdapters.DataTableCiclosEscolaresTableAdapter
    Friend WithEvents gb_botones As System.Windows.Forms.GroupBox
    Friend WithEvents tb_resultados As System.Windows.Forms.TextBox
    Friend WithEvents MateriasxPlanEstudioBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MateriasxPlanEstudioTableAdapter As Calcular_Orden_Inscripcion.DataSet1TableAdapters.MateriasxPlanEstudioTableAdapter
    Friend WithEvents ConsultaAlumnosFechasInscripcionBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Consulta_AlumnosFechasInscripcionTableAdapter As Calcular_Orden_Inscripcion.DataSet1TableAdapters.Consulta_AlumnosFechasInscripcionTableAdapter
    Friend WithEvents lbEspera As System.Windows.Forms.Label
    Friend WithEvents tlpPrincipal As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpDatosInscripcion As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ControlDatosInscripcion1 As Calcular_Orden_Inscripcion.ControlDatosInscripcion
    Friend WithEvents ControlDatosInscripcion2 As Calcular_Orden_Inscripcion.ControlDatosInscripcion
    Friend WithEvents ControlDatosTiempos1 As Calcular_Orden_Inscripcion.ControlDatosTiempos
    Friend WithEvents ControlDatosFacultad1 As Calcular_Orden_Inscripcion.ControlDatosFacultad
    Friend WithEvents btnNuevaAsignacion As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
End Class
