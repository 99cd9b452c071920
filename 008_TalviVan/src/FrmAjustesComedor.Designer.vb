Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmAjustesComedor
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbempleadoshorarios = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroEstado = New System.Windows.Forms.Label()
        Me.LblEstadoSeleccionado = New System.Windows.Forms.Label()
        Me.dgvEmpleadosRegistrados = New System.Windows.Forms.DataGridView()
        Me.LblEtiquetaFiltroTipoPeriodo = New System.Windows.Forms.Label()
        Me.LblTipoPeriodoSeleccionado = New System.Windows.Forms.Label()
        Me.LblCentroCostoSeleccionado = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.LblAreaSeleccionada = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblTiposDeHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroTipoEmpleado = New System.Windows.Forms.Label()
        Me.LblPuestoSeleccionado = New System.Windows.Forms.Label()
        Me.LblTipoEmpleadoSeleccionado = New System.Windows.Forms.Label()
        Me.LblDepartamentoSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroHorario = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroDepartamento = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroPuesto = New System.Windows.Forms.Label()
        Me.LblHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tsConfiguracion = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbConfiguracionGenerales = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.tsbCambioIncidencias = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbProyeccion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.tcConfiguracion = New System.Windows.Forms.TabControl()
        Me.tpComedor = New System.Windows.Forms.TabPage()
        Me.dgvHorariosComedor = New System.Windows.Forms.DataGridView()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.btnAgregarH = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Lbladvertencia = New System.Windows.Forms.Label()
        Me.lblSinHorarios = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.btnBusquedaPINF5 = New System.Windows.Forms.Button()
        Me.btnBusquedaCodigoF3 = New System.Windows.Forms.Button()
        Me.btnBusquedaNombreF4 = New System.Windows.Forms.Button()
        Me.StatusHuella = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Todos = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ccg = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ccc = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ccp = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IdHorarioComedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora_I = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora_F = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Incluir_H = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.dgvEmpleadosRegistrados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsConfiguracion.SuspendLayout()
        Me.tcConfiguracion.SuspendLayout()
        Me.tpComedor.SuspendLayout()
        CType(Me.dgvHorariosComedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox18.SuspendLayout()
        Me.StatusHuella.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbempleadoshorarios
        '
        Me.cmbempleadoshorarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbempleadoshorarios.FormattingEnabled = True
        Me.cmbempleadoshorarios.Items.AddRange(New Object() {"Periodo", "Empleado", "Fecha de Ingreso"})
        Me.cmbempleadoshorarios.Location = New System.Drawing.Point(983, 41)
        Me.cmbempleadoshorarios.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbempleadoshorarios.Name = "cmbempleadoshorarios"
        Me.cmbempleadoshorarios.Size = New System.Drawing.Size(277, 24)
        Me.cmbempleadoshorarios.TabIndex = 224
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(877, 42)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 18)
        Me.Label6.TabIndex = 223
        Me.Label6.Text = "Ordena por :"
        '
        'LblEtiquetaFiltroEstado
        '
        Me.LblEtiquetaFiltroEstado.AutoSize = True
        Me.LblEtiquetaFiltroEstado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroEstado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroEstado.Location = New System.Drawing.Point(687, 94)
        Me.LblEtiquetaFiltroEstado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroEstado.Name = "LblEtiquetaFiltroEstado"
        Me.LblEtiquetaFiltroEstado.Size = New System.Drawing.Size(56, 17)
        Me.LblEtiquetaFiltroEstado.TabIndex = 221
        Me.LblEtiquetaFiltroEstado.Text = "Estado :"
        Me.LblEtiquetaFiltroEstado.Visible = False
        '
        'LblEstadoSeleccionado
        '
        Me.LblEstadoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEstadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblEstadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblEstadoSeleccionado.Location = New System.Drawing.Point(800, 94)
        Me.LblEstadoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEstadoSeleccionado.Name = "LblEstadoSeleccionado"
        Me.LblEstadoSeleccionado.Size = New System.Drawing.Size(153, 16)
        Me.LblEstadoSeleccionado.TabIndex = 222
        Me.LblEstadoSeleccionado.Text = "TODO (EMPLEADOS)"
        Me.LblEstadoSeleccionado.Visible = False
        '
        'dgvEmpleadosRegistrados
        '
        Me.dgvEmpleadosRegistrados.AllowUserToAddRows = False
        Me.dgvEmpleadosRegistrados.AllowUserToDeleteRows = False
        Me.dgvEmpleadosRegistrados.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleadosRegistrados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvEmpleadosRegistrados.BackgroundColor = System.Drawing.Color.White
        Me.dgvEmpleadosRegistrados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleadosRegistrados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleadosRegistrados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosRegistrados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvEmpleadosRegistrados.ColumnHeadersHeight = 25
        Me.dgvEmpleadosRegistrados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleadosRegistrados.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvEmpleadosRegistrados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleadosRegistrados.EnableHeadersVisualStyles = False
        Me.dgvEmpleadosRegistrados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleadosRegistrados.Location = New System.Drawing.Point(13, 121)
        Me.dgvEmpleadosRegistrados.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvEmpleadosRegistrados.MultiSelect = False
        Me.dgvEmpleadosRegistrados.Name = "dgvEmpleadosRegistrados"
        Me.dgvEmpleadosRegistrados.ReadOnly = True
        Me.dgvEmpleadosRegistrados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosRegistrados.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvEmpleadosRegistrados.RowHeadersVisible = False
        Me.dgvEmpleadosRegistrados.RowHeadersWidth = 51
        Me.dgvEmpleadosRegistrados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleadosRegistrados.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvEmpleadosRegistrados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleadosRegistrados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosRegistrados.ShowEditingIcon = False
        Me.dgvEmpleadosRegistrados.Size = New System.Drawing.Size(439, 537)
        Me.dgvEmpleadosRegistrados.TabIndex = 220
        '
        'LblEtiquetaFiltroTipoPeriodo
        '
        Me.LblEtiquetaFiltroTipoPeriodo.AutoSize = True
        Me.LblEtiquetaFiltroTipoPeriodo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroTipoPeriodo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoPeriodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoPeriodo.Location = New System.Drawing.Point(7, 44)
        Me.LblEtiquetaFiltroTipoPeriodo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroTipoPeriodo.Name = "LblEtiquetaFiltroTipoPeriodo"
        Me.LblEtiquetaFiltroTipoPeriodo.Size = New System.Drawing.Size(112, 17)
        Me.LblEtiquetaFiltroTipoPeriodo.TabIndex = 218
        Me.LblEtiquetaFiltroTipoPeriodo.Text = "Tipo de Periodo:"
        '
        'LblTipoPeriodoSeleccionado
        '
        Me.LblTipoPeriodoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTipoPeriodoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoPeriodoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoPeriodoSeleccionado.Location = New System.Drawing.Point(141, 44)
        Me.LblTipoPeriodoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTipoPeriodoSeleccionado.Name = "LblTipoPeriodoSeleccionado"
        Me.LblTipoPeriodoSeleccionado.Size = New System.Drawing.Size(149, 16)
        Me.LblTipoPeriodoSeleccionado.TabIndex = 219
        Me.LblTipoPeriodoSeleccionado.Text = "TODO (EMPLEADOS)"
        '
        'LblCentroCostoSeleccionado
        '
        Me.LblCentroCostoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblCentroCostoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblCentroCostoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblCentroCostoSeleccionado.Location = New System.Drawing.Point(141, 96)
        Me.LblCentroCostoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblCentroCostoSeleccionado.Name = "LblCentroCostoSeleccionado"
        Me.LblCentroCostoSeleccionado.Size = New System.Drawing.Size(153, 16)
        Me.LblCentroCostoSeleccionado.TabIndex = 216
        Me.LblCentroCostoSeleccionado.Text = "TODO (EMPLEADOS)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(7, 94)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(119, 18)
        Me.Label39.TabIndex = 217
        Me.Label39.Text = "Centro de Costo :"
        '
        'LblAreaSeleccionada
        '
        Me.LblAreaSeleccionada.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblAreaSeleccionada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAreaSeleccionada.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblAreaSeleccionada.Location = New System.Drawing.Point(141, 71)
        Me.LblAreaSeleccionada.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAreaSeleccionada.Name = "LblAreaSeleccionada"
        Me.LblAreaSeleccionada.Size = New System.Drawing.Size(153, 16)
        Me.LblAreaSeleccionada.TabIndex = 214
        Me.LblAreaSeleccionada.Text = "TODO (EMPLEADOS)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(7, 69)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 18)
        Me.Label37.TabIndex = 215
        Me.Label37.Text = "Area:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(315, 89)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 18)
        Me.Label20.TabIndex = 213
        Me.Label20.Text = "Tipo de Horarios:"
        '
        'LblTiposDeHorarioSeleccionado
        '
        Me.LblTiposDeHorarioSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTiposDeHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTiposDeHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTiposDeHorarioSeleccionado.Location = New System.Drawing.Point(444, 91)
        Me.LblTiposDeHorarioSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTiposDeHorarioSeleccionado.Name = "LblTiposDeHorarioSeleccionado"
        Me.LblTiposDeHorarioSeleccionado.Size = New System.Drawing.Size(175, 16)
        Me.LblTiposDeHorarioSeleccionado.TabIndex = 212
        Me.LblTiposDeHorarioSeleccionado.Text = "TODOS (HORARIOS)"
        '
        'LblEtiquetaFiltroTipoEmpleado
        '
        Me.LblEtiquetaFiltroTipoEmpleado.AutoSize = True
        Me.LblEtiquetaFiltroTipoEmpleado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroTipoEmpleado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoEmpleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEtiquetaFiltroTipoEmpleado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoEmpleado.Location = New System.Drawing.Point(608, 64)
        Me.LblEtiquetaFiltroTipoEmpleado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroTipoEmpleado.Name = "LblEtiquetaFiltroTipoEmpleado"
        Me.LblEtiquetaFiltroTipoEmpleado.Size = New System.Drawing.Size(130, 18)
        Me.LblEtiquetaFiltroTipoEmpleado.TabIndex = 204
        Me.LblEtiquetaFiltroTipoEmpleado.Text = "Tipo de Empleado:"
        '
        'LblPuestoSeleccionado
        '
        Me.LblPuestoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblPuestoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPuestoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblPuestoSeleccionado.Location = New System.Drawing.Point(444, 66)
        Me.LblPuestoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPuestoSeleccionado.Name = "LblPuestoSeleccionado"
        Me.LblPuestoSeleccionado.Size = New System.Drawing.Size(153, 16)
        Me.LblPuestoSeleccionado.TabIndex = 205
        Me.LblPuestoSeleccionado.Text = "TODO (EMPLEADOS)"
        '
        'LblTipoEmpleadoSeleccionado
        '
        Me.LblTipoEmpleadoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTipoEmpleadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoEmpleadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoEmpleadoSeleccionado.Location = New System.Drawing.Point(800, 66)
        Me.LblTipoEmpleadoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTipoEmpleadoSeleccionado.Name = "LblTipoEmpleadoSeleccionado"
        Me.LblTipoEmpleadoSeleccionado.Size = New System.Drawing.Size(175, 16)
        Me.LblTipoEmpleadoSeleccionado.TabIndex = 206
        Me.LblTipoEmpleadoSeleccionado.Text = "TODOS (EMPLEADOS)"
        '
        'LblDepartamentoSeleccionado
        '
        Me.LblDepartamentoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblDepartamentoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblDepartamentoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblDepartamentoSeleccionado.Location = New System.Drawing.Point(444, 44)
        Me.LblDepartamentoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDepartamentoSeleccionado.Name = "LblDepartamentoSeleccionado"
        Me.LblDepartamentoSeleccionado.Size = New System.Drawing.Size(149, 16)
        Me.LblDepartamentoSeleccionado.TabIndex = 207
        Me.LblDepartamentoSeleccionado.Text = "TODO (EMPLEADOS)"
        '
        'LblEtiquetaFiltroHorario
        '
        Me.LblEtiquetaFiltroHorario.AutoSize = True
        Me.LblEtiquetaFiltroHorario.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroHorario.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEtiquetaFiltroHorario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroHorario.Location = New System.Drawing.Point(687, 42)
        Me.LblEtiquetaFiltroHorario.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroHorario.Name = "LblEtiquetaFiltroHorario"
        Me.LblEtiquetaFiltroHorario.Size = New System.Drawing.Size(62, 18)
        Me.LblEtiquetaFiltroHorario.TabIndex = 208
        Me.LblEtiquetaFiltroHorario.Text = "Horario:"
        '
        'LblEtiquetaFiltroDepartamento
        '
        Me.LblEtiquetaFiltroDepartamento.AutoSize = True
        Me.LblEtiquetaFiltroDepartamento.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroDepartamento.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroDepartamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEtiquetaFiltroDepartamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroDepartamento.Location = New System.Drawing.Point(377, 42)
        Me.LblEtiquetaFiltroDepartamento.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroDepartamento.Name = "LblEtiquetaFiltroDepartamento"
        Me.LblEtiquetaFiltroDepartamento.Size = New System.Drawing.Size(56, 18)
        Me.LblEtiquetaFiltroDepartamento.TabIndex = 209
        Me.LblEtiquetaFiltroDepartamento.Text = "Depto :"
        '
        'LblEtiquetaFiltroPuesto
        '
        Me.LblEtiquetaFiltroPuesto.AutoSize = True
        Me.LblEtiquetaFiltroPuesto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroPuesto.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroPuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEtiquetaFiltroPuesto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroPuesto.Location = New System.Drawing.Point(375, 64)
        Me.LblEtiquetaFiltroPuesto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroPuesto.Name = "LblEtiquetaFiltroPuesto"
        Me.LblEtiquetaFiltroPuesto.Size = New System.Drawing.Size(59, 18)
        Me.LblEtiquetaFiltroPuesto.TabIndex = 210
        Me.LblEtiquetaFiltroPuesto.Text = "Puesto:"
        '
        'LblHorarioSeleccionado
        '
        Me.LblHorarioSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblHorarioSeleccionado.Location = New System.Drawing.Point(800, 44)
        Me.LblHorarioSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblHorarioSeleccionado.Name = "LblHorarioSeleccionado"
        Me.LblHorarioSeleccionado.Size = New System.Drawing.Size(153, 16)
        Me.LblHorarioSeleccionado.TabIndex = 211
        Me.LblHorarioSeleccionado.Text = "TODO (EMPLEADOS)"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-4, 26)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1488, 91)
        Me.Label2.TabIndex = 203
        '
        'tsConfiguracion
        '
        Me.tsConfiguracion.AllowMerge = False
        Me.tsConfiguracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsConfiguracion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsConfiguracion.CanOverflow = False
        Me.tsConfiguracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsConfiguracion.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.ToolStripSeparator6, Me.tsbGrabar, Me.ToolStripSeparator3, Me.tsbConfiguracionGenerales, Me.ToolStripSeparator2, Me.tsbCancelar, Me.ToolStripSeparator1, Me.ToolStripButton1, Me.tsbCambioIncidencias, Me.ToolStripSeparator5, Me.tsbProyeccion, Me.ToolStripSeparator7, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.tsConfiguracion.Location = New System.Drawing.Point(0, 0)
        Me.tsConfiguracion.Name = "tsConfiguracion"
        Me.tsConfiguracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsConfiguracion.Size = New System.Drawing.Size(1484, 31)
        Me.tsConfiguracion.Stretch = True
        Me.tsConfiguracion.TabIndex = 202
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.user_add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(76, 28)
        Me.tsbNuevo.Text = "Nuevo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 31)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(74, 28)
        Me.tsbGrabar.Text = "Grabar"
        Me.tsbGrabar.ToolTipText = "Requiere la clave de Seguridad de Administrador"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'tsbConfiguracionGenerales
        '
        Me.tsbConfiguracionGenerales.Image = My.Resources.Resources.cross
        Me.tsbConfiguracionGenerales.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbConfiguracionGenerales.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbConfiguracionGenerales.Name = "tsbConfiguracionGenerales"
        Me.tsbConfiguracionGenerales.Size = New System.Drawing.Size(124, 28)
        Me.tsbConfiguracionGenerales.Text = "Eliminar"
        Me.tsbConfiguracionGenerales.ToolTipText = "Requiere la clave de Seguridad de Administrador"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 28)
        Me.tsbCancelar.Text = "Cancelar"
        Me.tsbCancelar.ToolTipText = "Limpia todos los Campos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.group_add
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(236, 28)
        Me.ToolStripButton1.Text = "Omitir Incidencias Asist."
        Me.ToolStripButton1.ToolTipText = "Omitir Incidencias de Asistencia Globalmente"
        '
        'tsbCambioIncidencias
        '
        Me.tsbCambioIncidencias.Image = My.Resources.Resources.database_edit
        Me.tsbCambioIncidencias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCambioIncidencias.Name = "tsbCambioIncidencias"
        Me.tsbCambioIncidencias.Size = New System.Drawing.Size(234, 28)
        Me.tsbCambioIncidencias.Text = "Cambiar Incidencias"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'tsbProyeccion
        '
        Me.tsbProyeccion.Image = My.Resources.Resources.application_side_expand
        Me.tsbProyeccion.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbProyeccion.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbProyeccion.Name = "tsbProyeccion"
        Me.tsbProyeccion.Size = New System.Drawing.Size(353, 28)
        Me.tsbProyeccion.Text = "Desactivar Empleados Proyeccion"
        Me.tsbProyeccion.ToolTipText = "Dar de baja empleados fuera de la proyeccion de Comedor"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 31)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 28)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(58, 28)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Cancela el proceso actual"
        '
        'tcConfiguracion
        '
        Me.tcConfiguracion.Controls.Add(Me.tpComedor)
        Me.tcConfiguracion.Location = New System.Drawing.Point(460, 121)
        Me.tcConfiguracion.Margin = New System.Windows.Forms.Padding(4)
        Me.tcConfiguracion.Name = "tcConfiguracion"
        Me.tcConfiguracion.SelectedIndex = 0
        Me.tcConfiguracion.Size = New System.Drawing.Size(1011, 585)
        Me.tcConfiguracion.TabIndex = 201
        '
        'tpComedor
        '
        Me.tpComedor.Controls.Add(Me.dgvHorariosComedor)
        Me.tpComedor.Controls.Add(Me.btnEliminar)
        Me.tpComedor.Controls.Add(Me.btnAgregarH)
        Me.tpComedor.Controls.Add(Me.Label1)
        Me.tpComedor.Controls.Add(Me.GroupBox1)
        Me.tpComedor.Controls.Add(Me.Lbladvertencia)
        Me.tpComedor.Controls.Add(Me.lblSinHorarios)
        Me.tpComedor.Controls.Add(Me.Label79)
        Me.tpComedor.Controls.Add(Me.GroupBox18)
        Me.tpComedor.Location = New System.Drawing.Point(4, 25)
        Me.tpComedor.Margin = New System.Windows.Forms.Padding(4)
        Me.tpComedor.Name = "tpComedor"
        Me.tpComedor.Size = New System.Drawing.Size(1003, 556)
        Me.tpComedor.TabIndex = 13
        Me.tpComedor.Text = "Comedor"
        Me.tpComedor.UseVisualStyleBackColor = True
        '
        'dgvHorariosComedor
        '
        Me.dgvHorariosComedor.AllowUserToAddRows = False
        Me.dgvHorariosComedor.AllowUserToDeleteRows = False
        Me.dgvHorariosComedor.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvHorariosComedor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvHorariosComedor.BackgroundColor = System.Drawing.Color.White
        Me.dgvHorariosComedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvHorariosComedor.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvHorariosComedor.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosComedor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvHorariosComedor.ColumnHeadersHeight = 19
        Me.dgvHorariosComedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvHorariosComedor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Todos, Me.ccg, Me.ccc, Me.ccp, Me.IdHorarioComedor, Me.Descripcion, Me.Hora_I, Me.Hora_F, Me.Incluir_H})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorariosComedor.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgvHorariosComedor.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvHorariosComedor.EnableHeadersVisualStyles = False
        Me.dgvHorariosComedor.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvHorariosComedor.Location = New System.Drawing.Point(9, 201)
        Me.dgvHorariosComedor.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvHorariosComedor.Name = "dgvHorariosComedor"
        Me.dgvHorariosComedor.RowHeadersVisible = False
        Me.dgvHorariosComedor.RowHeadersWidth = 51
        Me.dgvHorariosComedor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvHorariosComedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHorariosComedor.Size = New System.Drawing.Size(990, 260)
        Me.dgvHorariosComedor.TabIndex = 164
        '
        'btnEliminar
        '
        Me.btnEliminar.Location = New System.Drawing.Point(188, 165)
        Me.btnEliminar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(169, 28)
        Me.btnEliminar.TabIndex = 200
        Me.btnEliminar.Text = "Eliminar"
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'btnAgregarH
        '
        Me.btnAgregarH.Location = New System.Drawing.Point(11, 165)
        Me.btnAgregarH.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAgregarH.Name = "btnAgregarH"
        Me.btnAgregarH.Size = New System.Drawing.Size(169, 28)
        Me.btnAgregarH.TabIndex = 199
        Me.btnAgregarH.Text = "Agregar Horario"
        Me.btnAgregarH.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(11, 130)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(991, 31)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "ELIMINAR HORARIOS"
        '
        'GroupBox1
        '
        Me.GroupBox1.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox1.Location = New System.Drawing.Point(9, 327)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(895, 137)
        Me.GroupBox1.TabIndex = 198
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Abreviaturas"
        '
        'Lbladvertencia
        '
        Me.Lbladvertencia.AutoSize = True
        Me.Lbladvertencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbladvertencia.ForeColor = System.Drawing.Color.Red
        Me.Lbladvertencia.Location = New System.Drawing.Point(15, 506)
        Me.Lbladvertencia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lbladvertencia.Name = "Lbladvertencia"
        Me.Lbladvertencia.Size = New System.Drawing.Size(536, 40)
        Me.Lbladvertencia.TabIndex = 168
        Me.Lbladvertencia.Text = "Para eliminar un horario primero debe estar vacio. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Verifique que no tenga empleados asignados."
        Me.Lbladvertencia.Visible = False
        '
        'lblSinHorarios
        '
        Me.lblSinHorarios.AutoSize = True
        Me.lblSinHorarios.Location = New System.Drawing.Point(5, 530)
        Me.lblSinHorarios.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSinHorarios.Name = "lblSinHorarios"
        Me.lblSinHorarios.Size = New System.Drawing.Size(0, 17)
        Me.lblSinHorarios.TabIndex = 167
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(15, 464)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(828, 46)
        Me.Label79.TabIndex = 165
        Me.Label79.Text = "Todos los empleados que tenga este tipo de horario quedaran sin el, ya que solo se" &
    " puede tener un tipo de horario a la ves."
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label5)
        Me.GroupBox18.Controls.Add(Me.Label4)
        Me.GroupBox18.Controls.Add(Me.Label3)
        Me.GroupBox18.Controls.Add(Me.Label44)
        Me.GroupBox18.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox18.Location = New System.Drawing.Point(11, 4)
        Me.GroupBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox18.Size = New System.Drawing.Size(996, 140)
        Me.GroupBox18.TabIndex = 164
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Abreviaturas"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(8, 96)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(980, 31)
        Me.Label5.TabIndex = 166
        Me.Label5.Text = "T.S. (Tolerancia de Salida) - Si una salida se realiza antes de la hora de salida" &
    " + T.S. Se podria considerar una salida adelantada y generar una autorizacion de" &
    " salida. "
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 71)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(980, 25)
        Me.Label4.TabIndex = 165
        Me.Label4.Text = "T.E (Tolerancia de Entrada) - Si una entrada se realiza antes de la hora de entra" &
    "da - T.E Se podria considerar una entrada adelantada Y generar una autorizacion d" &
    "e horas extras. "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 44)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(988, 27)
        Me.Label3.TabIndex = 164
        Me.Label3.Text = "Permitir Salir antes con Tolerancia (PSAT). Esta incidencia se genera cuando no s" &
    "e alcanza a cubrir las horas requeridas de trabajo, pero si esta es menor a minu" &
    "tos estipulados en tolerancia."
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(-4, 0)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(995, 26)
        Me.Label44.TabIndex = 163
        Me.Label44.Text = "Para desactivar un horario completo, selecciona todos los empleados y apliquele l" &
    "a fecha de baja. O puedes crear un nuevo horario"
        '
        'btnBusquedaPINF5
        '
        Me.btnBusquedaPINF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPINF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaPINF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPINF5.Location = New System.Drawing.Point(243, 666)
        Me.btnBusquedaPINF5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusquedaPINF5.Name = "btnBusquedaPINF5"
        Me.btnBusquedaPINF5.Size = New System.Drawing.Size(103, 28)
        Me.btnBusquedaPINF5.TabIndex = 227
        Me.btnBusquedaPINF5.Text = "Buscar(F5)"
        Me.btnBusquedaPINF5.UseVisualStyleBackColor = False
        '
        'btnBusquedaCodigoF3
        '
        Me.btnBusquedaCodigoF3.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaCodigoF3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaCodigoF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaCodigoF3.Location = New System.Drawing.Point(13, 666)
        Me.btnBusquedaCodigoF3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusquedaCodigoF3.Name = "btnBusquedaCodigoF3"
        Me.btnBusquedaCodigoF3.Size = New System.Drawing.Size(103, 28)
        Me.btnBusquedaCodigoF3.TabIndex = 225
        Me.btnBusquedaCodigoF3.Text = "Codigo (F3)"
        Me.btnBusquedaCodigoF3.UseVisualStyleBackColor = False
        '
        'btnBusquedaNombreF4
        '
        Me.btnBusquedaNombreF4.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNombreF4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaNombreF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNombreF4.Location = New System.Drawing.Point(122, 666)
        Me.btnBusquedaNombreF4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusquedaNombreF4.Name = "btnBusquedaNombreF4"
        Me.btnBusquedaNombreF4.Size = New System.Drawing.Size(113, 28)
        Me.btnBusquedaNombreF4.TabIndex = 226
        Me.btnBusquedaNombreF4.Text = "Nombre(F4)"
        Me.btnBusquedaNombreF4.UseVisualStyleBackColor = False
        '
        'StatusHuella
        '
        Me.StatusHuella.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusHuella.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusHuella.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel3})
        Me.StatusHuella.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusHuella.Location = New System.Drawing.Point(0, 703)
        Me.StatusHuella.Name = "StatusHuella"
        Me.StatusHuella.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusHuella.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusHuella.Size = New System.Drawing.Size(1484, 26)
        Me.StatusHuella.SizingGrip = False
        Me.StatusHuella.TabIndex = 228
        Me.StatusHuella.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(165, 20)
        Me.ToolStripStatusLabel1.Text = "Numero de registros:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(12, 20)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel3.Text = "0"
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Todos"
        Me.DataGridViewCheckBoxColumn1.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 62
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Comida"
        Me.DataGridViewCheckBoxColumn2.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.ReadOnly = True
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn2.Width = 80
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.HeaderText = "Cena"
        Me.DataGridViewCheckBoxColumn3.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.ReadOnly = True
        Me.DataGridViewCheckBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn3.Width = 80
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.HeaderText = "Postres"
        Me.DataGridViewCheckBoxColumn4.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.ReadOnly = True
        Me.DataGridViewCheckBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Hora Entrada"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Hora Salida"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Hora Inicio Comida"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewCheckBoxColumn5
        '
        Me.DataGridViewCheckBoxColumn5.HeaderText = "Desactivar_H"
        Me.DataGridViewCheckBoxColumn5.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn5.Name = "DataGridViewCheckBoxColumn5"
        Me.DataGridViewCheckBoxColumn5.Width = 125
        '
        'Todos
        '
        Me.Todos.HeaderText = "Todos"
        Me.Todos.MinimumWidth = 6
        Me.Todos.Name = "Todos"
        Me.Todos.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Todos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Todos.Width = 62
        '
        'ccg
        '
        Me.ccg.HeaderText = "CC General"
        Me.ccg.MinimumWidth = 6
        Me.ccg.Name = "ccg"
        Me.ccg.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ccg.Width = 80
        '
        'ccc
        '
        Me.ccc.HeaderText = "CC Cocina"
        Me.ccc.MinimumWidth = 6
        Me.ccc.Name = "ccc"
        Me.ccc.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ccc.Width = 80
        '
        'ccp
        '
        Me.ccp.HeaderText = "CC Pan"
        Me.ccp.MinimumWidth = 6
        Me.ccp.Name = "ccp"
        Me.ccp.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ccp.Width = 80
        '
        'IdHorarioComedor
        '
        Me.IdHorarioComedor.HeaderText = "Id"
        Me.IdHorarioComedor.MinimumWidth = 6
        Me.IdHorarioComedor.Name = "IdHorarioComedor"
        Me.IdHorarioComedor.Visible = False
        Me.IdHorarioComedor.Width = 70
        '
        'Descripcion
        '
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.MinimumWidth = 6
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Width = 80
        '
        'Hora_I
        '
        Me.Hora_I.HeaderText = "Hora Entrada"
        Me.Hora_I.MinimumWidth = 6
        Me.Hora_I.Name = "Hora_I"
        Me.Hora_I.Width = 80
        '
        'Hora_F
        '
        Me.Hora_F.HeaderText = "Hora Salida"
        Me.Hora_F.MinimumWidth = 6
        Me.Hora_F.Name = "Hora_F"
        Me.Hora_F.Width = 80
        '
        'Incluir_H
        '
        Me.Incluir_H.HeaderText = "Desactivar_H"
        Me.Incluir_H.MinimumWidth = 6
        Me.Incluir_H.Name = "Incluir_H"
        Me.Incluir_H.Width = 125
        '
        'FrmAjustesComedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1484, 729)
        Me.Controls.Add(Me.StatusHuella)
        Me.Controls.Add(Me.btnBusquedaPINF5)
        Me.Controls.Add(Me.btnBusquedaCodigoF3)
        Me.Controls.Add(Me.btnBusquedaNombreF4)
        Me.Controls.Add(Me.cmbempleadoshorarios)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LblEtiquetaFiltroEstado)
        Me.Controls.Add(Me.LblEstadoSeleccionado)
        Me.Controls.Add(Me.dgvEmpleadosRegistrados)
        Me.Controls.Add(Me.LblEtiquetaFiltroTipoPeriodo)
        Me.Controls.Add(Me.LblTipoPeriodoSeleccionado)
        Me.Controls.Add(Me.LblCentroCostoSeleccionado)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.LblAreaSeleccionada)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.LblTiposDeHorarioSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroTipoEmpleado)
        Me.Controls.Add(Me.LblPuestoSeleccionado)
        Me.Controls.Add(Me.LblTipoEmpleadoSeleccionado)
        Me.Controls.Add(Me.LblDepartamentoSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroHorario)
        Me.Controls.Add(Me.LblEtiquetaFiltroDepartamento)
        Me.Controls.Add(Me.LblEtiquetaFiltroPuesto)
        Me.Controls.Add(Me.LblHorarioSeleccionado)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tsConfiguracion)
        Me.Controls.Add(Me.tcConfiguracion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAjustesComedor"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajustes de Comedor"
        CType(Me.dgvEmpleadosRegistrados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsConfiguracion.ResumeLayout(False)
        Me.tsConfiguracion.PerformLayout()
        Me.tcConfiguracion.ResumeLayout(False)
        Me.tpComedor.ResumeLayout(False)
        Me.tpComedor.PerformLayout()
        CType(Me.dgvHorariosComedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.StatusHuella.ResumeLayout(False)
        Me.StatusHuella.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
