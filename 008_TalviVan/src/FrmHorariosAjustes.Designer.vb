Namespace TalviVan
Partial Class FrmHorariosAjustes
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHorariosAjustes))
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tsConfiguracion = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbConfiguracionGenerales = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCalculadora = New System.Windows.Forms.ToolStripButton()
        Me.sepRestaurar = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.StatusStripLicencia = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tcConfiguracion = New System.Windows.Forms.TabControl()
        Me.tpHorariosAjusteMinutos = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.gbAjustesComida = New System.Windows.Forms.GroupBox()
        Me.lblcaindicacion = New System.Windows.Forms.Label()
        Me.chkAplicarComidaAbierta = New System.Windows.Forms.CheckBox()
        Me.lblHlpComidaAbiertaMinsPostHS = New System.Windows.Forms.Label()
        Me.lblHlpComidaMinsPostHE = New System.Windows.Forms.Label()
        Me.lblHlpComidaMinsAntesHE = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblMinsAnterioresHoraComidaEntrada = New System.Windows.Forms.Label()
        Me.txtMinsPosterioresHoraComidaSalida = New System.Windows.Forms.TextBox()
        Me.txtMinsPosterioresHoraComidaEntrada = New System.Windows.Forms.TextBox()
        Me.txtMinsAnterioresHoraComidaEntrada = New System.Windows.Forms.TextBox()
        Me.gbAjustesTurno = New System.Windows.Forms.GroupBox()
        Me.lblHlpMinsPostHS = New System.Windows.Forms.Label()
        Me.lblHlpMinsAntesHS = New System.Windows.Forms.Label()
        Me.lblHlpMinsAntesHE = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMinsPosterioresHoraTurnoSalida = New System.Windows.Forms.TextBox()
        Me.txtMinsAnterioresHoraTurnoSalida = New System.Windows.Forms.TextBox()
        Me.txtMinsAnterioresHoraTurnoEntrada = New System.Windows.Forms.TextBox()
        Me.tpHorariosTolerancias = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.chkRetardoSAT = New System.Windows.Forms.CheckBox()
        Me.lblSiElEmpleadoNoCheca = New System.Windows.Forms.Label()
        Me.gbObligatoriedad = New System.Windows.Forms.GroupBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.lblObligatoriamenteDebeChecar = New System.Windows.Forms.Label()
        Me.chkFaltaSiNoHaySalida = New System.Windows.Forms.CheckBox()
        Me.LblFaltaSiNoChecaUnaVezAlDia = New System.Windows.Forms.Label()
        Me.chkFaltaSiNoChecaUnaVezAlDia = New System.Windows.Forms.CheckBox()
        Me.gbToleranciasComida = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cmbMinutosDeRetardoDesdeComida = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMinsMaxToleraRegresaComida_Retardo = New System.Windows.Forms.TextBox()
        Me.gbRetardos = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta = New System.Windows.Forms.TextBox()
        Me.gbToleranciasTurno = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cmbMinutosDeRetardoDesdeTurno = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtMinsMaxToleraEntradaTurno_Falta = New System.Windows.Forms.TextBox()
        Me.txtMinsMaxToleraEntradaTurno_Retardo = New System.Windows.Forms.TextBox()
        Me.tpHorariosHorasExtras = New System.Windows.Forms.TabPage()
        Me.lblAyudaTipoHE = New System.Windows.Forms.Label()
        Me.cbxTipoHE = New System.Windows.Forms.ComboBox()
        Me.lblNivelHE = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.cbxMinutosSobrantes = New System.Windows.Forms.CheckBox()
        Me.txtMinsHE_Multiplos = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.lblHlpMaxNumEnUnDia = New System.Windows.Forms.Label()
        Me.cmbIncidenciaHorasExtrasExcedentes = New System.Windows.Forms.ComboBox()
        Me.lblHlpExcedentesEnUnPeriodo = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtMaximoHorasExtrasEnUnPeriodo = New System.Windows.Forms.TextBox()
        Me.lblHlpMaxNumEnUnPeriodo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMaximoHorasExtrasEnUnDia = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkCalcularHE2Desde = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtHrExTriDE = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtHrExTriHASTA = New System.Windows.Forms.TextBox()
        Me.txtHrExDobHASTA = New System.Windows.Forms.TextBox()
        Me.txtHrExDobDE = New System.Windows.Forms.TextBox()
        Me.txtHrExSenHASTA = New System.Windows.Forms.TextBox()
        Me.txtHrExSenDE = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblAvisoDDDT = New System.Windows.Forms.Label()
        Me.chkHrExDespuesHST = New System.Windows.Forms.CheckBox()
        Me.chkHrExComidaNoReg = New System.Windows.Forms.CheckBox()
        Me.chkHrExDiasInhabiles = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.chkHrExAntesHET = New System.Windows.Forms.CheckBox()
        Me.chkAplicarCriterios = New System.Windows.Forms.CheckBox()
        Me.tpHorariosTurnoDoble = New System.Windows.Forms.TabPage()
        Me.lblACAplicarCriteriosTD = New System.Windows.Forms.Label()
        Me.lblACDDDT = New System.Windows.Forms.Label()
        Me.chkAplicarTurnoDoble = New System.Windows.Forms.CheckBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.lblACDINH = New System.Windows.Forms.Label()
        Me.chkTDenDINH = New System.Windows.Forms.CheckBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.lblACTiempoExtraMinimo = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.nupMinutosTD = New System.Windows.Forms.NumericUpDown()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.nupHorasTD = New System.Windows.Forms.NumericUpDown()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.chkTDenDDDTv = New System.Windows.Forms.CheckBox()
        Me.tpPerfilRotativo = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.lblACSemanaProyectada = New System.Windows.Forms.Label()
        Me.lblPerfilRotativoProyectado = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.lblSemanaProyectada = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.lblSemanaGuardada = New System.Windows.Forms.Label()
        Me.lblFinalPrimerSemana = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.lblInicioPrimerSemana = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.lblSemanadeInicio = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.lblACSemanaRotativaInicial = New System.Windows.Forms.Label()
        Me.mcSeleccionarSemana = New System.Windows.Forms.MonthCalendar()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.tpPorHoras = New System.Windows.Forms.TabPage()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblObligarENTySNT = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.chkObligarENTySNT = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.chkFaltaAlTurno = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbnTurnoConsecutivo = New System.Windows.Forms.RadioButton()
        Me.rbnTurno = New System.Windows.Forms.RadioButton()
        Me.rbnDia = New System.Windows.Forms.RadioButton()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.gbMultiplosPorHora = New System.Windows.Forms.GroupBox()
        Me.tbMultiplosHPH = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tpDescanso = New System.Windows.Forms.TabPage()
        Me.LblDddtNoteSecond = New System.Windows.Forms.Label()
        Me.LblDddtNoteFirst = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkDDDT = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.lblConsiderarTD = New System.Windows.Forms.Label()
        Me.chkTDenDDDT = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblConsiderarHrsExtras = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.chkHrExDiasDeDescanso = New System.Windows.Forms.CheckBox()
        Me.tpPrimasBonos = New System.Windows.Forms.TabPage()
        Me.GroupBox_Bonos = New System.Windows.Forms.GroupBox()
        Me.GroupBox_BonoTransporte = New System.Windows.Forms.GroupBox()
        Me.CheckBox_BonoTransporteTerminaDiaSiguiente = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker_Final = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker_Inicio = New System.Windows.Forms.DateTimePicker()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.CheckBox_AplicarBonoTransporte = New System.Windows.Forms.CheckBox()
        Me.LabelBonos = New System.Windows.Forms.Label()
        Me.GroupBox_Primas = New System.Windows.Forms.GroupBox()
        Me.Label_PremisaPrimaDominical = New System.Windows.Forms.Label()
        Me.CheckBox_AplicarPrimaDominical = New System.Windows.Forms.CheckBox()
        Me.LabelPrimas = New System.Windows.Forms.Label()
        Me.dgvEmpleadosRegistrados = New System.Windows.Forms.DataGridView()
        Me.btnBusquedaCodigoF3 = New System.Windows.Forms.Button()
        Me.btnBusquedaNombreF4 = New System.Windows.Forms.Button()
        Me.LblDgvBack = New System.Windows.Forms.Label()
        Me.dgvTurnos = New System.Windows.Forms.DataGridView()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.btnBusquedaPINF5 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.tsConfiguracion.SuspendLayout()
        Me.StatusStripLicencia.SuspendLayout()
        Me.tcConfiguracion.SuspendLayout()
        Me.tpHorariosAjusteMinutos.SuspendLayout()
        Me.gbAjustesComida.SuspendLayout()
        Me.gbAjustesTurno.SuspendLayout()
        Me.tpHorariosTolerancias.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.gbObligatoriedad.SuspendLayout()
        Me.gbToleranciasComida.SuspendLayout()
        Me.gbRetardos.SuspendLayout()
        Me.gbToleranciasTurno.SuspendLayout()
        Me.tpHorariosHorasExtras.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tpHorariosTurnoDoble.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.nupMinutosTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasTD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpPerfilRotativo.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tpPorHoras.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbMultiplosPorHora.SuspendLayout()
        Me.tpDescanso.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpPrimasBonos.SuspendLayout()
        Me.GroupBox_Bonos.SuspendLayout()
        Me.GroupBox_BonoTransporte.SuspendLayout()
        Me.GroupBox_Primas.SuspendLayout()
        CType(Me.dgvEmpleadosRegistrados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTurnos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(165, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "(Si columna está en blanco)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(6, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Activas:"
        Me.Label1.Visible = False
        '
        'tsConfiguracion
        '
        Me.tsConfiguracion.AllowMerge = False
        Me.tsConfiguracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsConfiguracion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsConfiguracion.CanOverflow = False
        Me.tsConfiguracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsConfiguracion.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbConfiguracionGenerales, Me.ToolStripSeparator3, Me.tsbCalculadora, Me.sepRestaurar, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.tsConfiguracion.Location = New System.Drawing.Point(0, 0)
        Me.tsConfiguracion.Name = "tsConfiguracion"
        Me.tsConfiguracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsConfiguracion.Size = New System.Drawing.Size(766, 27)
        Me.tsConfiguracion.Stretch = True
        Me.tsConfiguracion.TabIndex = 0
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 24)
        Me.tsbGrabar.Text = "Grabar"
        Me.tsbGrabar.ToolTipText = "Guarda o graba los cambios"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(77, 24)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbConfiguracionGenerales
        '
        Me.tsbConfiguracionGenerales.Image = My.Resources.Resources.cog
        Me.tsbConfiguracionGenerales.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbConfiguracionGenerales.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbConfiguracionGenerales.Name = "tsbConfiguracionGenerales"
        Me.tsbConfiguracionGenerales.Size = New System.Drawing.Size(76, 24)
        Me.tsbConfiguracionGenerales.Text = "&Configura."
        Me.tsbConfiguracionGenerales.ToolTipText = "Con Parámetros del Sistema"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsbCalculadora
        '
        Me.tsbCalculadora.Image = My.Resources.Resources.calculator
        Me.tsbCalculadora.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCalculadora.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCalculadora.Name = "tsbCalculadora"
        Me.tsbCalculadora.Size = New System.Drawing.Size(90, 24)
        Me.tsbCalculadora.Text = "Calculadora"
        '
        'sepRestaurar
        '
        Me.sepRestaurar.Name = "sepRestaurar"
        Me.sepRestaurar.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Cierra la ventana"
        '
        'StatusStripLicencia
        '
        Me.StatusStripLicencia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripLicencia.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStripLicencia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel3, Me.tsslMensaje})
        Me.StatusStripLicencia.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripLicencia.Location = New System.Drawing.Point(0, 566)
        Me.StatusStripLicencia.Name = "StatusStripLicencia"
        Me.StatusStripLicencia.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStripLicencia.Size = New System.Drawing.Size(766, 20)
        Me.StatusStripLicencia.SizingGrip = False
        Me.StatusStripLicencia.TabIndex = 5
        Me.StatusStripLicencia.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 15)
        Me.ToolStripStatusLabel1.Text = "Registros: "
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel3.Text = "-"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = "..."
        '
        'tcConfiguracion
        '
        Me.tcConfiguracion.Controls.Add(Me.tpHorariosAjusteMinutos)
        Me.tcConfiguracion.Controls.Add(Me.tpHorariosTolerancias)
        Me.tcConfiguracion.Controls.Add(Me.tpHorariosHorasExtras)
        Me.tcConfiguracion.Controls.Add(Me.tpHorariosTurnoDoble)
        Me.tcConfiguracion.Controls.Add(Me.tpPerfilRotativo)
        Me.tcConfiguracion.Controls.Add(Me.tpPorHoras)
        Me.tcConfiguracion.Controls.Add(Me.tpDescanso)
        Me.tcConfiguracion.Controls.Add(Me.tpPrimasBonos)
        Me.tcConfiguracion.Location = New System.Drawing.Point(344, 82)
        Me.tcConfiguracion.Name = "tcConfiguracion"
        Me.tcConfiguracion.SelectedIndex = 0
        Me.tcConfiguracion.Size = New System.Drawing.Size(416, 479)
        Me.tcConfiguracion.TabIndex = 1
        '
        'tpHorariosAjusteMinutos
        '
        Me.tpHorariosAjusteMinutos.BackColor = System.Drawing.SystemColors.Window
        Me.tpHorariosAjusteMinutos.Controls.Add(Me.Label24)
        Me.tpHorariosAjusteMinutos.Controls.Add(Me.gbAjustesComida)
        Me.tpHorariosAjusteMinutos.Controls.Add(Me.gbAjustesTurno)
        Me.tpHorariosAjusteMinutos.Location = New System.Drawing.Point(4, 22)
        Me.tpHorariosAjusteMinutos.Name = "tpHorariosAjusteMinutos"
        Me.tpHorariosAjusteMinutos.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.tpHorariosAjusteMinutos.Size = New System.Drawing.Size(408, 453)
        Me.tpHorariosAjusteMinutos.TabIndex = 1
        Me.tpHorariosAjusteMinutos.Text = "Ajuste de Minutos"
        Me.tpHorariosAjusteMinutos.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(7, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(394, 14)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Ajuste de Minutos de entrada y salida Según Horario Diario"
        '
        'gbAjustesComida
        '
        Me.gbAjustesComida.Controls.Add(Me.lblcaindicacion)
        Me.gbAjustesComida.Controls.Add(Me.chkAplicarComidaAbierta)
        Me.gbAjustesComida.Controls.Add(Me.lblHlpComidaAbiertaMinsPostHS)
        Me.gbAjustesComida.Controls.Add(Me.lblHlpComidaMinsPostHE)
        Me.gbAjustesComida.Controls.Add(Me.lblHlpComidaMinsAntesHE)
        Me.gbAjustesComida.Controls.Add(Me.Label25)
        Me.gbAjustesComida.Controls.Add(Me.Label8)
        Me.gbAjustesComida.Controls.Add(Me.Label7)
        Me.gbAjustesComida.Controls.Add(Me.LblMinsAnterioresHoraComidaEntrada)
        Me.gbAjustesComida.Controls.Add(Me.txtMinsPosterioresHoraComidaSalida)
        Me.gbAjustesComida.Controls.Add(Me.txtMinsPosterioresHoraComidaEntrada)
        Me.gbAjustesComida.Controls.Add(Me.txtMinsAnterioresHoraComidaEntrada)
        Me.gbAjustesComida.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbAjustesComida.Location = New System.Drawing.Point(7, 224)
        Me.gbAjustesComida.Name = "gbAjustesComida"
        Me.gbAjustesComida.Size = New System.Drawing.Size(394, 211)
        Me.gbAjustesComida.TabIndex = 1
        Me.gbAjustesComida.TabStop = False
        Me.gbAjustesComida.Text = "Ajuste de Minutos - Turno de Comida"
        '
        'lblcaindicacion
        '
        Me.lblcaindicacion.AutoSize = True
        Me.lblcaindicacion.ForeColor = System.Drawing.Color.Black
        Me.lblcaindicacion.Location = New System.Drawing.Point(6, 180)
        Me.lblcaindicacion.Name = "lblcaindicacion"
        Me.lblcaindicacion.Size = New System.Drawing.Size(383, 13)
        Me.lblcaindicacion.TabIndex = 166
        Me.lblcaindicacion.Text = "Si hace comida abierta es RECOMENDABLE NO AJUSTAR MINUTOS de TURNO DE COMIDA"
        Me.lblcaindicacion.Visible = False
        '
        'chkAplicarComidaAbierta
        '
        Me.chkAplicarComidaAbierta.AutoSize = True
        Me.chkAplicarComidaAbierta.ForeColor = System.Drawing.Color.Black
        Me.chkAplicarComidaAbierta.Location = New System.Drawing.Point(23, 160)
        Me.chkAplicarComidaAbierta.Name = "chkAplicarComidaAbierta"
        Me.chkAplicarComidaAbierta.Size = New System.Drawing.Size(159, 17)
        Me.chkAplicarComidaAbierta.TabIndex = 164
        Me.chkAplicarComidaAbierta.Text = "Aplicar Posterior a Horario Salida"
        Me.chkAplicarComidaAbierta.UseVisualStyleBackColor = True
        '
        'lblHlpComidaAbiertaMinsPostHS
        '
        Me.lblHlpComidaAbiertaMinsPostHS.AutoSize = True
        Me.lblHlpComidaAbiertaMinsPostHS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHlpComidaAbiertaMinsPostHS.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHlpComidaAbiertaMinsPostHS.ForeColor = System.Drawing.Color.Blue
        Me.lblHlpComidaAbiertaMinsPostHS.Location = New System.Drawing.Point(337, 120)
        Me.lblHlpComidaAbiertaMinsPostHS.Name = "lblHlpComidaAbiertaMinsPostHS"
        Me.lblHlpComidaAbiertaMinsPostHS.Size = New System.Drawing.Size(10, 12)
        Me.lblHlpComidaAbiertaMinsPostHS.TabIndex = 163
        Me.lblHlpComidaAbiertaMinsPostHS.Text = "#"
        '
        'lblHlpComidaMinsPostHE
        '
        Me.lblHlpComidaMinsPostHE.AutoSize = True
        Me.lblHlpComidaMinsPostHE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHlpComidaMinsPostHE.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHlpComidaMinsPostHE.ForeColor = System.Drawing.Color.Blue
        Me.lblHlpComidaMinsPostHE.Location = New System.Drawing.Point(337, 82)
        Me.lblHlpComidaMinsPostHE.Name = "lblHlpComidaMinsPostHE"
        Me.lblHlpComidaMinsPostHE.Size = New System.Drawing.Size(10, 12)
        Me.lblHlpComidaMinsPostHE.TabIndex = 162
        Me.lblHlpComidaMinsPostHE.Text = "#"
        '
        'lblHlpComidaMinsAntesHE
        '
        Me.lblHlpComidaMinsAntesHE.AutoSize = True
        Me.lblHlpComidaMinsAntesHE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHlpComidaMinsAntesHE.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHlpComidaMinsAntesHE.ForeColor = System.Drawing.Color.Blue
        Me.lblHlpComidaMinsAntesHE.Location = New System.Drawing.Point(337, 44)
        Me.lblHlpComidaMinsAntesHE.Name = "lblHlpComidaMinsAntesHE"
        Me.lblHlpComidaMinsAntesHE.Size = New System.Drawing.Size(10, 12)
        Me.lblHlpComidaMinsAntesHE.TabIndex = 161
        Me.lblHlpComidaMinsAntesHE.Text = "#"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(0, 1)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(394, 14)
        Me.Label25.TabIndex = 156
        Me.Label25.Text = "Minutos Hora Toma y Regreso de Comida"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(20, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(187, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Minutos posteriores a Hora de salida"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(20, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(196, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Minutos anteriores a Hora de entrada"
        '
        'LblMinsAnterioresHoraComidaEntrada
        '
        Me.LblMinsAnterioresHoraComidaEntrada.AutoSize = True
        Me.LblMinsAnterioresHoraComidaEntrada.ForeColor = System.Drawing.Color.Black
        Me.LblMinsAnterioresHoraComidaEntrada.Location = New System.Drawing.Point(20, 47)
        Me.LblMinsAnterioresHoraComidaEntrada.Name = "LblMinsAnterioresHoraComidaEntrada"
        Me.LblMinsAnterioresHoraComidaEntrada.Size = New System.Drawing.Size(191, 13)
        Me.LblMinsAnterioresHoraComidaEntrada.TabIndex = 5
        Me.LblMinsAnterioresHoraComidaEntrada.Text = "Minutos anteriores a Hora de entrada"
        '
        'txtMinsPosterioresHoraComidaSalida
        '
        Me.txtMinsPosterioresHoraComidaSalida.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsPosterioresHoraComidaSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsPosterioresHoraComidaSalida.ForeColor = System.Drawing.Color.Black
        Me.txtMinsPosterioresHoraComidaSalida.Location = New System.Drawing.Point(285, 120)
        Me.txtMinsPosterioresHoraComidaSalida.MaxLength = 3
        Me.txtMinsPosterioresHoraComidaSalida.Name = "txtMinsPosterioresHoraComidaSalida"
        Me.txtMinsPosterioresHoraComidaSalida.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsPosterioresHoraComidaSalida.TabIndex = 4
        Me.txtMinsPosterioresHoraComidaSalida.Text = "000"
        Me.txtMinsPosterioresHoraComidaSalida.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinsPosterioresHoraComidaEntrada
        '
        Me.txtMinsPosterioresHoraComidaEntrada.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsPosterioresHoraComidaEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsPosterioresHoraComidaEntrada.ForeColor = System.Drawing.Color.Black
        Me.txtMinsPosterioresHoraComidaEntrada.Location = New System.Drawing.Point(285, 82)
        Me.txtMinsPosterioresHoraComidaEntrada.MaxLength = 3
        Me.txtMinsPosterioresHoraComidaEntrada.Name = "txtMinsPosterioresHoraComidaEntrada"
        Me.txtMinsPosterioresHoraComidaEntrada.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsPosterioresHoraComidaEntrada.TabIndex = 2
        Me.txtMinsPosterioresHoraComidaEntrada.Text = "000"
        Me.txtMinsPosterioresHoraComidaEntrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinsAnterioresHoraComidaEntrada
        '
        Me.txtMinsAnterioresHoraComidaEntrada.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsAnterioresHoraComidaEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsAnterioresHoraComidaEntrada.ForeColor = System.Drawing.Color.Black
        Me.txtMinsAnterioresHoraComidaEntrada.Location = New System.Drawing.Point(285, 44)
        Me.txtMinsAnterioresHoraComidaEntrada.MaxLength = 3
        Me.txtMinsAnterioresHoraComidaEntrada.Name = "txtMinsAnterioresHoraComidaEntrada"
        Me.txtMinsAnterioresHoraComidaEntrada.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsAnterioresHoraComidaEntrada.TabIndex = 0
        Me.txtMinsAnterioresHoraComidaEntrada.Text = "000"
        Me.txtMinsAnterioresHoraComidaEntrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbAjustesTurno
        '
        Me.gbAjustesTurno.Controls.Add(Me.lblHlpMinsPostHS)
        Me.gbAjustesTurno.Controls.Add(Me.lblHlpMinsAntesHS)
        Me.gbAjustesTurno.Controls.Add(Me.lblHlpMinsAntesHE)
        Me.gbAjustesTurno.Controls.Add(Me.Label5)
        Me.gbAjustesTurno.Controls.Add(Me.Label4)
        Me.gbAjustesTurno.Controls.Add(Me.Label3)
        Me.gbAjustesTurno.Controls.Add(Me.txtMinsPosterioresHoraTurnoSalida)
        Me.gbAjustesTurno.Controls.Add(Me.txtMinsAnterioresHoraTurnoSalida)
        Me.gbAjustesTurno.Controls.Add(Me.txtMinsAnterioresHoraTurnoEntrada)
        Me.gbAjustesTurno.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbAjustesTurno.Location = New System.Drawing.Point(7, 5)
        Me.gbAjustesTurno.Name = "gbAjustesTurno"
        Me.gbAjustesTurno.Size = New System.Drawing.Size(394, 211)
        Me.gbAjustesTurno.TabIndex = 0
        Me.gbAjustesTurno.TabStop = False
        Me.gbAjustesTurno.Text = "Ajuste de Minutos - Turno normal"
        '
        'lblHlpMinsPostHS
        '
        Me.lblHlpMinsPostHS.AutoSize = True
        Me.lblHlpMinsPostHS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHlpMinsPostHS.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHlpMinsPostHS.ForeColor = System.Drawing.Color.Blue
        Me.lblHlpMinsPostHS.Location = New System.Drawing.Point(337, 147)
        Me.lblHlpMinsPostHS.Name = "lblHlpMinsPostHS"
        Me.lblHlpMinsPostHS.Size = New System.Drawing.Size(10, 12)
        Me.lblHlpMinsPostHS.TabIndex = 162
        Me.lblHlpMinsPostHS.Text = "#"
        '
        'lblHlpMinsAntesHS
        '
        Me.lblHlpMinsAntesHS.AutoSize = True
        Me.lblHlpMinsAntesHS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHlpMinsAntesHS.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHlpMinsAntesHS.ForeColor = System.Drawing.Color.Blue
        Me.lblHlpMinsAntesHS.Location = New System.Drawing.Point(337, 103)
        Me.lblHlpMinsAntesHS.Name = "lblHlpMinsAntesHS"
        Me.lblHlpMinsAntesHS.Size = New System.Drawing.Size(10, 12)
        Me.lblHlpMinsAntesHS.TabIndex = 161
        Me.lblHlpMinsAntesHS.Text = "#"
        '
        'lblHlpMinsAntesHE
        '
        Me.lblHlpMinsAntesHE.AutoSize = True
        Me.lblHlpMinsAntesHE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHlpMinsAntesHE.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHlpMinsAntesHE.ForeColor = System.Drawing.Color.Blue
        Me.lblHlpMinsAntesHE.Location = New System.Drawing.Point(337, 59)
        Me.lblHlpMinsAntesHE.Name = "lblHlpMinsAntesHE"
        Me.lblHlpMinsAntesHE.Size = New System.Drawing.Size(10, 12)
        Me.lblHlpMinsAntesHE.TabIndex = 159
        Me.lblHlpMinsAntesHE.Text = "#"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(20, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(187, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Minutos posteriores a Hora de salida"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(20, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(182, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Minutos anteriores a Hora de salida"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(20, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(191, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Minutos anteriores a Hora de entrada"
        '
        'txtMinsPosterioresHoraTurnoSalida
        '
        Me.txtMinsPosterioresHoraTurnoSalida.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsPosterioresHoraTurnoSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsPosterioresHoraTurnoSalida.ForeColor = System.Drawing.Color.Black
        Me.txtMinsPosterioresHoraTurnoSalida.Location = New System.Drawing.Point(285, 147)
        Me.txtMinsPosterioresHoraTurnoSalida.MaxLength = 4
        Me.txtMinsPosterioresHoraTurnoSalida.Name = "txtMinsPosterioresHoraTurnoSalida"
        Me.txtMinsPosterioresHoraTurnoSalida.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsPosterioresHoraTurnoSalida.TabIndex = 4
        Me.txtMinsPosterioresHoraTurnoSalida.Text = "0000"
        Me.txtMinsPosterioresHoraTurnoSalida.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinsAnterioresHoraTurnoSalida
        '
        Me.txtMinsAnterioresHoraTurnoSalida.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsAnterioresHoraTurnoSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsAnterioresHoraTurnoSalida.ForeColor = System.Drawing.Color.Black
        Me.txtMinsAnterioresHoraTurnoSalida.Location = New System.Drawing.Point(285, 103)
        Me.txtMinsAnterioresHoraTurnoSalida.MaxLength = 3
        Me.txtMinsAnterioresHoraTurnoSalida.Name = "txtMinsAnterioresHoraTurnoSalida"
        Me.txtMinsAnterioresHoraTurnoSalida.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsAnterioresHoraTurnoSalida.TabIndex = 2
        Me.txtMinsAnterioresHoraTurnoSalida.Text = "000"
        Me.txtMinsAnterioresHoraTurnoSalida.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinsAnterioresHoraTurnoEntrada
        '
        Me.txtMinsAnterioresHoraTurnoEntrada.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsAnterioresHoraTurnoEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsAnterioresHoraTurnoEntrada.ForeColor = System.Drawing.Color.Black
        Me.txtMinsAnterioresHoraTurnoEntrada.Location = New System.Drawing.Point(285, 59)
        Me.txtMinsAnterioresHoraTurnoEntrada.MaxLength = 4
        Me.txtMinsAnterioresHoraTurnoEntrada.Name = "txtMinsAnterioresHoraTurnoEntrada"
        Me.txtMinsAnterioresHoraTurnoEntrada.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsAnterioresHoraTurnoEntrada.TabIndex = 0
        Me.txtMinsAnterioresHoraTurnoEntrada.Text = "0000"
        Me.txtMinsAnterioresHoraTurnoEntrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tpHorariosTolerancias
        '
        Me.tpHorariosTolerancias.Controls.Add(Me.GroupBox12)
        Me.tpHorariosTolerancias.Controls.Add(Me.gbObligatoriedad)
        Me.tpHorariosTolerancias.Controls.Add(Me.gbToleranciasComida)
        Me.tpHorariosTolerancias.Controls.Add(Me.gbRetardos)
        Me.tpHorariosTolerancias.Controls.Add(Me.gbToleranciasTurno)
        Me.tpHorariosTolerancias.Location = New System.Drawing.Point(4, 22)
        Me.tpHorariosTolerancias.Name = "tpHorariosTolerancias"
        Me.tpHorariosTolerancias.Size = New System.Drawing.Size(408, 453)
        Me.tpHorariosTolerancias.TabIndex = 7
        Me.tpHorariosTolerancias.Text = "Tolerancias y Obligatoriedad"
        Me.tpHorariosTolerancias.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox12.Controls.Add(Me.Label69)
        Me.GroupBox12.Controls.Add(Me.chkRetardoSAT)
        Me.GroupBox12.Controls.Add(Me.lblSiElEmpleadoNoCheca)
        Me.GroupBox12.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox12.Location = New System.Drawing.Point(7, 278)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(394, 69)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Posibleidades de Retardo"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(46, 46)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(302, 13)
        Me.Label69.TabIndex = 160
        Me.Label69.Text = "(El sistema aplicará un retardo si el empleado no registra entrada)"
        '
        'chkRetardoSAT
        '
        Me.chkRetardoSAT.AutoSize = True
        Me.chkRetardoSAT.ForeColor = System.Drawing.Color.Black
        Me.chkRetardoSAT.Location = New System.Drawing.Point(176, 23)
        Me.chkRetardoSAT.Name = "chkRetardoSAT"
        Me.chkRetardoSAT.Size = New System.Drawing.Size(42, 17)
        Me.chkRetardoSAT.TabIndex = 159
        Me.chkRetardoSAT.Text = "SAT"
        Me.chkRetardoSAT.UseVisualStyleBackColor = True
        '
        'lblSiElEmpleadoNoCheca
        '
        Me.lblSiElEmpleadoNoCheca.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSiElEmpleadoNoCheca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiElEmpleadoNoCheca.ForeColor = System.Drawing.Color.Black
        Me.lblSiElEmpleadoNoCheca.Location = New System.Drawing.Point(0, 2)
        Me.lblSiElEmpleadoNoCheca.Name = "lblSiElEmpleadoNoCheca"
        Me.lblSiElEmpleadoNoCheca.Size = New System.Drawing.Size(394, 14)
        Me.lblSiElEmpleadoNoCheca.TabIndex = 158
        Me.lblSiElEmpleadoNoCheca.Text = "Si el Empleado no checa Entrada Obligatoria en el turno del día"
        '
        'gbObligatoriedad
        '
        Me.gbObligatoriedad.BackColor = System.Drawing.SystemColors.Window
        Me.gbObligatoriedad.Controls.Add(Me.Label67)
        Me.gbObligatoriedad.Controls.Add(Me.lblObligatoriamenteDebeChecar)
        Me.gbObligatoriedad.Controls.Add(Me.chkFaltaSiNoHaySalida)
        Me.gbObligatoriedad.Controls.Add(Me.LblFaltaSiNoChecaUnaVezAlDia)
        Me.gbObligatoriedad.Controls.Add(Me.chkFaltaSiNoChecaUnaVezAlDia)
        Me.gbObligatoriedad.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbObligatoriedad.Location = New System.Drawing.Point(7, 353)
        Me.gbObligatoriedad.Name = "gbObligatoriedad"
        Me.gbObligatoriedad.Size = New System.Drawing.Size(394, 82)
        Me.gbObligatoriedad.TabIndex = 4
        Me.gbObligatoriedad.TabStop = False
        Me.gbObligatoriedad.Text = "Obligatoriedad dependiendo del Horario"
        '
        'Label67
        '
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.Location = New System.Drawing.Point(33, 47)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(126, 32)
        Me.Label67.TabIndex = 159
        Me.Label67.Text = "Obligatoriamente Debe Checar Salida"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblObligatoriamenteDebeChecar
        '
        Me.lblObligatoriamenteDebeChecar.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblObligatoriamenteDebeChecar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObligatoriamenteDebeChecar.ForeColor = System.Drawing.Color.Black
        Me.lblObligatoriamenteDebeChecar.Location = New System.Drawing.Point(0, 2)
        Me.lblObligatoriamenteDebeChecar.Name = "lblObligatoriamenteDebeChecar"
        Me.lblObligatoriamenteDebeChecar.Size = New System.Drawing.Size(394, 14)
        Me.lblObligatoriamenteDebeChecar.TabIndex = 158
        Me.lblObligatoriamenteDebeChecar.Text = "Obligatoriamente Debe Checar Entrada"
        '
        'chkFaltaSiNoHaySalida
        '
        Me.chkFaltaSiNoHaySalida.AutoSize = True
        Me.chkFaltaSiNoHaySalida.ForeColor = System.Drawing.Color.Black
        Me.chkFaltaSiNoHaySalida.Location = New System.Drawing.Point(85, 26)
        Me.chkFaltaSiNoHaySalida.Name = "chkFaltaSiNoHaySalida"
        Me.chkFaltaSiNoHaySalida.Size = New System.Drawing.Size(42, 17)
        Me.chkFaltaSiNoHaySalida.TabIndex = 0
        Me.chkFaltaSiNoHaySalida.Text = "SAT"
        Me.chkFaltaSiNoHaySalida.UseVisualStyleBackColor = True
        '
        'LblFaltaSiNoChecaUnaVezAlDia
        '
        Me.LblFaltaSiNoChecaUnaVezAlDia.ForeColor = System.Drawing.Color.Black
        Me.LblFaltaSiNoChecaUnaVezAlDia.Location = New System.Drawing.Point(225, 47)
        Me.LblFaltaSiNoChecaUnaVezAlDia.Name = "LblFaltaSiNoChecaUnaVezAlDia"
        Me.LblFaltaSiNoChecaUnaVezAlDia.Size = New System.Drawing.Size(147, 32)
        Me.LblFaltaSiNoChecaUnaVezAlDia.TabIndex = 30
        Me.LblFaltaSiNoChecaUnaVezAlDia.Text = "Si el Empleado no checa por lo menos una vez al día"
        Me.LblFaltaSiNoChecaUnaVezAlDia.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkFaltaSiNoChecaUnaVezAlDia
        '
        Me.chkFaltaSiNoChecaUnaVezAlDia.AutoSize = True
        Me.chkFaltaSiNoChecaUnaVezAlDia.ForeColor = System.Drawing.Color.Black
        Me.chkFaltaSiNoChecaUnaVezAlDia.Location = New System.Drawing.Point(284, 26)
        Me.chkFaltaSiNoChecaUnaVezAlDia.Name = "chkFaltaSiNoChecaUnaVezAlDia"
        Me.chkFaltaSiNoChecaUnaVezAlDia.Size = New System.Drawing.Size(42, 17)
        Me.chkFaltaSiNoChecaUnaVezAlDia.TabIndex = 0
        Me.chkFaltaSiNoChecaUnaVezAlDia.Text = "SAT"
        Me.chkFaltaSiNoChecaUnaVezAlDia.UseVisualStyleBackColor = True
        '
        'gbToleranciasComida
        '
        Me.gbToleranciasComida.BackColor = System.Drawing.SystemColors.Window
        Me.gbToleranciasComida.Controls.Add(Me.Label47)
        Me.gbToleranciasComida.Controls.Add(Me.cmbMinutosDeRetardoDesdeComida)
        Me.gbToleranciasComida.Controls.Add(Me.Label48)
        Me.gbToleranciasComida.Controls.Add(Me.Label37)
        Me.gbToleranciasComida.Controls.Add(Me.Label20)
        Me.gbToleranciasComida.Controls.Add(Me.Label22)
        Me.gbToleranciasComida.Controls.Add(Me.txtMinsMaxToleraRegresaComida_Retardo)
        Me.gbToleranciasComida.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbToleranciasComida.Location = New System.Drawing.Point(7, 184)
        Me.gbToleranciasComida.Name = "gbToleranciasComida"
        Me.gbToleranciasComida.Size = New System.Drawing.Size(394, 88)
        Me.gbToleranciasComida.TabIndex = 3
        Me.gbToleranciasComida.TabStop = False
        Me.gbToleranciasComida.Text = "Tolerancias Turno de Comida"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(5, 29)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(164, 13)
        Me.Label47.TabIndex = 264
        Me.Label47.Text = "Aplicar Retardos desde el Día #"
        '
        'cmbMinutosDeRetardoDesdeComida
        '
        Me.cmbMinutosDeRetardoDesdeComida.AccessibleDescription = "Retardos Desde"
        Me.cmbMinutosDeRetardoDesdeComida.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMinutosDeRetardoDesdeComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinutosDeRetardoDesdeComida.FormattingEnabled = True
        Me.cmbMinutosDeRetardoDesdeComida.Items.AddRange(New Object() {"Checada de Salida de Comida", "Checada de Entrada Comida", "(Opción 3)"})
        Me.cmbMinutosDeRetardoDesdeComida.Location = New System.Drawing.Point(172, 26)
        Me.cmbMinutosDeRetardoDesdeComida.Name = "cmbMinutosDeRetardoDesdeComida"
        Me.cmbMinutosDeRetardoDesdeComida.Size = New System.Drawing.Size(211, 21)
        Me.cmbMinutosDeRetardoDesdeComida.TabIndex = 0
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(161, 21)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(13, 15)
        Me.Label48.TabIndex = 265
        Me.Label48.Text = "#"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(0, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(394, 14)
        Me.Label37.TabIndex = 158
        Me.Label37.Text = "Tolerancias Turno Comida"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(42, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 13)
        Me.Label20.TabIndex = 255
        Me.Label20.Text = "RETARDO de"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(220, 58)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(147, 13)
        Me.Label22.TabIndex = 256
        Me.Label22.Text = "(minutos posteriores al horario)"
        '
        'txtMinsMaxToleraRegresaComida_Retardo
        '
        Me.txtMinsMaxToleraRegresaComida_Retardo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsMaxToleraRegresaComida_Retardo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsMaxToleraRegresaComida_Retardo.ForeColor = System.Drawing.Color.Black
        Me.txtMinsMaxToleraRegresaComida_Retardo.Location = New System.Drawing.Point(172, 55)
        Me.txtMinsMaxToleraRegresaComida_Retardo.MaxLength = 3
        Me.txtMinsMaxToleraRegresaComida_Retardo.Name = "txtMinsMaxToleraRegresaComida_Retardo"
        Me.txtMinsMaxToleraRegresaComida_Retardo.Size = New System.Drawing.Size(40, 20)
        Me.txtMinsMaxToleraRegresaComida_Retardo.TabIndex = 1
        Me.txtMinsMaxToleraRegresaComida_Retardo.Text = "000"
        Me.txtMinsMaxToleraRegresaComida_Retardo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbRetardos
        '
        Me.gbRetardos.BackColor = System.Drawing.SystemColors.Window
        Me.gbRetardos.Controls.Add(Me.Label34)
        Me.gbRetardos.Controls.Add(Me.Label2)
        Me.gbRetardos.Controls.Add(Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta)
        Me.gbRetardos.Controls.Add(Me.Label1)
        Me.gbRetardos.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbRetardos.Location = New System.Drawing.Point(7, 5)
        Me.gbRetardos.Name = "gbRetardos"
        Me.gbRetardos.Size = New System.Drawing.Size(394, 58)
        Me.gbRetardos.TabIndex = 0
        Me.gbRetardos.TabStop = False
        Me.gbRetardos.Text = "Ajustes de Retardos"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(0, 2)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(394, 14)
        Me.Label34.TabIndex = 158
        Me.Label34.Text = "Máximo de Retardos sin aplicar Falta al Empleado"
        '
        'txtMaxRetardosEnPeriodoParaNoAplicarFalta
        '
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.ForeColor = System.Drawing.Color.Black
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Location = New System.Drawing.Point(109, 29)
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.MaxLength = 3
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Name = "txtMaxRetardosEnPeriodoParaNoAplicarFalta"
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Size = New System.Drawing.Size(40, 20)
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.TabIndex = 0
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Text = "000"
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbToleranciasTurno
        '
        Me.gbToleranciasTurno.BackColor = System.Drawing.SystemColors.Window
        Me.gbToleranciasTurno.Controls.Add(Me.Label45)
        Me.gbToleranciasTurno.Controls.Add(Me.cmbMinutosDeRetardoDesdeTurno)
        Me.gbToleranciasTurno.Controls.Add(Me.Label46)
        Me.gbToleranciasTurno.Controls.Add(Me.Label36)
        Me.gbToleranciasTurno.Controls.Add(Me.Label15)
        Me.gbToleranciasTurno.Controls.Add(Me.Label17)
        Me.gbToleranciasTurno.Controls.Add(Me.Label18)
        Me.gbToleranciasTurno.Controls.Add(Me.Label19)
        Me.gbToleranciasTurno.Controls.Add(Me.txtMinsMaxToleraEntradaTurno_Falta)
        Me.gbToleranciasTurno.Controls.Add(Me.txtMinsMaxToleraEntradaTurno_Retardo)
        Me.gbToleranciasTurno.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbToleranciasTurno.Location = New System.Drawing.Point(7, 68)
        Me.gbToleranciasTurno.Name = "gbToleranciasTurno"
        Me.gbToleranciasTurno.Size = New System.Drawing.Size(394, 113)
        Me.gbToleranciasTurno.TabIndex = 2
        Me.gbToleranciasTurno.TabStop = False
        Me.gbToleranciasTurno.Text = "Tolerancia de Turno Normal"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(5, 29)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(164, 13)
        Me.Label45.TabIndex = 261
        Me.Label45.Text = "Aplicar Retardos desde el Día #"
        '
        'cmbMinutosDeRetardoDesdeTurno
        '
        Me.cmbMinutosDeRetardoDesdeTurno.AccessibleDescription = "Retardos Desde"
        Me.cmbMinutosDeRetardoDesdeTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMinutosDeRetardoDesdeTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinutosDeRetardoDesdeTurno.FormattingEnabled = True
        Me.cmbMinutosDeRetardoDesdeTurno.Items.AddRange(New Object() {"Checada de Salida de Turno", "Checada de Entrada Turno"})
        Me.cmbMinutosDeRetardoDesdeTurno.Location = New System.Drawing.Point(172, 26)
        Me.cmbMinutosDeRetardoDesdeTurno.Name = "cmbMinutosDeRetardoDesdeTurno"
        Me.cmbMinutosDeRetardoDesdeTurno.Size = New System.Drawing.Size(211, 21)
        Me.cmbMinutosDeRetardoDesdeTurno.TabIndex = 0
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Blue
        Me.Label46.Location = New System.Drawing.Point(161, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(13, 15)
        Me.Label46.TabIndex = 262
        Me.Label46.Text = "#"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(0, 2)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(394, 14)
        Me.Label36.TabIndex = 158
        Me.Label36.Text = "Tolerancias Turno Diario"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(42, 86)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 13)
        Me.Label15.TabIndex = 257
        Me.Label15.Text = "FALTA de "
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(220, 86)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(134, 13)
        Me.Label17.TabIndex = 259
        Me.Label17.Text = "(minutos ant. al horario)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(220, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(134, 13)
        Me.Label18.TabIndex = 258
        Me.Label18.Text = "(minutos post. al horario)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(42, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 13)
        Me.Label19.TabIndex = 251
        Me.Label19.Text = "RETARDO de"
        '
        'txtMinsMaxToleraEntradaTurno_Falta
        '
        Me.txtMinsMaxToleraEntradaTurno_Falta.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsMaxToleraEntradaTurno_Falta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsMaxToleraEntradaTurno_Falta.ForeColor = System.Drawing.Color.Black
        Me.txtMinsMaxToleraEntradaTurno_Falta.Location = New System.Drawing.Point(172, 83)
        Me.txtMinsMaxToleraEntradaTurno_Falta.MaxLength = 3
        Me.txtMinsMaxToleraEntradaTurno_Falta.Name = "txtMinsMaxToleraEntradaTurno_Falta"
        Me.txtMinsMaxToleraEntradaTurno_Falta.Size = New System.Drawing.Size(40, 20)
        Me.txtMinsMaxToleraEntradaTurno_Falta.TabIndex = 2
        Me.txtMinsMaxToleraEntradaTurno_Falta.Text = "000"
        Me.txtMinsMaxToleraEntradaTurno_Falta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinsMaxToleraEntradaTurno_Retardo
        '
        Me.txtMinsMaxToleraEntradaTurno_Retardo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsMaxToleraEntradaTurno_Retardo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsMaxToleraEntradaTurno_Retardo.ForeColor = System.Drawing.Color.Black
        Me.txtMinsMaxToleraEntradaTurno_Retardo.Location = New System.Drawing.Point(172, 55)
        Me.txtMinsMaxToleraEntradaTurno_Retardo.MaxLength = 3
        Me.txtMinsMaxToleraEntradaTurno_Retardo.Name = "txtMinsMaxToleraEntradaTurno_Retardo"
        Me.txtMinsMaxToleraEntradaTurno_Retardo.Size = New System.Drawing.Size(40, 20)
        Me.txtMinsMaxToleraEntradaTurno_Retardo.TabIndex = 1
        Me.txtMinsMaxToleraEntradaTurno_Retardo.Text = "000"
        Me.txtMinsMaxToleraEntradaTurno_Retardo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tpHorariosHorasExtras
        '
        Me.tpHorariosHorasExtras.BackColor = System.Drawing.SystemColors.Window
        Me.tpHorariosHorasExtras.Controls.Add(Me.lblAyudaTipoHE)
        Me.tpHorariosHorasExtras.Controls.Add(Me.cbxTipoHE)
        Me.tpHorariosHorasExtras.Controls.Add(Me.lblNivelHE)
        Me.tpHorariosHorasExtras.Controls.Add(Me.GroupBox2)
        Me.tpHorariosHorasExtras.Controls.Add(Me.GroupBox10)
        Me.tpHorariosHorasExtras.Controls.Add(Me.GroupBox7)
        Me.tpHorariosHorasExtras.Controls.Add(Me.GroupBox6)
        Me.tpHorariosHorasExtras.Controls.Add(Me.chkAplicarCriterios)
        Me.tpHorariosHorasExtras.Location = New System.Drawing.Point(4, 22)
        Me.tpHorariosHorasExtras.Name = "tpHorariosHorasExtras"
        Me.tpHorariosHorasExtras.Size = New System.Drawing.Size(408, 453)
        Me.tpHorariosHorasExtras.TabIndex = 6
        Me.tpHorariosHorasExtras.Text = "Horas Extras (HE)"
        Me.tpHorariosHorasExtras.UseVisualStyleBackColor = True
        '
        'lblAyudaTipoHE
        '
        Me.lblAyudaTipoHE.AutoSize = True
        Me.lblAyudaTipoHE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAyudaTipoHE.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAyudaTipoHE.ForeColor = System.Drawing.Color.Blue
        Me.lblAyudaTipoHE.Location = New System.Drawing.Point(390, 11)
        Me.lblAyudaTipoHE.Name = "lblAyudaTipoHE"
        Me.lblAyudaTipoHE.Size = New System.Drawing.Size(10, 12)
        Me.lblAyudaTipoHE.TabIndex = 161
        Me.lblAyudaTipoHE.Text = "#"
        '
        'cbxTipoHE
        '
        Me.cbxTipoHE.Enabled = False
        Me.cbxTipoHE.FormattingEnabled = True
        Me.cbxTipoHE.Items.AddRange(New Object() {"EXTRAORDINARIO", "ORDINARIO"})
        Me.cbxTipoHE.Location = New System.Drawing.Point(292, 11)
        Me.cbxTipoHE.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cbxTipoHE.Name = "cbxTipoHE"
        Me.cbxTipoHE.Size = New System.Drawing.Size(92, 21)
        Me.cbxTipoHE.TabIndex = 160
        '
        'lblNivelHE
        '
        Me.lblNivelHE.AutoSize = True
        Me.lblNivelHE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNivelHE.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNivelHE.ForeColor = System.Drawing.Color.Blue
        Me.lblNivelHE.Location = New System.Drawing.Point(178, 12)
        Me.lblNivelHE.Name = "lblNivelHE"
        Me.lblNivelHE.Size = New System.Drawing.Size(10, 12)
        Me.lblNivelHE.TabIndex = 159
        Me.lblNivelHE.Text = "#"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label79)
        Me.GroupBox2.Controls.Add(Me.cbxMinutosSobrantes)
        Me.GroupBox2.Controls.Add(Me.txtMinsHE_Multiplos)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox2.Location = New System.Drawing.Point(7, 279)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(394, 66)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Minutos Múltiplos de HE"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Blue
        Me.Label79.Location = New System.Drawing.Point(178, 47)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(10, 12)
        Me.Label79.TabIndex = 162
        Me.Label79.Text = "#"
        '
        'cbxMinutosSobrantes
        '
        Me.cbxMinutosSobrantes.ForeColor = System.Drawing.Color.Black
        Me.cbxMinutosSobrantes.Location = New System.Drawing.Point(14, 41)
        Me.cbxMinutosSobrantes.Name = "cbxMinutosSobrantes"
        Me.cbxMinutosSobrantes.Size = New System.Drawing.Size(273, 25)
        Me.cbxMinutosSobrantes.TabIndex = 161
        Me.cbxMinutosSobrantes.Text = "Eliminar Minutos Sobrantes del Múltiplo de HE"
        Me.cbxMinutosSobrantes.UseVisualStyleBackColor = True
        '
        'txtMinsHE_Multiplos
        '
        Me.txtMinsHE_Multiplos.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsHE_Multiplos.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsHE_Multiplos.ForeColor = System.Drawing.Color.Black
        Me.txtMinsHE_Multiplos.Location = New System.Drawing.Point(246, 21)
        Me.txtMinsHE_Multiplos.MaxLength = 3
        Me.txtMinsHE_Multiplos.Name = "txtMinsHE_Multiplos"
        Me.txtMinsHE_Multiplos.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsHE_Multiplos.TabIndex = 1
        Me.txtMinsHE_Multiplos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(307, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 13)
        Me.Label23.TabIndex = 160
        Me.Label23.Text = "Minutos"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(12, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(137, 13)
        Me.Label33.TabIndex = 159
        Me.Label33.Text = "Minutos Múltiplos de las HE"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(0, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(394, 14)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Aplicación de Horas Extras"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.lblHlpMaxNumEnUnDia)
        Me.GroupBox10.Controls.Add(Me.cmbIncidenciaHorasExtrasExcedentes)
        Me.GroupBox10.Controls.Add(Me.lblHlpExcedentesEnUnPeriodo)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Controls.Add(Me.txtMaximoHorasExtrasEnUnPeriodo)
        Me.GroupBox10.Controls.Add(Me.lblHlpMaxNumEnUnPeriodo)
        Me.GroupBox10.Controls.Add(Me.Label6)
        Me.GroupBox10.Controls.Add(Me.Label9)
        Me.GroupBox10.Controls.Add(Me.txtMaximoHorasExtrasEnUnDia)
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox10.Location = New System.Drawing.Point(7, 151)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(394, 120)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Ajustes al máximo de Horas Extras "
        '
        'lblHlpMaxNumEnUnDia
        '
        Me.lblHlpMaxNumEnUnDia.AutoSize = True
        Me.lblHlpMaxNumEnUnDia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHlpMaxNumEnUnDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHlpMaxNumEnUnDia.ForeColor = System.Drawing.Color.Blue
        Me.lblHlpMaxNumEnUnDia.Location = New System.Drawing.Point(379, 34)
        Me.lblHlpMaxNumEnUnDia.Name = "lblHlpMaxNumEnUnDia"
        Me.lblHlpMaxNumEnUnDia.Size = New System.Drawing.Size(10, 12)
        Me.lblHlpMaxNumEnUnDia.TabIndex = 158
        Me.lblHlpMaxNumEnUnDia.Text = "#"
        '
        'cmbIncidenciaHorasExtrasExcedentes
        '
        Me.cmbIncidenciaHorasExtrasExcedentes.AccessibleDescription = "Este campo nos indica qué hacer con las Horas Extras excedentes"
        Me.cmbIncidenciaHorasExtrasExcedentes.BackColor = System.Drawing.SystemColors.Window
        Me.cmbIncidenciaHorasExtrasExcedentes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncidenciaHorasExtrasExcedentes.FormattingEnabled = True
        Me.cmbIncidenciaHorasExtrasExcedentes.Location = New System.Drawing.Point(310, 89)
        Me.cmbIncidenciaHorasExtrasExcedentes.Name = "cmbIncidenciaHorasExtrasExcedentes"
        Me.cmbIncidenciaHorasExtrasExcedentes.Size = New System.Drawing.Size(68, 21)
        Me.cmbIncidenciaHorasExtrasExcedentes.TabIndex = 2
        '
        'lblHlpExcedentesEnUnPeriodo
        '
        Me.lblHlpExcedentesEnUnPeriodo.AutoSize = True
        Me.lblHlpExcedentesEnUnPeriodo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHlpExcedentesEnUnPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHlpExcedentesEnUnPeriodo.ForeColor = System.Drawing.Color.Blue
        Me.lblHlpExcedentesEnUnPeriodo.Location = New System.Drawing.Point(379, 88)
        Me.lblHlpExcedentesEnUnPeriodo.Name = "lblHlpExcedentesEnUnPeriodo"
        Me.lblHlpExcedentesEnUnPeriodo.Size = New System.Drawing.Size(10, 12)
        Me.lblHlpExcedentesEnUnPeriodo.TabIndex = 10
        Me.lblHlpExcedentesEnUnPeriodo.Text = "#"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(0, 2)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(394, 14)
        Me.Label31.TabIndex = 157
        Me.Label31.Text = "Horas Extras Máximas"
        '
        'txtMaximoHorasExtrasEnUnPeriodo
        '
        Me.txtMaximoHorasExtrasEnUnPeriodo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaximoHorasExtrasEnUnPeriodo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaximoHorasExtrasEnUnPeriodo.ForeColor = System.Drawing.Color.Black
        Me.txtMaximoHorasExtrasEnUnPeriodo.Location = New System.Drawing.Point(310, 58)
        Me.txtMaximoHorasExtrasEnUnPeriodo.MaxLength = 2
        Me.txtMaximoHorasExtrasEnUnPeriodo.Name = "txtMaximoHorasExtrasEnUnPeriodo"
        Me.txtMaximoHorasExtrasEnUnPeriodo.Size = New System.Drawing.Size(68, 20)
        Me.txtMaximoHorasExtrasEnUnPeriodo.TabIndex = 1
        Me.txtMaximoHorasExtrasEnUnPeriodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHlpMaxNumEnUnPeriodo
        '
        Me.lblHlpMaxNumEnUnPeriodo.AutoSize = True
        Me.lblHlpMaxNumEnUnPeriodo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHlpMaxNumEnUnPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHlpMaxNumEnUnPeriodo.ForeColor = System.Drawing.Color.Blue
        Me.lblHlpMaxNumEnUnPeriodo.Location = New System.Drawing.Point(379, 62)
        Me.lblHlpMaxNumEnUnPeriodo.Name = "lblHlpMaxNumEnUnPeriodo"
        Me.lblHlpMaxNumEnUnPeriodo.Size = New System.Drawing.Size(10, 12)
        Me.lblHlpMaxNumEnUnPeriodo.TabIndex = 9
        Me.lblHlpMaxNumEnUnPeriodo.Text = "#"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(12, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(267, 27)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "¿Qué hacer cuando se presentan Horas Extras excedentes a alguno de los maximos es" & _
    "tipulados?"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(12, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(229, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Máxima Cantidad de Horas Extras en un periodo"
        '
        'txtMaximoHorasExtrasEnUnDia
        '
        Me.txtMaximoHorasExtrasEnUnDia.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaximoHorasExtrasEnUnDia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaximoHorasExtrasEnUnDia.ForeColor = System.Drawing.Color.Black
        Me.txtMaximoHorasExtrasEnUnDia.Location = New System.Drawing.Point(310, 30)
        Me.txtMaximoHorasExtrasEnUnDia.MaxLength = 2
        Me.txtMaximoHorasExtrasEnUnDia.Name = "txtMaximoHorasExtrasEnUnDia"
        Me.txtMaximoHorasExtrasEnUnDia.Size = New System.Drawing.Size(68, 20)
        Me.txtMaximoHorasExtrasEnUnDia.TabIndex = 0
        Me.txtMaximoHorasExtrasEnUnDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(12, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(208, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Máxima Cantidad de Horas Extras en un día"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkCalcularHE2Desde)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.txtHrExTriDE)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.txtHrExTriHASTA)
        Me.GroupBox7.Controls.Add(Me.txtHrExDobHASTA)
        Me.GroupBox7.Controls.Add(Me.txtHrExDobDE)
        Me.GroupBox7.Controls.Add(Me.txtHrExSenHASTA)
        Me.GroupBox7.Controls.Add(Me.txtHrExSenDE)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox7.Location = New System.Drawing.Point(7, 35)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(394, 113)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Cálculo de Horas Extras"
        '
        'chkCalcularHE2Desde
        '
        Me.chkCalcularHE2Desde.AutoSize = True
        Me.chkCalcularHE2Desde.BackColor = System.Drawing.SystemColors.Window
        Me.chkCalcularHE2Desde.ForeColor = System.Drawing.Color.Black
        Me.chkCalcularHE2Desde.Location = New System.Drawing.Point(15, 90)
        Me.chkCalcularHE2Desde.Name = "chkCalcularHE2Desde"
        Me.chkCalcularHE2Desde.Size = New System.Drawing.Size(354, 17)
        Me.chkCalcularHE2Desde.TabIndex = 160
        Me.chkCalcularHE2Desde.Text = "Calcular las Horas Extras 2Doble o Triples desde las primeras horas Simples hora" & _
    "s "
        Me.chkCalcularHE2Desde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCalcularHE2Desde.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(204, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "horas"
        '
        'txtHrExTriDE
        '
        Me.txtHrExTriDE.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExTriDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExTriDE.ForeColor = System.Drawing.Color.Black
        Me.txtHrExTriDE.Location = New System.Drawing.Point(144, 67)
        Me.txtHrExTriDE.MaxLength = 5
        Me.txtHrExTriDE.Name = "txtHrExTriDE"
        Me.txtHrExTriDE.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExTriDE.TabIndex = 5
        Me.txtHrExTriDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(394, 14)
        Me.Label30.TabIndex = 157
        Me.Label30.Text = "Rango de Horas Simples, Dobles y Triples"
        '
        'txtHrExTriHASTA
        '
        Me.txtHrExTriHASTA.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExTriHASTA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExTriHASTA.ForeColor = System.Drawing.Color.Black
        Me.txtHrExTriHASTA.Location = New System.Drawing.Point(246, 67)
        Me.txtHrExTriHASTA.MaxLength = 5
        Me.txtHrExTriHASTA.Name = "txtHrExTriHASTA"
        Me.txtHrExTriHASTA.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExTriHASTA.TabIndex = 6
        Me.txtHrExTriHASTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHrExDobHASTA
        '
        Me.txtHrExDobHASTA.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExDobHASTA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExDobHASTA.ForeColor = System.Drawing.Color.Black
        Me.txtHrExDobHASTA.Location = New System.Drawing.Point(246, 42)
        Me.txtHrExDobHASTA.MaxLength = 5
        Me.txtHrExDobHASTA.Name = "txtHrExDobHASTA"
        Me.txtHrExDobHASTA.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExDobHASTA.TabIndex = 4
        Me.txtHrExDobHASTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHrExDobDE
        '
        Me.txtHrExDobDE.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExDobDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExDobDE.ForeColor = System.Drawing.Color.Black
        Me.txtHrExDobDE.Location = New System.Drawing.Point(144, 42)
        Me.txtHrExDobDE.MaxLength = 5
        Me.txtHrExDobDE.Name = "txtHrExDobDE"
        Me.txtHrExDobDE.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExDobDE.TabIndex = 3
        Me.txtHrExDobDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHrExSenHASTA
        '
        Me.txtHrExSenHASTA.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExSenHASTA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExSenHASTA.ForeColor = System.Drawing.Color.Black
        Me.txtHrExSenHASTA.Location = New System.Drawing.Point(246, 17)
        Me.txtHrExSenHASTA.MaxLength = 5
        Me.txtHrExSenHASTA.Name = "txtHrExSenHASTA"
        Me.txtHrExSenHASTA.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExSenHASTA.TabIndex = 2
        Me.txtHrExSenHASTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHrExSenDE
        '
        Me.txtHrExSenDE.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExSenDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExSenDE.ForeColor = System.Drawing.Color.Black
        Me.txtHrExSenDE.Location = New System.Drawing.Point(144, 17)
        Me.txtHrExSenDE.MaxLength = 5
        Me.txtHrExSenDE.Name = "txtHrExSenDE"
        Me.txtHrExSenDE.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExSenDE.TabIndex = 1
        Me.txtHrExSenDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(124, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Horas Simples De (Inicio)"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(204, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(33, 13)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "horas"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(204, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "horas"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(307, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(79, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "Horas Simples"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(307, 45)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(79, 13)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "Horas Dobles"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(307, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Horas Triples"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(12, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Horas Triples (inicio)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(12, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(115, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Horas Dobles (inicio)"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblAvisoDDDT)
        Me.GroupBox6.Controls.Add(Me.chkHrExDespuesHST)
        Me.GroupBox6.Controls.Add(Me.chkHrExComidaNoReg)
        Me.GroupBox6.Controls.Add(Me.chkHrExDiasInhabiles)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.chkHrExAntesHET)
        Me.GroupBox6.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox6.Location = New System.Drawing.Point(7, 351)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(394, 98)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Consideraciones Adicionales:"
        '
        'lblAvisoDDDT
        '
        Me.lblAvisoDDDT.AutoSize = True
        Me.lblAvisoDDDT.ForeColor = System.Drawing.Color.Black
        Me.lblAvisoDDDT.Location = New System.Drawing.Point(3, 23)
        Me.lblAvisoDDDT.Name = "lblAvisoDDDT"
        Me.lblAvisoDDDT.Size = New System.Drawing.Size(342, 26)
        Me.lblAvisoDDDT.TabIndex = 5
        Me.lblAvisoDDDT.Text = "Esta Considerando Calcular la Hora Extra desde la hora de entrada hasta el Día de" & _
    "scanso Diario Trabajado"
        Me.lblAvisoDDDT.Visible = False
        '
        'chkHrExDespuesHST
        '
        Me.chkHrExDespuesHST.ForeColor = System.Drawing.Color.Black
        Me.chkHrExDespuesHST.Location = New System.Drawing.Point(262, 23)
        Me.chkHrExDespuesHST.Name = "chkHrExDespuesHST"
        Me.chkHrExDespuesHST.Size = New System.Drawing.Size(124, 31)
        Me.chkHrExDespuesHST.TabIndex = 3
        Me.chkHrExDespuesHST.Text = "Posterior a la Hora Salida"
        Me.chkHrExDespuesHST.UseVisualStyleBackColor = True
        Me.chkHrExDespuesHST.Visible = False
        '
        'chkHrExComidaNoReg
        '
        Me.chkHrExComidaNoReg.ForeColor = System.Drawing.Color.Black
        Me.chkHrExComidaNoReg.Location = New System.Drawing.Point(262, 67)
        Me.chkHrExComidaNoReg.Name = "chkHrExComidaNoReg"
        Me.chkHrExComidaNoReg.Size = New System.Drawing.Size(124, 30)
        Me.chkHrExComidaNoReg.TabIndex = 4
        Me.chkHrExComidaNoReg.Text = "Si hay Comida no Registrada"
        Me.chkHrExComidaNoReg.UseVisualStyleBackColor = True
        Me.chkHrExComidaNoReg.Visible = False
        '
        'chkHrExDiasInhabiles
        '
        Me.chkHrExDiasInhabiles.ForeColor = System.Drawing.Color.Black
        Me.chkHrExDiasInhabiles.Location = New System.Drawing.Point(6, 23)
        Me.chkHrExDiasInhabiles.Name = "chkHrExDiasInhabiles"
        Me.chkHrExDiasInhabiles.Size = New System.Drawing.Size(273, 30)
        Me.chkHrExDiasInhabiles.TabIndex = 1
        Me.chkHrExDiasInhabiles.Text = "Calcularlas a partir de Entrada de Dia Inhabil"
        Me.chkHrExDiasInhabiles.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(0, 1)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(394, 14)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Horas Extras Si:"
        '
        'chkHrExAntesHET
        '
        Me.chkHrExAntesHET.ForeColor = System.Drawing.Color.Black
        Me.chkHrExAntesHET.Location = New System.Drawing.Point(6, 48)
        Me.chkHrExAntesHET.Name = "chkHrExAntesHET"
        Me.chkHrExAntesHET.Size = New System.Drawing.Size(273, 25)
        Me.chkHrExAntesHET.TabIndex = 2
        Me.chkHrExAntesHET.Text = "Calcularlas a partir de Entrada de Turno Extra"
        Me.chkHrExAntesHET.UseVisualStyleBackColor = True
        '
        'chkAplicarCriterios
        '
        Me.chkAplicarCriterios.BackColor = System.Drawing.SystemColors.Window
        Me.chkAplicarCriterios.ForeColor = System.Drawing.Color.Black
        Me.chkAplicarCriterios.Location = New System.Drawing.Point(7, 12)
        Me.chkAplicarCriterios.Name = "chkAplicarCriterios"
        Me.chkAplicarCriterios.Size = New System.Drawing.Size(175, 17)
        Me.chkAplicarCriterios.TabIndex = 1
        Me.chkAplicarCriterios.Text = "Aplicar Criterios que se definen Abajo"
        Me.chkAplicarCriterios.UseVisualStyleBackColor = False
        '
        'tpHorariosTurnoDoble
        '
        Me.tpHorariosTurnoDoble.Controls.Add(Me.lblACAplicarCriteriosTD)
        Me.tpHorariosTurnoDoble.Controls.Add(Me.lblACDDDT)
        Me.tpHorariosTurnoDoble.Controls.Add(Me.chkAplicarTurnoDoble)
        Me.tpHorariosTurnoDoble.Controls.Add(Me.GroupBox14)
        Me.tpHorariosTurnoDoble.Controls.Add(Me.GroupBox13)
        Me.tpHorariosTurnoDoble.Controls.Add(Me.chkTDenDDDTv)
        Me.tpHorariosTurnoDoble.Location = New System.Drawing.Point(4, 22)
        Me.tpHorariosTurnoDoble.Name = "tpHorariosTurnoDoble"
        Me.tpHorariosTurnoDoble.Size = New System.Drawing.Size(408, 453)
        Me.tpHorariosTurnoDoble.TabIndex = 11
        Me.tpHorariosTurnoDoble.Text = "Turno Doble"
        Me.tpHorariosTurnoDoble.UseVisualStyleBackColor = True
        '
        'lblACAplicarCriteriosTD
        '
        Me.lblACAplicarCriteriosTD.AutoSize = True
        Me.lblACAplicarCriteriosTD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblACAplicarCriteriosTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACAplicarCriteriosTD.ForeColor = System.Drawing.Color.Blue
        Me.lblACAplicarCriteriosTD.Location = New System.Drawing.Point(376, 14)
        Me.lblACAplicarCriteriosTD.Name = "lblACAplicarCriteriosTD"
        Me.lblACAplicarCriteriosTD.Size = New System.Drawing.Size(10, 12)
        Me.lblACAplicarCriteriosTD.TabIndex = 160
        Me.lblACAplicarCriteriosTD.Text = "#"
        '
        'lblACDDDT
        '
        Me.lblACDDDT.AutoSize = True
        Me.lblACDDDT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblACDDDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACDDDT.ForeColor = System.Drawing.Color.Blue
        Me.lblACDDDT.Location = New System.Drawing.Point(276, 216)
        Me.lblACDDDT.Name = "lblACDDDT"
        Me.lblACDDDT.Size = New System.Drawing.Size(10, 12)
        Me.lblACDDDT.TabIndex = 164
        Me.lblACDDDT.Text = "#"
        Me.lblACDDDT.Visible = False
        '
        'chkAplicarTurnoDoble
        '
        Me.chkAplicarTurnoDoble.AutoSize = True
        Me.chkAplicarTurnoDoble.Location = New System.Drawing.Point(7, 12)
        Me.chkAplicarTurnoDoble.Name = "chkAplicarTurnoDoble"
        Me.chkAplicarTurnoDoble.Size = New System.Drawing.Size(168, 17)
        Me.chkAplicarTurnoDoble.TabIndex = 0
        Me.chkAplicarTurnoDoble.Text = "Aplicar Cálculo de Turno Doble"
        Me.chkAplicarTurnoDoble.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.lblACDINH)
        Me.GroupBox14.Controls.Add(Me.chkTDenDINH)
        Me.GroupBox14.Controls.Add(Me.Label75)
        Me.GroupBox14.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox14.Location = New System.Drawing.Point(7, 99)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(394, 53)
        Me.GroupBox14.TabIndex = 6
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Suspender Turno Doble en horario"
        '
        'lblACDINH
        '
        Me.lblACDINH.AutoSize = True
        Me.lblACDINH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblACDINH.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACDINH.ForeColor = System.Drawing.Color.Blue
        Me.lblACDINH.Location = New System.Drawing.Point(369, 26)
        Me.lblACDINH.Name = "lblACDINH"
        Me.lblACDINH.Size = New System.Drawing.Size(10, 12)
        Me.lblACDINH.TabIndex = 165
        Me.lblACDINH.Text = "#"
        '
        'chkTDenDINH
        '
        Me.chkTDenDINH.ForeColor = System.Drawing.Color.Black
        Me.chkTDenDINH.Location = New System.Drawing.Point(6, 22)
        Me.chkTDenDINH.Name = "chkTDenDINH"
        Me.chkTDenDINH.Size = New System.Drawing.Size(273, 20)
        Me.chkTDenDINH.TabIndex = 1
        Me.chkTDenDINH.Text = "Días Inhábiles"
        Me.chkTDenDINH.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(0, 1)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(394, 14)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "Considerando el Horario que se Configuró anteriormente"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.lblACTiempoExtraMinimo)
        Me.GroupBox13.Controls.Add(Me.Label78)
        Me.GroupBox13.Controls.Add(Me.nupMinutosTD)
        Me.GroupBox13.Controls.Add(Me.Label77)
        Me.GroupBox13.Controls.Add(Me.nupHorasTD)
        Me.GroupBox13.Controls.Add(Me.Label70)
        Me.GroupBox13.Controls.Add(Me.Label73)
        Me.GroupBox13.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox13.Location = New System.Drawing.Point(7, 35)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(394, 58)
        Me.GroupBox13.TabIndex = 3
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Cuando Calcularlo"
        '
        'lblACTiempoExtraMinimo
        '
        Me.lblACTiempoExtraMinimo.AutoSize = True
        Me.lblACTiempoExtraMinimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblACTiempoExtraMinimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACTiempoExtraMinimo.ForeColor = System.Drawing.Color.Blue
        Me.lblACTiempoExtraMinimo.Location = New System.Drawing.Point(369, 28)
        Me.lblACTiempoExtraMinimo.Name = "lblACTiempoExtraMinimo"
        Me.lblACTiempoExtraMinimo.Size = New System.Drawing.Size(10, 12)
        Me.lblACTiempoExtraMinimo.TabIndex = 161
        Me.lblACTiempoExtraMinimo.Text = "#"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(271, 27)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(43, 13)
        Me.Label78.TabIndex = 163
        Me.Label78.Text = "Minutos"
        '
        'nupMinutosTD
        '
        Me.nupMinutosTD.Location = New System.Drawing.Point(221, 25)
        Me.nupMinutosTD.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosTD.Name = "nupMinutosTD"
        Me.nupMinutosTD.Size = New System.Drawing.Size(44, 20)
        Me.nupMinutosTD.TabIndex = 162
        Me.nupMinutosTD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nupMinutosTD.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(182, 27)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(33, 13)
        Me.Label77.TabIndex = 161
        Me.Label77.Text = "Horas"
        '
        'nupHorasTD
        '
        Me.nupHorasTD.Location = New System.Drawing.Point(132, 25)
        Me.nupHorasTD.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasTD.Name = "nupHorasTD"
        Me.nupHorasTD.Size = New System.Drawing.Size(44, 20)
        Me.nupHorasTD.TabIndex = 160
        Me.nupHorasTD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nupHorasTD.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(18, 27)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(108, 13)
        Me.Label70.TabIndex = 158
        Me.Label70.Text = "Estar cerca de hacerlo"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(0, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(394, 14)
        Me.Label73.TabIndex = 157
        Me.Label73.Text = "Cuando Calcular Turno Doble"
        '
        'chkTDenDDDTv
        '
        Me.chkTDenDDDTv.ForeColor = System.Drawing.Color.Black
        Me.chkTDenDDDTv.Location = New System.Drawing.Point(28, 216)
        Me.chkTDenDDDTv.Name = "chkTDenDDDTv"
        Me.chkTDenDDDTv.Size = New System.Drawing.Size(274, 21)
        Me.chkTDenDDDTv.TabIndex = 0
        Me.chkTDenDDDTv.Text = "En Días de Descanso Diario Trabajado"
        Me.chkTDenDDDTv.UseVisualStyleBackColor = True
        Me.chkTDenDDDTv.Visible = False
        '
        'tpPerfilRotativo
        '
        Me.tpPerfilRotativo.Controls.Add(Me.GroupBox11)
        Me.tpPerfilRotativo.Controls.Add(Me.GroupBox9)
        Me.tpPerfilRotativo.Controls.Add(Me.GroupBox8)
        Me.tpPerfilRotativo.Location = New System.Drawing.Point(4, 22)
        Me.tpPerfilRotativo.Name = "tpPerfilRotativo"
        Me.tpPerfilRotativo.Size = New System.Drawing.Size(408, 453)
        Me.tpPerfilRotativo.TabIndex = 10
        Me.tpPerfilRotativo.Text = "Perfil Semanal Rotativo"
        Me.tpPerfilRotativo.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.lblACSemanaProyectada)
        Me.GroupBox11.Controls.Add(Me.lblPerfilRotativoProyectado)
        Me.GroupBox11.Controls.Add(Me.Label80)
        Me.GroupBox11.Controls.Add(Me.lblSemanaProyectada)
        Me.GroupBox11.Controls.Add(Me.Label82)
        Me.GroupBox11.Controls.Add(Me.Label83)
        Me.GroupBox11.ForeColor = System.Drawing.Color.Black
        Me.GroupBox11.Location = New System.Drawing.Point(213, 229)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(188, 192)
        Me.GroupBox11.TabIndex = 169
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Proyección  :"
        '
        'lblACSemanaProyectada
        '
        Me.lblACSemanaProyectada.AutoSize = True
        Me.lblACSemanaProyectada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblACSemanaProyectada.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACSemanaProyectada.ForeColor = System.Drawing.Color.Blue
        Me.lblACSemanaProyectada.Location = New System.Drawing.Point(171, 30)
        Me.lblACSemanaProyectada.Name = "lblACSemanaProyectada"
        Me.lblACSemanaProyectada.Size = New System.Drawing.Size(10, 12)
        Me.lblACSemanaProyectada.TabIndex = 168
        Me.lblACSemanaProyectada.Text = "#"
        '
        'lblPerfilRotativoProyectado
        '
        Me.lblPerfilRotativoProyectado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerfilRotativoProyectado.Location = New System.Drawing.Point(9, 99)
        Me.lblPerfilRotativoProyectado.Name = "lblPerfilRotativoProyectado"
        Me.lblPerfilRotativoProyectado.Size = New System.Drawing.Size(173, 15)
        Me.lblPerfilRotativoProyectado.TabIndex = 165
        Me.lblPerfilRotativoProyectado.Text = "Perfil Semanal Rotativo"
        Me.lblPerfilRotativoProyectado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(6, 84)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(100, 30)
        Me.Label80.TabIndex = 164
        Me.Label80.Text = "Perfil Semanal Rotativo"
        '
        'lblSemanaProyectada
        '
        Me.lblSemanaProyectada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemanaProyectada.Location = New System.Drawing.Point(9, 42)
        Me.lblSemanaProyectada.Name = "lblSemanaProyectada"
        Me.lblSemanaProyectada.Size = New System.Drawing.Size(173, 17)
        Me.lblSemanaProyectada.TabIndex = 163
        Me.lblSemanaProyectada.Text = "Semana"
        Me.lblSemanaProyectada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(6, 29)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(117, 23)
        Me.Label82.TabIndex = 162
        Me.Label82.Text = "Semana a iniciar:"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(0, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(394, 14)
        Me.Label83.TabIndex = 1
        Me.Label83.Text = "Proyección Perfil Semanal Rotativo"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.lblSemanaGuardada)
        Me.GroupBox9.Controls.Add(Me.lblFinalPrimerSemana)
        Me.GroupBox9.Controls.Add(Me.Label72)
        Me.GroupBox9.Controls.Add(Me.lblInicioPrimerSemana)
        Me.GroupBox9.Controls.Add(Me.Label74)
        Me.GroupBox9.Controls.Add(Me.lblSemanadeInicio)
        Me.GroupBox9.Controls.Add(Me.Label76)
        Me.GroupBox9.Controls.Add(Me.Label68)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Black
        Me.GroupBox9.Location = New System.Drawing.Point(7, 229)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(200, 192)
        Me.GroupBox9.TabIndex = 168
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Primer Semana  :"
        '
        'lblSemanaGuardada
        '
        Me.lblSemanaGuardada.AutoSize = True
        Me.lblSemanaGuardada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSemanaGuardada.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemanaGuardada.ForeColor = System.Drawing.Color.Blue
        Me.lblSemanaGuardada.Location = New System.Drawing.Point(184, 30)
        Me.lblSemanaGuardada.Name = "lblSemanaGuardada"
        Me.lblSemanaGuardada.Size = New System.Drawing.Size(10, 12)
        Me.lblSemanaGuardada.TabIndex = 168
        Me.lblSemanaGuardada.Text = "#"
        '
        'lblFinalPrimerSemana
        '
        Me.lblFinalPrimerSemana.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinalPrimerSemana.Location = New System.Drawing.Point(27, 168)
        Me.lblFinalPrimerSemana.Name = "lblFinalPrimerSemana"
        Me.lblFinalPrimerSemana.Size = New System.Drawing.Size(167, 19)
        Me.lblFinalPrimerSemana.TabIndex = 167
        Me.lblFinalPrimerSemana.Text = "Fin Semana"
        Me.lblFinalPrimerSemana.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(12, 141)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(117, 27)
        Me.Label72.TabIndex = 166
        Me.Label72.Text = "Final de la  Primer semana a tomar en cuenta es hasta el #"
        '
        'lblInicioPrimerSemana
        '
        Me.lblInicioPrimerSemana.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInicioPrimerSemana.Location = New System.Drawing.Point(30, 114)
        Me.lblInicioPrimerSemana.Name = "lblInicioPrimerSemana"
        Me.lblInicioPrimerSemana.Size = New System.Drawing.Size(164, 15)
        Me.lblInicioPrimerSemana.TabIndex = 165
        Me.lblInicioPrimerSemana.Text = "Inicio Semana"
        Me.lblInicioPrimerSemana.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(12, 84)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(100, 30)
        Me.Label74.TabIndex = 164
        Me.Label74.Text = "Inicio de la primer semana en el día #"
        '
        'lblSemanadeInicio
        '
        Me.lblSemanadeInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemanadeInicio.Location = New System.Drawing.Point(27, 42)
        Me.lblSemanadeInicio.Name = "lblSemanadeInicio"
        Me.lblSemanadeInicio.Size = New System.Drawing.Size(167, 17)
        Me.lblSemanadeInicio.TabIndex = 163
        Me.lblSemanadeInicio.Text = "Semana"
        Me.lblSemanadeInicio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(12, 29)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(117, 23)
        Me.Label76.TabIndex = 162
        Me.Label76.Text = "Semana a empezar:"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(0, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(394, 14)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "Perfil Semanal Rotativo"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.lblACSemanaRotativaInicial)
        Me.GroupBox8.Controls.Add(Me.mcSeleccionarSemana)
        Me.GroupBox8.Controls.Add(Me.Label65)
        Me.GroupBox8.Controls.Add(Me.Label66)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Black
        Me.GroupBox8.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(394, 216)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Selecciona Semana Rotativa En que Inicia  : "
        '
        'lblACSemanaRotativaInicial
        '
        Me.lblACSemanaRotativaInicial.AutoSize = True
        Me.lblACSemanaRotativaInicial.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblACSemanaRotativaInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACSemanaRotativaInicial.ForeColor = System.Drawing.Color.Blue
        Me.lblACSemanaRotativaInicial.Location = New System.Drawing.Point(377, 25)
        Me.lblACSemanaRotativaInicial.Name = "lblACSemanaRotativaInicial"
        Me.lblACSemanaRotativaInicial.Size = New System.Drawing.Size(10, 12)
        Me.lblACSemanaRotativaInicial.TabIndex = 167
        Me.lblACSemanaRotativaInicial.Text = "#"
        '
        'mcSeleccionarSemana
        '
        Me.mcSeleccionarSemana.FirstDayOfWeek = System.Windows.Forms.Day.Monday
        Me.mcSeleccionarSemana.Location = New System.Drawing.Point(71, 46)
        Me.mcSeleccionarSemana.Name = "mcSeleccionarSemana"
        Me.mcSeleccionarSemana.ShowWeekNumbers = True
        Me.mcSeleccionarSemana.TabIndex = 161
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(12, 24)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(245, 13)
        Me.Label65.TabIndex = 159
        Me.Label65.Text = "Seleccione la fecha en que se Inicío la Semana :"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(0, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(394, 14)
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "Selección semana en que se inico la semana a proyectar"
        '
        'tpPorHoras
        '
        Me.tpPorHoras.Controls.Add(Me.Label63)
        Me.tpPorHoras.Controls.Add(Me.GroupBox5)
        Me.tpPorHoras.Controls.Add(Me.GroupBox4)
        Me.tpPorHoras.Controls.Add(Me.GroupBox3)
        Me.tpPorHoras.Controls.Add(Me.gbMultiplosPorHora)
        Me.tpPorHoras.Location = New System.Drawing.Point(4, 22)
        Me.tpPorHoras.Name = "tpPorHoras"
        Me.tpPorHoras.Size = New System.Drawing.Size(408, 453)
        Me.tpPorHoras.TabIndex = 9
        Me.tpPorHoras.Text = "Opción de Turno por Hr"
        Me.tpPorHoras.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.ForeColor = System.Drawing.Color.Crimson
        Me.Label63.Location = New System.Drawing.Point(10, 385)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(394, 42)
        Me.Label63.TabIndex = 13
        Me.Label63.Text = "Está opción calcula las horas integrando la hora de entrada en la hora de salida " & _
    "determinando los Múltiplos de HE"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox5.Controls.Add(Me.lblObligarENTySNT)
        Me.GroupBox5.Controls.Add(Me.Label64)
        Me.GroupBox5.Controls.Add(Me.chkObligarENTySNT)
        Me.GroupBox5.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox5.Location = New System.Drawing.Point(10, 229)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(394, 82)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Jornada Flexible "
        '
        'lblObligarENTySNT
        '
        Me.lblObligarENTySNT.AutoSize = True
        Me.lblObligarENTySNT.ForeColor = System.Drawing.Color.Black
        Me.lblObligarENTySNT.Location = New System.Drawing.Point(72, 54)
        Me.lblObligarENTySNT.Name = "lblObligarENTySNT"
        Me.lblObligarENTySNT.Size = New System.Drawing.Size(253, 13)
        Me.lblObligarENTySNT.TabIndex = 159
        Me.lblObligarENTySNT.Text = "(definidos en el turno si descanso trabajado domingo)"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(0, 2)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(394, 14)
        Me.Label64.TabIndex = 158
        Me.Label64.Text = "Validar Obligatoriedad de Entradas y Salidas"
        '
        'chkObligarENTySNT
        '
        Me.chkObligarENTySNT.AutoSize = True
        Me.chkObligarENTySNT.ForeColor = System.Drawing.Color.Black
        Me.chkObligarENTySNT.Location = New System.Drawing.Point(172, 34)
        Me.chkObligarENTySNT.Name = "chkObligarENTySNT"
        Me.chkObligarENTySNT.Size = New System.Drawing.Size(42, 17)
        Me.chkObligarENTySNT.TabIndex = 0
        Me.chkObligarENTySNT.Text = "SAT"
        Me.chkObligarENTySNT.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Controls.Add(Me.chkFaltaAlTurno)
        Me.GroupBox4.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox4.Location = New System.Drawing.Point(10, 165)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(394, 58)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Asistencia"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(0, 2)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(394, 14)
        Me.Label60.TabIndex = 158
        Me.Label60.Text = "¿Cual es el criterio de Falta de Asistencia?"
        '
        'chkFaltaAlTurno
        '
        Me.chkFaltaAlTurno.AutoSize = True
        Me.chkFaltaAlTurno.ForeColor = System.Drawing.Color.Black
        Me.chkFaltaAlTurno.Location = New System.Drawing.Point(172, 29)
        Me.chkFaltaAlTurno.Name = "chkFaltaAlTurno"
        Me.chkFaltaAlTurno.Size = New System.Drawing.Size(42, 17)
        Me.chkFaltaAlTurno.TabIndex = 0
        Me.chkFaltaAlTurno.Text = "SAT"
        Me.chkFaltaAlTurno.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbnTurnoConsecutivo)
        Me.GroupBox3.Controls.Add(Me.rbnTurno)
        Me.GroupBox3.Controls.Add(Me.rbnDia)
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.Label62)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(10, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(394, 96)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Incluir las horas de entrada para el cálculo de Multiplos de Horas Extras "
        '
        'rbnTurnoConsecutivo
        '
        Me.rbnTurnoConsecutivo.AutoSize = True
        Me.rbnTurnoConsecutivo.Location = New System.Drawing.Point(246, 68)
        Me.rbnTurnoConsecutivo.Name = "rbnTurnoConsecutivo"
        Me.rbnTurnoConsecutivo.Size = New System.Drawing.Size(114, 17)
        Me.rbnTurnoConsecutivo.TabIndex = 162
        Me.rbnTurnoConsecutivo.TabStop = True
        Me.rbnTurnoConsecutivo.Text = "Turno Consecutivo"
        Me.rbnTurnoConsecutivo.UseVisualStyleBackColor = True
        '
        'rbnTurno
        '
        Me.rbnTurno.AutoSize = True
        Me.rbnTurno.Location = New System.Drawing.Point(246, 22)
        Me.rbnTurno.Name = "rbnTurno"
        Me.rbnTurno.Size = New System.Drawing.Size(53, 17)
        Me.rbnTurno.TabIndex = 161
        Me.rbnTurno.TabStop = True
        Me.rbnTurno.Text = "Turno"
        Me.rbnTurno.UseVisualStyleBackColor = True
        '
        'rbnDia
        '
        Me.rbnDia.AutoSize = True
        Me.rbnDia.Location = New System.Drawing.Point(246, 45)
        Me.rbnDia.Name = "rbnDia"
        Me.rbnDia.Size = New System.Drawing.Size(43, 17)
        Me.rbnDia.TabIndex = 160
        Me.rbnDia.TabStop = True
        Me.rbnDia.Text = "Día"
        Me.rbnDia.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(12, 24)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(145, 13)
        Me.Label61.TabIndex = 159
        Me.Label61.Text = "¿Desde cuando calcular HE?"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(0, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(394, 14)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = "Calculo de Horas Por Hr."
        '
        'gbMultiplosPorHora
        '
        Me.gbMultiplosPorHora.Controls.Add(Me.tbMultiplosHPH)
        Me.gbMultiplosPorHora.Controls.Add(Me.Label57)
        Me.gbMultiplosPorHora.Controls.Add(Me.Label58)
        Me.gbMultiplosPorHora.Controls.Add(Me.Label59)
        Me.gbMultiplosPorHora.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbMultiplosPorHora.Location = New System.Drawing.Point(10, 109)
        Me.gbMultiplosPorHora.Name = "gbMultiplosPorHora"
        Me.gbMultiplosPorHora.Size = New System.Drawing.Size(394, 50)
        Me.gbMultiplosPorHora.TabIndex = 8
        Me.gbMultiplosPorHora.TabStop = False
        Me.gbMultiplosPorHora.Text = "Solo para cálculo de Turno por Hr."
        '
        'tbMultiplosHPH
        '
        Me.tbMultiplosHPH.BackColor = System.Drawing.SystemColors.Window
        Me.tbMultiplosHPH.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbMultiplosHPH.ForeColor = System.Drawing.Color.Black
        Me.tbMultiplosHPH.Location = New System.Drawing.Point(246, 21)
        Me.tbMultiplosHPH.MaxLength = 3
        Me.tbMultiplosHPH.Name = "tbMultiplosHPH"
        Me.tbMultiplosHPH.Size = New System.Drawing.Size(50, 20)
        Me.tbMultiplosHPH.TabIndex = 1
        Me.tbMultiplosHPH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(307, 24)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(43, 13)
        Me.Label57.TabIndex = 160
        Me.Label57.Text = "Minutos"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(12, 24)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(137, 13)
        Me.Label58.TabIndex = 159
        Me.Label58.Text = "Minutos Múltiplos de las HE"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(0, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(394, 14)
        Me.Label59.TabIndex = 1
        Me.Label59.Text = "Configuración de Turno Por Hr."
        '
        'tpDescanso
        '
        Me.tpDescanso.Controls.Add(Me.Label81)
        Me.tpDescanso.Controls.Add(Me.LblDddtNoteSecond)
        Me.tpDescanso.Controls.Add(Me.LblDddtNoteFirst)
        Me.tpDescanso.Controls.Add(Me.GroupBox16)
        Me.tpDescanso.Controls.Add(Me.Label40)
        Me.tpDescanso.Controls.Add(Me.GroupBox15)
        Me.tpDescanso.Controls.Add(Me.GroupBox1)
        Me.tpDescanso.Location = New System.Drawing.Point(4, 22)
        Me.tpDescanso.Name = "tpDescanso"
        Me.tpDescanso.Size = New System.Drawing.Size(408, 453)
        Me.tpDescanso.TabIndex = 12
        Me.tpDescanso.Text = "Descanso Diario Trabajado"
        Me.tpDescanso.UseVisualStyleBackColor = True
        '
        'LblDddtNoteSecond
        '
        Me.LblDddtNoteSecond.AutoSize = True
        Me.LblDddtNoteSecond.ForeColor = System.Drawing.Color.Black
        Me.LblDddtNoteSecond.Location = New System.Drawing.Point(10, 215)
        Me.LblDddtNoteSecond.Name = "lbl12"
        Me.LblDddtNoteSecond.Size = New System.Drawing.Size(255, 13)
        Me.LblDddtNoteSecond.TabIndex = 11
        Me.LblDddtNoteSecond.Text = "(si no se tiene instalado el modulo RH de Tempo)"
        '
        'LblDddtNoteFirst
        '
        Me.LblDddtNoteFirst.AutoSize = True
        Me.LblDddtNoteFirst.ForeColor = System.Drawing.Color.Black
        Me.LblDddtNoteFirst.Location = New System.Drawing.Point(10, 202)
        Me.LblDddtNoteFirst.Name = "lbl1"
        Me.LblDddtNoteFirst.Size = New System.Drawing.Size(319, 13)
        Me.LblDddtNoteFirst.TabIndex = 10
        Me.LblDddtNoteFirst.Text = "Este criterio tomará por lo menos la primer entrada del № de turno previo"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label42)
        Me.GroupBox16.Controls.Add(Me.chkDDDT)
        Me.GroupBox16.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox16.Location = New System.Drawing.Point(7, 141)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(394, 50)
        Me.GroupBox16.TabIndex = 8
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Criterio para la Configuración de Turnos"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(0, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(394, 14)
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "Descanso Diario Trabajado"
        '
        'chkDDDT
        '
        Me.chkDDDT.AutoSize = True
        Me.chkDDDT.ForeColor = System.Drawing.Color.Black
        Me.chkDDDT.Location = New System.Drawing.Point(6, 22)
        Me.chkDDDT.Name = "chkDDDT"
        Me.chkDDDT.Size = New System.Drawing.Size(171, 17)
        Me.chkDDDT.TabIndex = 8
        Me.chkDDDT.Text = "Considerar un inicio de turnos en"
        Me.chkDDDT.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(4, 323)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(355, 26)
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "Este Aviso debe estar Oculto (invisible) cuando seleccione algunoSi, se debe mani" & _
    "festar Oculto cuando seleccione"
        Me.Label40.Visible = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.lblConsiderarTD)
        Me.GroupBox15.Controls.Add(Me.chkTDenDDDT)
        Me.GroupBox15.Controls.Add(Me.Label41)
        Me.GroupBox15.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox15.Location = New System.Drawing.Point(7, 68)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(394, 50)
        Me.GroupBox15.TabIndex = 6
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Criterio para calcular Turnos Dobles"
        '
        'lblConsiderarTD
        '
        Me.lblConsiderarTD.AutoSize = True
        Me.lblConsiderarTD.ForeColor = System.Drawing.Color.Black
        Me.lblConsiderarTD.Location = New System.Drawing.Point(25, 24)
        Me.lblConsiderarTD.Name = "lblConsiderarTD"
        Me.lblConsiderarTD.Size = New System.Drawing.Size(312, 13)
        Me.lblConsiderarTD.TabIndex = 13
        Me.lblConsiderarTD.Text = "Considerar como parte de la calculación los siguientes Días:"
        Me.lblConsiderarTD.Visible = False
        '
        'chkTDenDDDT
        '
        Me.chkTDenDDDT.ForeColor = System.Drawing.Color.Black
        Me.chkTDenDDDT.Location = New System.Drawing.Point(6, 21)
        Me.chkTDenDDDT.Name = "chkTDenDDDT"
        Me.chkTDenDDDT.Size = New System.Drawing.Size(274, 21)
        Me.chkTDenDDDT.TabIndex = 7
        Me.chkTDenDDDT.Text = "En Días de Descanso Diario Trabajado"
        Me.chkTDenDDDT.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(0, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(394, 14)
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "Turno Doble"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblConsiderarHrsExtras)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.chkHrExDiasDeDescanso)
        Me.GroupBox1.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox1.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(394, 50)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Criterio para calcular Horas Extras"
        '
        'lblConsiderarHrsExtras
        '
        Me.lblConsiderarHrsExtras.AutoSize = True
        Me.lblConsiderarHrsExtras.ForeColor = System.Drawing.Color.Black
        Me.lblConsiderarHrsExtras.Location = New System.Drawing.Point(26, 25)
        Me.lblConsiderarHrsExtras.Name = "lblConsiderarHrsExtras"
        Me.lblConsiderarHrsExtras.Size = New System.Drawing.Size(317, 13)
        Me.lblConsiderarHrsExtras.TabIndex = 12
        Me.lblConsiderarHrsExtras.Text = "Considerar Horas Extras, los Retornos en los Siguientes Días: "
        Me.lblConsiderarHrsExtras.Visible = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(0, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(394, 14)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "Días de Descanso"
        '
        'chkHrExDiasDeDescanso
        '
        Me.chkHrExDiasDeDescanso.ForeColor = System.Drawing.Color.Black
        Me.chkHrExDiasDeDescanso.Location = New System.Drawing.Point(6, 17)
        Me.chkHrExDiasDeDescanso.Name = "chkHrExDiasDeDescanso"
        Me.chkHrExDiasDeDescanso.Size = New System.Drawing.Size(274, 30)
        Me.chkHrExDiasDeDescanso.TabIndex = 1
        Me.chkHrExDiasDeDescanso.Text = "En Días de Descanso"
        Me.chkHrExDiasDeDescanso.UseVisualStyleBackColor = True
        '
        'tpPrimasBonos
        '
        Me.tpPrimasBonos.Controls.Add(Me.GroupBox_Bonos)
        Me.tpPrimasBonos.Controls.Add(Me.GroupBox_Primas)
        Me.tpPrimasBonos.Location = New System.Drawing.Point(4, 22)
        Me.tpPrimasBonos.Name = "tpPrimasBonos"
        Me.tpPrimasBonos.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.tpPrimasBonos.Size = New System.Drawing.Size(408, 453)
        Me.tpPrimasBonos.TabIndex = 13
        Me.tpPrimasBonos.Text = "Primas y Bonos"
        Me.tpPrimasBonos.UseVisualStyleBackColor = True
        '
        'GroupBox_Bonos
        '
        Me.GroupBox_Bonos.Controls.Add(Me.GroupBox_BonoTransporte)
        Me.GroupBox_Bonos.Controls.Add(Me.LabelBonos)
        Me.GroupBox_Bonos.Location = New System.Drawing.Point(6, 112)
        Me.GroupBox_Bonos.Name = "GroupBox_Bonos"
        Me.GroupBox_Bonos.Size = New System.Drawing.Size(396, 326)
        Me.GroupBox_Bonos.TabIndex = 4
        Me.GroupBox_Bonos.TabStop = False
        '
        'GroupBox_BonoTransporte
        '
        Me.GroupBox_BonoTransporte.Controls.Add(Me.CheckBox_BonoTransporteTerminaDiaSiguiente)
        Me.GroupBox_BonoTransporte.Controls.Add(Me.DateTimePicker_Final)
        Me.GroupBox_BonoTransporte.Controls.Add(Me.DateTimePicker_Inicio)
        Me.GroupBox_BonoTransporte.Controls.Add(Me.Label71)
        Me.GroupBox_BonoTransporte.Controls.Add(Me.Label44)
        Me.GroupBox_BonoTransporte.Controls.Add(Me.Label43)
        Me.GroupBox_BonoTransporte.Controls.Add(Me.CheckBox_AplicarBonoTransporte)
        Me.GroupBox_BonoTransporte.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox_BonoTransporte.Name = "GroupBox_BonoTransporte"
        Me.GroupBox_BonoTransporte.Size = New System.Drawing.Size(384, 208)
        Me.GroupBox_BonoTransporte.TabIndex = 6
        Me.GroupBox_BonoTransporte.TabStop = False
        Me.GroupBox_BonoTransporte.Text = "Bono de Transporte"
        '
        'CheckBox_BonoTransporteTerminaDiaSiguiente
        '
        Me.CheckBox_BonoTransporteTerminaDiaSiguiente.AutoSize = True
        Me.CheckBox_BonoTransporteTerminaDiaSiguiente.Location = New System.Drawing.Point(248, 75)
        Me.CheckBox_BonoTransporteTerminaDiaSiguiente.Name = "CheckBox_BonoTransporteTerminaDiaSiguiente"
        Me.CheckBox_BonoTransporteTerminaDiaSiguiente.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox_BonoTransporteTerminaDiaSiguiente.TabIndex = 10
        Me.CheckBox_BonoTransporteTerminaDiaSiguiente.Text = "Dias Siguiente después"
        Me.CheckBox_BonoTransporteTerminaDiaSiguiente.UseVisualStyleBackColor = True
        '
        'DateTimePicker_Final
        '
        Me.DateTimePicker_Final.CustomFormat = "HH:mm"
        Me.DateTimePicker_Final.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_Final.Location = New System.Drawing.Point(128, 72)
        Me.DateTimePicker_Final.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.DateTimePicker_Final.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker_Final.Name = "DateTimePicker_Final"
        Me.DateTimePicker_Final.ShowUpDown = True
        Me.DateTimePicker_Final.Size = New System.Drawing.Size(91, 20)
        Me.DateTimePicker_Final.TabIndex = 9
        Me.DateTimePicker_Final.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'DateTimePicker_Inicio
        '
        Me.DateTimePicker_Inicio.CustomFormat = "HH:mm"
        Me.DateTimePicker_Inicio.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_Inicio.Location = New System.Drawing.Point(9, 72)
        Me.DateTimePicker_Inicio.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.DateTimePicker_Inicio.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker_Inicio.Name = "DateTimePicker_Inicio"
        Me.DateTimePicker_Inicio.ShowUpDown = True
        Me.DateTimePicker_Inicio.Size = New System.Drawing.Size(91, 20)
        Me.DateTimePicker_Inicio.TabIndex = 8
        Me.DateTimePicker_Inicio.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(125, 48)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(55, 13)
        Me.Label71.TabIndex = 7
        Me.Label71.Text = "Hora Final"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 48)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(58, 13)
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "Hora Inicio"
        '
        'Label43
        '
        Me.Label43.ForeColor = System.Drawing.Color.Maroon
        Me.Label43.Location = New System.Drawing.Point(6, 106)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(372, 95)
        Me.Label43.TabIndex = 5
        Me.Label43.Text = resources.GetString("Label43.Text")
        '
        'CheckBox_AplicarBonoTransporte
        '
        Me.CheckBox_AplicarBonoTransporte.AutoSize = True
        Me.CheckBox_AplicarBonoTransporte.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox_AplicarBonoTransporte.Name = "CheckBox_AplicarBonoTransporte"
        Me.CheckBox_AplicarBonoTransporte.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox_AplicarBonoTransporte.TabIndex = 0
        Me.CheckBox_AplicarBonoTransporte.Text = "Aplicar Bono Transporte"
        Me.CheckBox_AplicarBonoTransporte.UseVisualStyleBackColor = True
        '
        'LabelBonos
        '
        Me.LabelBonos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelBonos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBonos.ForeColor = System.Drawing.Color.Black
        Me.LabelBonos.Location = New System.Drawing.Point(-3, 0)
        Me.LabelBonos.Name = "LabelBonos"
        Me.LabelBonos.Size = New System.Drawing.Size(399, 15)
        Me.LabelBonos.TabIndex = 5
        Me.LabelBonos.Text = "Bonos"
        '
        'GroupBox_Primas
        '
        Me.GroupBox_Primas.Controls.Add(Me.Label_PremisaPrimaDominical)
        Me.GroupBox_Primas.Controls.Add(Me.CheckBox_AplicarPrimaDominical)
        Me.GroupBox_Primas.Controls.Add(Me.LabelPrimas)
        Me.GroupBox_Primas.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox_Primas.Name = "GroupBox_Primas"
        Me.GroupBox_Primas.Size = New System.Drawing.Size(396, 100)
        Me.GroupBox_Primas.TabIndex = 3
        Me.GroupBox_Primas.TabStop = False
        '
        'Label_PremisaPrimaDominical
        '
        Me.Label_PremisaPrimaDominical.ForeColor = System.Drawing.Color.Maroon
        Me.Label_PremisaPrimaDominical.Location = New System.Drawing.Point(3, 39)
        Me.Label_PremisaPrimaDominical.Name = "Label_PremisaPrimaDominical"
        Me.Label_PremisaPrimaDominical.Size = New System.Drawing.Size(387, 58)
        Me.Label_PremisaPrimaDominical.TabIndex = 4
        Me.Label_PremisaPrimaDominical.Text = "* Si se elige descanso laborado Dom. también se Paga"
        '
        'CheckBox_AplicarPrimaDominical
        '
        Me.CheckBox_AplicarPrimaDominical.AutoSize = True
        Me.CheckBox_AplicarPrimaDominical.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox_AplicarPrimaDominical.Name = "CheckBox_AplicarPrimaDominical"
        Me.CheckBox_AplicarPrimaDominical.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox_AplicarPrimaDominical.TabIndex = 3
        Me.CheckBox_AplicarPrimaDominical.Text = "Aplicar Prima Dominical"
        Me.CheckBox_AplicarPrimaDominical.UseVisualStyleBackColor = True
        '
        'LabelPrimas
        '
        Me.LabelPrimas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelPrimas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPrimas.ForeColor = System.Drawing.Color.Black
        Me.LabelPrimas.Location = New System.Drawing.Point(-3, 0)
        Me.LabelPrimas.Name = "LabelPrimas"
        Me.LabelPrimas.Size = New System.Drawing.Size(399, 15)
        Me.LabelPrimas.TabIndex = 2
        Me.LabelPrimas.Text = "Prima Dominical"
        '
        'dgvEmpleadosRegistrados
        '
        Me.dgvEmpleadosRegistrados.AccessibleDescription = " Aqui hay Empleados con Incidencia de Reposición"
        Me.dgvEmpleadosRegistrados.AllowUserToAddRows = False
        Me.dgvEmpleadosRegistrados.AllowUserToDeleteRows = False
        Me.dgvEmpleadosRegistrados.AllowUserToOrderColumns = True
        Me.dgvEmpleadosRegistrados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleadosRegistrados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmpleadosRegistrados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosRegistrados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleadosRegistrados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleadosRegistrados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosRegistrados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleadosRegistrados.ColumnHeadersHeight = 17
        Me.dgvEmpleadosRegistrados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleadosRegistrados.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleadosRegistrados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleadosRegistrados.EnableHeadersVisualStyles = False
        Me.dgvEmpleadosRegistrados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleadosRegistrados.Location = New System.Drawing.Point(7, 82)
        Me.dgvEmpleadosRegistrados.MultiSelect = False
        Me.dgvEmpleadosRegistrados.Name = "dgvEmpleadosRegistrados"
        Me.dgvEmpleadosRegistrados.ReadOnly = True
        Me.dgvEmpleadosRegistrados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleadosRegistrados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosRegistrados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEmpleadosRegistrados.RowHeadersVisible = False
        Me.dgvEmpleadosRegistrados.RowHeadersWidth = 15
        Me.dgvEmpleadosRegistrados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleadosRegistrados.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosRegistrados.RowTemplate.Height = 17
        Me.dgvEmpleadosRegistrados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleadosRegistrados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosRegistrados.ShowCellToolTips = False
        Me.dgvEmpleadosRegistrados.Size = New System.Drawing.Size(327, 439)
        Me.dgvEmpleadosRegistrados.StandardTab = True
        Me.dgvEmpleadosRegistrados.TabIndex = 0
        '
        'btnBusquedaCodigoF3
        '
        Me.btnBusquedaCodigoF3.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaCodigoF3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaCodigoF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaCodigoF3.Location = New System.Drawing.Point(7, 529)
        Me.btnBusquedaCodigoF3.Name = "btnBusquedaCodigoF3"
        Me.btnBusquedaCodigoF3.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaCodigoF3.TabIndex = 2
        Me.btnBusquedaCodigoF3.Text = "Código [F3]"
        Me.btnBusquedaCodigoF3.UseVisualStyleBackColor = False
        '
        'btnBusquedaNombreF4
        '
        Me.btnBusquedaNombreF4.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNombreF4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaNombreF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNombreF4.Location = New System.Drawing.Point(89, 529)
        Me.btnBusquedaNombreF4.Name = "btnBusquedaNombreF4"
        Me.btnBusquedaNombreF4.Size = New System.Drawing.Size(86, 23)
        Me.btnBusquedaNombreF4.TabIndex = 3
        Me.btnBusquedaNombreF4.Text = "Nombre [F4]"
        Me.btnBusquedaNombreF4.UseVisualStyleBackColor = False
        '
        'LblDgvBack
        '
        Me.LblDgvBack.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LblDgvBack.Location = New System.Drawing.Point(14, 298)
        Me.LblDgvBack.Name = "LblDgvBack"
        Me.LblDgvBack.Size = New System.Drawing.Size(313, 29)
        Me.LblDgvBack.TabIndex = 140
        Me.LblDgvBack.Text = "Los Empleados Seleccionados no están Habilitados"
        Me.LblDgvBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvTurnos
        '
        Me.dgvTurnos.AccessibleDescription = "Grid para capturar los turnos"
        Me.dgvTurnos.AccessibleName = "Captura de Turnos"
        Me.dgvTurnos.AllowUserToAddRows = False
        Me.dgvTurnos.AllowUserToDeleteRows = False
        Me.dgvTurnos.AllowUserToOrderColumns = True
        Me.dgvTurnos.AllowUserToResizeColumns = False
        Me.dgvTurnos.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
        Me.dgvTurnos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvTurnos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTurnos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTurnos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvTurnos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTurnos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvTurnos.ColumnHeadersHeight = 17
        Me.dgvTurnos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTurnos.ColumnHeadersVisible = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTurnos.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvTurnos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTurnos.EnableHeadersVisualStyles = False
        Me.dgvTurnos.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvTurnos.Location = New System.Drawing.Point(7, 51)
        Me.dgvTurnos.Name = "dgvTurnos"
        Me.dgvTurnos.ReadOnly = True
        Me.dgvTurnos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTurnos.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvTurnos.RowHeadersVisible = False
        Me.dgvTurnos.RowHeadersWidth = 15
        Me.dgvTurnos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvTurnos.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvTurnos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvTurnos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvTurnos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvTurnos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvTurnos.RowTemplate.Height = 17
        Me.dgvTurnos.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTurnos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTurnos.Size = New System.Drawing.Size(750, 20)
        Me.dgvTurnos.StandardTab = True
        Me.dgvTurnos.TabIndex = 156
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(199, 36)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(144, 14)
        Me.Label49.TabIndex = 159
        Me.Label49.Text = "Salida Comida"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(7, 36)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(46, 14)
        Me.Label50.TabIndex = 158
        Me.Label50.Text = "Turno"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(54, 36)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(144, 14)
        Me.Label51.TabIndex = 157
        Me.Label51.Text = "Entrada Turno"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(344, 36)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(54, 14)
        Me.Label52.TabIndex = 158
        Me.Label52.Text = "Retardo"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(399, 36)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(144, 14)
        Me.Label53.TabIndex = 157
        Me.Label53.Text = "Salida Turno"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(544, 36)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(144, 14)
        Me.Label54.TabIndex = 157
        Me.Label54.Text = "Entrada Comida"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(689, 36)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(68, 14)
        Me.Label55.TabIndex = 158
        Me.Label55.Text = "Falta"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBusquedaPINF5
        '
        Me.btnBusquedaPINF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPINF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaPINF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPINF5.Location = New System.Drawing.Point(181, 529)
        Me.btnBusquedaPINF5.Name = "btnBusquedaPINF5"
        Me.btnBusquedaPINF5.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaPINF5.TabIndex = 4
        Me.btnBusquedaPINF5.Text = "PIN [F5]"
        Me.btnBusquedaPINF5.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(246, 21)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(50, 20)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(307, 24)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(43, 13)
        Me.Label35.TabIndex = 160
        Me.Label35.Text = "Minutos"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(12, 24)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(137, 13)
        Me.Label38.TabIndex = 159
        Me.Label38.Text = "Minutos Múltiplos de las HE"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(0, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(394, 14)
        Me.Label56.TabIndex = 1
        Me.Label56.Text = "Configuración de Turno Por Hr."
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.ForeColor = System.Drawing.Color.Red
        Me.Label81.Location = New System.Drawing.Point(7, 239)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(128, 13)
        Me.Label81.TabIndex = 12
        Me.Label81.Text = "Incremento de una Hora"
        '
        'FrmHorariosAjustes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(766, 586)
        Me.Controls.Add(Me.btnBusquedaPINF5)
        Me.Controls.Add(Me.dgvTurnos)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.LblDgvBack)
        Me.Controls.Add(Me.dgvEmpleadosRegistrados)
        Me.Controls.Add(Me.btnBusquedaCodigoF3)
        Me.Controls.Add(Me.btnBusquedaNombreF4)
        Me.Controls.Add(Me.tsConfiguracion)
        Me.Controls.Add(Me.StatusStripLicencia)
        Me.Controls.Add(Me.tcConfiguracion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHorariosAjustes"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Horarios Ajustes"
        Me.tsConfiguracion.ResumeLayout(False)
        Me.tsConfiguracion.PerformLayout()
        Me.StatusStripLicencia.ResumeLayout(False)
        Me.StatusStripLicencia.PerformLayout()
        Me.tcConfiguracion.ResumeLayout(False)
        Me.tpHorariosAjusteMinutos.ResumeLayout(False)
        Me.gbAjustesComida.ResumeLayout(False)
        Me.gbAjustesComida.PerformLayout()
        Me.gbAjustesTurno.ResumeLayout(False)
        Me.gbAjustesTurno.PerformLayout()
        Me.tpHorariosTolerancias.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.gbObligatoriedad.ResumeLayout(False)
        Me.gbObligatoriedad.PerformLayout()
        Me.gbToleranciasComida.ResumeLayout(False)
        Me.gbToleranciasComida.PerformLayout()
        Me.gbRetardos.ResumeLayout(False)
        Me.gbRetardos.PerformLayout()
        Me.gbToleranciasTurno.ResumeLayout(False)
        Me.gbToleranciasTurno.PerformLayout()
        Me.tpHorariosHorasExtras.ResumeLayout(False)
        Me.tpHorariosHorasExtras.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.tpHorariosTurnoDoble.ResumeLayout(False)
        Me.tpHorariosTurnoDoble.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.nupMinutosTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasTD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpPerfilRotativo.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.tpPorHoras.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbMultiplosPorHora.ResumeLayout(False)
        Me.gbMultiplosPorHora.PerformLayout()
        Me.tpDescanso.ResumeLayout(False)
        Me.tpDescanso.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tpPrimasBonos.ResumeLayout(False)
        Me.GroupBox_Bonos.ResumeLayout(False)
        Me.GroupBox_BonoTransporte.ResumeLayout(False)
        Me.GroupBox_BonoTransporte.PerformLayout()
        Me.GroupBox_Primas.ResumeLayout(False)
        Me.GroupBox_Primas.PerformLayout()
        CType(Me.dgvEmpleadosRegistrados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTurnos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
