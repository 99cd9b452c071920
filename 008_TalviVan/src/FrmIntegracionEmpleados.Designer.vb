Namespace TalviVan
Partial Class FrmIntegracionEmpleados
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIntegracionEmpleados))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStripHuella = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.tsbInactivarEliminar = New System.Windows.Forms.ToolStripButton()
        Me.tsbActivar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAcciones = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiImprimirCredenciales = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiImprimirGafetes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiActualizar = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCambiarPins = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssActualizar = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiIntegracionMasivaEmpleados = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaciónEmpleadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesdeExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesdeAspelNOIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCambioMasivoDeHorarios = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiIrAlHorario = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.InactivaciónMasivaDeEmpleadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivaciónMasivaDeEmpleadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaciónMasivaDeEmpleadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbActualizarDesdeNorrivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFiltro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusHuella = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslFechaAltaEnTempo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtPasswordPersonalizado = New System.Windows.Forms.TextBox()
        Me.cmbHorarioEmpleado1 = New System.Windows.Forms.ComboBox()
        Me.txtTipoDeSueldoEmpleado1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPuestoEmpleado1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtHorarioEmpleado1 = New System.Windows.Forms.TextBox()
        Me.txtTipoDeEmpleado1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTipoPeriodoEmpleado1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDepartamentoEmpleado1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPoblacion = New System.Windows.Forms.TextBox()
        Me.txtCodigoPostal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtApellidoMaterno = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtApellidoPaterno = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCodigoEmpleado = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dgvEmpleadosSegunFiltro = New System.Windows.Forms.DataGridView()
        Me.LblDgvBack = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroTipoPeriodo = New System.Windows.Forms.Label()
        Me.LblHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroDepartamento = New System.Windows.Forms.Label()
        Me.LblDepartamentoSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroPuesto = New System.Windows.Forms.Label()
        Me.LblEstadoSeleccionado = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblTipoPeriodoSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroHorario = New System.Windows.Forms.Label()
        Me.LblPuestoSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroEstado = New System.Windows.Forms.Label()
        Me.LblTipoEmpleadoSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroTipoEmpleado = New System.Windows.Forms.Label()
        Me.btnBusquedaCodigoF3 = New System.Windows.Forms.Button()
        Me.btnBusquedaNombreF4 = New System.Windows.Forms.Button()
        Me.LblTiposDeHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbTipoDeSueldoEmpleado1 = New System.Windows.Forms.ComboBox()
        Me.cmbTipoDeEmpleado1 = New System.Windows.Forms.ComboBox()
        Me.cmbPuestoEmpleado1 = New System.Windows.Forms.ComboBox()
        Me.cmbDepartamentoEmpleado1 = New System.Windows.Forms.ComboBox()
        Me.cmbTipoPeriodoEmpleado1 = New System.Windows.Forms.ComboBox()
        Me.btnEliminarFoto = New System.Windows.Forms.Button()
        Me.btnAsignarFoto = New System.Windows.Forms.Button()
        Me.txtInicialesRFC = New System.Windows.Forms.TextBox()
        Me.lblAplicaEnChecador = New System.Windows.Forms.Label()
        Me.LblStatusEmpleadoPic = New System.Windows.Forms.Label()
        Me.LblStatusEmpleado = New System.Windows.Forms.Label()
        Me.cmbPrivilegio1 = New System.Windows.Forms.ComboBox()
        Me.txtPrivilegio1 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblIdEmpleadoRegistrado = New System.Windows.Forms.Label()
        Me.txtEmpresaDelEmpleado = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblEtiquetaIdEmpReg = New System.Windows.Forms.Label()
        Me.btnBusquedaPinF5 = New System.Windows.Forms.Button()
        Me.btnFotografia = New System.Windows.Forms.Button()
        Me.txtSueldoDiario = New System.Windows.Forms.TextBox()
        Me.txtIdHorarioMaestro = New System.Windows.Forms.TextBox()
        Me.txtIdEmpleado = New System.Windows.Forms.TextBox()
        Me.txtStatusEmpleadoMnemonico = New System.Windows.Forms.TextBox()
        Me.txtNombreLargo = New System.Windows.Forms.TextBox()
        Me.tcDatos = New System.Windows.Forms.TabControl()
        Me.tpDatosEmpresa = New System.Windows.Forms.TabPage()
        Me.cmbArea1 = New System.Windows.Forms.ComboBox()
        Me.cmbCentroCostos1 = New System.Windows.Forms.ComboBox()
        Me.cmbZonaSalarial1 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtZonaSalarial1 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtRegistroPatronal = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtSueldoIntegrado = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCentroCostos1 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtArea1 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tpDatosPersonal = New System.Windows.Forms.TabPage()
        Me.TextBox_CorreoElectronico = New System.Windows.Forms.TextBox()
        Me.Label_CorreoElectronico = New System.Windows.Forms.Label()
        Me.mtxtCelular = New System.Windows.Forms.MaskedTextBox()
        Me.mtxtTelefono = New System.Windows.Forms.MaskedTextBox()
        Me.cmbSexo1 = New System.Windows.Forms.ComboBox()
        Me.cmbEstadoCivil1 = New System.Windows.Forms.ComboBox()
        Me.dtpFechaNac = New System.Windows.Forms.DateTimePicker()
        Me.txtAfore = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtNombreMadre = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtNombrePadre = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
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
        Me.txtCurpF = New System.Windows.Forms.TextBox()
        Me.txtCURPFecha = New System.Windows.Forms.TextBox()
        Me.txtInicialesCurp = New System.Windows.Forms.TextBox()
        Me.txtHomoClave = New System.Windows.Forms.TextBox()
        Me.txtRFCFecha = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblAreaSeleccionada = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.LblCentroCostoSeleccionado = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ToolStripHuella.SuspendLayout()
        Me.StatusHuella.SuspendLayout()
        CType(Me.dgvEmpleadosSegunFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcDatos.SuspendLayout()
        Me.tpDatosEmpresa.SuspendLayout()
        Me.tpDatosPersonal.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripHuella
        '
        Me.ToolStripHuella.AllowMerge = False
        Me.ToolStripHuella.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripHuella.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripHuella.CanOverflow = False
        Me.ToolStripHuella.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStripHuella.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripHuella.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripHuella.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbInactivarEliminar, Me.tsbActivar, Me.ToolStripSeparator5, Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator4, Me.tsbAcciones, Me.ToolStripSeparator11, Me.tsbFiltro, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator2})
        Me.ToolStripHuella.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStripHuella.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripHuella.Name = ResourceStringLibrary.GetDecodedText(1232691338, 757908248, 1511038875)
        Me.ToolStripHuella.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripHuella.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripHuella.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripHuella.Size = New System.Drawing.Size(1003, 27)
        Me.ToolStripHuella.Stretch = True
        Me.ToolStripHuella.TabIndex = 0
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.user_add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = ResourceStringLibrary.GetDecodedText(1764814507, 757908232, 1511038869)
        Me.tsbNuevo.Size = New System.Drawing.Size(76, 24)
        Me.tsbNuevo.Text = ResourceStringLibrary.GetDecodedText(546678180, 757908284, 1511038857)
        '
        'tsbModificar
        '
        Me.tsbModificar.Enabled = False
        Me.tsbModificar.Image = My.Resources.user_edit
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = ResourceStringLibrary.GetDecodedText(2137267431, 757908308, 1511038877)
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = ResourceStringLibrary.GetDecodedText(472202179, 757908288, 1511038865)
        '
        'tsbInactivarEliminar
        '
        Me.tsbInactivarEliminar.Enabled = False
        Me.tsbInactivarEliminar.Image = My.Resources.user_delete
        Me.tsbInactivarEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInactivarEliminar.Name = ResourceStringLibrary.GetDecodedText(780710910, 757908328, 1511038893)
        Me.tsbInactivarEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbInactivarEliminar.Text = ResourceStringLibrary.GetDecodedText(174074797, 757908378, 1511038871)
        '
        'tsbActivar
        '
        Me.tsbActivar.Enabled = False
        Me.tsbActivar.Image = My.Resources.accept
        Me.tsbActivar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbActivar.Name = ResourceStringLibrary.GetDecodedText(1969246324, 757908406, 1511038865)
        Me.tsbActivar.Size = New System.Drawing.Size(79, 24)
        Me.tsbActivar.Text = ResourceStringLibrary.GetDecodedText(1789342645, 757908390, 1511038869)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = ResourceStringLibrary.GetDecodedText(1234865752, 757908428, 1511038883)
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Enabled = False
        Me.tsbGrabar.Image = My.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = ResourceStringLibrary.GetDecodedText(1619466155, 757908478, 1511038871)
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(74, 24)
        Me.tsbGrabar.Text = ResourceStringLibrary.GetDecodedText(22889242, 757908460, 1511038859)
        Me.tsbGrabar.ToolTipText = ResourceStringLibrary.GetDecodedText(1234285667, 757907984, 1511038857)
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = ResourceStringLibrary.GetDecodedText(110698044, 757907982, 1511038867)
        Me.tsbCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = ResourceStringLibrary.GetDecodedText(385373519, 757908024, 1511038871)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = ResourceStringLibrary.GetDecodedText(845041361, 757908038, 1511038883)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAcciones
        '
        Me.tsbAcciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiImprimirCredenciales, Me.tsmiImprimirGafetes, Me.ToolStripSeparator9, Me.tsmiActualizar, Me.tsmiCambiarPins, Me.tssActualizar, Me.tsmiIntegracionMasivaEmpleados, Me.ImportaciónEmpleadosToolStripMenuItem, Me.tsmiCambioMasivoDeHorarios, Me.ToolStripSeparator10, Me.tsmiIrAlHorario, Me.ToolStripSeparator3, Me.InactivaciónMasivaDeEmpleadosToolStripMenuItem, Me.ActivaciónMasivaDeEmpleadosToolStripMenuItem, Me.EliminaciónMasivaDeEmpleadosToolStripMenuItem, Me.ToolStripSeparator6, Me.tsbActualizarDesdeNorrivo})
        Me.tsbAcciones.Image = My.Resources.lightbulb
        Me.tsbAcciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAcciones.Name = ResourceStringLibrary.GetDecodedText(956916913, 757908092, 1511038867)
        Me.tsbAcciones.Size = New System.Drawing.Size(102, 24)
        Me.tsbAcciones.Text = ResourceStringLibrary.GetDecodedText(1214300138, 757908078, 1511038871)
        Me.tsbAcciones.ToolTipText = ResourceStringLibrary.GetDecodedText(89213359, 757908190, 1511038933)
        '
        'tsmiImprimirCredenciales
        '
        Me.tsmiImprimirCredenciales.Image = My.Resources.medal_gold_3
        Me.tsmiImprimirCredenciales.Name = ResourceStringLibrary.GetDecodedText(240078180, 757908206, 1511038901)
        Me.tsmiImprimirCredenciales.Size = New System.Drawing.Size(326, 26)
        Me.tsmiImprimirCredenciales.Text = ResourceStringLibrary.GetDecodedText(480918545, 757923076, 1511038867)
        Me.tsmiImprimirCredenciales.ToolTipText = ResourceStringLibrary.GetDecodedText(1349042184, 757923136, 1511038913)
        Me.tsmiImprimirCredenciales.Visible = False
        '
        'tsmiImprimirGafetes
        '
        Me.tsmiImprimirGafetes.Image = My.Resources.medal_silver_3
        Me.tsmiImprimirGafetes.Name = ResourceStringLibrary.GetDecodedText(64089068, 757923182, 1511038883)
        Me.tsmiImprimirGafetes.Size = New System.Drawing.Size(326, 26)
        Me.tsmiImprimirGafetes.Text = ResourceStringLibrary.GetDecodedText(515820733, 757923228, 1511038859)
        Me.tsmiImprimirGafetes.ToolTipText = ResourceStringLibrary.GetDecodedText(1388189036, 757923280, 1511038905)
        Me.tsmiImprimirGafetes.Visible = False
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = ResourceStringLibrary.GetDecodedText(674945139, 757923326, 1511038883)
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(323, 6)
        Me.ToolStripSeparator9.Visible = False
        '
        'tsmiActualizar
        '
        Me.tsmiActualizar.Image = My.Resources.table_refresh
        Me.tsmiActualizar.Name = ResourceStringLibrary.GetDecodedText(458560985, 757922834, 1511038873)
        Me.tsmiActualizar.Size = New System.Drawing.Size(326, 26)
        Me.tsmiActualizar.Text = ResourceStringLibrary.GetDecodedText(1436636229, 757922824, 1511038867)
        Me.tsmiActualizar.ToolTipText = ResourceStringLibrary.GetDecodedText(224471977, 757922916, 1511038929)
        '
        'tsmiCambiarPins
        '
        Me.tsmiCambiarPins.Image = My.Resources.application_form_magnify
        Me.tsmiCambiarPins.Name = ResourceStringLibrary.GetDecodedText(1882873697, 757922970, 1511038875)
        Me.tsmiCambiarPins.Size = New System.Drawing.Size(326, 26)
        Me.tsmiCambiarPins.Text = ResourceStringLibrary.GetDecodedText(415040024, 757923006, 1511038873)
        '
        'tssActualizar
        '
        Me.tssActualizar.Name = ResourceStringLibrary.GetDecodedText(249052367, 757923024, 1511038879)
        Me.tssActualizar.Size = New System.Drawing.Size(323, 6)
        '
        'tsmiIntegracionMasivaEmpleados
        '
        Me.tsmiIntegracionMasivaEmpleados.Image = My.Resources.group
        Me.tsmiIntegracionMasivaEmpleados.Name = ResourceStringLibrary.GetDecodedText(1470740964, 757923604, 1511038905)
        Me.tsmiIntegracionMasivaEmpleados.Size = New System.Drawing.Size(326, 26)
        Me.tsmiIntegracionMasivaEmpleados.Text = ResourceStringLibrary.GetDecodedText(277528133, 757923668, 1511038917)
        Me.tsmiIntegracionMasivaEmpleados.ToolTipText = ResourceStringLibrary.GetDecodedText(2014215757, 757923790, 1511038751)
        '
        'ImportaciónEmpleadosToolStripMenuItem
        '
        Me.ImportaciónEmpleadosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesdeExcelToolStripMenuItem, Me.DesdeAspelNOIToolStripMenuItem})
        Me.ImportaciónEmpleadosToolStripMenuItem.Image = My.Resources.arrow_down
        Me.ImportaciónEmpleadosToolStripMenuItem.Name = ResourceStringLibrary.GetDecodedText(1924995362, 757923376, 1511038927)
        Me.ImportaciónEmpleadosToolStripMenuItem.Size = New System.Drawing.Size(326, 26)
        Me.ImportaciónEmpleadosToolStripMenuItem.Text = ResourceStringLibrary.GetDecodedText(296152670, 757923418, 1511038895)
        '
        'DesdeExcelToolStripMenuItem
        '
        Me.DesdeExcelToolStripMenuItem.Image = My.Resources.book_open
        Me.DesdeExcelToolStripMenuItem.Name = ResourceStringLibrary.GetDecodedText(1444877834, 757923472, 1511038899)
        Me.DesdeExcelToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.DesdeExcelToolStripMenuItem.Text = ResourceStringLibrary.GetDecodedText(172484293, 757923470, 1511038867)
        '
        'DesdeAspelNOIToolStripMenuItem
        '
        Me.DesdeAspelNOIToolStripMenuItem.Image = CType(resources.GetObject(ResourceStringLibrary.GetDecodedText(729773294, 757923574, 1511038925)), System.Drawing.Image)
        Me.DesdeAspelNOIToolStripMenuItem.Name = ResourceStringLibrary.GetDecodedText(1347624825, 757922058, 1511038905)
        Me.DesdeAspelNOIToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.DesdeAspelNOIToolStripMenuItem.Text = ResourceStringLibrary.GetDecodedText(1126853904, 757922132, 1511038887)
        '
        'tsmiCambioMasivoDeHorarios
        '
        Me.tsmiCambioMasivoDeHorarios.Image = My.Resources.table_multiple
        Me.tsmiCambioMasivoDeHorarios.Name = ResourceStringLibrary.GetDecodedText(30925362, 757922144, 1511038897)
        Me.tsmiCambioMasivoDeHorarios.Size = New System.Drawing.Size(326, 26)
        Me.tsmiCambioMasivoDeHorarios.Text = ResourceStringLibrary.GetDecodedText(1090495174, 757922236, 1511038897)
        Me.tsmiCambioMasivoDeHorarios.ToolTipText = ResourceStringLibrary.GetDecodedText(844041366, 757922286, 1511038935)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = ResourceStringLibrary.GetDecodedText(531344626, 757921846, 1511038893)
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(323, 6)
        '
        'tsmiIrAlHorario
        '
        Me.tsmiIrAlHorario.Image = My.Resources.clock
        Me.tsmiIrAlHorario.Name = ResourceStringLibrary.GetDecodedText(749386609, 757921876, 1511038875)
        Me.tsmiIrAlHorario.Size = New System.Drawing.Size(326, 26)
        Me.tsmiIrAlHorario.Text = ResourceStringLibrary.GetDecodedText(1447533716, 757921864, 1511038873)
        Me.tsmiIrAlHorario.ToolTipText = ResourceStringLibrary.GetDecodedText(1459584892, 757921964, 1511038937)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = ResourceStringLibrary.GetDecodedText(1125050062, 757921994, 1511038883)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(323, 6)
        '
        'InactivaciónMasivaDeEmpleadosToolStripMenuItem
        '
        Me.InactivaciónMasivaDeEmpleadosToolStripMenuItem.Image = My.Resources.group_delete
        Me.InactivaciónMasivaDeEmpleadosToolStripMenuItem.Name = ResourceStringLibrary.GetDecodedText(926321082, 757922606, 1511038937)
        Me.InactivaciónMasivaDeEmpleadosToolStripMenuItem.Size = New System.Drawing.Size(326, 26)
        Me.InactivaciónMasivaDeEmpleadosToolStripMenuItem.Text = ResourceStringLibrary.GetDecodedText(668277178, 757922664, 1511038919)
        '
        'ActivaciónMasivaDeEmpleadosToolStripMenuItem
        '
        Me.ActivaciónMasivaDeEmpleadosToolStripMenuItem.Image = My.Resources.group_add
        Me.ActivaciónMasivaDeEmpleadosToolStripMenuItem.Name = ResourceStringLibrary.GetDecodedText(1781232354, 757922752, 1511038941)
        Me.ActivaciónMasivaDeEmpleadosToolStripMenuItem.Size = New System.Drawing.Size(326, 26)
        Me.ActivaciónMasivaDeEmpleadosToolStripMenuItem.Text = ResourceStringLibrary.GetDecodedText(348838801, 757922310, 1511038907)
        '
        'EliminaciónMasivaDeEmpleadosToolStripMenuItem
        '
        Me.EliminaciónMasivaDeEmpleadosToolStripMenuItem.Image = My.Resources.delete
        Me.EliminaciónMasivaDeEmpleadosToolStripMenuItem.Name = ResourceStringLibrary.GetDecodedText(252198766, 757922424, 1511038943)
        Me.EliminaciónMasivaDeEmpleadosToolStripMenuItem.Size = New System.Drawing.Size(326, 26)
        Me.EliminaciónMasivaDeEmpleadosToolStripMenuItem.Text = ResourceStringLibrary.GetDecodedText(1295415233, 757922488, 1511038917)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = ResourceStringLibrary.GetDecodedText(1614581959, 757922502, 1511038883)
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(323, 6)
        '
        'tsbActualizarDesdeNorrivo
        '
        Me.tsbActualizarDesdeNorrivo.Image = My.Resources.building_go
        Me.tsbActualizarDesdeNorrivo.Name = ResourceStringLibrary.GetDecodedText(1049443085, 757921042, 1511038897)
        Me.tsbActualizarDesdeNorrivo.Size = New System.Drawing.Size(326, 26)
        Me.tsbActualizarDesdeNorrivo.Text = ResourceStringLibrary.GetDecodedText(1228053499, 757921118, 1511038913)
        Me.tsbActualizarDesdeNorrivo.Visible = False
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = ResourceStringLibrary.GetDecodedText(574327199, 757921126, 1511038893)
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 27)
        '
        'tsbFiltro
        '
        Me.tsbFiltro.Enabled = False
        Me.tsbFiltro.Image = My.Resources.FiltroGris
        Me.tsbFiltro.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFiltro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFiltro.Name = ResourceStringLibrary.GetDecodedText(1572249559, 757921168, 1511038871)
        Me.tsbFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbFiltro.Size = New System.Drawing.Size(63, 24)
        Me.tsbFiltro.Text = ResourceStringLibrary.GetDecodedText(1711460893, 757921158, 1511038859)
        Me.tsbFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbFiltro.ToolTipText = ResourceStringLibrary.GetDecodedText(1021138590, 757921184, 1511038887)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = ResourceStringLibrary.GetDecodedText(1892519678, 757921230, 1511038883)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = ResourceStringLibrary.GetDecodedText(382457896, 757921278, 1511038869)
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = ResourceStringLibrary.GetDecodedText(512068427, 757921250, 1511038857)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = ResourceStringLibrary.GetDecodedText(616007431, 757920776, 1511038883)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'StatusHuella
        '
        Me.StatusHuella.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusHuella.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusHuella.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel3, Me.tsslFechaAltaEnTempo})
        Me.StatusHuella.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusHuella.Location = New System.Drawing.Point(0, 631)
        Me.StatusHuella.Name = ResourceStringLibrary.GetDecodedText(1921898731, 757920800, 1511038877)
        Me.StatusHuella.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusHuella.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusHuella.Size = New System.Drawing.Size(1003, 26)
        Me.StatusHuella.SizingGrip = False
        Me.StatusHuella.TabIndex = 143
        Me.StatusHuella.Text = ResourceStringLibrary.GetDecodedText(1353581531, 757920856, 1511038877)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = ResourceStringLibrary.GetDecodedText(1629896114, 757920866, 1511038895)
        Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(165, 20)
        Me.ToolStripStatusLabel1.Text = ResourceStringLibrary.GetDecodedText(2032131222, 757920944, 1511038891)
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = ResourceStringLibrary.GetDecodedText(1955497314, 757920986, 1511038895)
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(12, 20)
        Me.tsslNumeroDeRegistros.Text = ResourceStringLibrary.GetDecodedText(1804017823, 757920964, 1511038855)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = ResourceStringLibrary.GetDecodedText(1808487320, 757921006, 1511038895)
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel3.Text = ResourceStringLibrary.GetDecodedText(516468748, 757921000, 1511038855)
        '
        'tsslFechaAltaEnTempo
        '
        Me.tsslFechaAltaEnTempo.Name = ResourceStringLibrary.GetDecodedText(543540342, 757921584, 1511038893)
        Me.tsslFechaAltaEnTempo.Size = New System.Drawing.Size(71, 20)
        Me.tsslFechaAltaEnTempo.Text = ResourceStringLibrary.GetDecodedText(433168579, 757921580, 1511038865)
        '
        'txtPasswordPersonalizado
        '
        Me.txtPasswordPersonalizado.BackColor = System.Drawing.SystemColors.Window
        Me.txtPasswordPersonalizado.Location = New System.Drawing.Point(143, 417)
        Me.txtPasswordPersonalizado.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPasswordPersonalizado.MaxLength = 9
        Me.txtPasswordPersonalizado.Name = ResourceStringLibrary.GetDecodedText(1751061434, 757921660, 1511038901)
        Me.txtPasswordPersonalizado.ReadOnly = True
        Me.txtPasswordPersonalizado.Size = New System.Drawing.Size(49, 22)
        Me.txtPasswordPersonalizado.TabIndex = 18
        Me.txtPasswordPersonalizado.WordWrap = False
        '
        'cmbHorarioEmpleado1
        '
        Me.cmbHorarioEmpleado1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHorarioEmpleado1.FormattingEnabled = True
        Me.cmbHorarioEmpleado1.ItemHeight = 16
        Me.cmbHorarioEmpleado1.Location = New System.Drawing.Point(304, 385)
        Me.cmbHorarioEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbHorarioEmpleado1.MaxDropDownItems = 5
        Me.cmbHorarioEmpleado1.MaxLength = 40
        Me.cmbHorarioEmpleado1.Name = ResourceStringLibrary.GetDecodedText(1375375537, 757921690, 1511038883)
        Me.cmbHorarioEmpleado1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHorarioEmpleado1.Size = New System.Drawing.Size(204, 24)
        Me.cmbHorarioEmpleado1.Sorted = True
        Me.cmbHorarioEmpleado1.TabIndex = 17
        Me.cmbHorarioEmpleado1.Visible = False
        '
        'txtTipoDeSueldoEmpleado1
        '
        Me.txtTipoDeSueldoEmpleado1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipoDeSueldoEmpleado1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipoDeSueldoEmpleado1.Location = New System.Drawing.Point(401, 288)
        Me.txtTipoDeSueldoEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipoDeSueldoEmpleado1.MaxLength = 20
        Me.txtTipoDeSueldoEmpleado1.Name = ResourceStringLibrary.GetDecodedText(539105361, 757921706, 1511038901)
        Me.txtTipoDeSueldoEmpleado1.ReadOnly = True
        Me.txtTipoDeSueldoEmpleado1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTipoDeSueldoEmpleado1.Size = New System.Drawing.Size(107, 22)
        Me.txtTipoDeSueldoEmpleado1.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(291, 292)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = ResourceStringLibrary.GetDecodedText(1453848857, 757921752, 1511038859)
        Me.Label16.Size = New System.Drawing.Size(102, 17)
        Me.Label16.TabIndex = 146
        Me.Label16.Text = ResourceStringLibrary.GetDecodedText(2103254183, 757921788, 1511038873)
        '
        'txtPuestoEmpleado1
        '
        Me.txtPuestoEmpleado1.BackColor = System.Drawing.SystemColors.Window
        Me.txtPuestoEmpleado1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPuestoEmpleado1.Location = New System.Drawing.Point(143, 257)
        Me.txtPuestoEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPuestoEmpleado1.MaxLength = 50
        Me.txtPuestoEmpleado1.Name = ResourceStringLibrary.GetDecodedText(812818280, 757921304, 1511038881)
        Me.txtPuestoEmpleado1.ReadOnly = True
        Me.txtPuestoEmpleado1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPuestoEmpleado1.Size = New System.Drawing.Size(365, 22)
        Me.txtPuestoEmpleado1.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(12, 261)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = ResourceStringLibrary.GetDecodedText(1166928190, 757921294, 1511038859)
        Me.Label15.Size = New System.Drawing.Size(52, 17)
        Me.Label15.TabIndex = 146
        Me.Label15.Text = ResourceStringLibrary.GetDecodedText(1824093545, 757921330, 1511038857)
        '
        'txtHorarioEmpleado1
        '
        Me.txtHorarioEmpleado1.BackColor = System.Drawing.SystemColors.Window
        Me.txtHorarioEmpleado1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHorarioEmpleado1.Location = New System.Drawing.Point(143, 385)
        Me.txtHorarioEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHorarioEmpleado1.Name = ResourceStringLibrary.GetDecodedText(724988731, 757921368, 1511038883)
        Me.txtHorarioEmpleado1.ReadOnly = True
        Me.txtHorarioEmpleado1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHorarioEmpleado1.Size = New System.Drawing.Size(365, 22)
        Me.txtHorarioEmpleado1.TabIndex = 17
        '
        'txtTipoDeEmpleado1
        '
        Me.txtTipoDeEmpleado1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipoDeEmpleado1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipoDeEmpleado1.Location = New System.Drawing.Point(143, 288)
        Me.txtTipoDeEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipoDeEmpleado1.MaxLength = 20
        Me.txtTipoDeEmpleado1.Name = ResourceStringLibrary.GetDecodedText(556752641, 757921380, 1511038881)
        Me.txtTipoDeEmpleado1.ReadOnly = True
        Me.txtTipoDeEmpleado1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTipoDeEmpleado1.Size = New System.Drawing.Size(139, 22)
        Me.txtTipoDeEmpleado1.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(12, 292)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = ResourceStringLibrary.GetDecodedText(1890494962, 757921386, 1511038859)
        Me.Label14.Size = New System.Drawing.Size(122, 17)
        Me.Label14.TabIndex = 146
        Me.Label14.Text = ResourceStringLibrary.GetDecodedText(264891942, 757921418, 1511038885)
        '
        'txtTipoPeriodoEmpleado1
        '
        Me.txtTipoPeriodoEmpleado1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipoPeriodoEmpleado1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipoPeriodoEmpleado1.Location = New System.Drawing.Point(143, 128)
        Me.txtTipoPeriodoEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipoPeriodoEmpleado1.MaxLength = 25
        Me.txtTipoPeriodoEmpleado1.Name = ResourceStringLibrary.GetDecodedText(1433397534, 757921496, 1511038891)
        Me.txtTipoPeriodoEmpleado1.ReadOnly = True
        Me.txtTipoPeriodoEmpleado1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTipoPeriodoEmpleado1.Size = New System.Drawing.Size(365, 22)
        Me.txtTipoPeriodoEmpleado1.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(12, 132)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = ResourceStringLibrary.GetDecodedText(1477619694, 757921486, 1511038859)
        Me.Label13.Size = New System.Drawing.Size(88, 17)
        Me.Label13.TabIndex = 146
        Me.Label13.Text = ResourceStringLibrary.GetDecodedText(393696254, 757921510, 1511038877)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(200, 191)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = ResourceStringLibrary.GetDecodedText(1197409382, 757920020, 1511038859)
        Me.Label17.Size = New System.Drawing.Size(70, 17)
        Me.Label17.TabIndex = 146
        Me.Label17.Text = ResourceStringLibrary.GetDecodedText(2040381035, 757920006, 1511038871)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 421)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = ResourceStringLibrary.GetDecodedText(452542320, 757920010, 1511038857)
        Me.Label4.Size = New System.Drawing.Size(69, 17)
        Me.Label4.TabIndex = 146
        Me.Label4.Text = ResourceStringLibrary.GetDecodedText(1793931388, 757920058, 1511038869)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(12, 389)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = ResourceStringLibrary.GetDecodedText(1876875921, 757920040, 1511038859)
        Me.Label12.Size = New System.Drawing.Size(55, 17)
        Me.Label12.TabIndex = 146
        Me.Label12.Text = ResourceStringLibrary.GetDecodedText(662059532, 757920094, 1511038859)
        '
        'txtDepartamentoEmpleado1
        '
        Me.txtDepartamentoEmpleado1.BackColor = System.Drawing.SystemColors.Window
        Me.txtDepartamentoEmpleado1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDepartamentoEmpleado1.Location = New System.Drawing.Point(143, 224)
        Me.txtDepartamentoEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDepartamentoEmpleado1.MaxLength = 50
        Me.txtDepartamentoEmpleado1.Name = ResourceStringLibrary.GetDecodedText(881601930, 757920110, 1511038901)
        Me.txtDepartamentoEmpleado1.ReadOnly = True
        Me.txtDepartamentoEmpleado1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDepartamentoEmpleado1.Size = New System.Drawing.Size(365, 22)
        Me.txtDepartamentoEmpleado1.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(12, 228)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = ResourceStringLibrary.GetDecodedText(268121169, 757920156, 1511038859)
        Me.Label11.Size = New System.Drawing.Size(98, 17)
        Me.Label11.TabIndex = 146
        Me.Label11.Text = ResourceStringLibrary.GetDecodedText(1142905946, 757920180, 1511038877)
        '
        'txtPoblacion
        '
        Me.txtPoblacion.BackColor = System.Drawing.SystemColors.Window
        Me.txtPoblacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPoblacion.Location = New System.Drawing.Point(275, 187)
        Me.txtPoblacion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPoblacion.MaxLength = 50
        Me.txtPoblacion.Name = ResourceStringLibrary.GetDecodedText(2139295105, 757920172, 1511038877)
        Me.txtPoblacion.ReadOnly = True
        Me.txtPoblacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPoblacion.Size = New System.Drawing.Size(231, 22)
        Me.txtPoblacion.TabIndex = 11
        '
        'txtCodigoPostal
        '
        Me.txtCodigoPostal.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoPostal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoPostal.Location = New System.Drawing.Point(139, 187)
        Me.txtCodigoPostal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoPostal.MaxLength = 5
        Me.txtCodigoPostal.Name = ResourceStringLibrary.GetDecodedText(1330774085, 757920194, 1511038875)
        Me.txtCodigoPostal.ReadOnly = True
        Me.txtCodigoPostal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodigoPostal.Size = New System.Drawing.Size(49, 22)
        Me.txtCodigoPostal.TabIndex = 10
        Me.txtCodigoPostal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(11, 191)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = ResourceStringLibrary.GetDecodedText(44263390, 757920240, 1511038859)
        Me.Label10.Size = New System.Drawing.Size(94, 17)
        Me.Label10.TabIndex = 146
        Me.Label10.Text = ResourceStringLibrary.GetDecodedText(223181046, 757920234, 1511038879)
        '
        'txtDireccion
        '
        Me.txtDireccion.BackColor = System.Drawing.SystemColors.Window
        Me.txtDireccion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDireccion.Location = New System.Drawing.Point(139, 155)
        Me.txtDireccion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDireccion.MaxLength = 100
        Me.txtDireccion.Name = ResourceStringLibrary.GetDecodedText(406754845, 757919746, 1511038877)
        Me.txtDireccion.ReadOnly = True
        Me.txtDireccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDireccion.Size = New System.Drawing.Size(365, 22)
        Me.txtDireccion.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(11, 159)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = ResourceStringLibrary.GetDecodedText(1465574892, 757919798, 1511038857)
        Me.Label9.Size = New System.Drawing.Size(67, 17)
        Me.Label9.TabIndex = 146
        Me.Label9.Text = ResourceStringLibrary.GetDecodedText(394869501, 757919776, 1511038871)
        '
        'txtApellidoMaterno
        '
        Me.txtApellidoMaterno.BackColor = System.Drawing.SystemColors.Window
        Me.txtApellidoMaterno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtApellidoMaterno.Location = New System.Drawing.Point(360, 96)
        Me.txtApellidoMaterno.Margin = New System.Windows.Forms.Padding(4)
        Me.txtApellidoMaterno.MaxLength = 25
        Me.txtApellidoMaterno.Name = ResourceStringLibrary.GetDecodedText(19537053, 757919820, 1511038881)
        Me.txtApellidoMaterno.ReadOnly = True
        Me.txtApellidoMaterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtApellidoMaterno.Size = New System.Drawing.Size(148, 22)
        Me.txtApellidoMaterno.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(291, 97)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = ResourceStringLibrary.GetDecodedText(310425247, 757919856, 1511038857)
        Me.Label8.Size = New System.Drawing.Size(60, 17)
        Me.Label8.TabIndex = 146
        Me.Label8.Text = ResourceStringLibrary.GetDecodedText(517261801, 757919846, 1511038859)
        '
        'txtApellidoPaterno
        '
        Me.txtApellidoPaterno.BackColor = System.Drawing.SystemColors.Window
        Me.txtApellidoPaterno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtApellidoPaterno.Location = New System.Drawing.Point(143, 94)
        Me.txtApellidoPaterno.Margin = New System.Windows.Forms.Padding(4)
        Me.txtApellidoPaterno.MaxLength = 25
        Me.txtApellidoPaterno.Name = ResourceStringLibrary.GetDecodedText(1149294527, 757919874, 1511038881)
        Me.txtApellidoPaterno.ReadOnly = True
        Me.txtApellidoPaterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtApellidoPaterno.Size = New System.Drawing.Size(139, 22)
        Me.txtApellidoPaterno.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(12, 97)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = ResourceStringLibrary.GetDecodedText(1236527090, 757919926, 1511038857)
        Me.Label7.Size = New System.Drawing.Size(111, 17)
        Me.Label7.TabIndex = 146
        Me.Label7.Text = ResourceStringLibrary.GetDecodedText(348338027, 757919958, 1511038885)
        '
        'txtNombre
        '
        Me.txtNombre.BackColor = System.Drawing.SystemColors.Window
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(143, 62)
        Me.txtNombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNombre.MaxLength = 50
        Me.txtNombre.Name = ResourceStringLibrary.GetDecodedText(537317616, 757919936, 1511038871)
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNombre.Size = New System.Drawing.Size(220, 22)
        Me.txtNombre.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(12, 65)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = ResourceStringLibrary.GetDecodedText(2095130206, 757919988, 1511038857)
        Me.Label6.Size = New System.Drawing.Size(79, 17)
        Me.Label6.TabIndex = 146
        Me.Label6.Text = ResourceStringLibrary.GetDecodedText(1419862915, 757919968, 1511038865)
        '
        'txtCodigoEmpleado
        '
        Me.txtCodigoEmpleado.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoEmpleado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoEmpleado.Location = New System.Drawing.Point(143, 30)
        Me.txtCodigoEmpleado.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigoEmpleado.MaxLength = 10
        Me.txtCodigoEmpleado.Name = ResourceStringLibrary.GetDecodedText(543856697, 757920514, 1511038887)
        Me.txtCodigoEmpleado.ReadOnly = True
        Me.txtCodigoEmpleado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodigoEmpleado.Size = New System.Drawing.Size(220, 22)
        Me.txtCodigoEmpleado.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(12, 33)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = ResourceStringLibrary.GetDecodedText(334844404, 757920566, 1511038857)
        Me.Label5.Size = New System.Drawing.Size(52, 17)
        Me.Label5.TabIndex = 146
        Me.Label5.Text = ResourceStringLibrary.GetDecodedText(1191616173, 757920570, 1511038857)
        '
        'dgvEmpleadosSegunFiltro
        '
        Me.dgvEmpleadosSegunFiltro.AccessibleDescription = ResourceStringLibrary.GetDecodedText(583936147, 757920592, 1511038867)
        Me.dgvEmpleadosSegunFiltro.AllowUserToAddRows = False
        Me.dgvEmpleadosSegunFiltro.AllowUserToDeleteRows = False
        Me.dgvEmpleadosSegunFiltro.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleadosSegunFiltro.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmpleadosSegunFiltro.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosSegunFiltro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleadosSegunFiltro.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleadosSegunFiltro.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font(ResourceStringLibrary.GetDecodedText(1694780520, 757920632, 1511038893), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosSegunFiltro.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleadosSegunFiltro.ColumnHeadersHeight = 17
        Me.dgvEmpleadosSegunFiltro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font(ResourceStringLibrary.GetDecodedText(1994292578, 757920640, 1511038893), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleadosSegunFiltro.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleadosSegunFiltro.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleadosSegunFiltro.EnableHeadersVisualStyles = False
        Me.dgvEmpleadosSegunFiltro.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleadosSegunFiltro.Location = New System.Drawing.Point(8, 119)
        Me.dgvEmpleadosSegunFiltro.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvEmpleadosSegunFiltro.MultiSelect = False
        Me.dgvEmpleadosSegunFiltro.Name = ResourceStringLibrary.GetDecodedText(464763670, 757920726, 1511038891)
        Me.dgvEmpleadosSegunFiltro.ReadOnly = True
        Me.dgvEmpleadosSegunFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleadosSegunFiltro.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font(ResourceStringLibrary.GetDecodedText(1746406555, 757920766, 1511038893), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosSegunFiltro.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEmpleadosSegunFiltro.RowHeadersVisible = False
        Me.dgvEmpleadosSegunFiltro.RowHeadersWidth = 20
        Me.dgvEmpleadosSegunFiltro.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleadosSegunFiltro.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEmpleadosSegunFiltro.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosSegunFiltro.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceStringLibrary.GetDecodedText(35368086, 757920262, 1511038893), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleadosSegunFiltro.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleadosSegunFiltro.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleadosSegunFiltro.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosSegunFiltro.RowTemplate.Height = 17
        Me.dgvEmpleadosSegunFiltro.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleadosSegunFiltro.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosSegunFiltro.ShowCellToolTips = False
        Me.dgvEmpleadosSegunFiltro.Size = New System.Drawing.Size(436, 466)
        Me.dgvEmpleadosSegunFiltro.StandardTab = True
        Me.dgvEmpleadosSegunFiltro.TabIndex = 0
        '
        'LblDgvBack
        '
        Me.LblDgvBack.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LblDgvBack.Location = New System.Drawing.Point(13, 322)
        Me.LblDgvBack.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDgvBack.Name = ResourceStringLibrary.GetDecodedText(159286409, 757920306, 1511038865)
        Me.LblDgvBack.Size = New System.Drawing.Size(425, 28)
        Me.LblDgvBack.TabIndex = 139
        Me.LblDgvBack.Text = ResourceStringLibrary.GetDecodedText(1183890805, 757920326, 1511038889)
        Me.LblDgvBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblEtiquetaFiltroTipoPeriodo
        '
        Me.LblEtiquetaFiltroTipoPeriodo.AutoSize = True
        Me.LblEtiquetaFiltroTipoPeriodo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroTipoPeriodo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoPeriodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoPeriodo.Location = New System.Drawing.Point(4, 37)
        Me.LblEtiquetaFiltroTipoPeriodo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroTipoPeriodo.Name = ResourceStringLibrary.GetDecodedText(117695887, 757920414, 1511038909)
        Me.LblEtiquetaFiltroTipoPeriodo.Size = New System.Drawing.Size(112, 17)
        Me.LblEtiquetaFiltroTipoPeriodo.TabIndex = 139
        Me.LblEtiquetaFiltroTipoPeriodo.Text = ResourceStringLibrary.GetDecodedText(463742352, 757920446, 1511038885)
        '
        'LblHorarioSeleccionado
        '
        Me.LblHorarioSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblHorarioSeleccionado.Location = New System.Drawing.Point(331, 86)
        Me.LblHorarioSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblHorarioSeleccionado.Name = ResourceStringLibrary.GetDecodedText(1052238364, 757920450, 1511038889)
        Me.LblHorarioSeleccionado.Size = New System.Drawing.Size(153, 16)
        Me.LblHorarioSeleccionado.TabIndex = 139
        Me.LblHorarioSeleccionado.Text = ResourceStringLibrary.GetDecodedText(1014432163, 757920496, 1511038859)
        '
        'LblEtiquetaFiltroDepartamento
        '
        Me.LblEtiquetaFiltroDepartamento.AutoSize = True
        Me.LblEtiquetaFiltroDepartamento.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroDepartamento.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroDepartamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroDepartamento.Location = New System.Drawing.Point(276, 37)
        Me.LblEtiquetaFiltroDepartamento.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroDepartamento.Name = ResourceStringLibrary.GetDecodedText(680612451, 757918986, 1511038911)
        Me.LblEtiquetaFiltroDepartamento.Size = New System.Drawing.Size(54, 17)
        Me.LblEtiquetaFiltroDepartamento.TabIndex = 139
        Me.LblEtiquetaFiltroDepartamento.Text = ResourceStringLibrary.GetDecodedText(671084477, 757919032, 1511038859)
        '
        'LblDepartamentoSeleccionado
        '
        Me.LblDepartamentoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblDepartamentoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblDepartamentoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblDepartamentoSeleccionado.Location = New System.Drawing.Point(331, 37)
        Me.LblDepartamentoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDepartamentoSeleccionado.Name = ResourceStringLibrary.GetDecodedText(817150131, 757919094, 1511038899)
        Me.LblDepartamentoSeleccionado.Size = New System.Drawing.Size(149, 16)
        Me.LblDepartamentoSeleccionado.TabIndex = 139
        Me.LblDepartamentoSeleccionado.Text = ResourceStringLibrary.GetDecodedText(1937711360, 757919076, 1511038859)
        '
        'LblEtiquetaFiltroPuesto
        '
        Me.LblEtiquetaFiltroPuesto.AutoSize = True
        Me.LblEtiquetaFiltroPuesto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroPuesto.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroPuesto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroPuesto.Location = New System.Drawing.Point(276, 62)
        Me.LblEtiquetaFiltroPuesto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroPuesto.Name = ResourceStringLibrary.GetDecodedText(1972218383, 757919114, 1511038891)
        Me.LblEtiquetaFiltroPuesto.Size = New System.Drawing.Size(56, 17)
        Me.LblEtiquetaFiltroPuesto.TabIndex = 139
        Me.LblEtiquetaFiltroPuesto.Text = ResourceStringLibrary.GetDecodedText(23423973, 757919160, 1511038859)
        '
        'LblEstadoSeleccionado
        '
        Me.LblEstadoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEstadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblEstadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblEstadoSeleccionado.Location = New System.Drawing.Point(616, 86)
        Me.LblEstadoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEstadoSeleccionado.Name = ResourceStringLibrary.GetDecodedText(1638472302, 757919170, 1511038895)
        Me.LblEstadoSeleccionado.Size = New System.Drawing.Size(175, 16)
        Me.LblEstadoSeleccionado.TabIndex = 139
        Me.LblEstadoSeleccionado.Text = ResourceStringLibrary.GetDecodedText(83705431, 757919222, 1511038857)
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Location = New System.Drawing.Point(-1, 31)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = ResourceStringLibrary.GetDecodedText(1989049055, 757919226, 1511038857)
        Me.Label2.Size = New System.Drawing.Size(1003, 78)
        Me.Label2.TabIndex = 139
        '
        'LblTipoPeriodoSeleccionado
        '
        Me.LblTipoPeriodoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTipoPeriodoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoPeriodoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoPeriodoSeleccionado.Location = New System.Drawing.Point(115, 37)
        Me.LblTipoPeriodoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTipoPeriodoSeleccionado.Name = ResourceStringLibrary.GetDecodedText(1336676523, 757918774, 1511038897)
        Me.LblTipoPeriodoSeleccionado.Size = New System.Drawing.Size(149, 16)
        Me.LblTipoPeriodoSeleccionado.TabIndex = 139
        Me.LblTipoPeriodoSeleccionado.Text = ResourceStringLibrary.GetDecodedText(1382387028, 757918756, 1511038859)
        '
        'LblEtiquetaFiltroHorario
        '
        Me.LblEtiquetaFiltroHorario.AutoSize = True
        Me.LblEtiquetaFiltroHorario.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroHorario.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroHorario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroHorario.Location = New System.Drawing.Point(276, 86)
        Me.LblEtiquetaFiltroHorario.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroHorario.Name = ResourceStringLibrary.GetDecodedText(2052519059, 757918836, 1511038901)
        Me.LblEtiquetaFiltroHorario.Size = New System.Drawing.Size(59, 17)
        Me.LblEtiquetaFiltroHorario.TabIndex = 139
        Me.LblEtiquetaFiltroHorario.Text = ResourceStringLibrary.GetDecodedText(1968192831, 757918820, 1511038869)
        '
        'LblPuestoSeleccionado
        '
        Me.LblPuestoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblPuestoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPuestoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblPuestoSeleccionado.Location = New System.Drawing.Point(331, 62)
        Me.LblPuestoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPuestoSeleccionado.Name = ResourceStringLibrary.GetDecodedText(1291600755, 757918862, 1511038895)
        Me.LblPuestoSeleccionado.Size = New System.Drawing.Size(153, 16)
        Me.LblPuestoSeleccionado.TabIndex = 139
        Me.LblPuestoSeleccionado.Text = ResourceStringLibrary.GetDecodedText(499226527, 757918908, 1511038859)
        '
        'LblEtiquetaFiltroEstado
        '
        Me.LblEtiquetaFiltroEstado.AutoSize = True
        Me.LblEtiquetaFiltroEstado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroEstado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroEstado.Location = New System.Drawing.Point(492, 86)
        Me.LblEtiquetaFiltroEstado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroEstado.Name = ResourceStringLibrary.GetDecodedText(1410281958, 757918914, 1511038891)
        Me.LblEtiquetaFiltroEstado.Size = New System.Drawing.Size(56, 17)
        Me.LblEtiquetaFiltroEstado.TabIndex = 139
        Me.LblEtiquetaFiltroEstado.Text = ResourceStringLibrary.GetDecodedText(1157612758, 757918960, 1511038859)
        '
        'LblTipoEmpleadoSeleccionado
        '
        Me.LblTipoEmpleadoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTipoEmpleadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoEmpleadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoEmpleadoSeleccionado.Location = New System.Drawing.Point(616, 62)
        Me.LblTipoEmpleadoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTipoEmpleadoSeleccionado.Name = ResourceStringLibrary.GetDecodedText(642485750, 757919502, 1511038899)
        Me.LblTipoEmpleadoSeleccionado.Size = New System.Drawing.Size(175, 16)
        Me.LblTipoEmpleadoSeleccionado.TabIndex = 139
        Me.LblTipoEmpleadoSeleccionado.Text = ResourceStringLibrary.GetDecodedText(180417798, 757919548, 1511038859)
        '
        'LblEtiquetaFiltroTipoEmpleado
        '
        Me.LblEtiquetaFiltroTipoEmpleado.AutoSize = True
        Me.LblEtiquetaFiltroTipoEmpleado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroTipoEmpleado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoEmpleado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoEmpleado.Location = New System.Drawing.Point(492, 62)
        Me.LblEtiquetaFiltroTipoEmpleado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaFiltroTipoEmpleado.Name = ResourceStringLibrary.GetDecodedText(583488935, 757919606, 1511038911)
        Me.LblEtiquetaFiltroTipoEmpleado.Size = New System.Drawing.Size(126, 17)
        Me.LblEtiquetaFiltroTipoEmpleado.TabIndex = 139
        Me.LblEtiquetaFiltroTipoEmpleado.Text = ResourceStringLibrary.GetDecodedText(1597822118, 757919632, 1511038887)
        '
        'btnBusquedaCodigoF3
        '
        Me.btnBusquedaCodigoF3.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaCodigoF3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnBusquedaCodigoF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaCodigoF3.Location = New System.Drawing.Point(9, 592)
        Me.btnBusquedaCodigoF3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusquedaCodigoF3.Name = ResourceStringLibrary.GetDecodedText(1508698340, 757919678, 1511038883)
        Me.btnBusquedaCodigoF3.Size = New System.Drawing.Size(103, 28)
        Me.btnBusquedaCodigoF3.TabIndex = 19
        Me.btnBusquedaCodigoF3.Text = ResourceStringLibrary.GetDecodedText(724142853, 757919700, 1511038867)
        Me.btnBusquedaCodigoF3.UseVisualStyleBackColor = False
        '
        'btnBusquedaNombreF4
        '
        Me.btnBusquedaNombreF4.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNombreF4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnBusquedaNombreF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNombreF4.Location = New System.Drawing.Point(120, 592)
        Me.btnBusquedaNombreF4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusquedaNombreF4.Name = ResourceStringLibrary.GetDecodedText(1896180740, 757919730, 1511038883)
        Me.btnBusquedaNombreF4.Size = New System.Drawing.Size(113, 28)
        Me.btnBusquedaNombreF4.TabIndex = 20
        Me.btnBusquedaNombreF4.Text = ResourceStringLibrary.GetDecodedText(1991362459, 757919252, 1511038879)
        Me.btnBusquedaNombreF4.UseVisualStyleBackColor = False
        '
        'LblTiposDeHorarioSeleccionado
        '
        Me.LblTiposDeHorarioSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTiposDeHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTiposDeHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTiposDeHorarioSeleccionado.Location = New System.Drawing.Point(616, 37)
        Me.LblTiposDeHorarioSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTiposDeHorarioSeleccionado.Name = ResourceStringLibrary.GetDecodedText(949044058, 757919278, 1511038911)
        Me.LblTiposDeHorarioSeleccionado.Size = New System.Drawing.Size(175, 16)
        Me.LblTiposDeHorarioSeleccionado.TabIndex = 146
        Me.LblTiposDeHorarioSeleccionado.Text = ResourceStringLibrary.GetDecodedText(139950794, 757919324, 1511038859)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(492, 37)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = ResourceStringLibrary.GetDecodedText(1789258351, 757919298, 1511038859)
        Me.Label20.Size = New System.Drawing.Size(109, 17)
        Me.Label20.TabIndex = 147
        Me.Label20.Text = ResourceStringLibrary.GetDecodedText(426589563, 757919330, 1511038885)
        '
        'cmbTipoDeSueldoEmpleado1
        '
        Me.cmbTipoDeSueldoEmpleado1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDeSueldoEmpleado1.FormattingEnabled = True
        Me.cmbTipoDeSueldoEmpleado1.Items.AddRange(New Object() {ResourceStringLibrary.GetDecodedText(1100740533, 757919338, 1511038861), ResourceStringLibrary.GetDecodedText(1541710495, 757919386, 1511038869), ResourceStringLibrary.GetDecodedText(1606497016, 757919372, 1511038863)})
        Me.cmbTipoDeSueldoEmpleado1.Location = New System.Drawing.Point(440, 288)
        Me.cmbTipoDeSueldoEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipoDeSueldoEmpleado1.Name = ResourceStringLibrary.GetDecodedText(279450168, 757919452, 1511038901)
        Me.cmbTipoDeSueldoEmpleado1.Size = New System.Drawing.Size(68, 24)
        Me.cmbTipoDeSueldoEmpleado1.TabIndex = 12
        Me.cmbTipoDeSueldoEmpleado1.Visible = False
        '
        'cmbTipoDeEmpleado1
        '
        Me.cmbTipoDeEmpleado1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDeEmpleado1.FormattingEnabled = True
        Me.cmbTipoDeEmpleado1.Items.AddRange(New Object() {ResourceStringLibrary.GetDecodedText(267886110, 757919438, 1511038871), ResourceStringLibrary.GetDecodedText(231703096, 757919456, 1511038879)})
        Me.cmbTipoDeEmpleado1.Location = New System.Drawing.Point(203, 288)
        Me.cmbTipoDeEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipoDeEmpleado1.Name = ResourceStringLibrary.GetDecodedText(1673717400, 757917964, 1511038881)
        Me.cmbTipoDeEmpleado1.Size = New System.Drawing.Size(79, 24)
        Me.cmbTipoDeEmpleado1.TabIndex = 11
        Me.cmbTipoDeEmpleado1.Visible = False
        '
        'cmbPuestoEmpleado1
        '
        Me.cmbPuestoEmpleado1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPuestoEmpleado1.FormattingEnabled = True
        Me.cmbPuestoEmpleado1.Location = New System.Drawing.Point(304, 257)
        Me.cmbPuestoEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPuestoEmpleado1.Name = ResourceStringLibrary.GetDecodedText(1686229080, 757917992, 1511038881)
        Me.cmbPuestoEmpleado1.Size = New System.Drawing.Size(204, 24)
        Me.cmbPuestoEmpleado1.TabIndex = 9
        Me.cmbPuestoEmpleado1.Visible = False
        '
        'cmbDepartamentoEmpleado1
        '
        Me.cmbDepartamentoEmpleado1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDepartamentoEmpleado1.FormattingEnabled = True
        Me.cmbDepartamentoEmpleado1.Location = New System.Drawing.Point(304, 224)
        Me.cmbDepartamentoEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDepartamentoEmpleado1.Name = ResourceStringLibrary.GetDecodedText(1622609105, 757918072, 1511038901)
        Me.cmbDepartamentoEmpleado1.Size = New System.Drawing.Size(204, 24)
        Me.cmbDepartamentoEmpleado1.TabIndex = 8
        Me.cmbDepartamentoEmpleado1.Visible = False
        '
        'cmbTipoPeriodoEmpleado1
        '
        Me.cmbTipoPeriodoEmpleado1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoPeriodoEmpleado1.FormattingEnabled = True
        Me.cmbTipoPeriodoEmpleado1.Location = New System.Drawing.Point(304, 128)
        Me.cmbTipoPeriodoEmpleado1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipoPeriodoEmpleado1.Name = ResourceStringLibrary.GetDecodedText(519723870, 757918094, 1511038891)
        Me.cmbTipoPeriodoEmpleado1.Size = New System.Drawing.Size(204, 24)
        Me.cmbTipoPeriodoEmpleado1.TabIndex = 5
        Me.cmbTipoPeriodoEmpleado1.Visible = False
        '
        'btnEliminarFoto
        '
        Me.btnEliminarFoto.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEliminarFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminarFoto.Image = My.Resources.photo_delete2
        Me.btnEliminarFoto.Location = New System.Drawing.Point(440, 57)
        Me.btnEliminarFoto.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEliminarFoto.Name = ResourceStringLibrary.GetDecodedText(1529921936, 757918124, 1511038875)
        Me.btnEliminarFoto.Size = New System.Drawing.Size(69, 32)
        Me.btnEliminarFoto.TabIndex = 21
        Me.btnEliminarFoto.UseVisualStyleBackColor = True
        '
        'btnAsignarFoto
        '
        Me.btnAsignarFoto.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAsignarFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAsignarFoto.Image = My.Resources.photo_add2
        Me.btnAsignarFoto.Location = New System.Drawing.Point(372, 57)
        Me.btnAsignarFoto.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAsignarFoto.Name = ResourceStringLibrary.GetDecodedText(1323517655, 757918144, 1511038873)
        Me.btnAsignarFoto.Size = New System.Drawing.Size(69, 32)
        Me.btnAsignarFoto.TabIndex = 20
        Me.btnAsignarFoto.UseVisualStyleBackColor = True
        '
        'txtInicialesRFC
        '
        Me.txtInicialesRFC.BackColor = System.Drawing.SystemColors.Window
        Me.txtInicialesRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInicialesRFC.Location = New System.Drawing.Point(139, 30)
        Me.txtInicialesRFC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInicialesRFC.MaxLength = 4
        Me.txtInicialesRFC.Name = ResourceStringLibrary.GetDecodedText(2002820517, 757918182, 1511038875)
        Me.txtInicialesRFC.ReadOnly = True
        Me.txtInicialesRFC.Size = New System.Drawing.Size(59, 22)
        Me.txtInicialesRFC.TabIndex = 1
        '
        'lblAplicaEnChecador
        '
        Me.lblAplicaEnChecador.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblAplicaEnChecador.Font = New System.Drawing.Font(ResourceStringLibrary.GetDecodedText(614735515, 757917710, 1511038893), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAplicaEnChecador.ForeColor = System.Drawing.Color.Red
        Me.lblAplicaEnChecador.Location = New System.Drawing.Point(12, 443)
        Me.lblAplicaEnChecador.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAplicaEnChecador.Name = ResourceStringLibrary.GetDecodedText(1370049711, 757917780, 1511038883)
        Me.lblAplicaEnChecador.Size = New System.Drawing.Size(493, 20)
        Me.lblAplicaEnChecador.TabIndex = 166
        Me.lblAplicaEnChecador.Text = ResourceStringLibrary.GetDecodedText(1389904230, 757917842, 1511038915)
        Me.lblAplicaEnChecador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStatusEmpleadoPic
        '
        Me.LblStatusEmpleadoPic.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusEmpleadoPic.Image = My.Resources.accept
        Me.LblStatusEmpleadoPic.Location = New System.Drawing.Point(340, 5)
        Me.LblStatusEmpleadoPic.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStatusEmpleadoPic.Name = ResourceStringLibrary.GetDecodedText(1641983479, 757917882, 1511038893)
        Me.LblStatusEmpleadoPic.Size = New System.Drawing.Size(27, 20)
        Me.LblStatusEmpleadoPic.TabIndex = 163
        Me.LblStatusEmpleadoPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStatusEmpleado
        '
        Me.LblStatusEmpleado.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusEmpleado.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblStatusEmpleado.Location = New System.Drawing.Point(257, 6)
        Me.LblStatusEmpleado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStatusEmpleado.Name = ResourceStringLibrary.GetDecodedText(1486067579, 757917892, 1511038887)
        Me.LblStatusEmpleado.Size = New System.Drawing.Size(76, 18)
        Me.LblStatusEmpleado.TabIndex = 164
        Me.LblStatusEmpleado.Text = ResourceStringLibrary.GetDecodedText(2084445788, 757917898, 1511038859)
        Me.LblStatusEmpleado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbPrivilegio1
        '
        Me.cmbPrivilegio1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrivilegio1.FormattingEnabled = True
        Me.cmbPrivilegio1.Items.AddRange(New Object() {ResourceStringLibrary.GetDecodedText(1896754700, 757917944, 1511038859), ResourceStringLibrary.GetDecodedText(773663483, 757918482, 1511038879)})
        Me.cmbPrivilegio1.Location = New System.Drawing.Point(429, 417)
        Me.cmbPrivilegio1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPrivilegio1.Name = ResourceStringLibrary.GetDecodedText(217914416, 757918518, 1511038873)
        Me.cmbPrivilegio1.Size = New System.Drawing.Size(79, 24)
        Me.cmbPrivilegio1.TabIndex = 19
        Me.cmbPrivilegio1.Visible = False
        '
        'txtPrivilegio1
        '
        Me.txtPrivilegio1.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrivilegio1.Location = New System.Drawing.Point(352, 417)
        Me.txtPrivilegio1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrivilegio1.MaxLength = 5
        Me.txtPrivilegio1.Name = ResourceStringLibrary.GetDecodedText(1723416341, 757918506, 1511038873)
        Me.txtPrivilegio1.ReadOnly = True
        Me.txtPrivilegio1.Size = New System.Drawing.Size(156, 22)
        Me.txtPrivilegio1.TabIndex = 19
        Me.txtPrivilegio1.WordWrap = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(199, 421)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = ResourceStringLibrary.GetDecodedText(2134167427, 757918552, 1511038859)
        Me.Label22.Size = New System.Drawing.Size(154, 17)
        Me.Label22.TabIndex = 156
        Me.Label22.Text = ResourceStringLibrary.GetDecodedText(1267821903, 757918568, 1511038901)
        '
        'lblIdEmpleadoRegistrado
        '
        Me.lblIdEmpleadoRegistrado.Font = New System.Drawing.Font(ResourceStringLibrary.GetDecodedText(1203505352, 757918640, 1511038893), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdEmpleadoRegistrado.ForeColor = System.Drawing.Color.Black
        Me.lblIdEmpleadoRegistrado.Location = New System.Drawing.Point(139, 5)
        Me.lblIdEmpleadoRegistrado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIdEmpleadoRegistrado.Name = ResourceStringLibrary.GetDecodedText(841895314, 757918662, 1511038891)
        Me.lblIdEmpleadoRegistrado.Size = New System.Drawing.Size(124, 17)
        Me.lblIdEmpleadoRegistrado.TabIndex = 154
        Me.lblIdEmpleadoRegistrado.Text = ResourceStringLibrary.GetDecodedText(259226959, 757918656, 1511038855)
        Me.lblIdEmpleadoRegistrado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmpresaDelEmpleado
        '
        Me.txtEmpresaDelEmpleado.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmpresaDelEmpleado.Location = New System.Drawing.Point(116, 385)
        Me.txtEmpresaDelEmpleado.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmpresaDelEmpleado.MaxLength = 10
        Me.txtEmpresaDelEmpleado.Name = ResourceStringLibrary.GetDecodedText(294117381, 757918698, 1511038895)
        Me.txtEmpresaDelEmpleado.ReadOnly = True
        Me.txtEmpresaDelEmpleado.Size = New System.Drawing.Size(17, 22)
        Me.txtEmpresaDelEmpleado.TabIndex = 18
        Me.txtEmpresaDelEmpleado.Visible = False
        Me.txtEmpresaDelEmpleado.WordWrap = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(9, 34)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = ResourceStringLibrary.GetDecodedText(1483065067, 757918232, 1511038859)
        Me.Label18.Size = New System.Drawing.Size(35, 17)
        Me.Label18.TabIndex = 151
        Me.Label18.Text = ResourceStringLibrary.GetDecodedText(137797207, 757918214, 1511038851)
        '
        'lblEtiquetaIdEmpReg
        '
        Me.lblEtiquetaIdEmpReg.Font = New System.Drawing.Font(ResourceStringLibrary.GetDecodedText(1625605260, 757918254, 1511038893), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtiquetaIdEmpReg.ForeColor = System.Drawing.Color.Black
        Me.lblEtiquetaIdEmpReg.Location = New System.Drawing.Point(13, 6)
        Me.lblEtiquetaIdEmpReg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEtiquetaIdEmpReg.Name = ResourceStringLibrary.GetDecodedText(886818895, 757918324, 1511038883)
        Me.lblEtiquetaIdEmpReg.Size = New System.Drawing.Size(39, 17)
        Me.lblEtiquetaIdEmpReg.TabIndex = 149
        Me.lblEtiquetaIdEmpReg.Text = ResourceStringLibrary.GetDecodedText(2007966467, 757918322, 1511038851)
        Me.lblEtiquetaIdEmpReg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBusquedaPinF5
        '
        Me.btnBusquedaPinF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPinF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnBusquedaPinF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPinF5.Location = New System.Drawing.Point(241, 592)
        Me.btnBusquedaPinF5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusquedaPinF5.Name = ResourceStringLibrary.GetDecodedText(400941152, 757918354, 1511038885)
        Me.btnBusquedaPinF5.Size = New System.Drawing.Size(103, 28)
        Me.btnBusquedaPinF5.TabIndex = 21
        Me.btnBusquedaPinF5.Text = ResourceStringLibrary.GetDecodedText(629470272, 757918338, 1511038869)
        Me.btnBusquedaPinF5.UseVisualStyleBackColor = False
        '
        'btnFotografia
        '
        Me.btnFotografia.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFotografia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFotografia.Enabled = False
        Me.btnFotografia.Location = New System.Drawing.Point(832, 54)
        Me.btnFotografia.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFotografia.Name = ResourceStringLibrary.GetDecodedText(680486852, 757918372, 1511038879)
        Me.btnFotografia.Size = New System.Drawing.Size(139, 148)
        Me.btnFotografia.TabIndex = 157
        Me.btnFotografia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFotografia.UseVisualStyleBackColor = False
        '
        'txtSueldoDiario
        '
        Me.txtSueldoDiario.BackColor = System.Drawing.Color.White
        Me.txtSueldoDiario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSueldoDiario.Location = New System.Drawing.Point(143, 321)
        Me.txtSueldoDiario.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSueldoDiario.Name = ResourceStringLibrary.GetDecodedText(1743128976, 757918426, 1511038875)
        Me.txtSueldoDiario.ReadOnly = True
        Me.txtSueldoDiario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSueldoDiario.Size = New System.Drawing.Size(91, 22)
        Me.txtSueldoDiario.TabIndex = 13
        '
        'txtIdHorarioMaestro
        '
        Me.txtIdHorarioMaestro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdHorarioMaestro.Enabled = False
        Me.txtIdHorarioMaestro.Location = New System.Drawing.Point(429, 592)
        Me.txtIdHorarioMaestro.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIdHorarioMaestro.Name = ResourceStringLibrary.GetDecodedText(1236614560, 757918432, 1511038883)
        Me.txtIdHorarioMaestro.ReadOnly = True
        Me.txtIdHorarioMaestro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIdHorarioMaestro.Size = New System.Drawing.Size(17, 22)
        Me.txtIdHorarioMaestro.TabIndex = 170
        Me.txtIdHorarioMaestro.TabStop = False
        Me.txtIdHorarioMaestro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdHorarioMaestro.Visible = False
        '
        'txtIdEmpleado
        '
        Me.txtIdEmpleado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdEmpleado.Enabled = False
        Me.txtIdEmpleado.Location = New System.Drawing.Point(349, 592)
        Me.txtIdEmpleado.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIdEmpleado.Name = ResourceStringLibrary.GetDecodedText(1164823257, 757916954, 1511038879)
        Me.txtIdEmpleado.ReadOnly = True
        Me.txtIdEmpleado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIdEmpleado.Size = New System.Drawing.Size(17, 22)
        Me.txtIdEmpleado.TabIndex = 171
        Me.txtIdEmpleado.TabStop = False
        Me.txtIdEmpleado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdEmpleado.Visible = False
        '
        'txtStatusEmpleadoMnemonico
        '
        Me.txtStatusEmpleadoMnemonico.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStatusEmpleadoMnemonico.Enabled = False
        Me.txtStatusEmpleadoMnemonico.Location = New System.Drawing.Point(391, 592)
        Me.txtStatusEmpleadoMnemonico.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatusEmpleadoMnemonico.Name = ResourceStringLibrary.GetDecodedText(176238229, 757917014, 1511038897)
        Me.txtStatusEmpleadoMnemonico.ReadOnly = True
        Me.txtStatusEmpleadoMnemonico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatusEmpleadoMnemonico.Size = New System.Drawing.Size(17, 22)
        Me.txtStatusEmpleadoMnemonico.TabIndex = 173
        Me.txtStatusEmpleadoMnemonico.TabStop = False
        Me.txtStatusEmpleadoMnemonico.Visible = False
        '
        'txtNombreLargo
        '
        Me.txtNombreLargo.Enabled = False
        Me.txtNombreLargo.Location = New System.Drawing.Point(369, 592)
        Me.txtNombreLargo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNombreLargo.Name = ResourceStringLibrary.GetDecodedText(2128344040, 757917002, 1511038873)
        Me.txtNombreLargo.ReadOnly = True
        Me.txtNombreLargo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNombreLargo.Size = New System.Drawing.Size(19, 22)
        Me.txtNombreLargo.TabIndex = 172
        Me.txtNombreLargo.TabStop = False
        Me.txtNombreLargo.Visible = False
        '
        'tcDatos
        '
        Me.tcDatos.Controls.Add(Me.tpDatosEmpresa)
        Me.tcDatos.Controls.Add(Me.tpDatosPersonal)
        Me.tcDatos.Location = New System.Drawing.Point(455, 119)
        Me.tcDatos.Margin = New System.Windows.Forms.Padding(4)
        Me.tcDatos.Name = ResourceStringLibrary.GetDecodedText(1294616593, 757917048, 1511038859)
        Me.tcDatos.SelectedIndex = 0
        Me.tcDatos.Size = New System.Drawing.Size(537, 501)
        Me.tcDatos.TabIndex = 22
        '
        'tpDatosEmpresa
        '
        Me.tpDatosEmpresa.Controls.Add(Me.cmbArea1)
        Me.tpDatosEmpresa.Controls.Add(Me.cmbHorarioEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.cmbCentroCostos1)
        Me.tpDatosEmpresa.Controls.Add(Me.txtSueldoDiario)
        Me.tpDatosEmpresa.Controls.Add(Me.cmbZonaSalarial1)
        Me.tpDatosEmpresa.Controls.Add(Me.Label36)
        Me.tpDatosEmpresa.Controls.Add(Me.txtZonaSalarial1)
        Me.tpDatosEmpresa.Controls.Add(Me.Label35)
        Me.tpDatosEmpresa.Controls.Add(Me.txtRegistroPatronal)
        Me.tpDatosEmpresa.Controls.Add(Me.Label34)
        Me.tpDatosEmpresa.Controls.Add(Me.txtSueldoIntegrado)
        Me.tpDatosEmpresa.Controls.Add(Me.Label33)
        Me.tpDatosEmpresa.Controls.Add(Me.txtCentroCostos1)
        Me.tpDatosEmpresa.Controls.Add(Me.Label32)
        Me.tpDatosEmpresa.Controls.Add(Me.txtArea1)
        Me.tpDatosEmpresa.Controls.Add(Me.Label31)
        Me.tpDatosEmpresa.Controls.Add(Me.cmbTipoDeSueldoEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.cmbTipoDeEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.Label4)
        Me.tpDatosEmpresa.Controls.Add(Me.cmbPuestoEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.cmbDepartamentoEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.Label12)
        Me.tpDatosEmpresa.Controls.Add(Me.cmbTipoPeriodoEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.Label13)
        Me.tpDatosEmpresa.Controls.Add(Me.btnEliminarFoto)
        Me.tpDatosEmpresa.Controls.Add(Me.txtDepartamentoEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.btnAsignarFoto)
        Me.tpDatosEmpresa.Controls.Add(Me.txtTipoPeriodoEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.Label11)
        Me.tpDatosEmpresa.Controls.Add(Me.lblAplicaEnChecador)
        Me.tpDatosEmpresa.Controls.Add(Me.Label14)
        Me.tpDatosEmpresa.Controls.Add(Me.LblStatusEmpleadoPic)
        Me.tpDatosEmpresa.Controls.Add(Me.LblStatusEmpleado)
        Me.tpDatosEmpresa.Controls.Add(Me.txtTipoDeEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.cmbPrivilegio1)
        Me.tpDatosEmpresa.Controls.Add(Me.txtPrivilegio1)
        Me.tpDatosEmpresa.Controls.Add(Me.Label22)
        Me.tpDatosEmpresa.Controls.Add(Me.lblIdEmpleadoRegistrado)
        Me.tpDatosEmpresa.Controls.Add(Me.Label15)
        Me.tpDatosEmpresa.Controls.Add(Me.txtEmpresaDelEmpleado)
        Me.tpDatosEmpresa.Controls.Add(Me.txtPuestoEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.lblEtiquetaIdEmpReg)
        Me.tpDatosEmpresa.Controls.Add(Me.Label16)
        Me.tpDatosEmpresa.Controls.Add(Me.Label5)
        Me.tpDatosEmpresa.Controls.Add(Me.txtApellidoMaterno)
        Me.tpDatosEmpresa.Controls.Add(Me.txtPasswordPersonalizado)
        Me.tpDatosEmpresa.Controls.Add(Me.txtTipoDeSueldoEmpleado1)
        Me.tpDatosEmpresa.Controls.Add(Me.txtCodigoEmpleado)
        Me.tpDatosEmpresa.Controls.Add(Me.Label8)
        Me.tpDatosEmpresa.Controls.Add(Me.Label6)
        Me.tpDatosEmpresa.Controls.Add(Me.txtNombre)
        Me.tpDatosEmpresa.Controls.Add(Me.txtApellidoPaterno)
        Me.tpDatosEmpresa.Controls.Add(Me.Label7)
        Me.tpDatosEmpresa.Controls.Add(Me.txtHorarioEmpleado1)
        Me.tpDatosEmpresa.Location = New System.Drawing.Point(4, 25)
        Me.tpDatosEmpresa.Margin = New System.Windows.Forms.Padding(4)
        Me.tpDatosEmpresa.Name = ResourceStringLibrary.GetDecodedText(11686933, 757917084, 1511038873)
        Me.tpDatosEmpresa.Padding = New System.Windows.Forms.Padding(4)
        Me.tpDatosEmpresa.Size = New System.Drawing.Size(529, 472)
        Me.tpDatosEmpresa.TabIndex = 0
        Me.tpDatosEmpresa.Text = ResourceStringLibrary.GetDecodedText(239480211, 757917112, 1511038881)
        Me.tpDatosEmpresa.UseVisualStyleBackColor = True
        '
        'cmbArea1
        '
        Me.cmbArea1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbArea1.FormattingEnabled = True
        Me.cmbArea1.ItemHeight = 16
        Me.cmbArea1.Location = New System.Drawing.Point(304, 160)
        Me.cmbArea1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbArea1.MaxDropDownItems = 5
        Me.cmbArea1.MaxLength = 40
        Me.cmbArea1.Name = ResourceStringLibrary.GetDecodedText(1915169789, 757917096, 1511038869)
        Me.cmbArea1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbArea1.Size = New System.Drawing.Size(204, 24)
        Me.cmbArea1.Sorted = True
        Me.cmbArea1.TabIndex = 179
        Me.cmbArea1.Visible = False
        '
        'cmbCentroCostos1
        '
        Me.cmbCentroCostos1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentroCostos1.FormattingEnabled = True
        Me.cmbCentroCostos1.Location = New System.Drawing.Point(304, 191)
        Me.cmbCentroCostos1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCentroCostos1.Name = ResourceStringLibrary.GetDecodedText(455767160, 757917128, 1511038885)
        Me.cmbCentroCostos1.Size = New System.Drawing.Size(204, 24)
        Me.cmbCentroCostos1.TabIndex = 7
        Me.cmbCentroCostos1.Visible = False
        '
        'cmbZonaSalarial1
        '
        Me.cmbZonaSalarial1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZonaSalarial1.FormattingEnabled = True
        Me.cmbZonaSalarial1.Items.AddRange(New Object() {ResourceStringLibrary.GetDecodedText(273534336, 757917130, 1511038855), ResourceStringLibrary.GetDecodedText(1055625563, 757917172, 1511038855), ResourceStringLibrary.GetDecodedText(257680659, 757917174, 1511038855)})
        Me.cmbZonaSalarial1.Location = New System.Drawing.Point(440, 352)
        Me.cmbZonaSalarial1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbZonaSalarial1.Name = ResourceStringLibrary.GetDecodedText(1264858492, 757916694, 1511038885)
        Me.cmbZonaSalarial1.Size = New System.Drawing.Size(68, 24)
        Me.cmbZonaSalarial1.TabIndex = 16
        Me.cmbZonaSalarial1.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(304, 357)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = ResourceStringLibrary.GetDecodedText(1293503160, 757916676, 1511038859)
        Me.Label36.Size = New System.Drawing.Size(90, 17)
        Me.Label36.TabIndex = 178
        Me.Label36.Text = ResourceStringLibrary.GetDecodedText(1955255873, 757916734, 1511038879)
        '
        'txtZonaSalarial1
        '
        Me.txtZonaSalarial1.BackColor = System.Drawing.SystemColors.Window
        Me.txtZonaSalarial1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtZonaSalarial1.Location = New System.Drawing.Point(401, 353)
        Me.txtZonaSalarial1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZonaSalarial1.Name = ResourceStringLibrary.GetDecodedText(466504612, 757916766, 1511038885)
        Me.txtZonaSalarial1.ReadOnly = True
        Me.txtZonaSalarial1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZonaSalarial1.Size = New System.Drawing.Size(107, 22)
        Me.txtZonaSalarial1.TabIndex = 16
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(12, 357)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = ResourceStringLibrary.GetDecodedText(357288308, 757916748, 1511038859)
        Me.Label35.Size = New System.Drawing.Size(117, 17)
        Me.Label35.TabIndex = 176
        Me.Label35.Text = ResourceStringLibrary.GetDecodedText(1573801772, 757916782, 1511038887)
        '
        'txtRegistroPatronal
        '
        Me.txtRegistroPatronal.BackColor = System.Drawing.SystemColors.Window
        Me.txtRegistroPatronal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRegistroPatronal.Location = New System.Drawing.Point(143, 353)
        Me.txtRegistroPatronal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRegistroPatronal.MaxLength = 30
        Me.txtRegistroPatronal.Name = ResourceStringLibrary.GetDecodedText(87691241, 757916852, 1511038883)
        Me.txtRegistroPatronal.ReadOnly = True
        Me.txtRegistroPatronal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRegistroPatronal.Size = New System.Drawing.Size(152, 22)
        Me.txtRegistroPatronal.TabIndex = 15
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(256, 325)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = ResourceStringLibrary.GetDecodedText(203358646, 757916858, 1511038859)
        Me.Label34.Size = New System.Drawing.Size(155, 17)
        Me.Label34.TabIndex = 174
        Me.Label34.Text = ResourceStringLibrary.GetDecodedText(2093069507, 757916872, 1511038891)
        '
        'txtSueldoIntegrado
        '
        Me.txtSueldoIntegrado.BackColor = System.Drawing.SystemColors.Window
        Me.txtSueldoIntegrado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSueldoIntegrado.Location = New System.Drawing.Point(417, 321)
        Me.txtSueldoIntegrado.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSueldoIntegrado.Name = ResourceStringLibrary.GetDecodedText(1576674505, 757917460, 1511038881)
        Me.txtSueldoIntegrado.ReadOnly = True
        Me.txtSueldoIntegrado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSueldoIntegrado.Size = New System.Drawing.Size(91, 22)
        Me.txtSueldoIntegrado.TabIndex = 14
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(12, 325)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = ResourceStringLibrary.GetDecodedText(1324016648, 757917466, 1511038859)
        Me.Label33.Size = New System.Drawing.Size(91, 17)
        Me.Label33.TabIndex = 172
        Me.Label33.Text = ResourceStringLibrary.GetDecodedText(1913830436, 757917500, 1511038879)
        '
        'txtCentroCostos1
        '
        Me.txtCentroCostos1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCentroCostos1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCentroCostos1.Location = New System.Drawing.Point(143, 192)
        Me.txtCentroCostos1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCentroCostos1.MaxLength = 50
        Me.txtCentroCostos1.Name = ResourceStringLibrary.GetDecodedText(1596603194, 757917532, 1511038885)
        Me.txtCentroCostos1.ReadOnly = True
        Me.txtCentroCostos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCentroCostos1.Size = New System.Drawing.Size(365, 22)
        Me.txtCentroCostos1.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(12, 196)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = ResourceStringLibrary.GetDecodedText(705752568, 757917506, 1511038859)
        Me.Label32.Size = New System.Drawing.Size(115, 17)
        Me.Label32.TabIndex = 170
        Me.Label32.Text = ResourceStringLibrary.GetDecodedText(469702778, 757917538, 1511038885)
        '
        'txtArea1
        '
        Me.txtArea1.BackColor = System.Drawing.SystemColors.Window
        Me.txtArea1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArea1.Location = New System.Drawing.Point(143, 161)
        Me.txtArea1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtArea1.MaxLength = 50
        Me.txtArea1.Name = ResourceStringLibrary.GetDecodedText(1841923642, 757917586, 1511038869)
        Me.txtArea1.ReadOnly = True
        Me.txtArea1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArea1.Size = New System.Drawing.Size(365, 22)
        Me.txtArea1.TabIndex = 6
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(12, 165)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = ResourceStringLibrary.GetDecodedText(1163467226, 757917568, 1511038859)
        Me.Label31.Size = New System.Drawing.Size(38, 17)
        Me.Label31.TabIndex = 168
        Me.Label31.Text = ResourceStringLibrary.GetDecodedText(383547671, 757917576, 1511038861)
        '
        'tpDatosPersonal
        '
        Me.tpDatosPersonal.Controls.Add(Me.TextBox_CorreoElectronico)
        Me.tpDatosPersonal.Controls.Add(Me.Label_CorreoElectronico)
        Me.tpDatosPersonal.Controls.Add(Me.mtxtCelular)
        Me.tpDatosPersonal.Controls.Add(Me.mtxtTelefono)
        Me.tpDatosPersonal.Controls.Add(Me.cmbSexo1)
        Me.tpDatosPersonal.Controls.Add(Me.cmbEstadoCivil1)
        Me.tpDatosPersonal.Controls.Add(Me.dtpFechaNac)
        Me.tpDatosPersonal.Controls.Add(Me.txtAfore)
        Me.tpDatosPersonal.Controls.Add(Me.Label30)
        Me.tpDatosPersonal.Controls.Add(Me.txtNombreMadre)
        Me.tpDatosPersonal.Controls.Add(Me.Label29)
        Me.tpDatosPersonal.Controls.Add(Me.txtNombrePadre)
        Me.tpDatosPersonal.Controls.Add(Me.Label28)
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
        Me.tpDatosPersonal.Controls.Add(Me.txtCurpF)
        Me.tpDatosPersonal.Controls.Add(Me.txtCURPFecha)
        Me.tpDatosPersonal.Controls.Add(Me.txtInicialesCurp)
        Me.tpDatosPersonal.Controls.Add(Me.txtHomoClave)
        Me.tpDatosPersonal.Controls.Add(Me.txtRFCFecha)
        Me.tpDatosPersonal.Controls.Add(Me.Label1)
        Me.tpDatosPersonal.Controls.Add(Me.txtDireccion)
        Me.tpDatosPersonal.Controls.Add(Me.Label9)
        Me.tpDatosPersonal.Controls.Add(Me.Label10)
        Me.tpDatosPersonal.Controls.Add(Me.txtCodigoPostal)
        Me.tpDatosPersonal.Controls.Add(Me.txtPoblacion)
        Me.tpDatosPersonal.Controls.Add(Me.Label17)
        Me.tpDatosPersonal.Controls.Add(Me.txtInicialesRFC)
        Me.tpDatosPersonal.Controls.Add(Me.Label18)
        Me.tpDatosPersonal.Location = New System.Drawing.Point(4, 25)
        Me.tpDatosPersonal.Margin = New System.Windows.Forms.Padding(4)
        Me.tpDatosPersonal.Name = ResourceStringLibrary.GetDecodedText(816018194, 757917614, 1511038875)
        Me.tpDatosPersonal.Padding = New System.Windows.Forms.Padding(4)
        Me.tpDatosPersonal.Size = New System.Drawing.Size(529, 472)
        Me.tpDatosPersonal.TabIndex = 1
        Me.tpDatosPersonal.Text = ResourceStringLibrary.GetDecodedText(348288752, 757917646, 1511038885)
        Me.tpDatosPersonal.UseVisualStyleBackColor = True
        '
        'TextBox_CorreoElectronico
        '
        Me.TextBox_CorreoElectronico.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_CorreoElectronico.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_CorreoElectronico.Location = New System.Drawing.Point(139, 336)
        Me.TextBox_CorreoElectronico.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_CorreoElectronico.MaxLength = 60
        Me.TextBox_CorreoElectronico.Name = ResourceStringLibrary.GetDecodedText(1709367168, 757917208, 1511038903)
        Me.TextBox_CorreoElectronico.ReadOnly = True
        Me.TextBox_CorreoElectronico.Size = New System.Drawing.Size(367, 22)
        Me.TextBox_CorreoElectronico.TabIndex = 179
        '
        'Label_CorreoElectronico
        '
        Me.Label_CorreoElectronico.AutoSize = True
        Me.Label_CorreoElectronico.BackColor = System.Drawing.Color.Transparent
        Me.Label_CorreoElectronico.Location = New System.Drawing.Point(11, 340)
        Me.Label_CorreoElectronico.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_CorreoElectronico.Name = ResourceStringLibrary.GetDecodedText(821316221, 757917230, 1511038891)
        Me.Label_CorreoElectronico.Size = New System.Drawing.Size(125, 17)
        Me.Label_CorreoElectronico.TabIndex = 178
        Me.Label_CorreoElectronico.Text = ResourceStringLibrary.GetDecodedText(578439469, 757917258, 1511038881)
        '
        'mtxtCelular
        '
        Me.mtxtCelular.BackColor = System.Drawing.Color.White
        Me.mtxtCelular.Location = New System.Drawing.Point(368, 304)
        Me.mtxtCelular.Margin = New System.Windows.Forms.Padding(4)
        Me.mtxtCelular.Name = ResourceStringLibrary.GetDecodedText(1836735895, 757917280, 1511038867)
        Me.mtxtCelular.ReadOnly = True
        Me.mtxtCelular.Size = New System.Drawing.Size(137, 22)
        Me.mtxtCelular.TabIndex = 17
        Me.mtxtCelular.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mtxtTelefono
        '
        Me.mtxtTelefono.BackColor = System.Drawing.Color.White
        Me.mtxtTelefono.Location = New System.Drawing.Point(139, 304)
        Me.mtxtTelefono.Margin = New System.Windows.Forms.Padding(4)
        Me.mtxtTelefono.Name = ResourceStringLibrary.GetDecodedText(277807802, 757917336, 1511038877)
        Me.mtxtTelefono.PromptChar = " "c
        Me.mtxtTelefono.ReadOnly = True
        Me.mtxtTelefono.Size = New System.Drawing.Size(157, 22)
        Me.mtxtTelefono.TabIndex = 16
        Me.mtxtTelefono.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'cmbSexo1
        '
        Me.cmbSexo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSexo1.FormattingEnabled = True
        Me.cmbSexo1.Items.AddRange(New Object() {ResourceStringLibrary.GetDecodedText(1058507622, 757917320, 1511038869), ResourceStringLibrary.GetDecodedText(1719333975, 757917370, 1511038871)})
        Me.cmbSexo1.Location = New System.Drawing.Point(429, 251)
        Me.cmbSexo1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSexo1.Name = ResourceStringLibrary.GetDecodedText(1612896245, 757917354, 1511038869)
        Me.cmbSexo1.Size = New System.Drawing.Size(76, 24)
        Me.cmbSexo1.TabIndex = 15
        Me.cmbSexo1.Visible = False
        '
        'cmbEstadoCivil1
        '
        Me.cmbEstadoCivil1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstadoCivil1.FormattingEnabled = True
        Me.cmbEstadoCivil1.Items.AddRange(New Object() {ResourceStringLibrary.GetDecodedText(126187587, 757917382, 1511038865), ResourceStringLibrary.GetDecodedText(1277266200, 757917424, 1511038871), ResourceStringLibrary.GetDecodedText(434750603, 757915924, 1511038873), ResourceStringLibrary.GetDecodedText(88857236, 757915908, 1511038869)})
        Me.cmbEstadoCivil1.Location = New System.Drawing.Point(428, 220)
        Me.cmbEstadoCivil1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbEstadoCivil1.Name = ResourceStringLibrary.GetDecodedText(97813117, 757915962, 1511038875)
        Me.cmbEstadoCivil1.Size = New System.Drawing.Size(76, 24)
        Me.cmbEstadoCivil1.TabIndex = 13
        Me.cmbEstadoCivil1.Visible = False
        '
        'dtpFechaNac
        '
        Me.dtpFechaNac.CustomFormat = ResourceStringLibrary.GetDecodedText(1969271862, 757915990, 1511038865)
        Me.dtpFechaNac.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaNac.Location = New System.Drawing.Point(139, 219)
        Me.dtpFechaNac.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpFechaNac.Name = ResourceStringLibrary.GetDecodedText(247946205, 757915980, 1511038867)
        Me.dtpFechaNac.Size = New System.Drawing.Size(105, 22)
        Me.dtpFechaNac.TabIndex = 12
        Me.dtpFechaNac.Value = New Date(1753, 1, 1, 0, 0, 0, 0)
        '
        'txtAfore
        '
        Me.txtAfore.BackColor = System.Drawing.SystemColors.Window
        Me.txtAfore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAfore.Location = New System.Drawing.Point(339, 95)
        Me.txtAfore.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAfore.MaxLength = 20
        Me.txtAfore.Name = ResourceStringLibrary.GetDecodedText(677842904, 757916028, 1511038869)
        Me.txtAfore.ReadOnly = True
        Me.txtAfore.Size = New System.Drawing.Size(169, 22)
        Me.txtAfore.TabIndex = 8
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(288, 98)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = ResourceStringLibrary.GetDecodedText(1249899440, 757916002, 1511038859)
        Me.Label30.Size = New System.Drawing.Size(42, 17)
        Me.Label30.TabIndex = 176
        Me.Label30.Text = ResourceStringLibrary.GetDecodedText(1977776400, 757916052, 1511038863)
        '
        'txtNombreMadre
        '
        Me.txtNombreMadre.BackColor = System.Drawing.SystemColors.Window
        Me.txtNombreMadre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreMadre.Location = New System.Drawing.Point(139, 409)
        Me.txtNombreMadre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNombreMadre.MaxLength = 60
        Me.txtNombreMadre.Name = ResourceStringLibrary.GetDecodedText(37369120, 757916040, 1511038873)
        Me.txtNombreMadre.ReadOnly = True
        Me.txtNombreMadre.Size = New System.Drawing.Size(365, 22)
        Me.txtNombreMadre.TabIndex = 19
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(9, 412)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = ResourceStringLibrary.GetDecodedText(1289211021, 757916094, 1511038859)
        Me.Label29.Size = New System.Drawing.Size(137, 17)
        Me.Label29.TabIndex = 174
        Me.Label29.Text = ResourceStringLibrary.GetDecodedText(907661899, 757916122, 1511038881)
        '
        'txtNombrePadre
        '
        Me.txtNombrePadre.BackColor = System.Drawing.SystemColors.Window
        Me.txtNombrePadre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombrePadre.Location = New System.Drawing.Point(139, 377)
        Me.txtNombrePadre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNombrePadre.MaxLength = 60
        Me.txtNombrePadre.Name = ResourceStringLibrary.GetDecodedText(169913950, 757916158, 1511038873)
        Me.txtNombrePadre.ReadOnly = True
        Me.txtNombrePadre.Size = New System.Drawing.Size(365, 22)
        Me.txtNombrePadre.TabIndex = 18
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(11, 380)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = ResourceStringLibrary.GetDecodedText(472771335, 757916140, 1511038859)
        Me.Label28.Size = New System.Drawing.Size(122, 17)
        Me.Label28.TabIndex = 172
        Me.Label28.Text = ResourceStringLibrary.GetDecodedText(1887313860, 757915660, 1511038885)
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(308, 308)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = ResourceStringLibrary.GetDecodedText(773242726, 757915698, 1511038859)
        Me.Label27.Size = New System.Drawing.Size(52, 17)
        Me.Label27.TabIndex = 170
        Me.Label27.Text = ResourceStringLibrary.GetDecodedText(668981318, 757915680, 1511038859)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(12, 308)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = ResourceStringLibrary.GetDecodedText(832575064, 757915734, 1511038859)
        Me.Label26.Size = New System.Drawing.Size(64, 17)
        Me.Label26.TabIndex = 168
        Me.Label26.Text = ResourceStringLibrary.GetDecodedText(802674046, 757915718, 1511038869)
        '
        'txtSexo1
        '
        Me.txtSexo1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSexo1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSexo1.Location = New System.Drawing.Point(384, 252)
        Me.txtSexo1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSexo1.MaxLength = 9
        Me.txtSexo1.Name = ResourceStringLibrary.GetDecodedText(1831310097, 757915766, 1511038869)
        Me.txtSexo1.ReadOnly = True
        Me.txtSexo1.Size = New System.Drawing.Size(120, 22)
        Me.txtSexo1.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(279, 224)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = ResourceStringLibrary.GetDecodedText(161103597, 757915748, 1511038859)
        Me.Label25.Size = New System.Drawing.Size(79, 17)
        Me.Label25.TabIndex = 166
        Me.Label25.Text = ResourceStringLibrary.GetDecodedText(982928399, 757915804, 1511038877)
        '
        'txtLugarNacimiento
        '
        Me.txtLugarNacimiento.BackColor = System.Drawing.SystemColors.Window
        Me.txtLugarNacimiento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLugarNacimiento.Location = New System.Drawing.Point(139, 251)
        Me.txtLugarNacimiento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLugarNacimiento.MaxLength = 50
        Me.txtLugarNacimiento.Name = ResourceStringLibrary.GetDecodedText(960668154, 757915832, 1511038881)
        Me.txtLugarNacimiento.ReadOnly = True
        Me.txtLugarNacimiento.Size = New System.Drawing.Size(187, 22)
        Me.txtLugarNacimiento.TabIndex = 14
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(9, 256)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = ResourceStringLibrary.GetDecodedText(289816367, 757915822, 1511038859)
        Me.Label24.Size = New System.Drawing.Size(117, 17)
        Me.Label24.TabIndex = 164
        Me.Label24.Text = ResourceStringLibrary.GetDecodedText(946965711, 757915854, 1511038885)
        '
        'txtEstadoCivil1
        '
        Me.txtEstadoCivil1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEstadoCivil1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEstadoCivil1.Location = New System.Drawing.Point(368, 220)
        Me.txtEstadoCivil1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEstadoCivil1.MaxLength = 10
        Me.txtEstadoCivil1.Name = ResourceStringLibrary.GetDecodedText(2014118480, 757915884, 1511038875)
        Me.txtEstadoCivil1.ReadOnly = True
        Me.txtEstadoCivil1.Size = New System.Drawing.Size(136, 22)
        Me.txtEstadoCivil1.TabIndex = 13
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(335, 256)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = ResourceStringLibrary.GetDecodedText(1576728640, 757916434, 1511038859)
        Me.Label23.Size = New System.Drawing.Size(39, 17)
        Me.Label23.TabIndex = 162
        Me.Label23.Text = ResourceStringLibrary.GetDecodedText(1909449099, 757916442, 1511038861)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(9, 224)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = ResourceStringLibrary.GetDecodedText(985346315, 757916424, 1511038859)
        Me.Label21.Size = New System.Drawing.Size(119, 17)
        Me.Label21.TabIndex = 160
        Me.Label21.Text = ResourceStringLibrary.GetDecodedText(358833614, 757916456, 1511038885)
        '
        'txtNSS
        '
        Me.txtNSS.BackColor = System.Drawing.SystemColors.Window
        Me.txtNSS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNSS.Location = New System.Drawing.Point(139, 95)
        Me.txtNSS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNSS.MaxLength = 14
        Me.txtNSS.Name = ResourceStringLibrary.GetDecodedText(322213807, 757916508, 1511038857)
        Me.txtNSS.ReadOnly = True
        Me.txtNSS.Size = New System.Drawing.Size(139, 22)
        Me.txtNSS.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(12, 98)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = ResourceStringLibrary.GetDecodedText(643081379, 757916480, 1511038857)
        Me.Label3.Size = New System.Drawing.Size(36, 17)
        Me.Label3.TabIndex = 158
        Me.Label3.Text = ResourceStringLibrary.GetDecodedText(931481899, 757916494, 1511038851)
        '
        'txtCurpF
        '
        Me.txtCurpF.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurpF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCurpF.Location = New System.Drawing.Point(315, 63)
        Me.txtCurpF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCurpF.MaxLength = 8
        Me.txtCurpF.Name = ResourceStringLibrary.GetDecodedText(317802271, 757916542, 1511038869)
        Me.txtCurpF.ReadOnly = True
        Me.txtCurpF.Size = New System.Drawing.Size(192, 22)
        Me.txtCurpF.TabIndex = 6
        '
        'txtCURPFecha
        '
        Me.txtCURPFecha.BackColor = System.Drawing.SystemColors.Window
        Me.txtCURPFecha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCURPFecha.Enabled = False
        Me.txtCURPFecha.Location = New System.Drawing.Point(207, 63)
        Me.txtCURPFecha.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCURPFecha.Name = ResourceStringLibrary.GetDecodedText(347867344, 757916566, 1511038877)
        Me.txtCURPFecha.ReadOnly = True
        Me.txtCURPFecha.Size = New System.Drawing.Size(99, 22)
        Me.txtCURPFecha.TabIndex = 5
        '
        'txtInicialesCurp
        '
        Me.txtInicialesCurp.BackColor = System.Drawing.SystemColors.Window
        Me.txtInicialesCurp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInicialesCurp.Location = New System.Drawing.Point(139, 63)
        Me.txtInicialesCurp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInicialesCurp.MaxLength = 4
        Me.txtInicialesCurp.Name = ResourceStringLibrary.GetDecodedText(1235987335, 757916598, 1511038885)
        Me.txtInicialesCurp.ReadOnly = True
        Me.txtInicialesCurp.Size = New System.Drawing.Size(59, 22)
        Me.txtInicialesCurp.TabIndex = 4
        '
        'txtHomoClave
        '
        Me.txtHomoClave.BackColor = System.Drawing.SystemColors.Window
        Me.txtHomoClave.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHomoClave.Location = New System.Drawing.Point(315, 30)
        Me.txtHomoClave.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHomoClave.MaxLength = 3
        Me.txtHomoClave.Name = ResourceStringLibrary.GetDecodedText(1890716793, 757916590, 1511038877)
        Me.txtHomoClave.ReadOnly = True
        Me.txtHomoClave.Size = New System.Drawing.Size(48, 22)
        Me.txtHomoClave.TabIndex = 3
        '
        'txtRFCFecha
        '
        Me.txtRFCFecha.BackColor = System.Drawing.SystemColors.Window
        Me.txtRFCFecha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFCFecha.Enabled = False
        Me.txtRFCFecha.Location = New System.Drawing.Point(207, 30)
        Me.txtRFCFecha.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRFCFecha.Name = ResourceStringLibrary.GetDecodedText(497282420, 757916612, 1511038867)
        Me.txtRFCFecha.ReadOnly = True
        Me.txtRFCFecha.Size = New System.Drawing.Size(99, 22)
        Me.txtRFCFecha.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 66)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = ResourceStringLibrary.GetDecodedText(354269836, 757916616, 1511038857)
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = ResourceStringLibrary.GetDecodedText(1572416097, 757916656, 1511038861)
        '
        'LblAreaSeleccionada
        '
        Me.LblAreaSeleccionada.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblAreaSeleccionada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAreaSeleccionada.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblAreaSeleccionada.Location = New System.Drawing.Point(115, 62)
        Me.LblAreaSeleccionada.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAreaSeleccionada.Name = ResourceStringLibrary.GetDecodedText(223609989, 757916190, 1511038883)
        Me.LblAreaSeleccionada.Size = New System.Drawing.Size(153, 16)
        Me.LblAreaSeleccionada.TabIndex = 174
        Me.LblAreaSeleccionada.Text = ResourceStringLibrary.GetDecodedText(1930767390, 757916172, 1511038859)
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(4, 62)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = ResourceStringLibrary.GetDecodedText(2076114640, 757916210, 1511038859)
        Me.Label37.Size = New System.Drawing.Size(42, 17)
        Me.Label37.TabIndex = 175
        Me.Label37.Text = ResourceStringLibrary.GetDecodedText(1272033816, 757916196, 1511038863)
        '
        'LblCentroCostoSeleccionado
        '
        Me.LblCentroCostoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblCentroCostoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblCentroCostoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblCentroCostoSeleccionado.Location = New System.Drawing.Point(115, 86)
        Me.LblCentroCostoSeleccionado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblCentroCostoSeleccionado.Name = ResourceStringLibrary.GetDecodedText(1303911240, 757916272, 1511038897)
        Me.LblCentroCostoSeleccionado.Size = New System.Drawing.Size(153, 16)
        Me.LblCentroCostoSeleccionado.TabIndex = 176
        Me.LblCentroCostoSeleccionado.Text = ResourceStringLibrary.GetDecodedText(1216703158, 757916262, 1511038859)
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(4, 86)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = ResourceStringLibrary.GetDecodedText(1503742698, 757916308, 1511038859)
        Me.Label39.Size = New System.Drawing.Size(112, 17)
        Me.Label39.TabIndex = 177
        Me.Label39.Text = ResourceStringLibrary.GetDecodedText(169991095, 757916340, 1511038885)
        '
        'FrmIntegracionEmpleados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1003, 657)
        Me.Controls.Add(Me.LblCentroCostoSeleccionado)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.LblAreaSeleccionada)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.btnFotografia)
        Me.Controls.Add(Me.tcDatos)
        Me.Controls.Add(Me.txtIdHorarioMaestro)
        Me.Controls.Add(Me.txtIdEmpleado)
        Me.Controls.Add(Me.txtStatusEmpleadoMnemonico)
        Me.Controls.Add(Me.txtNombreLargo)
        Me.Controls.Add(Me.btnBusquedaPinF5)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.btnBusquedaCodigoF3)
        Me.Controls.Add(Me.btnBusquedaNombreF4)
        Me.Controls.Add(Me.LblTiposDeHorarioSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroTipoPeriodo)
        Me.Controls.Add(Me.LblEtiquetaFiltroEstado)
        Me.Controls.Add(Me.LblEtiquetaFiltroTipoEmpleado)
        Me.Controls.Add(Me.LblPuestoSeleccionado)
        Me.Controls.Add(Me.StatusHuella)
        Me.Controls.Add(Me.LblEstadoSeleccionado)
        Me.Controls.Add(Me.LblTipoEmpleadoSeleccionado)
        Me.Controls.Add(Me.LblDepartamentoSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroHorario)
        Me.Controls.Add(Me.ToolStripHuella)
        Me.Controls.Add(Me.LblEtiquetaFiltroDepartamento)
        Me.Controls.Add(Me.LblEtiquetaFiltroPuesto)
        Me.Controls.Add(Me.LblTipoPeriodoSeleccionado)
        Me.Controls.Add(Me.LblHorarioSeleccionado)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvEmpleadosSegunFiltro)
        Me.Controls.Add(Me.LblDgvBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStringLibrary.GetDecodedText(536396718, 757916378, 1511038891)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStringLibrary.GetDecodedText(744810408, 757916394, 1511038901)
        Me.ToolStripHuella.ResumeLayout(False)
        Me.ToolStripHuella.PerformLayout()
        Me.StatusHuella.ResumeLayout(False)
        Me.StatusHuella.PerformLayout()
        CType(Me.dgvEmpleadosSegunFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcDatos.ResumeLayout(False)
        Me.tpDatosEmpresa.ResumeLayout(False)
        Me.tpDatosEmpresa.PerformLayout()
        Me.tpDatosPersonal.ResumeLayout(False)
        Me.tpDatosPersonal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripHuella As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInactivarEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbActivar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAcciones As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiImprimirCredenciales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiImprimirGafetes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiActualizar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCambiarPins As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssActualizar As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiIntegracionMasivaEmpleados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaciónEmpleadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesdeExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesdeAspelNOIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCambioMasivoDeHorarios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiIrAlHorario As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InactivaciónMasivaDeEmpleadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivaciónMasivaDeEmpleadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaciónMasivaDeEmpleadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbActualizarDesdeNorrivo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFiltro As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusHuella As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslFechaAltaEnTempo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtPasswordPersonalizado As System.Windows.Forms.TextBox
    Friend WithEvents cmbHorarioEmpleado1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtTipoDeSueldoEmpleado1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPuestoEmpleado1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtHorarioEmpleado1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTipoDeEmpleado1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTipoPeriodoEmpleado1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDepartamentoEmpleado1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPoblacion As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoPostal As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtApellidoMaterno As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtApellidoPaterno As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dgvEmpleadosSegunFiltro As System.Windows.Forms.DataGridView
    Friend WithEvents LblDgvBack As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroTipoPeriodo As System.Windows.Forms.Label
    Friend WithEvents LblHorarioSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroDepartamento As System.Windows.Forms.Label
    Friend WithEvents LblDepartamentoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroPuesto As System.Windows.Forms.Label
    Friend WithEvents LblEstadoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblTipoPeriodoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroHorario As System.Windows.Forms.Label
    Friend WithEvents LblPuestoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroEstado As System.Windows.Forms.Label
    Friend WithEvents LblTipoEmpleadoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroTipoEmpleado As System.Windows.Forms.Label
    Friend WithEvents btnBusquedaCodigoF3 As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaNombreF4 As System.Windows.Forms.Button
    Friend WithEvents LblTiposDeHorarioSeleccionado As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDeSueldoEmpleado1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDeEmpleado1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPuestoEmpleado1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDepartamentoEmpleado1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoPeriodoEmpleado1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnEliminarFoto As System.Windows.Forms.Button
    Friend WithEvents btnAsignarFoto As System.Windows.Forms.Button
    Friend WithEvents txtInicialesRFC As System.Windows.Forms.TextBox
    Friend WithEvents lblAplicaEnChecador As System.Windows.Forms.Label
    Friend WithEvents LblStatusEmpleadoPic As System.Windows.Forms.Label
    Friend WithEvents LblStatusEmpleado As System.Windows.Forms.Label
    Friend WithEvents cmbPrivilegio1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtPrivilegio1 As TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblIdEmpleadoRegistrado As System.Windows.Forms.Label
    Friend WithEvents txtEmpresaDelEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblEtiquetaIdEmpReg As System.Windows.Forms.Label
    Friend WithEvents btnBusquedaPinF5 As System.Windows.Forms.Button
    Friend WithEvents btnFotografia As System.Windows.Forms.Button
    Friend WithEvents txtSueldoDiario As System.Windows.Forms.TextBox
    Friend WithEvents txtIdHorarioMaestro As System.Windows.Forms.TextBox
    Friend WithEvents txtIdEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents txtStatusEmpleadoMnemonico As System.Windows.Forms.TextBox
    Friend WithEvents txtNombreLargo As TextBox
    Friend WithEvents tcDatos As System.Windows.Forms.TabControl
    Friend WithEvents tpDatosEmpresa As System.Windows.Forms.TabPage
    Friend WithEvents cmbArea1 As ComboBox
    Friend WithEvents cmbCentroCostos1 As ComboBox
    Friend WithEvents cmbZonaSalarial1 As ComboBox
    Friend WithEvents Label36 As Label
    Friend WithEvents txtZonaSalarial1 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents txtRegistroPatronal As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtSueldoIntegrado As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtCentroCostos1 As TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtArea1 As TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tpDatosPersonal As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_CorreoElectronico As System.Windows.Forms.TextBox
    Friend WithEvents Label_CorreoElectronico As System.Windows.Forms.Label
    Friend WithEvents mtxtCelular As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtxtTelefono As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmbSexo1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEstadoCivil1 As System.Windows.Forms.ComboBox
    Friend WithEvents dtpFechaNac As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAfore As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtNombreMadre As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtNombrePadre As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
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
    Friend WithEvents txtCurpF As System.Windows.Forms.TextBox
    Friend WithEvents txtCURPFecha As System.Windows.Forms.TextBox
    Friend WithEvents txtInicialesCurp As System.Windows.Forms.TextBox
    Friend WithEvents txtHomoClave As System.Windows.Forms.TextBox
    Friend WithEvents txtRFCFecha As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblAreaSeleccionada As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents LblCentroCostoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
End Class
End Namespace
