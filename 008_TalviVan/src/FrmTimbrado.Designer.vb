Namespace TalviVan
Partial Public Class FrmTimbrado
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStripTimbrado = New System.Windows.Forms.ToolStrip()
        Me.tsbTimbrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvEmpleadosTimbrables = New System.Windows.Forms.DataGridView()
        Me.tcDatos = New System.Windows.Forms.TabControl()
        Me.tpDatosEmpleado = New System.Windows.Forms.TabPage()
        Me.chkPrueba = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.cmbPeriodos = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCurpF = New System.Windows.Forms.TextBox()
        Me.txtCURPFecha = New System.Windows.Forms.TextBox()
        Me.txtInicialesCurp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtDepartamento = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtHomoClave = New System.Windows.Forms.TextBox()
        Me.txtRFCFecha = New System.Windows.Forms.TextBox()
        Me.txtLugarExpedicion = New System.Windows.Forms.TextBox()
        Me.txtInicialesRFC = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpFechaFinal = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtMetodoDePago = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDiaspagados = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbContratacion = New System.Windows.Forms.ComboBox()
        Me.txtSueldoDiario = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTipoPeriodoEmpleado1 = New System.Windows.Forms.TextBox()
        Me.LblStatusEmpleadoPic = New System.Windows.Forms.Label()
        Me.LblStatusEmpleado = New System.Windows.Forms.Label()
        Me.lblIdEmpleadoRegistrado = New System.Windows.Forms.Label()
        Me.lblEtiquetaIdEmpReg = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCodigoEmpleado = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.tpDatosPersonal = New System.Windows.Forms.TabPage()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtPuesto = New System.Windows.Forms.TextBox()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.mtxtCelular = New System.Windows.Forms.MaskedTextBox()
        Me.mtxtTelefono = New System.Windows.Forms.MaskedTextBox()
        Me.dtpFechaNac = New System.Windows.Forms.DateTimePicker()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSexo1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtLugarNacimiento = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtEstadoCivil1 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtNSS = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCodigoPostal = New System.Windows.Forms.TextBox()
        Me.txtPoblacion = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tpDatosEmpresa = New System.Windows.Forms.TabPage()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtNoCertificado = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtLocalidadEmpresa = New System.Windows.Forms.TextBox()
        Me.txtRegimenFiscal = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtPaisEmpresa = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtEstadoEmpresa = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMunicipioEmpresa = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtColoniaEmpresa = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCPEmpresa = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDireccionEmpresa = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNombreEmpresa = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtRFCEmpresa = New System.Windows.Forms.TextBox()
        Me.btnFotografia = New System.Windows.Forms.Button()
        Me.tpHorasExtras = New System.Windows.Forms.TabPage()
        Me.dgvHorasExtras = New System.Windows.Forms.DataGridView()
        Me.TipodeHoras = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Dias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HorasExtra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportePagado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpIncapacidades = New System.Windows.Forms.TabPage()
        Me.dgvIncapacidades = New System.Windows.Forms.DataGridView()
        Me.TipodeIncapacidad = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DiasdeIncapacidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpPercepciones = New System.Windows.Forms.TabPage()
        Me.dgvPercepcionesx = New System.Windows.Forms.DataGridView()
        Me.TipoOperacionx = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TipodePercepcionx = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Clavex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Conceptox = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gravadox = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Exentox = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPercepcionx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDeduccionx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaveSATx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaveSATDedx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtExentoPercepciones = New System.Windows.Forms.TextBox()
        Me.txtGravadoPercepciones = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.tcTimbrado = New System.Windows.Forms.TabControl()
        Me.cmbFechaInicioHelper = New System.Windows.Forms.ComboBox()
        Me.cmbFechaFinHelper = New System.Windows.Forms.ComboBox()
        Me.LblCentroCostoSeleccionado = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.LblAreaSeleccionada = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.LblTiposDeHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroTipoPeriodo = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroEstado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroTipoEmpleado = New System.Windows.Forms.Label()
        Me.LblPuestoSeleccionado = New System.Windows.Forms.Label()
        Me.LblEstadoSeleccionado = New System.Windows.Forms.Label()
        Me.LblTipoEmpleadoSeleccionado = New System.Windows.Forms.Label()
        Me.LblDepartamentoSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroHorario = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroDepartamento = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroPuesto = New System.Windows.Forms.Label()
        Me.LblTipoPeriodoSeleccionado = New System.Windows.Forms.Label()
        Me.LblHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.dgvPercepciones = New TalviVan.DataGridViewEnter()
        Me.TipoOperacion = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TipodePercepcion = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Clave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Exento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPercepcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDeduccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaveSAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaveSATDed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripTimbrado.SuspendLayout()
        CType(Me.dgvEmpleadosTimbrables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcDatos.SuspendLayout()
        Me.tpDatosEmpleado.SuspendLayout()
        Me.tpDatosPersonal.SuspendLayout()
        Me.tpDatosEmpresa.SuspendLayout()
        Me.tpHorasExtras.SuspendLayout()
        CType(Me.dgvHorasExtras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpIncapacidades.SuspendLayout()
        CType(Me.dgvIncapacidades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpPercepciones.SuspendLayout()
        CType(Me.dgvPercepcionesx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcTimbrado.SuspendLayout()
        CType(Me.dgvPercepciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripTimbrado
        '
        Me.ToolStripTimbrado.AllowMerge = False
        Me.ToolStripTimbrado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTimbrado.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTimbrado.CanOverflow = False
        Me.ToolStripTimbrado.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStripTimbrado.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTimbrado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbTimbrar, Me.ToolStripSeparator1, Me.tsbCancelar, Me.ToolStripSeparator2, Me.tsbAyuda})
        Me.ToolStripTimbrado.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTimbrado.Name = "ToolStripTimbrado"
        Me.ToolStripTimbrado.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripTimbrado.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTimbrado.Size = New System.Drawing.Size(960, 25)
        Me.ToolStripTimbrado.Stretch = True
        Me.ToolStripTimbrado.TabIndex = 0
        '
        'tsbTimbrar
        '
        Me.tsbTimbrar.Image = My.Resources.Resources.application_side_expand
        Me.tsbTimbrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTimbrar.Name = "tsbTimbrar"
        Me.tsbTimbrar.Size = New System.Drawing.Size(69, 22)
        Me.tsbTimbrar.Text = "Timbrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 22)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Location = New System.Drawing.Point(-1, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(960, 63)
        Me.Label1.TabIndex = 1
        '
        'dgvEmpleadosTimbrables
        '
        Me.dgvEmpleadosTimbrables.AllowUserToAddRows = False
        Me.dgvEmpleadosTimbrables.AllowUserToDeleteRows = False
        Me.dgvEmpleadosTimbrables.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dgvEmpleadosTimbrables.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmpleadosTimbrables.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosTimbrables.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleadosTimbrables.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleadosTimbrables.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosTimbrables.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleadosTimbrables.ColumnHeadersHeight = 17
        Me.dgvEmpleadosTimbrables.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleadosTimbrables.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleadosTimbrables.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleadosTimbrables.EnableHeadersVisualStyles = False
        Me.dgvEmpleadosTimbrables.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleadosTimbrables.Location = New System.Drawing.Point(6, 97)
        Me.dgvEmpleadosTimbrables.MultiSelect = False
        Me.dgvEmpleadosTimbrables.Name = "dgvEmpleadosTimbrables"
        Me.dgvEmpleadosTimbrables.ReadOnly = True
        Me.dgvEmpleadosTimbrables.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosTimbrables.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEmpleadosTimbrables.RowHeadersVisible = False
        Me.dgvEmpleadosTimbrables.RowHeadersWidth = 20
        Me.dgvEmpleadosTimbrables.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        Me.dgvEmpleadosTimbrables.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEmpleadosTimbrables.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosTimbrables.ShowCellToolTips = False
        Me.dgvEmpleadosTimbrables.Size = New System.Drawing.Size(327, 313)
        Me.dgvEmpleadosTimbrables.StandardTab = True
        Me.dgvEmpleadosTimbrables.TabIndex = 2
        '
        'tcDatos
        '
        Me.tcDatos.Controls.Add(Me.tpDatosEmpleado)
        Me.tcDatos.Controls.Add(Me.tpDatosPersonal)
        Me.tcDatos.Controls.Add(Me.tpDatosEmpresa)
        Me.tcDatos.Location = New System.Drawing.Point(341, 97)
        Me.tcDatos.Name = "tcDatos"
        Me.tcDatos.SelectedIndex = 0
        Me.tcDatos.Size = New System.Drawing.Size(611, 313)
        Me.tcDatos.TabIndex = 23
        '
        'tpDatosEmpleado
        '
        Me.tpDatosEmpleado.Controls.Add(Me.chkPrueba)
        Me.tpDatosEmpleado.Controls.Add(Me.LinkLabel1)
        Me.tpDatosEmpleado.Controls.Add(Me.cmbPeriodos)
        Me.tpDatosEmpleado.Controls.Add(Me.Label30)
        Me.tpDatosEmpleado.Controls.Add(Me.txtCurpF)
        Me.tpDatosEmpleado.Controls.Add(Me.txtCURPFecha)
        Me.tpDatosEmpleado.Controls.Add(Me.txtInicialesCurp)
        Me.tpDatosEmpleado.Controls.Add(Me.Label2)
        Me.tpDatosEmpleado.Controls.Add(Me.Label41)
        Me.tpDatosEmpleado.Controls.Add(Me.txtDepartamento)
        Me.tpDatosEmpleado.Controls.Add(Me.Label43)
        Me.tpDatosEmpleado.Controls.Add(Me.txtHomoClave)
        Me.tpDatosEmpleado.Controls.Add(Me.txtRFCFecha)
        Me.tpDatosEmpleado.Controls.Add(Me.txtLugarExpedicion)
        Me.tpDatosEmpleado.Controls.Add(Me.txtInicialesRFC)
        Me.tpDatosEmpleado.Controls.Add(Me.Label18)
        Me.tpDatosEmpleado.Controls.Add(Me.Label15)
        Me.tpDatosEmpleado.Controls.Add(Me.dtpFecha)
        Me.tpDatosEmpleado.Controls.Add(Me.Label14)
        Me.tpDatosEmpleado.Controls.Add(Me.Label12)
        Me.tpDatosEmpleado.Controls.Add(Me.dtpFechaFinal)
        Me.tpDatosEmpleado.Controls.Add(Me.dtpFechaInicial)
        Me.tpDatosEmpleado.Controls.Add(Me.Label39)
        Me.tpDatosEmpleado.Controls.Add(Me.txtMetodoDePago)
        Me.tpDatosEmpleado.Controls.Add(Me.Label19)
        Me.tpDatosEmpleado.Controls.Add(Me.txtDiaspagados)
        Me.tpDatosEmpleado.Controls.Add(Me.Label4)
        Me.tpDatosEmpleado.Controls.Add(Me.cmbContratacion)
        Me.tpDatosEmpleado.Controls.Add(Me.txtSueldoDiario)
        Me.tpDatosEmpleado.Controls.Add(Me.Label33)
        Me.tpDatosEmpleado.Controls.Add(Me.Label13)
        Me.tpDatosEmpleado.Controls.Add(Me.txtTipoPeriodoEmpleado1)
        Me.tpDatosEmpleado.Controls.Add(Me.LblStatusEmpleadoPic)
        Me.tpDatosEmpleado.Controls.Add(Me.LblStatusEmpleado)
        Me.tpDatosEmpleado.Controls.Add(Me.lblIdEmpleadoRegistrado)
        Me.tpDatosEmpleado.Controls.Add(Me.lblEtiquetaIdEmpReg)
        Me.tpDatosEmpleado.Controls.Add(Me.Label5)
        Me.tpDatosEmpleado.Controls.Add(Me.txtCodigoEmpleado)
        Me.tpDatosEmpleado.Controls.Add(Me.Label6)
        Me.tpDatosEmpleado.Controls.Add(Me.txtNombre)
        Me.tpDatosEmpleado.Location = New System.Drawing.Point(4, 22)
        Me.tpDatosEmpleado.Name = "tpDatosEmpleado"
        Me.tpDatosEmpleado.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDatosEmpleado.Size = New System.Drawing.Size(603, 287)
        Me.tpDatosEmpleado.TabIndex = 0
        Me.tpDatosEmpleado.Text = "DatosEmpleado"
        Me.tpDatosEmpleado.UseVisualStyleBackColor = True
        '
        'chkPrueba
        '
        Me.chkPrueba.AutoSize = True
        Me.chkPrueba.Location = New System.Drawing.Point(475, 263)
        Me.chkPrueba.Name = "chkPrueba"
        Me.chkPrueba.Size = New System.Drawing.Size(122, 17)
        Me.chkPrueba.TabIndex = 204
        Me.chkPrueba.Text = "Solo para pruebas"
        Me.chkPrueba.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.Location = New System.Drawing.Point(410, 209)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(44, 13)
        Me.LinkLabel1.TabIndex = 18
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Cambiar"
        '
        'cmbPeriodos
        '
        Me.cmbPeriodos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriodos.FormattingEnabled = True
        Me.cmbPeriodos.Location = New System.Drawing.Point(107, 206)
        Me.cmbPeriodos.Name = "cmbPeriodos"
        Me.cmbPeriodos.Size = New System.Drawing.Size(81, 21)
        Me.cmbPeriodos.TabIndex = 16
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(10, 212)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 13)
        Me.Label30.TabIndex = 203
        Me.Label30.Text = "Año/Periodo"
        '
        'txtCurpF
        '
        Me.txtCurpF.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurpF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCurpF.Location = New System.Drawing.Point(450, 76)
        Me.txtCurpF.MaxLength = 8
        Me.txtCurpF.Name = "txtCurpF"
        Me.txtCurpF.ReadOnly = True
        Me.txtCurpF.Size = New System.Drawing.Size(145, 20)
        Me.txtCurpF.TabIndex = 8
        '
        'txtCURPFecha
        '
        Me.txtCURPFecha.BackColor = System.Drawing.Color.White
        Me.txtCURPFecha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCURPFecha.Location = New System.Drawing.Point(369, 76)
        Me.txtCURPFecha.Name = "txtCURPFecha"
        Me.txtCURPFecha.ReadOnly = True
        Me.txtCURPFecha.Size = New System.Drawing.Size(75, 20)
        Me.txtCURPFecha.TabIndex = 7
        '
        'txtInicialesCurp
        '
        Me.txtInicialesCurp.BackColor = System.Drawing.SystemColors.Window
        Me.txtInicialesCurp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInicialesCurp.Location = New System.Drawing.Point(318, 76)
        Me.txtInicialesCurp.MaxLength = 4
        Me.txtInicialesCurp.Name = "txtInicialesCurp"
        Me.txtInicialesCurp.ReadOnly = True
        Me.txtInicialesCurp.Size = New System.Drawing.Size(45, 20)
        Me.txtInicialesCurp.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(280, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 202
        Me.Label2.Text = "CURP"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(307, 105)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(74, 13)
        Me.Label41.TabIndex = 197
        Me.Label41.Tag = "Departameno"
        Me.Label41.Text = "Departamento"
        '
        'txtDepartamento
        '
        Me.txtDepartamento.BackColor = System.Drawing.Color.White
        Me.txtDepartamento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDepartamento.Location = New System.Drawing.Point(385, 102)
        Me.txtDepartamento.Name = "txtDepartamento"
        Me.txtDepartamento.ReadOnly = True
        Me.txtDepartamento.Size = New System.Drawing.Size(210, 20)
        Me.txtDepartamento.TabIndex = 10
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 131)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(98, 13)
        Me.Label43.TabIndex = 195
        Me.Label43.Text = "Lugar de expedicón"
        '
        'txtHomoClave
        '
        Me.txtHomoClave.BackColor = System.Drawing.SystemColors.Window
        Me.txtHomoClave.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHomoClave.Location = New System.Drawing.Point(239, 76)
        Me.txtHomoClave.MaxLength = 3
        Me.txtHomoClave.Name = "txtHomoClave"
        Me.txtHomoClave.ReadOnly = True
        Me.txtHomoClave.Size = New System.Drawing.Size(37, 20)
        Me.txtHomoClave.TabIndex = 5
        '
        'txtRFCFecha
        '
        Me.txtRFCFecha.BackColor = System.Drawing.Color.White
        Me.txtRFCFecha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFCFecha.Location = New System.Drawing.Point(158, 76)
        Me.txtRFCFecha.Name = "txtRFCFecha"
        Me.txtRFCFecha.ReadOnly = True
        Me.txtRFCFecha.Size = New System.Drawing.Size(75, 20)
        Me.txtRFCFecha.TabIndex = 4
        '
        'txtLugarExpedicion
        '
        Me.txtLugarExpedicion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLugarExpedicion.Location = New System.Drawing.Point(107, 128)
        Me.txtLugarExpedicion.Name = "txtLugarExpedicion"
        Me.txtLugarExpedicion.Size = New System.Drawing.Size(488, 20)
        Me.txtLugarExpedicion.TabIndex = 11
        '
        'txtInicialesRFC
        '
        Me.txtInicialesRFC.BackColor = System.Drawing.SystemColors.Window
        Me.txtInicialesRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInicialesRFC.Location = New System.Drawing.Point(107, 76)
        Me.txtInicialesRFC.MaxLength = 4
        Me.txtInicialesRFC.Name = "txtInicialesRFC"
        Me.txtInicialesRFC.ReadOnly = True
        Me.txtInicialesRFC.Size = New System.Drawing.Size(45, 20)
        Me.txtInicialesRFC.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(12, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 13)
        Me.Label18.TabIndex = 193
        Me.Label18.Text = "RFC"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(220, 213)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 13)
        Me.Label15.TabIndex = 186
        Me.Label15.Text = "Fecha de Aplicar"
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = "MM/yyyy"
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(318, 207)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(86, 20)
        Me.dtpFecha.TabIndex = 17
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 266)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(134, 13)
        Me.Label14.TabIndex = 184
        Me.Label14.Text = "Periodo de Participación"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 240)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(139, 13)
        Me.Label12.TabIndex = 168
        Me.Label12.Text = "Periodo de Calificación del"
        '
        'dtpFechaFinal
        '
        Me.dtpFechaFinal.CustomFormat = "dd/MM/yyyy"
        Me.dtpFechaFinal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaFinal.Location = New System.Drawing.Point(158, 260)
        Me.dtpFechaFinal.Name = "dtpFechaFinal"
        Me.dtpFechaFinal.Size = New System.Drawing.Size(92, 20)
        Me.dtpFechaFinal.TabIndex = 20
        '
        'dtpFechaInicial
        '
        Me.dtpFechaInicial.CustomFormat = "dd/MM/yyyy"
        Me.dtpFechaInicial.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaInicial.Location = New System.Drawing.Point(158, 234)
        Me.dtpFechaInicial.Name = "dtpFechaInicial"
        Me.dtpFechaInicial.Size = New System.Drawing.Size(92, 20)
        Me.dtpFechaInicial.TabIndex = 19
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(325, 158)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(92, 13)
        Me.Label39.TabIndex = 183
        Me.Label39.Text = "Método de pago"
        '
        'txtMetodoDePago
        '
        Me.txtMetodoDePago.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMetodoDePago.Location = New System.Drawing.Point(423, 155)
        Me.txtMetodoDePago.Name = "txtMetodoDePago"
        Me.txtMetodoDePago.Size = New System.Drawing.Size(172, 20)
        Me.txtMetodoDePago.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 158)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 13)
        Me.Label19.TabIndex = 177
        Me.Label19.Text = "Dias laborados"
        '
        'txtDiaspagados
        '
        Me.txtDiaspagados.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDiaspagados.Location = New System.Drawing.Point(108, 155)
        Me.txtDiaspagados.MaxLength = 6
        Me.txtDiaspagados.Name = "txtDiaspagados"
        Me.txtDiaspagados.Size = New System.Drawing.Size(44, 20)
        Me.txtDiaspagados.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(10, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 175
        Me.Label4.Text = "Contratación"
        '
        'cmbContratacion
        '
        Me.cmbContratacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContratacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbContratacion.FormattingEnabled = True
        Me.cmbContratacion.Items.AddRange(New Object() {"01 Contrato de Trabajo por Tiempo Indeterminado.", "02 Contrato de Trabajo para Obra Determinada", "03 Contrato de Trabajo por Tiempo Determinado", "04 Contrato de Trabajo por Temporada", "05 Contrato de Trabajo Sujeto a Prueba", "06 Contrato de Trabajo con Capacitación Inicial", "07 Modalidad de contratación por pago de hora laborada", "08 Modalidad de contratación por comisión laboral", "99 Otro Contrato"})
        Me.cmbContratacion.Location = New System.Drawing.Point(107, 181)
        Me.cmbContratacion.Name = "cmbContratacion"
        Me.cmbContratacion.Size = New System.Drawing.Size(488, 21)
        Me.cmbContratacion.TabIndex = 15
        '
        'txtSueldoDiario
        '
        Me.txtSueldoDiario.BackColor = System.Drawing.Color.White
        Me.txtSueldoDiario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSueldoDiario.Location = New System.Drawing.Point(239, 155)
        Me.txtSueldoDiario.Name = "txtSueldoDiario"
        Me.txtSueldoDiario.ReadOnly = True
        Me.txtSueldoDiario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSueldoDiario.Size = New System.Drawing.Size(78, 20)
        Me.txtSueldoDiario.TabIndex = 13
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(165, 158)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(68, 13)
        Me.Label33.TabIndex = 172
        Me.Label33.Text = "Sueldo Diario"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(9, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 13)
        Me.Label13.TabIndex = 146
        Me.Label13.Text = "Clasificación"
        '
        'txtTipoPeriodoEmpleado1
        '
        Me.txtTipoPeriodoEmpleado1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipoPeriodoEmpleado1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipoPeriodoEmpleado1.Location = New System.Drawing.Point(107, 102)
        Me.txtTipoPeriodoEmpleado1.MaxLength = 25
        Me.txtTipoPeriodoEmpleado1.Name = "txtTipoPeriodoEmpleado1"
        Me.txtTipoPeriodoEmpleado1.ReadOnly = True
        Me.txtTipoPeriodoEmpleado1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTipoPeriodoEmpleado1.Size = New System.Drawing.Size(169, 20)
        Me.txtTipoPeriodoEmpleado1.TabIndex = 9
        '
        'LblStatusEmpleadoPic
        '
        Me.LblStatusEmpleadoPic.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusEmpleadoPic.Image = My.Resources.Resources.accept
        Me.LblStatusEmpleadoPic.Location = New System.Drawing.Point(255, 4)
        Me.LblStatusEmpleadoPic.Name = "LblStatusEmpleadoPic"
        Me.LblStatusEmpleadoPic.Size = New System.Drawing.Size(20, 16)
        Me.LblStatusEmpleadoPic.TabIndex = 163
        Me.LblStatusEmpleadoPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStatusEmpleado
        '
        Me.LblStatusEmpleado.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusEmpleado.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblStatusEmpleado.Location = New System.Drawing.Point(193, 5)
        Me.LblStatusEmpleado.Name = "LblStatusEmpleado"
        Me.LblStatusEmpleado.Size = New System.Drawing.Size(57, 15)
        Me.LblStatusEmpleado.TabIndex = 164
        Me.LblStatusEmpleado.Text = "ACTIVO"
        Me.LblStatusEmpleado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIdEmpleadoRegistrado
        '
        Me.lblIdEmpleadoRegistrado.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdEmpleadoRegistrado.ForeColor = System.Drawing.Color.Black
        Me.lblIdEmpleadoRegistrado.Location = New System.Drawing.Point(104, 4)
        Me.lblIdEmpleadoRegistrado.Name = "lblIdEmpleadoRegistrado"
        Me.lblIdEmpleadoRegistrado.Size = New System.Drawing.Size(42, 14)
        Me.lblIdEmpleadoRegistrado.TabIndex = 154
        Me.lblIdEmpleadoRegistrado.Text = "0000"
        Me.lblIdEmpleadoRegistrado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEtiquetaIdEmpReg
        '
        Me.lblEtiquetaIdEmpReg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtiquetaIdEmpReg.ForeColor = System.Drawing.Color.Black
        Me.lblEtiquetaIdEmpReg.Location = New System.Drawing.Point(10, 5)
        Me.lblEtiquetaIdEmpReg.Name = "lblEtiquetaIdEmpReg"
        Me.lblEtiquetaIdEmpReg.Size = New System.Drawing.Size(29, 14)
        Me.lblEtiquetaIdEmpReg.TabIndex = 149
        Me.lblEtiquetaIdEmpReg.Text = "Id:"
        Me.lblEtiquetaIdEmpReg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(9, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 146
        Me.Label5.Text = "Codigo"
        '
        'txtCodigoEmpleado
        '
        Me.txtCodigoEmpleado.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoEmpleado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoEmpleado.Location = New System.Drawing.Point(107, 24)
        Me.txtCodigoEmpleado.MaxLength = 10
        Me.txtCodigoEmpleado.Name = "txtCodigoEmpleado"
        Me.txtCodigoEmpleado.ReadOnly = True
        Me.txtCodigoEmpleado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodigoEmpleado.Size = New System.Drawing.Size(166, 20)
        Me.txtCodigoEmpleado.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(9, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 146
        Me.Label6.Text = "Nombre"
        '
        'txtNombre
        '
        Me.txtNombre.BackColor = System.Drawing.SystemColors.Window
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(107, 50)
        Me.txtNombre.MaxLength = 50
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNombre.Size = New System.Drawing.Size(275, 20)
        Me.txtNombre.TabIndex = 2
        '
        'tpDatosPersonal
        '
        Me.tpDatosPersonal.Controls.Add(Me.Label42)
        Me.tpDatosPersonal.Controls.Add(Me.Label40)
        Me.tpDatosPersonal.Controls.Add(Me.txtPuesto)
        Me.tpDatosPersonal.Controls.Add(Me.txtArea)
        Me.tpDatosPersonal.Controls.Add(Me.mtxtCelular)
        Me.tpDatosPersonal.Controls.Add(Me.mtxtTelefono)
        Me.tpDatosPersonal.Controls.Add(Me.dtpFechaNac)
        Me.tpDatosPersonal.Controls.Add(Me.Label27)
        Me.tpDatosPersonal.Controls.Add(Me.Label26)
        Me.tpDatosPersonal.Controls.Add(Me.txtSexo1)
        Me.tpDatosPersonal.Controls.Add(Me.Label25)
        Me.tpDatosPersonal.Controls.Add(Me.txtLugarNacimiento)
        Me.tpDatosPersonal.Controls.Add(Me.Label24)
        Me.tpDatosPersonal.Controls.Add(Me.txtEstadoCivil1)
        Me.tpDatosPersonal.Controls.Add(Me.Label23)
        Me.tpDatosPersonal.Controls.Add(Me.Label21)
        Me.tpDatosPersonal.Controls.Add(Me.txtNSS)
        Me.tpDatosPersonal.Controls.Add(Me.Label3)
        Me.tpDatosPersonal.Controls.Add(Me.txtDireccion)
        Me.tpDatosPersonal.Controls.Add(Me.Label9)
        Me.tpDatosPersonal.Controls.Add(Me.Label10)
        Me.tpDatosPersonal.Controls.Add(Me.txtCodigoPostal)
        Me.tpDatosPersonal.Controls.Add(Me.txtPoblacion)
        Me.tpDatosPersonal.Controls.Add(Me.Label17)
        Me.tpDatosPersonal.Location = New System.Drawing.Point(4, 22)
        Me.tpDatosPersonal.Name = "tpDatosPersonal"
        Me.tpDatosPersonal.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDatosPersonal.Size = New System.Drawing.Size(603, 287)
        Me.tpDatosPersonal.TabIndex = 1
        Me.tpDatosPersonal.Text = "DatosPersonales"
        Me.tpDatosPersonal.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(12, 209)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(40, 13)
        Me.Label42.TabIndex = 182
        Me.Label42.Text = "Puesto"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(11, 183)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 13)
        Me.Label40.TabIndex = 180
        Me.Label40.Text = "Area"
        '
        'txtPuesto
        '
        Me.txtPuesto.BackColor = System.Drawing.Color.White
        Me.txtPuesto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPuesto.Location = New System.Drawing.Point(108, 206)
        Me.txtPuesto.Name = "txtPuesto"
        Me.txtPuesto.ReadOnly = True
        Me.txtPuesto.Size = New System.Drawing.Size(274, 20)
        Me.txtPuesto.TabIndex = 179
        '
        'txtArea
        '
        Me.txtArea.BackColor = System.Drawing.Color.White
        Me.txtArea.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArea.Location = New System.Drawing.Point(108, 180)
        Me.txtArea.Name = "txtArea"
        Me.txtArea.ReadOnly = True
        Me.txtArea.Size = New System.Drawing.Size(274, 20)
        Me.txtArea.TabIndex = 177
        '
        'mtxtCelular
        '
        Me.mtxtCelular.BackColor = System.Drawing.Color.White
        Me.mtxtCelular.Location = New System.Drawing.Point(278, 154)
        Me.mtxtCelular.Name = "mtxtCelular"
        Me.mtxtCelular.ReadOnly = True
        Me.mtxtCelular.Size = New System.Drawing.Size(104, 20)
        Me.mtxtCelular.TabIndex = 17
        Me.mtxtCelular.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mtxtTelefono
        '
        Me.mtxtTelefono.BackColor = System.Drawing.Color.White
        Me.mtxtTelefono.Location = New System.Drawing.Point(107, 154)
        Me.mtxtTelefono.Name = "mtxtTelefono"
        Me.mtxtTelefono.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtxtTelefono.ReadOnly = True
        Me.mtxtTelefono.Size = New System.Drawing.Size(119, 20)
        Me.mtxtTelefono.TabIndex = 16
        Me.mtxtTelefono.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'dtpFechaNac
        '
        Me.dtpFechaNac.CustomFormat = "dd/MM/yyyy"
        Me.dtpFechaNac.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaNac.Location = New System.Drawing.Point(107, 102)
        Me.dtpFechaNac.Name = "dtpFechaNac"
        Me.dtpFechaNac.Size = New System.Drawing.Size(101, 20)
        Me.dtpFechaNac.TabIndex = 12
        Me.dtpFechaNac.Value = New Date(1753, 1, 1, 0, 0, 0, 0)
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(232, 157)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(39, 13)
        Me.Label27.TabIndex = 170
        Me.Label27.Text = "Celular"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(10, 157)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(49, 13)
        Me.Label26.TabIndex = 168
        Me.Label26.Text = "Telefono"
        '
        'txtSexo1
        '
        Me.txtSexo1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSexo1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSexo1.Location = New System.Drawing.Point(291, 129)
        Me.txtSexo1.MaxLength = 9
        Me.txtSexo1.Name = "txtSexo1"
        Me.txtSexo1.ReadOnly = True
        Me.txtSexo1.Size = New System.Drawing.Size(91, 20)
        Me.txtSexo1.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(212, 106)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 13)
        Me.Label25.TabIndex = 166
        Me.Label25.Text = "Fecha Nac."
        '
        'txtLugarNacimiento
        '
        Me.txtLugarNacimiento.BackColor = System.Drawing.SystemColors.Window
        Me.txtLugarNacimiento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLugarNacimiento.Location = New System.Drawing.Point(107, 128)
        Me.txtLugarNacimiento.MaxLength = 50
        Me.txtLugarNacimiento.Name = "txtLugarNacimiento"
        Me.txtLugarNacimiento.ReadOnly = True
        Me.txtLugarNacimiento.Size = New System.Drawing.Size(141, 20)
        Me.txtLugarNacimiento.TabIndex = 14
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(10, 132)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 13)
        Me.Label24.TabIndex = 164
        Me.Label24.Text = "Lugar Nacimiento"
        '
        'txtEstadoCivil1
        '
        Me.txtEstadoCivil1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEstadoCivil1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEstadoCivil1.Location = New System.Drawing.Point(279, 103)
        Me.txtEstadoCivil1.MaxLength = 10
        Me.txtEstadoCivil1.Name = "txtEstadoCivil1"
        Me.txtEstadoCivil1.ReadOnly = True
        Me.txtEstadoCivil1.Size = New System.Drawing.Size(103, 20)
        Me.txtEstadoCivil1.TabIndex = 13
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(254, 132)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 162
        Me.Label23.Text = "Sexo"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(10, 106)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(91, 13)
        Me.Label21.TabIndex = 160
        Me.Label21.Text = "Estado Civil/Edad"
        '
        'txtNSS
        '
        Me.txtNSS.BackColor = System.Drawing.SystemColors.Window
        Me.txtNSS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNSS.Location = New System.Drawing.Point(107, 24)
        Me.txtNSS.MaxLength = 14
        Me.txtNSS.Name = "txtNSS"
        Me.txtNSS.ReadOnly = True
        Me.txtNSS.Size = New System.Drawing.Size(166, 20)
        Me.txtNSS.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(11, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 158
        Me.Label3.Text = "NSS"
        '
        'txtDireccion
        '
        Me.txtDireccion.BackColor = System.Drawing.SystemColors.Window
        Me.txtDireccion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDireccion.Location = New System.Drawing.Point(107, 50)
        Me.txtDireccion.MaxLength = 100
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.ReadOnly = True
        Me.txtDireccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDireccion.Size = New System.Drawing.Size(275, 20)
        Me.txtDireccion.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(11, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 146
        Me.Label9.Text = "Dirección"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(11, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 146
        Me.Label10.Text = "Códigos Post."
        '
        'txtCodigoPostal
        '
        Me.txtCodigoPostal.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoPostal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoPostal.Location = New System.Drawing.Point(107, 76)
        Me.txtCodigoPostal.MaxLength = 5
        Me.txtCodigoPostal.Name = "txtCodigoPostal"
        Me.txtCodigoPostal.ReadOnly = True
        Me.txtCodigoPostal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodigoPostal.Size = New System.Drawing.Size(38, 20)
        Me.txtCodigoPostal.TabIndex = 10
        Me.txtCodigoPostal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPoblacion
        '
        Me.txtPoblacion.BackColor = System.Drawing.SystemColors.Window
        Me.txtPoblacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPoblacion.Location = New System.Drawing.Point(209, 76)
        Me.txtPoblacion.MaxLength = 50
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.ReadOnly = True
        Me.txtPoblacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPoblacion.Size = New System.Drawing.Size(174, 20)
        Me.txtPoblacion.TabIndex = 11
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(153, 79)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 13)
        Me.Label17.TabIndex = 146
        Me.Label17.Text = "Ciudad/Del"
        '
        'tpDatosEmpresa
        '
        Me.tpDatosEmpresa.Controls.Add(Me.Label32)
        Me.tpDatosEmpresa.Controls.Add(Me.txtNoCertificado)
        Me.tpDatosEmpresa.Controls.Add(Me.Label44)
        Me.tpDatosEmpresa.Controls.Add(Me.txtLocalidadEmpresa)
        Me.tpDatosEmpresa.Controls.Add(Me.txtRegimenFiscal)
        Me.tpDatosEmpresa.Controls.Add(Me.Label28)
        Me.tpDatosEmpresa.Controls.Add(Me.Label34)
        Me.tpDatosEmpresa.Controls.Add(Me.txtPaisEmpresa)
        Me.tpDatosEmpresa.Controls.Add(Me.Label31)
        Me.tpDatosEmpresa.Controls.Add(Me.txtEstadoEmpresa)
        Me.tpDatosEmpresa.Controls.Add(Me.Label22)
        Me.tpDatosEmpresa.Controls.Add(Me.txtMunicipioEmpresa)
        Me.tpDatosEmpresa.Controls.Add(Me.Label20)
        Me.tpDatosEmpresa.Controls.Add(Me.txtColoniaEmpresa)
        Me.tpDatosEmpresa.Controls.Add(Me.Label16)
        Me.tpDatosEmpresa.Controls.Add(Me.txtCPEmpresa)
        Me.tpDatosEmpresa.Controls.Add(Me.Label11)
        Me.tpDatosEmpresa.Controls.Add(Me.txtDireccionEmpresa)
        Me.tpDatosEmpresa.Controls.Add(Me.Label8)
        Me.tpDatosEmpresa.Controls.Add(Me.txtNombreEmpresa)
        Me.tpDatosEmpresa.Controls.Add(Me.Label7)
        Me.tpDatosEmpresa.Controls.Add(Me.txtRFCEmpresa)
        Me.tpDatosEmpresa.Location = New System.Drawing.Point(4, 22)
        Me.tpDatosEmpresa.Name = "tpDatosEmpresa"
        Me.tpDatosEmpresa.Size = New System.Drawing.Size(603, 287)
        Me.tpDatosEmpresa.TabIndex = 2
        Me.tpDatosEmpresa.Text = "DatosEmpresa"
        Me.tpDatosEmpresa.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(9, 53)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(77, 13)
        Me.Label32.TabIndex = 185
        Me.Label32.Text = "No. Certificado"
        '
        'txtNoCertificado
        '
        Me.txtNoCertificado.BackColor = System.Drawing.Color.White
        Me.txtNoCertificado.Location = New System.Drawing.Point(107, 50)
        Me.txtNoCertificado.Name = "txtNoCertificado"
        Me.txtNoCertificado.ReadOnly = True
        Me.txtNoCertificado.Size = New System.Drawing.Size(275, 20)
        Me.txtNoCertificado.TabIndex = 184
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(9, 157)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(53, 13)
        Me.Label44.TabIndex = 183
        Me.Label44.Text = "Localidad"
        '
        'txtLocalidadEmpresa
        '
        Me.txtLocalidadEmpresa.BackColor = System.Drawing.Color.White
        Me.txtLocalidadEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalidadEmpresa.Location = New System.Drawing.Point(107, 154)
        Me.txtLocalidadEmpresa.Name = "txtLocalidadEmpresa"
        Me.txtLocalidadEmpresa.ReadOnly = True
        Me.txtLocalidadEmpresa.Size = New System.Drawing.Size(166, 20)
        Me.txtLocalidadEmpresa.TabIndex = 182
        '
        'txtRegimenFiscal
        '
        Me.txtRegimenFiscal.BackColor = System.Drawing.Color.White
        Me.txtRegimenFiscal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRegimenFiscal.Location = New System.Drawing.Point(107, 209)
        Me.txtRegimenFiscal.Name = "txtRegimenFiscal"
        Me.txtRegimenFiscal.ReadOnly = True
        Me.txtRegimenFiscal.Size = New System.Drawing.Size(275, 20)
        Me.txtRegimenFiscal.TabIndex = 181
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(10, 212)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 13)
        Me.Label28.TabIndex = 180
        Me.Label28.Text = "Regimen Fiscal"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(284, 186)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(29, 13)
        Me.Label34.TabIndex = 16
        Me.Label34.Text = "Pais"
        '
        'txtPaisEmpresa
        '
        Me.txtPaisEmpresa.BackColor = System.Drawing.Color.White
        Me.txtPaisEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaisEmpresa.Location = New System.Drawing.Point(342, 183)
        Me.txtPaisEmpresa.Name = "txtPaisEmpresa"
        Me.txtPaisEmpresa.ReadOnly = True
        Me.txtPaisEmpresa.Size = New System.Drawing.Size(206, 20)
        Me.txtPaisEmpresa.TabIndex = 15
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(9, 183)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 13)
        Me.Label31.TabIndex = 14
        Me.Label31.Text = "Estado"
        '
        'txtEstadoEmpresa
        '
        Me.txtEstadoEmpresa.BackColor = System.Drawing.Color.White
        Me.txtEstadoEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEstadoEmpresa.Location = New System.Drawing.Point(107, 180)
        Me.txtEstadoEmpresa.Name = "txtEstadoEmpresa"
        Me.txtEstadoEmpresa.ReadOnly = True
        Me.txtEstadoEmpresa.Size = New System.Drawing.Size(166, 20)
        Me.txtEstadoEmpresa.TabIndex = 13
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(284, 157)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Municipio"
        '
        'txtMunicipioEmpresa
        '
        Me.txtMunicipioEmpresa.BackColor = System.Drawing.Color.White
        Me.txtMunicipioEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMunicipioEmpresa.Location = New System.Drawing.Point(342, 154)
        Me.txtMunicipioEmpresa.Name = "txtMunicipioEmpresa"
        Me.txtMunicipioEmpresa.ReadOnly = True
        Me.txtMunicipioEmpresa.Size = New System.Drawing.Size(206, 20)
        Me.txtMunicipioEmpresa.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(189, 131)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 13)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "Colonia"
        '
        'txtColoniaEmpresa
        '
        Me.txtColoniaEmpresa.BackColor = System.Drawing.Color.White
        Me.txtColoniaEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtColoniaEmpresa.Location = New System.Drawing.Point(237, 128)
        Me.txtColoniaEmpresa.Name = "txtColoniaEmpresa"
        Me.txtColoniaEmpresa.ReadOnly = True
        Me.txtColoniaEmpresa.Size = New System.Drawing.Size(311, 20)
        Me.txtColoniaEmpresa.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 131)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Código Post."
        '
        'txtCPEmpresa
        '
        Me.txtCPEmpresa.BackColor = System.Drawing.Color.White
        Me.txtCPEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPEmpresa.Location = New System.Drawing.Point(107, 128)
        Me.txtCPEmpresa.Name = "txtCPEmpresa"
        Me.txtCPEmpresa.ReadOnly = True
        Me.txtCPEmpresa.Size = New System.Drawing.Size(64, 20)
        Me.txtCPEmpresa.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Dirección"
        '
        'txtDireccionEmpresa
        '
        Me.txtDireccionEmpresa.BackColor = System.Drawing.Color.White
        Me.txtDireccionEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDireccionEmpresa.Location = New System.Drawing.Point(107, 102)
        Me.txtDireccionEmpresa.Name = "txtDireccionEmpresa"
        Me.txtDireccionEmpresa.ReadOnly = True
        Me.txtDireccionEmpresa.Size = New System.Drawing.Size(441, 20)
        Me.txtDireccionEmpresa.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Nombre"
        '
        'txtNombreEmpresa
        '
        Me.txtNombreEmpresa.BackColor = System.Drawing.Color.White
        Me.txtNombreEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreEmpresa.Location = New System.Drawing.Point(107, 76)
        Me.txtNombreEmpresa.Name = "txtNombreEmpresa"
        Me.txtNombreEmpresa.ReadOnly = True
        Me.txtNombreEmpresa.Size = New System.Drawing.Size(441, 20)
        Me.txtNombreEmpresa.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "RFC"
        '
        'txtRFCEmpresa
        '
        Me.txtRFCEmpresa.BackColor = System.Drawing.Color.White
        Me.txtRFCEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFCEmpresa.Location = New System.Drawing.Point(107, 24)
        Me.txtRFCEmpresa.Name = "txtRFCEmpresa"
        Me.txtRFCEmpresa.ReadOnly = True
        Me.txtRFCEmpresa.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtRFCEmpresa.Size = New System.Drawing.Size(166, 20)
        Me.txtRFCEmpresa.TabIndex = 0
        '
        'btnFotografia
        '
        Me.btnFotografia.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFotografia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFotografia.Enabled = False
        Me.btnFotografia.Location = New System.Drawing.Point(836, 44)
        Me.btnFotografia.Name = "btnFotografia"
        Me.btnFotografia.Size = New System.Drawing.Size(104, 120)
        Me.btnFotografia.TabIndex = 158
        Me.btnFotografia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFotografia.UseVisualStyleBackColor = False
        '
        'tpHorasExtras
        '
        Me.tpHorasExtras.Controls.Add(Me.dgvHorasExtras)
        Me.tpHorasExtras.Location = New System.Drawing.Point(4, 22)
        Me.tpHorasExtras.Name = "tpHorasExtras"
        Me.tpHorasExtras.Padding = New System.Windows.Forms.Padding(3)
        Me.tpHorasExtras.Size = New System.Drawing.Size(945, 221)
        Me.tpHorasExtras.TabIndex = 3
        Me.tpHorasExtras.Text = "HorasExtras"
        Me.tpHorasExtras.UseVisualStyleBackColor = True
        '
        'dgvHorasExtras
        '
        Me.dgvHorasExtras.AllowUserToResizeColumns = False
        Me.dgvHorasExtras.AllowUserToResizeRows = False
        Me.dgvHorasExtras.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorasExtras.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvHorasExtras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvHorasExtras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipodeHoras, Me.Dias, Me.HorasExtra, Me.ImportePagado})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorasExtras.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvHorasExtras.Location = New System.Drawing.Point(6, 6)
        Me.dgvHorasExtras.Name = "dgvHorasExtras"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorasExtras.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvHorasExtras.RowHeadersVisible = False
        Me.dgvHorasExtras.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvHorasExtras.Size = New System.Drawing.Size(936, 209)
        Me.dgvHorasExtras.TabIndex = 1
        '
        'TipodeHoras
        '
        Me.TipodeHoras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TipodeHoras.HeaderText = "Tipo de Horas"
        Me.TipodeHoras.Items.AddRange(New Object() {"Dobles", "Triples"})
        Me.TipodeHoras.Name = "TipodeHoras"
        '
        'Dias
        '
        Me.Dias.HeaderText = "No. de días"
        Me.Dias.Name = "Dias"
        '
        'HorasExtra
        '
        Me.HorasExtra.HeaderText = "No. de Horas"
        Me.HorasExtra.Name = "HorasExtra"
        '
        'ImportePagado
        '
        Me.ImportePagado.HeaderText = "Importe Pagado"
        Me.ImportePagado.Name = "ImportePagado"
        Me.ImportePagado.Width = 120
        '
        'tpIncapacidades
        '
        Me.tpIncapacidades.Controls.Add(Me.dgvIncapacidades)
        Me.tpIncapacidades.Location = New System.Drawing.Point(4, 22)
        Me.tpIncapacidades.Name = "tpIncapacidades"
        Me.tpIncapacidades.Padding = New System.Windows.Forms.Padding(3)
        Me.tpIncapacidades.Size = New System.Drawing.Size(945, 221)
        Me.tpIncapacidades.TabIndex = 2
        Me.tpIncapacidades.Text = "Incapacidades"
        Me.tpIncapacidades.UseVisualStyleBackColor = True
        '
        'dgvIncapacidades
        '
        Me.dgvIncapacidades.AllowUserToResizeColumns = False
        Me.dgvIncapacidades.AllowUserToResizeRows = False
        Me.dgvIncapacidades.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIncapacidades.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvIncapacidades.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvIncapacidades.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipodeIncapacidad, Me.DiasdeIncapacidad, Me.Descuento})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIncapacidades.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvIncapacidades.Location = New System.Drawing.Point(6, 6)
        Me.dgvIncapacidades.Name = "dgvIncapacidades"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIncapacidades.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvIncapacidades.RowHeadersVisible = False
        Me.dgvIncapacidades.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvIncapacidades.Size = New System.Drawing.Size(936, 209)
        Me.dgvIncapacidades.TabIndex = 1
        '
        'TipodeIncapacidad
        '
        Me.TipodeIncapacidad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TipodeIncapacidad.HeaderText = "Tipo de incapacidad"
        Me.TipodeIncapacidad.Items.AddRange(New Object() {"Enfermedad en General", "Riesgo de Trabajo", "Maternidad"})
        Me.TipodeIncapacidad.Name = "TipodeIncapacidad"
        Me.TipodeIncapacidad.Width = 140
        '
        'DiasdeIncapacidad
        '
        Me.DiasdeIncapacidad.HeaderText = "No. de dias"
        Me.DiasdeIncapacidad.Name = "DiasdeIncapacidad"
        Me.DiasdeIncapacidad.Width = 130
        '
        'Descuento
        '
        Me.Descuento.HeaderText = "Descuento"
        Me.Descuento.Name = "Descuento"
        '
        'tpPercepciones
        '
        Me.tpPercepciones.Controls.Add(Me.dgvPercepciones)
        Me.tpPercepciones.Controls.Add(Me.dgvPercepcionesx)
        Me.tpPercepciones.Location = New System.Drawing.Point(4, 22)
        Me.tpPercepciones.Name = "tpPercepciones"
        Me.tpPercepciones.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPercepciones.Size = New System.Drawing.Size(945, 221)
        Me.tpPercepciones.TabIndex = 0
        Me.tpPercepciones.Text = "Percepciones"
        Me.tpPercepciones.UseVisualStyleBackColor = True
        '
        'dgvPercepcionesx
        '
        Me.dgvPercepcionesx.AllowUserToResizeColumns = False
        Me.dgvPercepcionesx.AllowUserToResizeRows = False
        Me.dgvPercepcionesx.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPercepcionesx.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvPercepcionesx.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPercepcionesx.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoOperacionx, Me.TipodePercepcionx, Me.Clavex, Me.Conceptox, Me.Gravadox, Me.Exentox, Me.TotalPercepcionx, Me.TotalDeduccionx, Me.ClaveSATx, Me.ClaveSATDedx})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPercepcionesx.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvPercepcionesx.Location = New System.Drawing.Point(6, 90)
        Me.dgvPercepcionesx.Name = "dgvPercepcionesx"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPercepcionesx.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvPercepcionesx.RowHeadersVisible = False
        Me.dgvPercepcionesx.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvPercepcionesx.Size = New System.Drawing.Size(345, 125)
        Me.dgvPercepcionesx.TabIndex = 0
        Me.dgvPercepcionesx.Visible = False
        '
        'TipoOperacionx
        '
        Me.TipoOperacionx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TipoOperacionx.HeaderText = "Tipo de Operación"
        Me.TipoOperacionx.Items.AddRange(New Object() {"Percepcion", "Deducción"})
        Me.TipoOperacionx.Name = "TipoOperacionx"
        Me.TipoOperacionx.Width = 110
        '
        'TipodePercepcionx
        '
        Me.TipodePercepcionx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TipodePercepcionx.HeaderText = "Tipo de Percepción"
        Me.TipodePercepcionx.Name = "TipodePercepcionx"
        Me.TipodePercepcionx.Width = 330
        '
        'Clavex
        '
        Me.Clavex.HeaderText = "Clave"
        Me.Clavex.Name = "Clavex"
        Me.Clavex.Width = 80
        '
        'Conceptox
        '
        Me.Conceptox.HeaderText = "Concepto"
        Me.Conceptox.Name = "Conceptox"
        Me.Conceptox.Width = 130
        '
        'Gravadox
        '
        Me.Gravadox.HeaderText = "Gravado"
        Me.Gravadox.Name = "Gravadox"
        Me.Gravadox.Width = 70
        '
        'Exentox
        '
        Me.Exentox.HeaderText = "Exento"
        Me.Exentox.Name = "Exentox"
        Me.Exentox.Width = 70
        '
        'TotalPercepcionx
        '
        Me.TotalPercepcionx.HeaderText = "Monto"
        Me.TotalPercepcionx.Name = "TotalPercepcionx"
        Me.TotalPercepcionx.Width = 70
        '
        'TotalDeduccionx
        '
        Me.TotalDeduccionx.HeaderText = "Exento"
        Me.TotalDeduccionx.Name = "TotalDeduccionx"
        Me.TotalDeduccionx.Width = 70
        '
        'ClaveSATx
        '
        Me.ClaveSATx.HeaderText = "ClaveSAt"
        Me.ClaveSATx.Name = "ClaveSATx"
        Me.ClaveSATx.Visible = False
        '
        'ClaveSATDedx
        '
        Me.ClaveSATDedx.HeaderText = "ClaveSATDed"
        Me.ClaveSATDedx.Name = "ClaveSATDedx"
        Me.ClaveSATDedx.Visible = False
        '
        'txtExentoPercepciones
        '
        Me.txtExentoPercepciones.BackColor = System.Drawing.Color.White
        Me.txtExentoPercepciones.Location = New System.Drawing.Point(343, 669)
        Me.txtExentoPercepciones.Name = "txtExentoPercepciones"
        Me.txtExentoPercepciones.ReadOnly = True
        Me.txtExentoPercepciones.Size = New System.Drawing.Size(100, 20)
        Me.txtExentoPercepciones.TabIndex = 4
        '
        'txtGravadoPercepciones
        '
        Me.txtGravadoPercepciones.BackColor = System.Drawing.Color.White
        Me.txtGravadoPercepciones.Location = New System.Drawing.Point(120, 669)
        Me.txtGravadoPercepciones.Name = "txtGravadoPercepciones"
        Me.txtGravadoPercepciones.ReadOnly = True
        Me.txtGravadoPercepciones.Size = New System.Drawing.Size(100, 20)
        Me.txtGravadoPercepciones.TabIndex = 1
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(239, 672)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(98, 13)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Total PercExentas:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 672)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(101, 13)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Total PercGravadas:"
        '
        'tcTimbrado
        '
        Me.tcTimbrado.Controls.Add(Me.tpPercepciones)
        Me.tcTimbrado.Controls.Add(Me.tpIncapacidades)
        Me.tcTimbrado.Controls.Add(Me.tpHorasExtras)
        Me.tcTimbrado.Location = New System.Drawing.Point(6, 416)
        Me.tcTimbrado.Name = "tcTimbrado"
        Me.tcTimbrado.SelectedIndex = 0
        Me.tcTimbrado.Size = New System.Drawing.Size(953, 247)
        Me.tcTimbrado.TabIndex = 159
        '
        'cmbFechaInicioHelper
        '
        Me.cmbFechaInicioHelper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFechaInicioHelper.FormattingEnabled = True
        Me.cmbFechaInicioHelper.Location = New System.Drawing.Point(873, 25)
        Me.cmbFechaInicioHelper.Name = "cmbFechaInicioHelper"
        Me.cmbFechaInicioHelper.Size = New System.Drawing.Size(40, 21)
        Me.cmbFechaInicioHelper.TabIndex = 169
        Me.cmbFechaInicioHelper.Visible = False
        '
        'cmbFechaFinHelper
        '
        Me.cmbFechaFinHelper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFechaFinHelper.FormattingEnabled = True
        Me.cmbFechaFinHelper.Location = New System.Drawing.Point(919, 25)
        Me.cmbFechaFinHelper.Name = "cmbFechaFinHelper"
        Me.cmbFechaFinHelper.Size = New System.Drawing.Size(40, 21)
        Me.cmbFechaFinHelper.TabIndex = 170
        Me.cmbFechaFinHelper.Visible = False
        '
        'LblCentroCostoSeleccionado
        '
        Me.LblCentroCostoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblCentroCostoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblCentroCostoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblCentroCostoSeleccionado.Location = New System.Drawing.Point(87, 71)
        Me.LblCentroCostoSeleccionado.Name = "LblCentroCostoSeleccionado"
        Me.LblCentroCostoSeleccionado.Size = New System.Drawing.Size(198, 13)
        Me.LblCentroCostoSeleccionado.TabIndex = 194
        Me.LblCentroCostoSeleccionado.Text = "---"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(4, 71)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(85, 13)
        Me.Label36.TabIndex = 195
        Me.Label36.Text = "Centro de Costo:"
        '
        'LblAreaSeleccionada
        '
        Me.LblAreaSeleccionada.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblAreaSeleccionada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAreaSeleccionada.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblAreaSeleccionada.Location = New System.Drawing.Point(87, 51)
        Me.LblAreaSeleccionada.Name = "LblAreaSeleccionada"
        Me.LblAreaSeleccionada.Size = New System.Drawing.Size(198, 13)
        Me.LblAreaSeleccionada.TabIndex = 192
        Me.LblAreaSeleccionada.Text = "---"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(4, 51)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 13)
        Me.Label37.TabIndex = 193
        Me.Label37.Text = "Área:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(548, 31)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(81, 13)
        Me.Label38.TabIndex = 191
        Me.Label38.Text = "Horario/Turno:"
        '
        'LblTiposDeHorarioSeleccionado
        '
        Me.LblTiposDeHorarioSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTiposDeHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTiposDeHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTiposDeHorarioSeleccionado.Location = New System.Drawing.Point(641, 31)
        Me.LblTiposDeHorarioSeleccionado.Name = "LblTiposDeHorarioSeleccionado"
        Me.LblTiposDeHorarioSeleccionado.Size = New System.Drawing.Size(189, 13)
        Me.LblTiposDeHorarioSeleccionado.TabIndex = 190
        Me.LblTiposDeHorarioSeleccionado.Text = "---"
        '
        'LblEtiquetaFiltroTipoPeriodo
        '
        Me.LblEtiquetaFiltroTipoPeriodo.AutoSize = True
        Me.LblEtiquetaFiltroTipoPeriodo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroTipoPeriodo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoPeriodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoPeriodo.Location = New System.Drawing.Point(4, 31)
        Me.LblEtiquetaFiltroTipoPeriodo.Name = "LblEtiquetaFiltroTipoPeriodo"
        Me.LblEtiquetaFiltroTipoPeriodo.Size = New System.Drawing.Size(86, 13)
        Me.LblEtiquetaFiltroTipoPeriodo.TabIndex = 188
        Me.LblEtiquetaFiltroTipoPeriodo.Text = "Tipo de períodos:"
        '
        'LblEtiquetaFiltroEstado
        '
        Me.LblEtiquetaFiltroEstado.AutoSize = True
        Me.LblEtiquetaFiltroEstado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroEstado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroEstado.Location = New System.Drawing.Point(548, 71)
        Me.LblEtiquetaFiltroEstado.Name = "LblEtiquetaFiltroEstado"
        Me.LblEtiquetaFiltroEstado.Size = New System.Drawing.Size(43, 13)
        Me.LblEtiquetaFiltroEstado.TabIndex = 187
        Me.LblEtiquetaFiltroEstado.Text = "Estado:"
        '
        'LblEtiquetaFiltroTipoEmpleado
        '
        Me.LblEtiquetaFiltroTipoEmpleado.AutoSize = True
        Me.LblEtiquetaFiltroTipoEmpleado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroTipoEmpleado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoEmpleado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoEmpleado.Location = New System.Drawing.Point(548, 51)
        Me.LblEtiquetaFiltroTipoEmpleado.Name = "LblEtiquetaFiltroTipoEmpleado"
        Me.LblEtiquetaFiltroTipoEmpleado.Size = New System.Drawing.Size(95, 13)
        Me.LblEtiquetaFiltroTipoEmpleado.TabIndex = 178
        Me.LblEtiquetaFiltroTipoEmpleado.Text = "Tipo de empleado:"
        '
        'LblPuestoSeleccionado
        '
        Me.LblPuestoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblPuestoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPuestoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblPuestoSeleccionado.Location = New System.Drawing.Point(332, 51)
        Me.LblPuestoSeleccionado.Name = "LblPuestoSeleccionado"
        Me.LblPuestoSeleccionado.Size = New System.Drawing.Size(210, 13)
        Me.LblPuestoSeleccionado.TabIndex = 185
        Me.LblPuestoSeleccionado.Text = "Todos"
        '
        'LblEstadoSeleccionado
        '
        Me.LblEstadoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEstadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblEstadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblEstadoSeleccionado.Location = New System.Drawing.Point(641, 71)
        Me.LblEstadoSeleccionado.Name = "LblEstadoSeleccionado"
        Me.LblEstadoSeleccionado.Size = New System.Drawing.Size(189, 13)
        Me.LblEstadoSeleccionado.TabIndex = 184
        Me.LblEstadoSeleccionado.Text = "Activo"
        '
        'LblTipoEmpleadoSeleccionado
        '
        Me.LblTipoEmpleadoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTipoEmpleadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoEmpleadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoEmpleadoSeleccionado.Location = New System.Drawing.Point(641, 51)
        Me.LblTipoEmpleadoSeleccionado.Name = "LblTipoEmpleadoSeleccionado"
        Me.LblTipoEmpleadoSeleccionado.Size = New System.Drawing.Size(189, 13)
        Me.LblTipoEmpleadoSeleccionado.TabIndex = 183
        Me.LblTipoEmpleadoSeleccionado.Text = "---"
        '
        'LblDepartamentoSeleccionado
        '
        Me.LblDepartamentoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblDepartamentoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblDepartamentoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblDepartamentoSeleccionado.Location = New System.Drawing.Point(332, 31)
        Me.LblDepartamentoSeleccionado.Name = "LblDepartamentoSeleccionado"
        Me.LblDepartamentoSeleccionado.Size = New System.Drawing.Size(210, 13)
        Me.LblDepartamentoSeleccionado.TabIndex = 182
        Me.LblDepartamentoSeleccionado.Text = "---"
        '
        'LblEtiquetaFiltroHorario
        '
        Me.LblEtiquetaFiltroHorario.AutoSize = True
        Me.LblEtiquetaFiltroHorario.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroHorario.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroHorario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroHorario.Location = New System.Drawing.Point(291, 71)
        Me.LblEtiquetaFiltroHorario.Name = "LblEtiquetaFiltroHorario"
        Me.LblEtiquetaFiltroHorario.Size = New System.Drawing.Size(44, 13)
        Me.LblEtiquetaFiltroHorario.TabIndex = 181
        Me.LblEtiquetaFiltroHorario.Text = "Horario:"
        '
        'LblEtiquetaFiltroDepartamento
        '
        Me.LblEtiquetaFiltroDepartamento.AutoSize = True
        Me.LblEtiquetaFiltroDepartamento.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroDepartamento.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroDepartamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroDepartamento.Location = New System.Drawing.Point(291, 31)
        Me.LblEtiquetaFiltroDepartamento.Name = "LblEtiquetaFiltroDepartamento"
        Me.LblEtiquetaFiltroDepartamento.Size = New System.Drawing.Size(42, 13)
        Me.LblEtiquetaFiltroDepartamento.TabIndex = 180
        Me.LblEtiquetaFiltroDepartamento.Text = "Depto:"
        '
        'LblEtiquetaFiltroPuesto
        '
        Me.LblEtiquetaFiltroPuesto.AutoSize = True
        Me.LblEtiquetaFiltroPuesto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroPuesto.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroPuesto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroPuesto.Location = New System.Drawing.Point(291, 51)
        Me.LblEtiquetaFiltroPuesto.Name = "LblEtiquetaFiltroPuesto"
        Me.LblEtiquetaFiltroPuesto.Size = New System.Drawing.Size(43, 13)
        Me.LblEtiquetaFiltroPuesto.TabIndex = 179
        Me.LblEtiquetaFiltroPuesto.Text = "Puesto:"
        '
        'LblTipoPeriodoSeleccionado
        '
        Me.LblTipoPeriodoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTipoPeriodoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoPeriodoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoPeriodoSeleccionado.Location = New System.Drawing.Point(87, 31)
        Me.LblTipoPeriodoSeleccionado.Name = "LblTipoPeriodoSeleccionado"
        Me.LblTipoPeriodoSeleccionado.Size = New System.Drawing.Size(198, 13)
        Me.LblTipoPeriodoSeleccionado.TabIndex = 189
        Me.LblTipoPeriodoSeleccionado.Text = "---"
        '
        'LblHorarioSeleccionado
        '
        Me.LblHorarioSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblHorarioSeleccionado.Location = New System.Drawing.Point(332, 71)
        Me.LblHorarioSeleccionado.Name = "LblHorarioSeleccionado"
        Me.LblHorarioSeleccionado.Size = New System.Drawing.Size(210, 13)
        Me.LblHorarioSeleccionado.TabIndex = 186
        Me.LblHorarioSeleccionado.Text = "---"
        '
        'dgvPercepciones
        '
        Me.dgvPercepciones.AllowUserToResizeColumns = False
        Me.dgvPercepciones.AllowUserToResizeRows = False
        Me.dgvPercepciones.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvPercepciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPercepciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoOperacion, Me.TipodePercepcion, Me.Clave, Me.Concepto, Me.Gravado, Me.Exento, Me.TotalPercepcion, Me.TotalDeduccion, Me.ClaveSAT, Me.ClaveSATDed})
        Me.dgvPercepciones.Location = New System.Drawing.Point(6, 6)
        Me.dgvPercepciones.Name = "dgvPercepciones"
        Me.dgvPercepciones.RowHeadersVisible = False
        Me.dgvPercepciones.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvPercepciones.Size = New System.Drawing.Size(936, 209)
        Me.dgvPercepciones.TabIndex = 21
        '
        'TipoOperacion
        '
        Me.TipoOperacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TipoOperacion.HeaderText = "Tipo de Operación"
        Me.TipoOperacion.Items.AddRange(New Object() {"Percepcion", "Deducción"})
        Me.TipoOperacion.Name = "TipoOperacion"
        Me.TipoOperacion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TipoOperacion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.TipoOperacion.Width = 110
        '
        'TipodePercepcion
        '
        Me.TipodePercepcion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TipodePercepcion.HeaderText = "Tipo de Percepción"
        Me.TipodePercepcion.Name = "TipodePercepcion"
        Me.TipodePercepcion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TipodePercepcion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.TipodePercepcion.Width = 330
        '
        'Clave
        '
        Me.Clave.HeaderText = "Clave"
        Me.Clave.Name = "Clave"
        Me.Clave.Width = 80
        '
        'Concepto
        '
        Me.Concepto.HeaderText = "Concepto"
        Me.Concepto.Name = "Concepto"
        Me.Concepto.Width = 130
        '
        'Gravado
        '
        Me.Gravado.HeaderText = "Gravado"
        Me.Gravado.Name = "Gravado"
        Me.Gravado.Width = 70
        '
        'Exento
        '
        Me.Exento.HeaderText = "Exento"
        Me.Exento.Name = "Exento"
        Me.Exento.Width = 70
        '
        'TotalPercepcion
        '
        Me.TotalPercepcion.HeaderText = "Monto"
        Me.TotalPercepcion.Name = "TotalPercepcion"
        Me.TotalPercepcion.Width = 70
        '
        'TotalDeduccion
        '
        Me.TotalDeduccion.HeaderText = "Exento"
        Me.TotalDeduccion.Name = "TotalDeduccion"
        Me.TotalDeduccion.Width = 70
        '
        'ClaveSAT
        '
        Me.ClaveSAT.HeaderText = "ClaveSAt"
        Me.ClaveSAT.Name = "ClaveSAT"
        Me.ClaveSAT.Visible = False
        '
        'ClaveSATDed
        '
        Me.ClaveSATDed.HeaderText = "ClaveSATDed"
        Me.ClaveSATDed.Name = "ClaveSATDed"
        Me.ClaveSATDed.Visible = False
        '
        'FrmTimbrado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(960, 700)
        Me.Controls.Add(Me.LblCentroCostoSeleccionado)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.LblAreaSeleccionada)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.LblTiposDeHorarioSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroTipoPeriodo)
        Me.Controls.Add(Me.LblEtiquetaFiltroEstado)
        Me.Controls.Add(Me.LblEtiquetaFiltroTipoEmpleado)
        Me.Controls.Add(Me.LblPuestoSeleccionado)
        Me.Controls.Add(Me.LblEstadoSeleccionado)
        Me.Controls.Add(Me.LblTipoEmpleadoSeleccionado)
        Me.Controls.Add(Me.LblDepartamentoSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroHorario)
        Me.Controls.Add(Me.LblEtiquetaFiltroDepartamento)
        Me.Controls.Add(Me.LblEtiquetaFiltroPuesto)
        Me.Controls.Add(Me.LblTipoPeriodoSeleccionado)
        Me.Controls.Add(Me.LblHorarioSeleccionado)
        Me.Controls.Add(Me.cmbFechaFinHelper)
        Me.Controls.Add(Me.cmbFechaInicioHelper)
        Me.Controls.Add(Me.txtExentoPercepciones)
        Me.Controls.Add(Me.txtGravadoPercepciones)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.tcTimbrado)
        Me.Controls.Add(Me.btnFotografia)
        Me.Controls.Add(Me.tcDatos)
        Me.Controls.Add(Me.dgvEmpleadosTimbrables)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStripTimbrado)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTimbrado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TEMPO - TIMBRADO"
        Me.ToolStripTimbrado.ResumeLayout(False)
        Me.ToolStripTimbrado.PerformLayout()
        CType(Me.dgvEmpleadosTimbrables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcDatos.ResumeLayout(False)
        Me.tpDatosEmpleado.ResumeLayout(False)
        Me.tpDatosEmpleado.PerformLayout()
        Me.tpDatosPersonal.ResumeLayout(False)
        Me.tpDatosPersonal.PerformLayout()
        Me.tpDatosEmpresa.ResumeLayout(False)
        Me.tpDatosEmpresa.PerformLayout()
        Me.tpHorasExtras.ResumeLayout(False)
        CType(Me.dgvHorasExtras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpIncapacidades.ResumeLayout(False)
        CType(Me.dgvIncapacidades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpPercepciones.ResumeLayout(False)
        CType(Me.dgvPercepcionesx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcTimbrado.ResumeLayout(False)
        CType(Me.dgvPercepciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripTimbrado As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbTimbrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvEmpleadosTimbrables As System.Windows.Forms.DataGridView
    Friend WithEvents tcDatos As System.Windows.Forms.TabControl
    Friend WithEvents tpDatosEmpleado As System.Windows.Forms.TabPage
    Friend WithEvents txtCurpF As System.Windows.Forms.TextBox
    Friend WithEvents txtCURPFecha As System.Windows.Forms.TextBox
    Friend WithEvents txtInicialesCurp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtDepartamento As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtHomoClave As System.Windows.Forms.TextBox
    Friend WithEvents txtRFCFecha As System.Windows.Forms.TextBox
    Friend WithEvents txtLugarExpedicion As System.Windows.Forms.TextBox
    Friend WithEvents txtInicialesRFC As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtMetodoDePago As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtDiaspagados As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbContratacion As System.Windows.Forms.ComboBox
    Friend WithEvents txtSueldoDiario As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTipoPeriodoEmpleado1 As System.Windows.Forms.TextBox
    Friend WithEvents LblStatusEmpleadoPic As System.Windows.Forms.Label
    Friend WithEvents LblStatusEmpleado As System.Windows.Forms.Label
    Friend WithEvents lblIdEmpleadoRegistrado As System.Windows.Forms.Label
    Friend WithEvents lblEtiquetaIdEmpReg As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents tpDatosPersonal As System.Windows.Forms.TabPage
    Friend WithEvents dtpFechaNac As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSexo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtLugarNacimiento As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtEstadoCivil1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtNSS As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoPostal As System.Windows.Forms.TextBox
    Friend WithEvents txtPoblacion As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tpDatosEmpresa As System.Windows.Forms.TabPage
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtPaisEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtEstadoEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtMunicipioEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtColoniaEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCPEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDireccionEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNombreEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRFCEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents btnFotografia As System.Windows.Forms.Button
    Friend WithEvents tpHorasExtras As System.Windows.Forms.TabPage
    Friend WithEvents dgvHorasExtras As System.Windows.Forms.DataGridView
    Friend WithEvents tpIncapacidades As System.Windows.Forms.TabPage
    Friend WithEvents dgvIncapacidades As System.Windows.Forms.DataGridView
    Friend WithEvents TipodeIncapacidad As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DiasdeIncapacidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tpPercepciones As System.Windows.Forms.TabPage
    Friend WithEvents dgvPercepcionesx As System.Windows.Forms.DataGridView
    Friend WithEvents TipoOperacionx As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TipodePercepcionx As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Clavex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Conceptox As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gravadox As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Exentox As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPercepcionx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDeduccionx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtExentoPercepciones As System.Windows.Forms.TextBox
    Friend WithEvents txtGravadoPercepciones As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents tcTimbrado As System.Windows.Forms.TabControl
    Friend WithEvents ClaveSATx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClaveSATDedx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbFechaInicioHelper As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFechaFinHelper As System.Windows.Forms.ComboBox
    Friend WithEvents LblCentroCostoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents LblAreaSeleccionada As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents LblTiposDeHorarioSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroTipoPeriodo As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroEstado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroTipoEmpleado As System.Windows.Forms.Label
    Friend WithEvents LblPuestoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblEstadoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblTipoEmpleadoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblDepartamentoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroHorario As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroDepartamento As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroPuesto As System.Windows.Forms.Label
    Friend WithEvents LblTipoPeriodoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblHorarioSeleccionado As System.Windows.Forms.Label
    Friend WithEvents dgvPercepciones As DataGridViewEnter
    Friend WithEvents TipoOperacion As DataGridViewComboBoxColumn
    Friend WithEvents TipodePercepcion As DataGridViewComboBoxColumn
    Friend WithEvents Clave As DataGridViewTextBoxColumn
    Friend WithEvents Concepto As DataGridViewTextBoxColumn
    Friend WithEvents Gravado As DataGridViewTextBoxColumn
    Friend WithEvents Exento As DataGridViewTextBoxColumn
    Friend WithEvents TotalPercepcion As DataGridViewTextBoxColumn
    Friend WithEvents TotalDeduccion As DataGridViewTextBoxColumn
    Friend WithEvents ClaveSAT As DataGridViewTextBoxColumn
    Friend WithEvents ClaveSATDed As DataGridViewTextBoxColumn
    Friend WithEvents mtxtCelular As MaskedTextBox
    Friend WithEvents mtxtTelefono As MaskedTextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents txtNoCertificado As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents txtLocalidadEmpresa As TextBox
    Friend WithEvents txtRegimenFiscal As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents TipodeHoras As DataGridViewComboBoxColumn
    Friend WithEvents Dias As DataGridViewTextBoxColumn
    Friend WithEvents HorasExtra As DataGridViewTextBoxColumn
    Friend WithEvents ImportePagado As DataGridViewTextBoxColumn
    Friend WithEvents Label30 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents cmbPeriodos As ComboBox
    Friend WithEvents Label40 As Label
    Friend WithEvents txtPuesto As TextBox
    Friend WithEvents txtArea As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents chkPrueba As CheckBox
End Class
End Namespace
