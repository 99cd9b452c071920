Namespace TalviVan
    Partial Public Class HorariosForm
        Inherits System.Windows.Forms.Form

        <System.Diagnostics.DebuggerStepThrough()>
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
            Me.tcHN = New System.Windows.Forms.TabControl()
            Me.tpHorario = New System.Windows.Forms.TabPage()
            Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
            Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
            Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
            Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
            Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
            Me.txt0 = New System.Windows.Forms.TextBox()
            Me.txt3 = New System.Windows.Forms.TextBox()
            Me.cmbDiaEntradaTurno = New System.Windows.Forms.ComboBox()
            Me.TextBox4 = New System.Windows.Forms.TextBox()
            Me.TextBox2 = New System.Windows.Forms.TextBox()
            Me.txt6 = New System.Windows.Forms.TextBox()
            Me.dtpEntradaTurno = New System.Windows.Forms.DateTimePicker()
            Me.cmbDiaSalidaComida = New System.Windows.Forms.ComboBox()
            Me.cmbDiaEntradaComida = New System.Windows.Forms.ComboBox()
            Me.txt8 = New System.Windows.Forms.TextBox()
            Me.txtHorasMinutosDuraComida = New System.Windows.Forms.TextBox()
            Me.txtHorasLaboralesDelDia = New System.Windows.Forms.TextBox()
            Me.cmbAplicaTurno = New System.Windows.Forms.ComboBox()
            Me.Text29 = New System.Windows.Forms.TextBox()
            Me.Text7 = New System.Windows.Forms.TextBox()
            Me.dtpEntradaComida = New System.Windows.Forms.DateTimePicker()
            Me.cmbDiaSalidaTurno = New System.Windows.Forms.ComboBox()
            Me.dtpSalidaComida = New System.Windows.Forms.DateTimePicker()
            Me.cmbAplicaComida = New System.Windows.Forms.ComboBox()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.dtpSalidaTurno = New System.Windows.Forms.DateTimePicker()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.cmbTipoTurno = New System.Windows.Forms.ComboBox()
            Me.txtSumaHorasLaborales = New System.Windows.Forms.TextBox()
            Me.Label11 = New System.Windows.Forms.Label()
            Me.LblStatusHorarioMaestroPic = New System.Windows.Forms.Label()
            Me.LblStatusHorarioMaestro = New System.Windows.Forms.Label()
            Me.dgvHorariosNormales = New System.Windows.Forms.DataGridView()
            Me.txtHorario = New System.Windows.Forms.TextBox()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.GroupBox1 = New System.Windows.Forms.GroupBox()
            Me.tpAjustes = New System.Windows.Forms.TabPage()
            Me.LblDgvBack = New System.Windows.Forms.Label()
            Me.LblHorarioDetalle = New System.Windows.Forms.Label()
            Me.dgvEmpleadosRegistrados = New System.Windows.Forms.DataGridView()
            Me.btnBusquedaCodigoF3 = New System.Windows.Forms.Button()
            Me.btnBusquedaNombreF4 = New System.Windows.Forms.Button()
            Me.tcConfiguracion = New System.Windows.Forms.TabControl()
            Me.tpHorariosAjusteMinutos = New System.Windows.Forms.TabPage()
            Me.Label24 = New System.Windows.Forms.Label()
            Me.gbAjustesComida = New System.Windows.Forms.GroupBox()
            Me.lblHlpComidaAbiertaMinsPostHS = New System.Windows.Forms.Label()
            Me.lblHlpComidaMinsPostHE = New System.Windows.Forms.Label()
            Me.lblHlpComidaMinsAntesHE = New System.Windows.Forms.Label()
            Me.Label44 = New System.Windows.Forms.Label()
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
            Me.Label6 = New System.Windows.Forms.Label()
            Me.txtMinsPosterioresHoraTurnoSalida = New System.Windows.Forms.TextBox()
            Me.txtMinsAnterioresHoraTurnoSalida = New System.Windows.Forms.TextBox()
            Me.txtMinsAnterioresHoraTurnoEntrada = New System.Windows.Forms.TextBox()
            Me.tpHorariosTolerancias = New System.Windows.Forms.TabPage()
            Me.GroupBox12 = New System.Windows.Forms.GroupBox()
            Me.Label35 = New System.Windows.Forms.Label()
            Me.chkFaltaSiNoHaySalida = New System.Windows.Forms.CheckBox()
            Me.gbObligatoriedad = New System.Windows.Forms.GroupBox()
            Me.Label38 = New System.Windows.Forms.Label()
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
            Me.Label9 = New System.Windows.Forms.Label()
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta = New System.Windows.Forms.TextBox()
            Me.Label10 = New System.Windows.Forms.Label()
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
            Me.GroupBox2 = New System.Windows.Forms.GroupBox()
            Me.txtHrExMultiplos = New System.Windows.Forms.TextBox()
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
            Me.Label12 = New System.Windows.Forms.Label()
            Me.Label13 = New System.Windows.Forms.Label()
            Me.txtMaximoHorasExtrasEnUnDia = New System.Windows.Forms.TextBox()
            Me.Label14 = New System.Windows.Forms.Label()
            Me.GroupBox7 = New System.Windows.Forms.GroupBox()
            Me.Label16 = New System.Windows.Forms.Label()
            Me.txtHrExTriDE = New System.Windows.Forms.TextBox()
            Me.Label30 = New System.Windows.Forms.Label()
            Me.txtHrExTriHASTA = New System.Windows.Forms.TextBox()
            Me.txtHrExDobHASTA = New System.Windows.Forms.TextBox()
            Me.txtHrExDobDE = New System.Windows.Forms.TextBox()
            Me.txtHrExSenHASTA = New System.Windows.Forms.TextBox()
            Me.txtHrExSenDE = New System.Windows.Forms.TextBox()
            Me.Label26 = New System.Windows.Forms.Label()
            Me.Label27 = New System.Windows.Forms.Label()
            Me.Label28 = New System.Windows.Forms.Label()
            Me.Label29 = New System.Windows.Forms.Label()
            Me.Label32 = New System.Windows.Forms.Label()
            Me.Label39 = New System.Windows.Forms.Label()
            Me.Label40 = New System.Windows.Forms.Label()
            Me.Label41 = New System.Windows.Forms.Label()
            Me.GroupBox6 = New System.Windows.Forms.GroupBox()
            Me.chkHrExDespuesHST = New System.Windows.Forms.CheckBox()
            Me.chkHrExComidaNoReg = New System.Windows.Forms.CheckBox()
            Me.chkHrExDiasInhabiles = New System.Windows.Forms.CheckBox()
            Me.Label42 = New System.Windows.Forms.Label()
            Me.chkHrExDiasDeDescanso = New System.Windows.Forms.CheckBox()
            Me.chkHrExAntesHET = New System.Windows.Forms.CheckBox()
            Me.chkAplicarCriterios = New System.Windows.Forms.CheckBox()
            Me.tpPermisos = New System.Windows.Forms.TabPage()
            Me.Label43 = New System.Windows.Forms.Label()
            Me.GroupBox3 = New System.Windows.Forms.GroupBox()
            Me.cmbIncidenciaConGS = New System.Windows.Forms.ComboBox()
            Me.cmbIncidenciaSinGS = New System.Windows.Forms.ComboBox()
            Me.Label49 = New System.Windows.Forms.Label()
            Me.Label50 = New System.Windows.Forms.Label()
            Me.Label51 = New System.Windows.Forms.Label()
            Me.Label52 = New System.Windows.Forms.Label()
            Me.tsConfiguracion = New System.Windows.Forms.ToolStrip()
            Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
            Me.tsbConfiguracionGenerales = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
            Me.tsbCalculadora = New System.Windows.Forms.ToolStripButton()
            Me.sepRestaurar = New System.Windows.Forms.ToolStripSeparator()
            Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
            Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
            Me.StatusStripLicencia = New System.Windows.Forms.StatusStrip()
            Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
            Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
            Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
            Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
            Me.tsHorarios = New System.Windows.Forms.ToolStrip()
            Me.tsbProyeccion = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
            Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
            Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
            Me.tcHN.SuspendLayout()
            Me.tpHorario.SuspendLayout()
            Me.StatusStrip1.SuspendLayout()
            Me.ToolStrip1.SuspendLayout()
            CType(Me.dgvHorariosNormales, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.tpAjustes.SuspendLayout()
            CType(Me.dgvEmpleadosRegistrados, System.ComponentModel.ISupportInitialize).BeginInit()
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
            Me.tpPermisos.SuspendLayout()
            Me.GroupBox3.SuspendLayout()
            Me.tsConfiguracion.SuspendLayout()
            Me.StatusStripLicencia.SuspendLayout()
            Me.tsHorarios.SuspendLayout()
            Me.SuspendLayout()
            '
            'tcHN
            '
            Me.tcHN.Controls.Add(Me.tpHorario)
            Me.tcHN.Controls.Add(Me.tpAjustes)
            Me.tcHN.Location = New System.Drawing.Point(10, 36)
            Me.tcHN.Name = ResourceStringLedger.GetDecodedText(1397466156, 565235101, 1045853042)
            Me.tcHN.SelectedIndex = 0
            Me.tcHN.Size = New System.Drawing.Size(870, 602)
            Me.tcHN.TabIndex = 0
            '
            'tpHorario
            '
            Me.tpHorario.Controls.Add(Me.StatusStrip1)
            Me.tpHorario.Controls.Add(Me.ToolStrip1)
            Me.tpHorario.Controls.Add(Me.txt0)
            Me.tpHorario.Controls.Add(Me.txt3)
            Me.tpHorario.Controls.Add(Me.cmbDiaEntradaTurno)
            Me.tpHorario.Controls.Add(Me.TextBox4)
            Me.tpHorario.Controls.Add(Me.TextBox2)
            Me.tpHorario.Controls.Add(Me.txt6)
            Me.tpHorario.Controls.Add(Me.dtpEntradaTurno)
            Me.tpHorario.Controls.Add(Me.cmbDiaSalidaComida)
            Me.tpHorario.Controls.Add(Me.cmbDiaEntradaComida)
            Me.tpHorario.Controls.Add(Me.txt8)
            Me.tpHorario.Controls.Add(Me.txtHorasMinutosDuraComida)
            Me.tpHorario.Controls.Add(Me.txtHorasLaboralesDelDia)
            Me.tpHorario.Controls.Add(Me.cmbAplicaTurno)
            Me.tpHorario.Controls.Add(Me.Text29)
            Me.tpHorario.Controls.Add(Me.Text7)
            Me.tpHorario.Controls.Add(Me.dtpEntradaComida)
            Me.tpHorario.Controls.Add(Me.cmbDiaSalidaTurno)
            Me.tpHorario.Controls.Add(Me.dtpSalidaComida)
            Me.tpHorario.Controls.Add(Me.cmbAplicaComida)
            Me.tpHorario.Controls.Add(Me.Label2)
            Me.tpHorario.Controls.Add(Me.dtpSalidaTurno)
            Me.tpHorario.Controls.Add(Me.Label3)
            Me.tpHorario.Controls.Add(Me.cmbTipoTurno)
            Me.tpHorario.Controls.Add(Me.txtSumaHorasLaborales)
            Me.tpHorario.Controls.Add(Me.Label11)
            Me.tpHorario.Controls.Add(Me.LblStatusHorarioMaestroPic)
            Me.tpHorario.Controls.Add(Me.LblStatusHorarioMaestro)
            Me.tpHorario.Controls.Add(Me.dgvHorariosNormales)
            Me.tpHorario.Controls.Add(Me.txtHorario)
            Me.tpHorario.Controls.Add(Me.Label1)
            Me.tpHorario.Controls.Add(Me.GroupBox1)
            Me.tpHorario.Location = New System.Drawing.Point(4, 22)
            Me.tpHorario.Name = ResourceStringLedger.GetDecodedText(487434912, 565235179, 1045853032)
            Me.tpHorario.Padding = New System.Windows.Forms.Padding(3)
            Me.tpHorario.Size = New System.Drawing.Size(862, 576)
            Me.tpHorario.TabIndex = 0
            Me.tpHorario.Text = ResourceStringLedger.GetDecodedText(138425471, 565235197, 1045853044)
            Me.tpHorario.UseVisualStyleBackColor = True
            '
            'StatusStrip1
            '
            Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
            Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel10, Me.ToolStripStatusLabel11, Me.ToolStripStatusLabel12})
            Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
            Me.StatusStrip1.Location = New System.Drawing.Point(3, 553)
            Me.StatusStrip1.Name = ResourceStringLedger.GetDecodedText(1996290412, 565235157, 1045853026)
            Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
            Me.StatusStrip1.Size = New System.Drawing.Size(856, 20)
            Me.StatusStrip1.SizingGrip = False
            Me.StatusStrip1.TabIndex = 330
            Me.StatusStrip1.Text = ResourceStringLedger.GetDecodedText(1043585667, 565234989, 1045853026)
            '
            'ToolStripStatusLabel5
            '
            Me.ToolStripStatusLabel5.Name = ResourceStringLedger.GetDecodedText(1953067793, 565234963, 1045853008)
            Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(47, 15)
            Me.ToolStripStatusLabel5.Text = ResourceStringLedger.GetDecodedText(244711832, 565235045, 1045853044)
            '
            'ToolStripStatusLabel6
            '
            Me.ToolStripStatusLabel6.Name = ResourceStringLedger.GetDecodedText(568374582, 565235019, 1045853008)
            Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 15)
            Me.ToolStripStatusLabel6.Text = ResourceStringLedger.GetDecodedText(1153038520, 565235017, 1045853048)
            '
            'ToolStripStatusLabel7
            '
            Me.ToolStripStatusLabel7.Name = ResourceStringLedger.GetDecodedText(1425079905, 565234879, 1045853008)
            Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(10, 15)
            Me.ToolStripStatusLabel7.Text = ResourceStringLedger.GetDecodedText(1573016756, 565234877, 1045853048)
            '
            'ToolStripStatusLabel8
            '
            Me.ToolStripStatusLabel8.ActiveLinkColor = System.Drawing.Color.Black
            Me.ToolStripStatusLabel8.AutoToolTip = True
            Me.ToolStripStatusLabel8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
            Me.ToolStripStatusLabel8.DoubleClickEnabled = True
            Me.ToolStripStatusLabel8.ForeColor = System.Drawing.Color.Black
            Me.ToolStripStatusLabel8.LinkColor = System.Drawing.Color.Black
            Me.ToolStripStatusLabel8.Name = ResourceStringLedger.GetDecodedText(849609022, 565234915, 1045853008)
            Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(70, 15)
            Me.ToolStripStatusLabel8.Text = ResourceStringLedger.GetDecodedText(1446760153, 565234939, 1045853026)
            Me.ToolStripStatusLabel8.VisitedLinkColor = System.Drawing.Color.Black
            '
            'ToolStripStatusLabel9
            '
            Me.ToolStripStatusLabel9.Name = ResourceStringLedger.GetDecodedText(1858226311, 565234721, 1045853008)
            Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(10, 15)
            Me.ToolStripStatusLabel9.Text = ResourceStringLedger.GetDecodedText(1889961330, 565234735, 1045853048)
            '
            'ToolStripStatusLabel10
            '
            Me.ToolStripStatusLabel10.DoubleClickEnabled = True
            Me.ToolStripStatusLabel10.ForeColor = System.Drawing.Color.Red
            Me.ToolStripStatusLabel10.LinkColor = System.Drawing.Color.Red
            Me.ToolStripStatusLabel10.Name = ResourceStringLedger.GetDecodedText(1863133161, 565234707, 1045853014)
            Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(86, 15)
            Me.ToolStripStatusLabel10.Text = ResourceStringLedger.GetDecodedText(969467366, 565234805, 1045853028)
            Me.ToolStripStatusLabel10.VisitedLinkColor = System.Drawing.Color.Red
            '
            'ToolStripStatusLabel11
            '
            Me.ToolStripStatusLabel11.Name = ResourceStringLedger.GetDecodedText(31140457, 565234777, 1045853014)
            Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(10, 15)
            Me.ToolStripStatusLabel11.Text = ResourceStringLedger.GetDecodedText(1460680145, 565235623, 1045853048)
            '
            'ToolStripStatusLabel12
            '
            Me.ToolStripStatusLabel12.Name = ResourceStringLedger.GetDecodedText(348716071, 565235595, 1045853014)
            Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(10, 15)
            Me.ToolStripStatusLabel12.Text = ResourceStringLedger.GetDecodedText(1188935430, 565235593, 1045853048)
            '
            'ToolStrip1
            '
            Me.ToolStrip1.AllowMerge = False
            Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
            Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
            Me.ToolStrip1.CanOverflow = False
            Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
            Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripSeparator7, Me.ToolStripButton8, Me.ToolStripSeparator9, Me.ToolStripButton9})
            Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
            Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
            Me.ToolStrip1.Name = ResourceStringLedger.GetDecodedText(993110671, 565235685, 1045853038)
            Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
            Me.ToolStrip1.Size = New System.Drawing.Size(856, 23)
            Me.ToolStrip1.Stretch = True
            Me.ToolStrip1.TabIndex = 329
            '
            'ToolStripButton5
            '
            Me.ToolStripButton5.Image = My.Resources.Resources.disk
            Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Black
            Me.ToolStripButton5.Name = ResourceStringLedger.GetDecodedText(1268436566, 565235653, 1045853018)
            Me.ToolStripButton5.Size = New System.Drawing.Size(62, 20)
            Me.ToolStripButton5.Text = ResourceStringLedger.GetDecodedText(1968088552, 565235671, 1045853044)
            '
            'ToolStripButton6
            '
            Me.ToolStripButton6.Image = My.Resources.Resources.arrow_rotate_clockwise
            Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Black
            Me.ToolStripButton6.Name = ResourceStringLedger.GetDecodedText(1390785829, 565235511, 1045853018)
            Me.ToolStripButton6.Size = New System.Drawing.Size(73, 20)
            Me.ToolStripButton6.Text = ResourceStringLedger.GetDecodedText(767136569, 565235461, 1045853032)
            '
            'ToolStripSeparator7
            '
            Me.ToolStripSeparator7.Name = ResourceStringLedger.GetDecodedText(239138303, 565235567, 1045853020)
            Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 23)
            '
            'ToolStripButton8
            '
            Me.ToolStripButton8.Image = My.Resources.Resources.help
            Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Black
            Me.ToolStripButton8.Name = ResourceStringLedger.GetDecodedText(438287321, 565235535, 1045853018)
            Me.ToolStripButton8.Size = New System.Drawing.Size(61, 20)
            Me.ToolStripButton8.Text = ResourceStringLedger.GetDecodedText(214775703, 565235539, 1045853046)
            '
            'ToolStripSeparator9
            '
            Me.ToolStripSeparator9.Name = ResourceStringLedger.GetDecodedText(1352149545, 565235389, 1045853020)
            Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 23)
            '
            'ToolStripButton9
            '
            Me.ToolStripButton9.Image = My.Resources.Resources.door
            Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.ToolStripButton9.Name = ResourceStringLedger.GetDecodedText(1155376095, 565235357, 1045853018)
            Me.ToolStripButton9.Size = New System.Drawing.Size(49, 20)
            Me.ToolStripButton9.Text = ResourceStringLedger.GetDecodedText(1132214502, 565235425, 1045853046)
            Me.ToolStripButton9.ToolTipText = ResourceStringLedger.GetDecodedText(1362027643, 565235403, 1045853020)
            '
            'txt0
            '
            Me.txt0.BackColor = System.Drawing.Color.LightSteelBlue
            Me.txt0.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.txt0.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(215092285, 565235251, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt0.ForeColor = System.Drawing.Color.Black
            Me.txt0.Location = New System.Drawing.Point(10, 147)
            Me.txt0.Multiline = True
            Me.txt0.Name = ResourceStringLedger.GetDecodedText(1969645359, 565235259, 1045853042)
            Me.txt0.ReadOnly = True
            Me.txt0.Size = New System.Drawing.Size(22, 39)
            Me.txt0.TabIndex = 304
            Me.txt0.TabStop = False
            Me.txt0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txt3
            '
            Me.txt3.BackColor = System.Drawing.Color.LightSteelBlue
            Me.txt3.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.txt3.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(904948804, 565235299, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt3.ForeColor = System.Drawing.Color.Black
            Me.txt3.Location = New System.Drawing.Point(31, 147)
            Me.txt3.Name = ResourceStringLedger.GetDecodedText(121297777, 565235307, 1045853042)
            Me.txt3.ReadOnly = True
            Me.txt3.Size = New System.Drawing.Size(149, 20)
            Me.txt3.TabIndex = 307
            Me.txt3.TabStop = False
            Me.txt3.Text = ResourceStringLedger.GetDecodedText(1690945760, 565235275, 1045853018)
            Me.txt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'cmbDiaEntradaTurno
            '
            Me.cmbDiaEntradaTurno.AccessibleDescription = ResourceStringLedger.GetDecodedText(1314550449, 565235275, 1045853050)
            Me.cmbDiaEntradaTurno.BackColor = System.Drawing.SystemColors.Window
            Me.cmbDiaEntradaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbDiaEntradaTurno.FormattingEnabled = True
            Me.cmbDiaEntradaTurno.Items.AddRange(New Object() {ResourceStringLedger.GetDecodedText(702330673, 565235293, 1045853044), ResourceStringLedger.GetDecodedText(302641261, 565236141, 1045853034)})
            Me.cmbDiaEntradaTurno.Location = New System.Drawing.Point(31, 165)
            Me.cmbDiaEntradaTurno.Name = ResourceStringLedger.GetDecodedText(2004972982, 565236105, 1045853022)
            Me.cmbDiaEntradaTurno.Size = New System.Drawing.Size(77, 21)
            Me.cmbDiaEntradaTurno.TabIndex = 310
            '
            'TextBox4
            '
            Me.TextBox4.BackColor = System.Drawing.Color.LightSteelBlue
            Me.TextBox4.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.TextBox4.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(115290808, 565236209, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.TextBox4.ForeColor = System.Drawing.Color.Black
            Me.TextBox4.Location = New System.Drawing.Point(327, 147)
            Me.TextBox4.Name = ResourceStringLedger.GetDecodedText(1882598515, 565236161, 1045853034)
            Me.TextBox4.ReadOnly = True
            Me.TextBox4.Size = New System.Drawing.Size(190, 20)
            Me.TextBox4.TabIndex = 305
            Me.TextBox4.TabStop = False
            Me.TextBox4.Text = ResourceStringLedger.GetDecodedText(495362591, 565236001, 1045853018)
            Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'TextBox2
            '
            Me.TextBox2.BackColor = System.Drawing.Color.LightSteelBlue
            Me.TextBox2.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.TextBox2.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1959441157, 565235977, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.TextBox2.ForeColor = System.Drawing.Color.Black
            Me.TextBox2.Location = New System.Drawing.Point(516, 147)
            Me.TextBox2.Name = ResourceStringLedger.GetDecodedText(1159894511, 565235993, 1045853034)
            Me.TextBox2.ReadOnly = True
            Me.TextBox2.Size = New System.Drawing.Size(149, 20)
            Me.TextBox2.TabIndex = 306
            Me.TextBox2.TabStop = False
            Me.TextBox2.Text = ResourceStringLedger.GetDecodedText(1478654469, 565236089, 1045853018)
            Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txt6
            '
            Me.txt6.BackColor = System.Drawing.Color.LightSteelBlue
            Me.txt6.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.txt6.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1840842483, 565235873, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt6.ForeColor = System.Drawing.Color.Black
            Me.txt6.Location = New System.Drawing.Point(179, 147)
            Me.txt6.Name = ResourceStringLedger.GetDecodedText(2139952626, 565235881, 1045853042)
            Me.txt6.ReadOnly = True
            Me.txt6.Size = New System.Drawing.Size(149, 20)
            Me.txt6.TabIndex = 309
            Me.txt6.TabStop = False
            Me.txt6.Text = ResourceStringLedger.GetDecodedText(820032458, 565235849, 1045853018)
            Me.txt6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'dtpEntradaTurno
            '
            Me.dtpEntradaTurno.AccessibleDescription = ResourceStringLedger.GetDecodedText(533109437, 565235939, 1045853036)
            Me.dtpEntradaTurno.CustomFormat = ResourceStringLedger.GetDecodedText(855189232, 565235955, 1045853034)
            Me.dtpEntradaTurno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpEntradaTurno.Location = New System.Drawing.Point(107, 166)
            Me.dtpEntradaTurno.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
            Me.dtpEntradaTurno.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
            Me.dtpEntradaTurno.Name = ResourceStringLedger.GetDecodedText(2122083502, 565235925, 1045853028)
            Me.dtpEntradaTurno.ShowUpDown = True
            Me.dtpEntradaTurno.Size = New System.Drawing.Size(73, 20)
            Me.dtpEntradaTurno.TabIndex = 311
            Me.dtpEntradaTurno.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
            '
            'cmbDiaSalidaComida
            '
            Me.cmbDiaSalidaComida.AccessibleDescription = ResourceStringLedger.GetDecodedText(960647545, 565235759, 1045853036)
            Me.cmbDiaSalidaComida.BackColor = System.Drawing.SystemColors.Window
            Me.cmbDiaSalidaComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbDiaSalidaComida.FormattingEnabled = True
            Me.cmbDiaSalidaComida.Items.AddRange(New Object() {ResourceStringLedger.GetDecodedText(1544499715, 565235761, 1045853044), ResourceStringLedger.GetDecodedText(1587748925, 565235713, 1045853034)})
            Me.cmbDiaSalidaComida.Location = New System.Drawing.Point(516, 165)
            Me.cmbDiaSalidaComida.Name = ResourceStringLedger.GetDecodedText(467265209, 565235821, 1045853022)
            Me.cmbDiaSalidaComida.Size = New System.Drawing.Size(76, 21)
            Me.cmbDiaSalidaComida.TabIndex = 317
            '
            'cmbDiaEntradaComida
            '
            Me.cmbDiaEntradaComida.AccessibleDescription = ResourceStringLedger.GetDecodedText(1735121668, 565235783, 1045853036)
            Me.cmbDiaEntradaComida.BackColor = System.Drawing.SystemColors.Window
            Me.cmbDiaEntradaComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbDiaEntradaComida.FormattingEnabled = True
            Me.cmbDiaEntradaComida.Items.AddRange(New Object() {ResourceStringLedger.GetDecodedText(1881875981, 565235785, 1045853044), ResourceStringLedger.GetDecodedText(703271194, 565235801, 1045853034)})
            Me.cmbDiaEntradaComida.Location = New System.Drawing.Point(367, 165)
            Me.cmbDiaEntradaComida.Name = ResourceStringLedger.GetDecodedText(356707134, 565236611, 1045853020)
            Me.cmbDiaEntradaComida.Size = New System.Drawing.Size(77, 21)
            Me.cmbDiaEntradaComida.TabIndex = 315
            '
            'txt8
            '
            Me.txt8.BackColor = System.Drawing.Color.LightSteelBlue
            Me.txt8.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.txt8.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(768020916, 565236715, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt8.ForeColor = System.Drawing.Color.Black
            Me.txt8.Location = New System.Drawing.Point(778, 147)
            Me.txt8.Multiline = True
            Me.txt8.Name = ResourceStringLedger.GetDecodedText(1463419945, 565236723, 1045853042)
            Me.txt8.ReadOnly = True
            Me.txt8.Size = New System.Drawing.Size(74, 20)
            Me.txt8.TabIndex = 298
            Me.txt8.TabStop = False
            Me.txt8.Text = ResourceStringLedger.GetDecodedText(1363424684, 565236683, 1045853026)
            '
            'txtHorasMinutosDuraComida
            '
            Me.txtHorasMinutosDuraComida.BackColor = System.Drawing.Color.LightSteelBlue
            Me.txtHorasMinutosDuraComida.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.txtHorasMinutosDuraComida.ForeColor = System.Drawing.Color.Black
            Me.txtHorasMinutosDuraComida.Location = New System.Drawing.Point(664, 166)
            Me.txtHorasMinutosDuraComida.Multiline = True
            Me.txtHorasMinutosDuraComida.Name = ResourceStringLedger.GetDecodedText(1730666908, 565236537, 1045853000)
            Me.txtHorasMinutosDuraComida.ReadOnly = True
            Me.txtHorasMinutosDuraComida.Size = New System.Drawing.Size(52, 20)
            Me.txtHorasMinutosDuraComida.TabIndex = 319
            Me.txtHorasMinutosDuraComida.TabStop = False
            Me.txtHorasMinutosDuraComida.Text = ResourceStringLedger.GetDecodedText(869116683, 565236495, 1045853040)
            '
            'txtHorasLaboralesDelDia
            '
            Me.txtHorasLaboralesDelDia.BackColor = System.Drawing.Color.LightSteelBlue
            Me.txtHorasLaboralesDelDia.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.txtHorasLaboralesDelDia.ForeColor = System.Drawing.Color.Black
            Me.txtHorasLaboralesDelDia.Location = New System.Drawing.Point(715, 166)
            Me.txtHorasLaboralesDelDia.Multiline = True
            Me.txtHorasLaboralesDelDia.Name = ResourceStringLedger.GetDecodedText(666586608, 565236593, 1045853012)
            Me.txtHorasLaboralesDelDia.ReadOnly = True
            Me.txtHorasLaboralesDelDia.Size = New System.Drawing.Size(64, 20)
            Me.txtHorasLaboralesDelDia.TabIndex = 320
            Me.txtHorasLaboralesDelDia.TabStop = False
            Me.txtHorasLaboralesDelDia.Text = ResourceStringLedger.GetDecodedText(860085716, 565236551, 1045853040)
            '
            'cmbAplicaTurno
            '
            Me.cmbAplicaTurno.AccessibleDescription = ResourceStringLedger.GetDecodedText(1786950973, 565236561, 1045853036)
            Me.cmbAplicaTurno.BackColor = System.Drawing.SystemColors.Window
            Me.cmbAplicaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbAplicaTurno.FormattingEnabled = True
            Me.cmbAplicaTurno.Location = New System.Drawing.Point(778, 165)
            Me.cmbAplicaTurno.Name = ResourceStringLedger.GetDecodedText(1400709779, 565236405, 1045853030)
            Me.cmbAplicaTurno.Size = New System.Drawing.Size(74, 21)
            Me.cmbAplicaTurno.TabIndex = 321
            '
            'Text29
            '
            Me.Text29.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Text29.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.Text29.ForeColor = System.Drawing.Color.Black
            Me.Text29.Location = New System.Drawing.Point(715, 147)
            Me.Text29.Multiline = True
            Me.Text29.Name = ResourceStringLedger.GetDecodedText(1712230137, 565236409, 1045853046)
            Me.Text29.ReadOnly = True
            Me.Text29.Size = New System.Drawing.Size(64, 20)
            Me.Text29.TabIndex = 301
            Me.Text29.TabStop = False
            Me.Text29.Text = ResourceStringLedger.GetDecodedText(360505311, 565236367, 1045853040)
            '
            'Text7
            '
            Me.Text7.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Text7.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.Text7.ForeColor = System.Drawing.Color.Black
            Me.Text7.Location = New System.Drawing.Point(664, 147)
            Me.Text7.Multiline = True
            Me.Text7.Name = ResourceStringLedger.GetDecodedText(497829273, 565236373, 1045853040)
            Me.Text7.ReadOnly = True
            Me.Text7.Size = New System.Drawing.Size(52, 20)
            Me.Text7.TabIndex = 308
            Me.Text7.TabStop = False
            Me.Text7.Text = ResourceStringLedger.GetDecodedText(518681501, 565236453, 1045853034)
            Me.Text7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'dtpEntradaComida
            '
            Me.dtpEntradaComida.AccessibleDescription = ResourceStringLedger.GetDecodedText(197328823, 565236479, 1045853036)
            Me.dtpEntradaComida.CustomFormat = ResourceStringLedger.GetDecodedText(65271770, 565236431, 1045853034)
            Me.dtpEntradaComida.Enabled = False
            Me.dtpEntradaComida.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpEntradaComida.Location = New System.Drawing.Point(443, 166)
            Me.dtpEntradaComida.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
            Me.dtpEntradaComida.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
            Me.dtpEntradaComida.Name = ResourceStringLedger.GetDecodedText(513481051, 565236271, 1045853018)
            Me.dtpEntradaComida.ShowUpDown = True
            Me.dtpEntradaComida.Size = New System.Drawing.Size(74, 20)
            Me.dtpEntradaComida.TabIndex = 316
            Me.dtpEntradaComida.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
            '
            'cmbDiaSalidaTurno
            '
            Me.cmbDiaSalidaTurno.AccessibleDescription = ResourceStringLedger.GetDecodedText(80065881, 565236281, 1045853036)
            Me.cmbDiaSalidaTurno.BackColor = System.Drawing.SystemColors.Window
            Me.cmbDiaSalidaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbDiaSalidaTurno.FormattingEnabled = True
            Me.cmbDiaSalidaTurno.Items.AddRange(New Object() {ResourceStringLedger.GetDecodedText(1303537521, 565236235, 1045853044), ResourceStringLedger.GetDecodedText(705142910, 565236251, 1045853034)})
            Me.cmbDiaSalidaTurno.Location = New System.Drawing.Point(179, 165)
            Me.cmbDiaSalidaTurno.Name = ResourceStringLedger.GetDecodedText(596573634, 565236345, 1045853016)
            Me.cmbDiaSalidaTurno.Size = New System.Drawing.Size(76, 21)
            Me.cmbDiaSalidaTurno.TabIndex = 312
            '
            'dtpSalidaComida
            '
            Me.dtpSalidaComida.AccessibleDescription = ResourceStringLedger.GetDecodedText(994033088, 565236307, 1045853036)
            Me.dtpSalidaComida.CustomFormat = ResourceStringLedger.GetDecodedText(645348884, 565237155, 1045853034)
            Me.dtpSalidaComida.Enabled = False
            Me.dtpSalidaComida.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpSalidaComida.Location = New System.Drawing.Point(591, 166)
            Me.dtpSalidaComida.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
            Me.dtpSalidaComida.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
            Me.dtpSalidaComida.Name = ResourceStringLedger.GetDecodedText(1014061322, 565237125, 1045853028)
            Me.dtpSalidaComida.ShowUpDown = True
            Me.dtpSalidaComida.Size = New System.Drawing.Size(74, 20)
            Me.dtpSalidaComida.TabIndex = 318
            Me.dtpSalidaComida.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
            '
            'cmbAplicaComida
            '
            Me.cmbAplicaComida.AccessibleDescription = ResourceStringLedger.GetDecodedText(566546099, 565237151, 1045853036)
            Me.cmbAplicaComida.BackColor = System.Drawing.SystemColors.Window
            Me.cmbAplicaComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbAplicaComida.FormattingEnabled = True
            Me.cmbAplicaComida.Items.AddRange(New Object() {ResourceStringLedger.GetDecodedText(1052848970, 565237217, 1045853044), ResourceStringLedger.GetDecodedText(425305790, 565237233, 1045853034)})
            Me.cmbAplicaComida.Location = New System.Drawing.Point(327, 165)
            Me.cmbAplicaComida.Name = ResourceStringLedger.GetDecodedText(942170342, 565237203, 1045853028)
            Me.cmbAplicaComida.Size = New System.Drawing.Size(41, 21)
            Me.cmbAplicaComida.TabIndex = 314
            '
            'Label2
            '
            Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label2.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1007102923, 565237051, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label2.Location = New System.Drawing.Point(15, 158)
            Me.Label2.Name = ResourceStringLedger.GetDecodedText(349177929, 565237007, 1045853046)
            Me.Label2.Size = New System.Drawing.Size(12, 17)
            Me.Label2.TabIndex = 324
            Me.Label2.Text = ResourceStringLedger.GetDecodedText(1859458269, 565237005, 1045853048)
            Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            '
            'dtpSalidaTurno
            '
            Me.dtpSalidaTurno.AccessibleDescription = ResourceStringLedger.GetDecodedText(1454727313, 565237095, 1045853036)
            Me.dtpSalidaTurno.CustomFormat = ResourceStringLedger.GetDecodedText(1869888345, 565237111, 1045853034)
            Me.dtpSalidaTurno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpSalidaTurno.Location = New System.Drawing.Point(254, 166)
            Me.dtpSalidaTurno.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
            Me.dtpSalidaTurno.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
            Me.dtpSalidaTurno.Name = ResourceStringLedger.GetDecodedText(858776451, 565237067, 1045853030)
            Me.dtpSalidaTurno.ShowUpDown = True
            Me.dtpSalidaTurno.Size = New System.Drawing.Size(74, 20)
            Me.dtpSalidaTurno.TabIndex = 313
            Me.dtpSalidaTurno.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Location = New System.Drawing.Point(7, 96)
            Me.Label3.Name = ResourceStringLedger.GetDecodedText(626089267, 565237087, 1045853046)
            Me.Label3.Size = New System.Drawing.Size(73, 13)
            Me.Label3.TabIndex = 328
            Me.Label3.Text = ResourceStringLedger.GetDecodedText(1998674486, 565236915, 1045853030)
            '
            'cmbTipoTurno
            '
            Me.cmbTipoTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbTipoTurno.FormattingEnabled = True
            Me.cmbTipoTurno.Location = New System.Drawing.Point(10, 112)
            Me.cmbTipoTurno.Name = ResourceStringLedger.GetDecodedText(505156427, 565236875, 1045853026)
            Me.cmbTipoTurno.Size = New System.Drawing.Size(170, 21)
            Me.cmbTipoTurno.TabIndex = 302
            '
            'txtSumaHorasLaborales
            '
            Me.txtSumaHorasLaborales.BackColor = System.Drawing.Color.LightSteelBlue
            Me.txtSumaHorasLaborales.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.txtSumaHorasLaborales.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(460086406, 565236979, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtSumaHorasLaborales.ForeColor = System.Drawing.Color.Black
            Me.txtSumaHorasLaborales.Location = New System.Drawing.Point(715, 510)
            Me.txtSumaHorasLaborales.Name = ResourceStringLedger.GetDecodedText(774459041, 565236953, 1045853008)
            Me.txtSumaHorasLaborales.ReadOnly = True
            Me.txtSumaHorasLaborales.Size = New System.Drawing.Size(64, 20)
            Me.txtSumaHorasLaborales.TabIndex = 323
            Me.txtSumaHorasLaborales.TabStop = False
            Me.txtSumaHorasLaborales.Text = ResourceStringLedger.GetDecodedText(1322910030, 565236783, 1045853040)
            Me.txtSumaHorasLaborales.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'Label11
            '
            Me.Label11.AutoSize = True
            Me.Label11.Location = New System.Drawing.Point(599, 513)
            Me.Label11.Name = ResourceStringLedger.GetDecodedText(2072456982, 565236785, 1045853044)
            Me.Label11.Size = New System.Drawing.Size(110, 13)
            Me.Label11.TabIndex = 327
            Me.Label11.Text = ResourceStringLedger.GetDecodedText(1879982352, 565236835, 1045853012)
            '
            'LblStatusHorarioMaestroPic
            '
            Me.LblStatusHorarioMaestroPic.BackColor = System.Drawing.SystemColors.Window
            Me.LblStatusHorarioMaestroPic.Image = My.Resources.Resources.accept
            Me.LblStatusHorarioMaestroPic.Location = New System.Drawing.Point(835, 37)
            Me.LblStatusHorarioMaestroPic.Name = ResourceStringLedger.GetDecodedText(488353163, 565236831, 1045853006)
            Me.LblStatusHorarioMaestroPic.Size = New System.Drawing.Size(20, 16)
            Me.LblStatusHorarioMaestroPic.TabIndex = 326
            Me.LblStatusHorarioMaestroPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            '
            'LblStatusHorarioMaestro
            '
            Me.LblStatusHorarioMaestro.BackColor = System.Drawing.SystemColors.Window
            Me.LblStatusHorarioMaestro.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.LblStatusHorarioMaestro.Location = New System.Drawing.Point(759, 37)
            Me.LblStatusHorarioMaestro.Name = ResourceStringLedger.GetDecodedText(698825438, 565237633, 1045853012)
            Me.LblStatusHorarioMaestro.Size = New System.Drawing.Size(74, 15)
            Me.LblStatusHorarioMaestro.TabIndex = 325
            Me.LblStatusHorarioMaestro.Text = ResourceStringLedger.GetDecodedText(2025120269, 565237651, 1045853044)
            Me.LblStatusHorarioMaestro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'dgvHorariosNormales
            '
            Me.dgvHorariosNormales.AccessibleDescription = ResourceStringLedger.GetDecodedText(896037433, 565237741, 1045853036)
            Me.dgvHorariosNormales.AllowUserToAddRows = False
            Me.dgvHorariosNormales.AllowUserToDeleteRows = False
            Me.dgvHorariosNormales.AllowUserToOrderColumns = True
            Me.dgvHorariosNormales.AllowUserToResizeColumns = False
            Me.dgvHorariosNormales.AllowUserToResizeRows = False
            DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
            Me.dgvHorariosNormales.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
            Me.dgvHorariosNormales.BackgroundColor = System.Drawing.SystemColors.Window
            Me.dgvHorariosNormales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            Me.dgvHorariosNormales.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
            Me.dgvHorariosNormales.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
            DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
            DataGridViewCellStyle2.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1696416627, 565237717, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
            DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
            DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
            DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
            Me.dgvHorariosNormales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
            Me.dgvHorariosNormales.ColumnHeadersHeight = 19
            Me.dgvHorariosNormales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            Me.dgvHorariosNormales.ColumnHeadersVisible = False
            DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
            DataGridViewCellStyle3.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(58407956, 565237565, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
            DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
            DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
            DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
            Me.dgvHorariosNormales.DefaultCellStyle = DataGridViewCellStyle3
            Me.dgvHorariosNormales.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
            Me.dgvHorariosNormales.EnableHeadersVisualStyles = False
            Me.dgvHorariosNormales.GridColor = System.Drawing.Color.LightSteelBlue
            Me.dgvHorariosNormales.Location = New System.Drawing.Point(10, 196)
            Me.dgvHorariosNormales.MultiSelect = False
            Me.dgvHorariosNormales.Name = ResourceStringLedger.GetDecodedText(1841933096, 565237607, 1045853020)
            Me.dgvHorariosNormales.ReadOnly = True
            Me.dgvHorariosNormales.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
            DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
            DataGridViewCellStyle4.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(82933510, 565237583, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
            DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
            DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
            DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
            Me.dgvHorariosNormales.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
            Me.dgvHorariosNormales.RowHeadersVisible = False
            Me.dgvHorariosNormales.RowHeadersWidth = 20
            Me.dgvHorariosNormales.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
            DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
            DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
            DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
            Me.dgvHorariosNormales.RowsDefaultCellStyle = DataGridViewCellStyle5
            Me.dgvHorariosNormales.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
            Me.dgvHorariosNormales.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
            Me.dgvHorariosNormales.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
            Me.dgvHorariosNormales.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
            Me.dgvHorariosNormales.RowTemplate.Height = 20
            Me.dgvHorariosNormales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            Me.dgvHorariosNormales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            Me.dgvHorariosNormales.Size = New System.Drawing.Size(842, 291)
            Me.dgvHorariosNormales.StandardTab = True
            Me.dgvHorariosNormales.TabIndex = 322
            '
            'txtHorario
            '
            Me.txtHorario.BackColor = System.Drawing.SystemColors.Window
            Me.txtHorario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtHorario.ForeColor = System.Drawing.Color.Black
            Me.txtHorario.Location = New System.Drawing.Point(10, 72)
            Me.txtHorario.MaxLength = 100
            Me.txtHorario.Name = ResourceStringLedger.GetDecodedText(2144748479, 565237595, 1045853038)
            Me.txtHorario.Size = New System.Drawing.Size(318, 20)
            Me.txtHorario.TabIndex = 300
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Location = New System.Drawing.Point(7, 56)
            Me.Label1.Name = ResourceStringLedger.GetDecodedText(2119296079, 565237423, 1045853046)
            Me.Label1.Size = New System.Drawing.Size(149, 13)
            Me.Label1.TabIndex = 299
            Me.Label1.Text = ResourceStringLedger.GetDecodedText(1111642861, 565237475, 1045852998)
            '
            'GroupBox1
            '
            Me.GroupBox1.Location = New System.Drawing.Point(8, 139)
            Me.GroupBox1.Name = ResourceStringLedger.GetDecodedText(1807894686, 565237489, 1045853032)
            Me.GroupBox1.Size = New System.Drawing.Size(846, 49)
            Me.GroupBox1.TabIndex = 303
            Me.GroupBox1.TabStop = False
            '
            'tpAjustes
            '
            Me.tpAjustes.Controls.Add(Me.LblDgvBack)
            Me.tpAjustes.Controls.Add(Me.LblHorarioDetalle)
            Me.tpAjustes.Controls.Add(Me.dgvEmpleadosRegistrados)
            Me.tpAjustes.Controls.Add(Me.btnBusquedaCodigoF3)
            Me.tpAjustes.Controls.Add(Me.btnBusquedaNombreF4)
            Me.tpAjustes.Controls.Add(Me.tcConfiguracion)
            Me.tpAjustes.Controls.Add(Me.tsConfiguracion)
            Me.tpAjustes.Controls.Add(Me.StatusStripLicencia)
            Me.tpAjustes.Location = New System.Drawing.Point(4, 22)
            Me.tpAjustes.Name = ResourceStringLedger.GetDecodedText(1366682582, 565237455, 1045853032)
            Me.tpAjustes.Padding = New System.Windows.Forms.Padding(3)
            Me.tpAjustes.Size = New System.Drawing.Size(862, 576)
            Me.tpAjustes.TabIndex = 1
            Me.tpAjustes.Text = ResourceStringLedger.GetDecodedText(1181835066, 565237457, 1045853044)
            Me.tpAjustes.UseVisualStyleBackColor = True
            '
            'LblDgvBack
            '
            Me.LblDgvBack.ForeColor = System.Drawing.SystemColors.ControlDarkDark
            Me.LblDgvBack.Location = New System.Drawing.Point(24, 284)
            Me.LblDgvBack.Name = ResourceStringLedger.GetDecodedText(692798130, 565237293, 1045853038)
            Me.LblDgvBack.Size = New System.Drawing.Size(393, 29)
            Me.LblDgvBack.TabIndex = 160
            Me.LblDgvBack.Text = ResourceStringLedger.GetDecodedText(2046103213, 565237333, 1045852946)
            Me.LblDgvBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            '
            'LblHorarioDetalle
            '
            Me.LblHorarioDetalle.BackColor = System.Drawing.Color.White
            Me.LblHorarioDetalle.ForeColor = System.Drawing.Color.Blue
            Me.LblHorarioDetalle.Location = New System.Drawing.Point(18, 39)
            Me.LblHorarioDetalle.Name = ResourceStringLedger.GetDecodedText(1612151675, 565238195, 1045853016)
            Me.LblHorarioDetalle.Size = New System.Drawing.Size(825, 17)
            Me.LblHorarioDetalle.TabIndex = 161
            Me.LblHorarioDetalle.Text = ResourceStringLedger.GetDecodedText(431118709, 565238169, 1045853008)
            Me.LblHorarioDetalle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'dgvEmpleadosRegistrados
            '
            Me.dgvEmpleadosRegistrados.AccessibleDescription = ResourceStringLedger.GetDecodedText(1984611202, 565238259, 1045853036)
            Me.dgvEmpleadosRegistrados.AllowUserToAddRows = False
            Me.dgvEmpleadosRegistrados.AllowUserToDeleteRows = False
            Me.dgvEmpleadosRegistrados.AllowUserToOrderColumns = True
            Me.dgvEmpleadosRegistrados.AllowUserToResizeRows = False
            DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
            DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Yellow
            Me.dgvEmpleadosRegistrados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
            Me.dgvEmpleadosRegistrados.BackgroundColor = System.Drawing.SystemColors.Window
            Me.dgvEmpleadosRegistrados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            Me.dgvEmpleadosRegistrados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
            Me.dgvEmpleadosRegistrados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
            DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
            DataGridViewCellStyle7.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(396198878, 565238235, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
            DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
            DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
            DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
            Me.dgvEmpleadosRegistrados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
            Me.dgvEmpleadosRegistrados.ColumnHeadersHeight = 17
            Me.dgvEmpleadosRegistrados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
            DataGridViewCellStyle8.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1060058172, 565238019, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
            DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
            DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
            DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
            Me.dgvEmpleadosRegistrados.DefaultCellStyle = DataGridViewCellStyle8
            Me.dgvEmpleadosRegistrados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
            Me.dgvEmpleadosRegistrados.EnableHeadersVisualStyles = False
            Me.dgvEmpleadosRegistrados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
            Me.dgvEmpleadosRegistrados.Location = New System.Drawing.Point(18, 68)
            Me.dgvEmpleadosRegistrados.MultiSelect = False
            Me.dgvEmpleadosRegistrados.Name = ResourceStringLedger.GetDecodedText(2088454641, 565238133, 1045853012)
            Me.dgvEmpleadosRegistrados.ReadOnly = True
            Me.dgvEmpleadosRegistrados.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.dgvEmpleadosRegistrados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
            DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
            DataGridViewCellStyle9.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1900508858, 565238109, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
            DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
            DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
            DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
            Me.dgvEmpleadosRegistrados.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
            Me.dgvEmpleadosRegistrados.RowHeadersVisible = False
            Me.dgvEmpleadosRegistrados.RowHeadersWidth = 15
            Me.dgvEmpleadosRegistrados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
            DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
            DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
            DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
            Me.dgvEmpleadosRegistrados.RowsDefaultCellStyle = DataGridViewCellStyle10
            Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
            Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1801493054, 565237893, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
            Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
            Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
            Me.dgvEmpleadosRegistrados.RowTemplate.Height = 17
            Me.dgvEmpleadosRegistrados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            Me.dgvEmpleadosRegistrados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            Me.dgvEmpleadosRegistrados.ShowCellToolTips = False
            Me.dgvEmpleadosRegistrados.Size = New System.Drawing.Size(406, 439)
            Me.dgvEmpleadosRegistrados.StandardTab = True
            Me.dgvEmpleadosRegistrados.TabIndex = 157
            '
            'btnBusquedaCodigoF3
            '
            Me.btnBusquedaCodigoF3.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
            Me.btnBusquedaCodigoF3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            Me.btnBusquedaCodigoF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.btnBusquedaCodigoF3.Location = New System.Drawing.Point(18, 515)
            Me.btnBusquedaCodigoF3.Name = ResourceStringLedger.GetDecodedText(1443510465, 565237999, 1045853020)
            Me.btnBusquedaCodigoF3.Size = New System.Drawing.Size(77, 23)
            Me.btnBusquedaCodigoF3.TabIndex = 158
            Me.btnBusquedaCodigoF3.Text = ResourceStringLedger.GetDecodedText(258785220, 565238009, 1045853036)
            Me.btnBusquedaCodigoF3.UseVisualStyleBackColor = False
            '
            'btnBusquedaNombreF4
            '
            Me.btnBusquedaNombreF4.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
            Me.btnBusquedaNombreF4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
            Me.btnBusquedaNombreF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.btnBusquedaNombreF4.Location = New System.Drawing.Point(101, 515)
            Me.btnBusquedaNombreF4.Name = ResourceStringLedger.GetDecodedText(360744698, 565237795, 1045853020)
            Me.btnBusquedaNombreF4.Size = New System.Drawing.Size(77, 23)
            Me.btnBusquedaNombreF4.TabIndex = 159
            Me.btnBusquedaNombreF4.Text = ResourceStringLedger.GetDecodedText(1835643304, 565237821, 1045853036)
            Me.btnBusquedaNombreF4.UseVisualStyleBackColor = False
            '
            'tcConfiguracion
            '
            Me.tcConfiguracion.Controls.Add(Me.tpHorariosAjusteMinutos)
            Me.tcConfiguracion.Controls.Add(Me.tpHorariosTolerancias)
            Me.tcConfiguracion.Controls.Add(Me.tpHorariosHorasExtras)
            Me.tcConfiguracion.Controls.Add(Me.tpPermisos)
            Me.tcConfiguracion.Location = New System.Drawing.Point(431, 68)
            Me.tcConfiguracion.Name = ResourceStringLedger.GetDecodedText(473322537, 565237791, 1045853028)
            Me.tcConfiguracion.SelectedIndex = 0
            Me.tcConfiguracion.Size = New System.Drawing.Size(416, 470)
            Me.tcConfiguracion.TabIndex = 156
            '
            'tpHorariosAjusteMinutos
            '
            Me.tpHorariosAjusteMinutos.BackColor = System.Drawing.SystemColors.Window
            Me.tpHorariosAjusteMinutos.Controls.Add(Me.Label24)
            Me.tpHorariosAjusteMinutos.Controls.Add(Me.gbAjustesComida)
            Me.tpHorariosAjusteMinutos.Controls.Add(Me.gbAjustesTurno)
            Me.tpHorariosAjusteMinutos.Location = New System.Drawing.Point(4, 22)
            Me.tpHorariosAjusteMinutos.Name = ResourceStringLedger.GetDecodedText(34370498, 565237825, 1045853012)
            Me.tpHorariosAjusteMinutos.Padding = New System.Windows.Forms.Padding(3)
            Me.tpHorariosAjusteMinutos.Size = New System.Drawing.Size(408, 444)
            Me.tpHorariosAjusteMinutos.TabIndex = 1
            Me.tpHorariosAjusteMinutos.Text = ResourceStringLedger.GetDecodedText(251166928, 565238703, 1045853016)
            Me.tpHorariosAjusteMinutos.UseVisualStyleBackColor = True
            '
            'Label24
            '
            Me.Label24.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label24.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(72590102, 565238679, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label24.ForeColor = System.Drawing.Color.Black
            Me.Label24.Location = New System.Drawing.Point(7, 7)
            Me.Label24.Name = ResourceStringLedger.GetDecodedText(161940420, 565238681, 1045853044)
            Me.Label24.Size = New System.Drawing.Size(394, 14)
            Me.Label24.TabIndex = 6
            Me.Label24.Text = ResourceStringLedger.GetDecodedText(144834272, 565238767, 1045853040)
            '
            'gbAjustesComida
            '
            Me.gbAjustesComida.Controls.Add(Me.lblHlpComidaAbiertaMinsPostHS)
            Me.gbAjustesComida.Controls.Add(Me.lblHlpComidaMinsPostHE)
            Me.gbAjustesComida.Controls.Add(Me.lblHlpComidaMinsAntesHE)
            Me.gbAjustesComida.Controls.Add(Me.Label44)
            Me.gbAjustesComida.Controls.Add(Me.Label25)
            Me.gbAjustesComida.Controls.Add(Me.Label8)
            Me.gbAjustesComida.Controls.Add(Me.Label7)
            Me.gbAjustesComida.Controls.Add(Me.LblMinsAnterioresHoraComidaEntrada)
            Me.gbAjustesComida.Controls.Add(Me.txtMinsPosterioresHoraComidaSalida)
            Me.gbAjustesComida.Controls.Add(Me.txtMinsPosterioresHoraComidaEntrada)
            Me.gbAjustesComida.Controls.Add(Me.txtMinsAnterioresHoraComidaEntrada)
            Me.gbAjustesComida.ForeColor = System.Drawing.Color.MediumBlue
            Me.gbAjustesComida.Location = New System.Drawing.Point(7, 224)
            Me.gbAjustesComida.Name = ResourceStringLedger.GetDecodedText(1976820275, 565238721, 1045853028)
            Me.gbAjustesComida.Size = New System.Drawing.Size(394, 211)
            Me.gbAjustesComida.TabIndex = 1
            Me.gbAjustesComida.TabStop = False
            Me.gbAjustesComida.Text = ResourceStringLedger.GetDecodedText(1528654751, 565238565, 1045853030)
            '
            'lblHlpComidaAbiertaMinsPostHS
            '
            Me.lblHlpComidaAbiertaMinsPostHS.AutoSize = True
            Me.lblHlpComidaAbiertaMinsPostHS.Cursor = System.Windows.Forms.Cursors.Hand
            Me.lblHlpComidaAbiertaMinsPostHS.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(562659055, 565238541, 1045853010), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblHlpComidaAbiertaMinsPostHS.ForeColor = System.Drawing.Color.Blue
            Me.lblHlpComidaAbiertaMinsPostHS.Location = New System.Drawing.Point(337, 147)
            Me.lblHlpComidaAbiertaMinsPostHS.Name = ResourceStringLedger.GetDecodedText(498684134, 565238595, 1045852992)
            Me.lblHlpComidaAbiertaMinsPostHS.Size = New System.Drawing.Size(10, 12)
            Me.lblHlpComidaAbiertaMinsPostHS.TabIndex = 163
            Me.lblHlpComidaAbiertaMinsPostHS.Text = ResourceStringLedger.GetDecodedText(1289118600, 565238593, 1045853048)
            '
            'lblHlpComidaMinsPostHE
            '
            Me.lblHlpComidaMinsPostHE.AutoSize = True
            Me.lblHlpComidaMinsPostHE.Cursor = System.Windows.Forms.Cursors.Hand
            Me.lblHlpComidaMinsPostHE.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(457282312, 565238441, 1045853010), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblHlpComidaMinsPostHE.ForeColor = System.Drawing.Color.Blue
            Me.lblHlpComidaMinsPostHE.Location = New System.Drawing.Point(337, 103)
            Me.lblHlpComidaMinsPostHE.Name = ResourceStringLedger.GetDecodedText(1147870605, 565238429, 1045853014)
            Me.lblHlpComidaMinsPostHE.Size = New System.Drawing.Size(10, 12)
            Me.lblHlpComidaMinsPostHE.TabIndex = 162
            Me.lblHlpComidaMinsPostHE.Text = ResourceStringLedger.GetDecodedText(1737574704, 565238427, 1045853048)
            '
            'lblHlpComidaMinsAntesHE
            '
            Me.lblHlpComidaMinsAntesHE.AutoSize = True
            Me.lblHlpComidaMinsAntesHE.Cursor = System.Windows.Forms.Cursors.Hand
            Me.lblHlpComidaMinsAntesHE.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(485387122, 565238467, 1045853010), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblHlpComidaMinsAntesHE.ForeColor = System.Drawing.Color.Blue
            Me.lblHlpComidaMinsAntesHE.Location = New System.Drawing.Point(337, 59)
            Me.lblHlpComidaMinsAntesHE.Name = ResourceStringLedger.GetDecodedText(1811903567, 565238325, 1045853012)
            Me.lblHlpComidaMinsAntesHE.Size = New System.Drawing.Size(10, 12)
            Me.lblHlpComidaMinsAntesHE.TabIndex = 161
            Me.lblHlpComidaMinsAntesHE.Text = ResourceStringLedger.GetDecodedText(914036103, 565238323, 1045853048)
            '
            'Label44
            '
            Me.Label44.AutoSize = True
            Me.Label44.ForeColor = System.Drawing.Color.Black
            Me.Label44.Location = New System.Drawing.Point(20, 167)
            Me.Label44.Name = ResourceStringLedger.GetDecodedText(1239240018, 565238277, 1045853044)
            Me.Label44.Size = New System.Drawing.Size(83, 13)
            Me.Label44.TabIndex = 157
            Me.Label44.Text = ResourceStringLedger.GetDecodedText(922323088, 565238373, 1045853018)
            '
            'Label25
            '
            Me.Label25.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label25.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1186253542, 565238349, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label25.ForeColor = System.Drawing.Color.Black
            Me.Label25.Location = New System.Drawing.Point(0, 1)
            Me.Label25.Name = ResourceStringLedger.GetDecodedText(1760420502, 565238367, 1045853044)
            Me.Label25.Size = New System.Drawing.Size(394, 14)
            Me.Label25.TabIndex = 156
            Me.Label25.Text = ResourceStringLedger.GetDecodedText(653352621, 565239219, 1045853030)
            '
            'Label8
            '
            Me.Label8.AutoSize = True
            Me.Label8.ForeColor = System.Drawing.Color.Black
            Me.Label8.Location = New System.Drawing.Point(20, 150)
            Me.Label8.Name = ResourceStringLedger.GetDecodedText(299874705, 565239175, 1045853046)
            Me.Label8.Size = New System.Drawing.Size(187, 13)
            Me.Label8.TabIndex = 5
            Me.Label8.Text = ResourceStringLedger.GetDecodedText(558168138, 565239241, 1045852980)
            '
            'Label7
            '
            Me.Label7.AutoSize = True
            Me.Label7.ForeColor = System.Drawing.Color.Black
            Me.Label7.Location = New System.Drawing.Point(20, 106)
            Me.Label7.Name = ResourceStringLedger.GetDecodedText(1590221741, 565239261, 1045853046)
            Me.Label7.Size = New System.Drawing.Size(196, 13)
            Me.Label7.TabIndex = 5
            Me.Label7.Text = ResourceStringLedger.GetDecodedText(2039044131, 565239149, 1045852970)
            '
            'LblMinsAnterioresHoraComidaEntrada
            '
            Me.LblMinsAnterioresHoraComidaEntrada.AutoSize = True
            Me.LblMinsAnterioresHoraComidaEntrada.ForeColor = System.Drawing.Color.Black
            Me.LblMinsAnterioresHoraComidaEntrada.Location = New System.Drawing.Point(20, 62)
            Me.LblMinsAnterioresHoraComidaEntrada.Name = ResourceStringLedger.GetDecodedText(1963808457, 565238953, 1045852990)
            Me.LblMinsAnterioresHoraComidaEntrada.Size = New System.Drawing.Size(177, 13)
            Me.LblMinsAnterioresHoraComidaEntrada.TabIndex = 5
            Me.LblMinsAnterioresHoraComidaEntrada.Text = ResourceStringLedger.GetDecodedText(512272118, 565239027, 1045852988)
            '
            'txtMinsPosterioresHoraComidaSalida
            '
            Me.txtMinsPosterioresHoraComidaSalida.BackColor = System.Drawing.SystemColors.Window
            Me.txtMinsPosterioresHoraComidaSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMinsPosterioresHoraComidaSalida.ForeColor = System.Drawing.Color.Black
            Me.txtMinsPosterioresHoraComidaSalida.Location = New System.Drawing.Point(285, 147)
            Me.txtMinsPosterioresHoraComidaSalida.MaxLength = 3
            Me.txtMinsPosterioresHoraComidaSalida.Name = ResourceStringLedger.GetDecodedText(2036842406, 565238847, 1045852990)
            Me.txtMinsPosterioresHoraComidaSalida.Size = New System.Drawing.Size(50, 20)
            Me.txtMinsPosterioresHoraComidaSalida.TabIndex = 4
            Me.txtMinsPosterioresHoraComidaSalida.Text = ResourceStringLedger.GetDecodedText(383994404, 565238845, 1045853048)
            Me.txtMinsPosterioresHoraComidaSalida.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txtMinsPosterioresHoraComidaEntrada
            '
            Me.txtMinsPosterioresHoraComidaEntrada.BackColor = System.Drawing.SystemColors.Window
            Me.txtMinsPosterioresHoraComidaEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMinsPosterioresHoraComidaEntrada.ForeColor = System.Drawing.Color.Black
            Me.txtMinsPosterioresHoraComidaEntrada.Location = New System.Drawing.Point(285, 103)
            Me.txtMinsPosterioresHoraComidaEntrada.MaxLength = 3
            Me.txtMinsPosterioresHoraComidaEntrada.Name = ResourceStringLedger.GetDecodedText(1598340584, 565238855, 1045852988)
            Me.txtMinsPosterioresHoraComidaEntrada.Size = New System.Drawing.Size(50, 20)
            Me.txtMinsPosterioresHoraComidaEntrada.TabIndex = 2
            Me.txtMinsPosterioresHoraComidaEntrada.Text = ResourceStringLedger.GetDecodedText(1033296947, 565238853, 1045853048)
            Me.txtMinsPosterioresHoraComidaEntrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txtMinsAnterioresHoraComidaEntrada
            '
            Me.txtMinsAnterioresHoraComidaEntrada.BackColor = System.Drawing.SystemColors.Window
            Me.txtMinsAnterioresHoraComidaEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMinsAnterioresHoraComidaEntrada.ForeColor = System.Drawing.Color.Black
            Me.txtMinsAnterioresHoraComidaEntrada.Location = New System.Drawing.Point(285, 59)
            Me.txtMinsAnterioresHoraComidaEntrada.MaxLength = 3
            Me.txtMinsAnterioresHoraComidaEntrada.Name = ResourceStringLedger.GetDecodedText(304064085, 565239681, 1045852990)
            Me.txtMinsAnterioresHoraComidaEntrada.Size = New System.Drawing.Size(50, 20)
            Me.txtMinsAnterioresHoraComidaEntrada.TabIndex = 0
            Me.txtMinsAnterioresHoraComidaEntrada.Text = ResourceStringLedger.GetDecodedText(1033363437, 565239695, 1045853048)
            Me.txtMinsAnterioresHoraComidaEntrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'gbAjustesTurno
            '
            Me.gbAjustesTurno.Controls.Add(Me.lblHlpMinsPostHS)
            Me.gbAjustesTurno.Controls.Add(Me.lblHlpMinsAntesHS)
            Me.gbAjustesTurno.Controls.Add(Me.lblHlpMinsAntesHE)
            Me.gbAjustesTurno.Controls.Add(Me.Label5)
            Me.gbAjustesTurno.Controls.Add(Me.Label4)
            Me.gbAjustesTurno.Controls.Add(Me.Label6)
            Me.gbAjustesTurno.Controls.Add(Me.txtMinsPosterioresHoraTurnoSalida)
            Me.gbAjustesTurno.Controls.Add(Me.txtMinsAnterioresHoraTurnoSalida)
            Me.gbAjustesTurno.Controls.Add(Me.txtMinsAnterioresHoraTurnoEntrada)
            Me.gbAjustesTurno.ForeColor = System.Drawing.Color.MediumBlue
            Me.gbAjustesTurno.Location = New System.Drawing.Point(7, 5)
            Me.gbAjustesTurno.Name = ResourceStringLedger.GetDecodedText(1881528079, 565239779, 1045853030)
            Me.gbAjustesTurno.Size = New System.Drawing.Size(394, 211)
            Me.gbAjustesTurno.TabIndex = 0
            Me.gbAjustesTurno.TabStop = False
            Me.gbAjustesTurno.Text = ResourceStringLedger.GetDecodedText(6538745, 565239785, 1045853040)
            '
            'lblHlpMinsPostHS
            '
            Me.lblHlpMinsPostHS.AutoSize = True
            Me.lblHlpMinsPostHS.Cursor = System.Windows.Forms.Cursors.Hand
            Me.lblHlpMinsPostHS.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1576158150, 565239761, 1045853010), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblHlpMinsPostHS.ForeColor = System.Drawing.Color.Blue
            Me.lblHlpMinsPostHS.Location = New System.Drawing.Point(337, 147)
            Me.lblHlpMinsPostHS.Name = ResourceStringLedger.GetDecodedText(202920380, 565239601, 1045853018)
            Me.lblHlpMinsPostHS.Size = New System.Drawing.Size(10, 12)
            Me.lblHlpMinsPostHS.TabIndex = 162
            Me.lblHlpMinsPostHS.Text = ResourceStringLedger.GetDecodedText(692236088, 565239615, 1045853048)
            '
            'lblHlpMinsAntesHS
            '
            Me.lblHlpMinsAntesHS.AutoSize = True
            Me.lblHlpMinsAntesHS.Cursor = System.Windows.Forms.Cursors.Hand
            Me.lblHlpMinsAntesHS.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(328240574, 565239655, 1045853010), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblHlpMinsAntesHS.ForeColor = System.Drawing.Color.Blue
            Me.lblHlpMinsAntesHS.Location = New System.Drawing.Point(337, 103)
            Me.lblHlpMinsAntesHS.Name = ResourceStringLedger.GetDecodedText(290140392, 565239621, 1045853016)
            Me.lblHlpMinsAntesHS.Size = New System.Drawing.Size(10, 12)
            Me.lblHlpMinsAntesHS.TabIndex = 161
            Me.lblHlpMinsAntesHS.Text = ResourceStringLedger.GetDecodedText(228220432, 565239619, 1045853048)
            '
            'lblHlpMinsAntesHE
            '
            Me.lblHlpMinsAntesHE.AutoSize = True
            Me.lblHlpMinsAntesHE.Cursor = System.Windows.Forms.Cursors.Hand
            Me.lblHlpMinsAntesHE.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(336164354, 565239467, 1045853010), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblHlpMinsAntesHE.ForeColor = System.Drawing.Color.Blue
            Me.lblHlpMinsAntesHE.Location = New System.Drawing.Point(337, 59)
            Me.lblHlpMinsAntesHE.Name = ResourceStringLedger.GetDecodedText(227544004, 565239433, 1045853016)
            Me.lblHlpMinsAntesHE.Size = New System.Drawing.Size(10, 12)
            Me.lblHlpMinsAntesHE.TabIndex = 159
            Me.lblHlpMinsAntesHE.Text = ResourceStringLedger.GetDecodedText(928262280, 565239447, 1045853048)
            '
            'Label5
            '
            Me.Label5.AutoSize = True
            Me.Label5.ForeColor = System.Drawing.Color.Black
            Me.Label5.Location = New System.Drawing.Point(20, 150)
            Me.Label5.Name = ResourceStringLedger.GetDecodedText(1492169831, 565239451, 1045853046)
            Me.Label5.Size = New System.Drawing.Size(187, 13)
            Me.Label5.TabIndex = 5
            Me.Label5.Text = ResourceStringLedger.GetDecodedText(97120969, 565239341, 1045852980)
            '
            'Label4
            '
            Me.Label4.AutoSize = True
            Me.Label4.ForeColor = System.Drawing.Color.Black
            Me.Label4.Location = New System.Drawing.Point(20, 106)
            Me.Label4.Name = ResourceStringLedger.GetDecodedText(949974077, 565239345, 1045853046)
            Me.Label4.Size = New System.Drawing.Size(168, 13)
            Me.Label4.TabIndex = 5
            Me.Label4.Text = ResourceStringLedger.GetDecodedText(111221183, 565239421, 1045852990)
            '
            'Label6
            '
            Me.Label6.AutoSize = True
            Me.Label6.ForeColor = System.Drawing.Color.Black
            Me.Label6.Location = New System.Drawing.Point(20, 62)
            Me.Label6.Name = ResourceStringLedger.GetDecodedText(1711808296, 565239361, 1045853046)
            Me.Label6.Size = New System.Drawing.Size(177, 13)
            Me.Label6.TabIndex = 5
            Me.Label6.Text = ResourceStringLedger.GetDecodedText(1973878571, 565240203, 1045852988)
            '
            'txtMinsPosterioresHoraTurnoSalida
            '
            Me.txtMinsPosterioresHoraTurnoSalida.BackColor = System.Drawing.SystemColors.Window
            Me.txtMinsPosterioresHoraTurnoSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMinsPosterioresHoraTurnoSalida.ForeColor = System.Drawing.Color.Black
            Me.txtMinsPosterioresHoraTurnoSalida.Location = New System.Drawing.Point(285, 147)
            Me.txtMinsPosterioresHoraTurnoSalida.MaxLength = 4
            Me.txtMinsPosterioresHoraTurnoSalida.Name = ResourceStringLedger.GetDecodedText(959303649, 565240265, 1045852984)
            Me.txtMinsPosterioresHoraTurnoSalida.Size = New System.Drawing.Size(50, 20)
            Me.txtMinsPosterioresHoraTurnoSalida.TabIndex = 4
            Me.txtMinsPosterioresHoraTurnoSalida.Text = ResourceStringLedger.GetDecodedText(815817408, 565240279, 1045853048)
            Me.txtMinsPosterioresHoraTurnoSalida.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txtMinsAnterioresHoraTurnoSalida
            '
            Me.txtMinsAnterioresHoraTurnoSalida.BackColor = System.Drawing.SystemColors.Window
            Me.txtMinsAnterioresHoraTurnoSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMinsAnterioresHoraTurnoSalida.ForeColor = System.Drawing.Color.Black
            Me.txtMinsAnterioresHoraTurnoSalida.Location = New System.Drawing.Point(285, 103)
            Me.txtMinsAnterioresHoraTurnoSalida.MaxLength = 3
            Me.txtMinsAnterioresHoraTurnoSalida.Name = ResourceStringLedger.GetDecodedText(1014847000, 565240087, 1045852986)
            Me.txtMinsAnterioresHoraTurnoSalida.Size = New System.Drawing.Size(50, 20)
            Me.txtMinsAnterioresHoraTurnoSalida.TabIndex = 2
            Me.txtMinsAnterioresHoraTurnoSalida.Text = ResourceStringLedger.GetDecodedText(379741773, 565240085, 1045853048)
            Me.txtMinsAnterioresHoraTurnoSalida.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txtMinsAnterioresHoraTurnoEntrada
            '
            Me.txtMinsAnterioresHoraTurnoEntrada.BackColor = System.Drawing.SystemColors.Window
            Me.txtMinsAnterioresHoraTurnoEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMinsAnterioresHoraTurnoEntrada.ForeColor = System.Drawing.Color.Black
            Me.txtMinsAnterioresHoraTurnoEntrada.Location = New System.Drawing.Point(285, 59)
            Me.txtMinsAnterioresHoraTurnoEntrada.MaxLength = 4
            Me.txtMinsAnterioresHoraTurnoEntrada.Name = ResourceStringLedger.GetDecodedText(414782048, 565240147, 1045852984)
            Me.txtMinsAnterioresHoraTurnoEntrada.Size = New System.Drawing.Size(50, 20)
            Me.txtMinsAnterioresHoraTurnoEntrada.TabIndex = 0
            Me.txtMinsAnterioresHoraTurnoEntrada.Text = ResourceStringLedger.GetDecodedText(516763380, 565240145, 1045853048)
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
            Me.tpHorariosTolerancias.Name = ResourceStringLedger.GetDecodedText(1342832111, 565239943, 1045853008)
            Me.tpHorariosTolerancias.Size = New System.Drawing.Size(408, 444)
            Me.tpHorariosTolerancias.TabIndex = 7
            Me.tpHorariosTolerancias.Text = ResourceStringLedger.GetDecodedText(470739867, 565239953, 1045853036)
            Me.tpHorariosTolerancias.UseVisualStyleBackColor = True
            '
            'GroupBox12
            '
            Me.GroupBox12.BackColor = System.Drawing.SystemColors.Window
            Me.GroupBox12.Controls.Add(Me.Label35)
            Me.GroupBox12.Controls.Add(Me.chkFaltaSiNoHaySalida)
            Me.GroupBox12.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox12.Location = New System.Drawing.Point(7, 76)
            Me.GroupBox12.Name = ResourceStringLedger.GetDecodedText(793040949, 565240045, 1045853038)
            Me.GroupBox12.Size = New System.Drawing.Size(394, 58)
            Me.GroupBox12.TabIndex = 1
            Me.GroupBox12.TabStop = False
            Me.GroupBox12.Text = ResourceStringLedger.GetDecodedText(278369623, 565239809, 1045852966)
            '
            'Label35
            '
            Me.Label35.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label35.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(318246355, 565239913, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label35.ForeColor = System.Drawing.Color.Black
            Me.Label35.Location = New System.Drawing.Point(0, 2)
            Me.Label35.Name = ResourceStringLedger.GetDecodedText(1566232824, 565239931, 1045853044)
            Me.Label35.Size = New System.Drawing.Size(394, 14)
            Me.Label35.TabIndex = 158
            Me.Label35.Text = ResourceStringLedger.GetDecodedText(1115020858, 565240735, 1045852966)
            '
            'chkFaltaSiNoHaySalida
            '
            Me.chkFaltaSiNoHaySalida.AutoSize = True
            Me.chkFaltaSiNoHaySalida.ForeColor = System.Drawing.Color.Black
            Me.chkFaltaSiNoHaySalida.Location = New System.Drawing.Point(172, 29)
            Me.chkFaltaSiNoHaySalida.Name = ResourceStringLedger.GetDecodedText(401372659, 565240773, 1045853008)
            Me.chkFaltaSiNoHaySalida.Size = New System.Drawing.Size(42, 17)
            Me.chkFaltaSiNoHaySalida.TabIndex = 0
            Me.chkFaltaSiNoHaySalida.Text = ResourceStringLedger.GetDecodedText(264873288, 565240769, 1045853054)
            Me.chkFaltaSiNoHaySalida.UseVisualStyleBackColor = True
            '
            'gbObligatoriedad
            '
            Me.gbObligatoriedad.BackColor = System.Drawing.SystemColors.Window
            Me.gbObligatoriedad.Controls.Add(Me.Label38)
            Me.gbObligatoriedad.Controls.Add(Me.LblFaltaSiNoChecaUnaVezAlDia)
            Me.gbObligatoriedad.Controls.Add(Me.chkFaltaSiNoChecaUnaVezAlDia)
            Me.gbObligatoriedad.ForeColor = System.Drawing.Color.MediumBlue
            Me.gbObligatoriedad.Location = New System.Drawing.Point(7, 353)
            Me.gbObligatoriedad.Name = ResourceStringLedger.GetDecodedText(1872182968, 565240609, 1045853018)
            Me.gbObligatoriedad.Size = New System.Drawing.Size(394, 82)
            Me.gbObligatoriedad.TabIndex = 4
            Me.gbObligatoriedad.TabStop = False
            Me.gbObligatoriedad.Text = ResourceStringLedger.GetDecodedText(1436023183, 565240689, 1045852970)
            '
            'Label38
            '
            Me.Label38.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label38.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(349426725, 565240665, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label38.ForeColor = System.Drawing.Color.Black
            Me.Label38.Location = New System.Drawing.Point(0, 2)
            Me.Label38.Name = ResourceStringLedger.GetDecodedText(804428794, 565240491, 1045853044)
            Me.Label38.Size = New System.Drawing.Size(394, 14)
            Me.Label38.TabIndex = 158
            Me.Label38.Text = ResourceStringLedger.GetDecodedText(1168800431, 565240571, 1045852970)
            '
            'LblFaltaSiNoChecaUnaVezAlDia
            '
            Me.LblFaltaSiNoChecaUnaVezAlDia.ForeColor = System.Drawing.Color.Black
            Me.LblFaltaSiNoChecaUnaVezAlDia.Location = New System.Drawing.Point(22, 54)
            Me.LblFaltaSiNoChecaUnaVezAlDia.Name = ResourceStringLedger.GetDecodedText(813497338, 565240371, 1045852994)
            Me.LblFaltaSiNoChecaUnaVezAlDia.Size = New System.Drawing.Size(348, 16)
            Me.LblFaltaSiNoChecaUnaVezAlDia.TabIndex = 30
            Me.LblFaltaSiNoChecaUnaVezAlDia.Text = ResourceStringLedger.GetDecodedText(2125210124, 565241277, 1045853180)
            Me.LblFaltaSiNoChecaUnaVezAlDia.TextAlign = System.Drawing.ContentAlignment.TopCenter
            '
            'chkFaltaSiNoChecaUnaVezAlDia
            '
            Me.chkFaltaSiNoChecaUnaVezAlDia.AutoSize = True
            Me.chkFaltaSiNoChecaUnaVezAlDia.ForeColor = System.Drawing.Color.Black
            Me.chkFaltaSiNoChecaUnaVezAlDia.Location = New System.Drawing.Point(172, 34)
            Me.chkFaltaSiNoChecaUnaVezAlDia.Name = ResourceStringLedger.GetDecodedText(1946092713, 565241333, 1045852994)
            Me.chkFaltaSiNoChecaUnaVezAlDia.Size = New System.Drawing.Size(42, 17)
            Me.chkFaltaSiNoChecaUnaVezAlDia.TabIndex = 0
            Me.chkFaltaSiNoChecaUnaVezAlDia.Text = ResourceStringLedger.GetDecodedText(257362486, 565241329, 1045853054)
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
            Me.gbToleranciasComida.Location = New System.Drawing.Point(7, 259)
            Me.gbToleranciasComida.Name = ResourceStringLedger.GetDecodedText(200110635, 565241307, 1045853020)
            Me.gbToleranciasComida.Size = New System.Drawing.Size(394, 88)
            Me.gbToleranciasComida.TabIndex = 3
            Me.gbToleranciasComida.TabStop = False
            Me.gbToleranciasComida.Text = ResourceStringLedger.GetDecodedText(1271749574, 565241135, 1045853046)
            '
            'Label47
            '
            Me.Label47.AutoSize = True
            Me.Label47.ForeColor = System.Drawing.Color.Black
            Me.Label47.Location = New System.Drawing.Point(5, 29)
            Me.Label47.Name = ResourceStringLedger.GetDecodedText(609218910, 565241137, 1045853044)
            Me.Label47.Size = New System.Drawing.Size(164, 13)
            Me.Label47.TabIndex = 264
            Me.Label47.Text = ResourceStringLedger.GetDecodedText(221499233, 565241215, 1045852984)
            '
            'cmbMinutosDeRetardoDesdeComida
            '
            Me.cmbMinutosDeRetardoDesdeComida.AccessibleDescription = ResourceStringLedger.GetDecodedText(1723128945, 565241215, 1045853050)
            Me.cmbMinutosDeRetardoDesdeComida.BackColor = System.Drawing.SystemColors.Window
            Me.cmbMinutosDeRetardoDesdeComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbMinutosDeRetardoDesdeComida.FormattingEnabled = True
            Me.cmbMinutosDeRetardoDesdeComida.Items.AddRange(New Object() {ResourceStringLedger.GetDecodedText(481495840, 565241007, 1045853002), ResourceStringLedger.GetDecodedText(306697576, 565240975, 1045853018)})
            Me.cmbMinutosDeRetardoDesdeComida.Location = New System.Drawing.Point(172, 26)
            Me.cmbMinutosDeRetardoDesdeComida.Name = ResourceStringLedger.GetDecodedText(623369618, 565241027, 1045852998)
            Me.cmbMinutosDeRetardoDesdeComida.Size = New System.Drawing.Size(211, 21)
            Me.cmbMinutosDeRetardoDesdeComida.TabIndex = 0
            '
            'Label48
            '
            Me.Label48.AutoSize = True
            Me.Label48.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1109358934, 565240875, 1045853010), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label48.ForeColor = System.Drawing.Color.Blue
            Me.Label48.Location = New System.Drawing.Point(161, 21)
            Me.Label48.Name = ResourceStringLedger.GetDecodedText(1824142103, 565240893, 1045853044)
            Me.Label48.Size = New System.Drawing.Size(13, 15)
            Me.Label48.TabIndex = 265
            Me.Label48.Text = ResourceStringLedger.GetDecodedText(2056657044, 565240891, 1045853048)
            '
            'Label37
            '
            Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label37.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(826108084, 565240931, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label37.ForeColor = System.Drawing.Color.Black
            Me.Label37.Location = New System.Drawing.Point(0, 2)
            Me.Label37.Name = ResourceStringLedger.GetDecodedText(1985073094, 565240949, 1045853044)
            Me.Label37.Size = New System.Drawing.Size(394, 14)
            Me.Label37.TabIndex = 158
            Me.Label37.Text = ResourceStringLedger.GetDecodedText(533245604, 565240917, 1045853018)
            '
            'Label20
            '
            Me.Label20.AutoSize = True
            Me.Label20.ForeColor = System.Drawing.Color.Black
            Me.Label20.Location = New System.Drawing.Point(42, 58)
            Me.Label20.Name = ResourceStringLedger.GetDecodedText(291148412, 565241767, 1045853044)
            Me.Label20.Size = New System.Drawing.Size(82, 13)
            Me.Label20.TabIndex = 255
            Me.Label20.Text = ResourceStringLedger.GetDecodedText(1001617068, 565241787, 1045853030)
            '
            'Label22
            '
            Me.Label22.AutoSize = True
            Me.Label22.ForeColor = System.Drawing.Color.Black
            Me.Label22.Location = New System.Drawing.Point(220, 58)
            Me.Label22.Name = ResourceStringLedger.GetDecodedText(805033917, 565241741, 1045853044)
            Me.Label22.Size = New System.Drawing.Size(147, 13)
            Me.Label22.TabIndex = 256
            Me.Label22.Text = ResourceStringLedger.GetDecodedText(1211769455, 565241795, 1045852992)
            '
            'txtMinsMaxToleraRegresaComida_Retardo
            '
            Me.txtMinsMaxToleraRegresaComida_Retardo.BackColor = System.Drawing.SystemColors.Window
            Me.txtMinsMaxToleraRegresaComida_Retardo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMinsMaxToleraRegresaComida_Retardo.ForeColor = System.Drawing.Color.Black
            Me.txtMinsMaxToleraRegresaComida_Retardo.Location = New System.Drawing.Point(172, 55)
            Me.txtMinsMaxToleraRegresaComida_Retardo.MaxLength = 3
            Me.txtMinsMaxToleraRegresaComida_Retardo.Name = ResourceStringLedger.GetDecodedText(474871932, 565241609, 1045852976)
            Me.txtMinsMaxToleraRegresaComida_Retardo.Size = New System.Drawing.Size(40, 20)
            Me.txtMinsMaxToleraRegresaComida_Retardo.TabIndex = 1
            Me.txtMinsMaxToleraRegresaComida_Retardo.Text = ResourceStringLedger.GetDecodedText(456309535, 565241623, 1045853048)
            Me.txtMinsMaxToleraRegresaComida_Retardo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'gbRetardos
            '
            Me.gbRetardos.BackColor = System.Drawing.SystemColors.Window
            Me.gbRetardos.Controls.Add(Me.Label34)
            Me.gbRetardos.Controls.Add(Me.Label9)
            Me.gbRetardos.Controls.Add(Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta)
            Me.gbRetardos.Controls.Add(Me.Label10)
            Me.gbRetardos.ForeColor = System.Drawing.Color.MediumBlue
            Me.gbRetardos.Location = New System.Drawing.Point(7, 5)
            Me.gbRetardos.Name = ResourceStringLedger.GetDecodedText(343758295, 565241699, 1045853038)
            Me.gbRetardos.Size = New System.Drawing.Size(394, 65)
            Me.gbRetardos.TabIndex = 0
            Me.gbRetardos.TabStop = False
            Me.gbRetardos.Text = ResourceStringLedger.GetDecodedText(220904308, 565241475, 1045852954)
            '
            'Label34
            '
            Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label34.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1807334161, 565241579, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label34.ForeColor = System.Drawing.Color.Black
            Me.Label34.Location = New System.Drawing.Point(0, 2)
            Me.Label34.Name = ResourceStringLedger.GetDecodedText(1035801195, 565241597, 1045853044)
            Me.Label34.Size = New System.Drawing.Size(394, 14)
            Me.Label34.TabIndex = 158
            Me.Label34.Text = ResourceStringLedger.GetDecodedText(1210384674, 565241373, 1045852954)
            '
            'Label9
            '
            Me.Label9.AutoSize = True
            Me.Label9.ForeColor = System.Drawing.Color.Black
            Me.Label9.Location = New System.Drawing.Point(220, 34)
            Me.Label9.Name = ResourceStringLedger.GetDecodedText(1271561120, 565241441, 1045853046)
            Me.Label9.Size = New System.Drawing.Size(123, 13)
            Me.Label9.TabIndex = 28
            Me.Label9.Text = ResourceStringLedger.GetDecodedText(786306850, 565241439, 1045853000)
            '
            'txtMaxRetardosEnPeriodoParaNoAplicarFalta
            '
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.BackColor = System.Drawing.SystemColors.Window
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.ForeColor = System.Drawing.Color.Black
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Location = New System.Drawing.Point(172, 31)
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.MaxLength = 3
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Name = ResourceStringLedger.GetDecodedText(1182806110, 565242349, 1045852968)
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Size = New System.Drawing.Size(40, 20)
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.TabIndex = 0
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Text = ResourceStringLedger.GetDecodedText(808176666, 565242347, 1045853048)
            Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'Label10
            '
            Me.Label10.AutoSize = True
            Me.Label10.ForeColor = System.Drawing.Color.Black
            Me.Label10.Location = New System.Drawing.Point(42, 34)
            Me.Label10.Name = ResourceStringLedger.GetDecodedText(1019899830, 565242365, 1045853044)
            Me.Label10.Size = New System.Drawing.Size(45, 13)
            Me.Label10.TabIndex = 26
            Me.Label10.Text = ResourceStringLedger.GetDecodedText(1857952010, 565242319, 1045853044)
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
            Me.gbToleranciasTurno.Location = New System.Drawing.Point(7, 140)
            Me.gbToleranciasTurno.Name = ResourceStringLedger.GetDecodedText(677835085, 565242155, 1045853022)
            Me.gbToleranciasTurno.Size = New System.Drawing.Size(394, 113)
            Me.gbToleranciasTurno.TabIndex = 2
            Me.gbToleranciasTurno.TabStop = False
            Me.gbToleranciasTurno.Text = ResourceStringLedger.GetDecodedText(2113987661, 565242161, 1045853040)
            '
            'Label45
            '
            Me.Label45.AutoSize = True
            Me.Label45.ForeColor = System.Drawing.Color.Black
            Me.Label45.Location = New System.Drawing.Point(5, 29)
            Me.Label45.Name = ResourceStringLedger.GetDecodedText(1047531286, 565242115, 1045853044)
            Me.Label45.Size = New System.Drawing.Size(164, 13)
            Me.Label45.TabIndex = 261
            Me.Label45.Text = ResourceStringLedger.GetDecodedText(986201658, 565242177, 1045852984)
            '
            'cmbMinutosDeRetardoDesdeTurno
            '
            Me.cmbMinutosDeRetardoDesdeTurno.AccessibleDescription = ResourceStringLedger.GetDecodedText(632725397, 565242177, 1045853050)
            Me.cmbMinutosDeRetardoDesdeTurno.BackColor = System.Drawing.SystemColors.Window
            Me.cmbMinutosDeRetardoDesdeTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbMinutosDeRetardoDesdeTurno.FormattingEnabled = True
            Me.cmbMinutosDeRetardoDesdeTurno.Items.AddRange(New Object() {ResourceStringLedger.GetDecodedText(1310953065, 565242033, 1045853002), ResourceStringLedger.GetDecodedText(195476052, 565242001, 1045853018)})
            Me.cmbMinutosDeRetardoDesdeTurno.Location = New System.Drawing.Point(172, 26)
            Me.cmbMinutosDeRetardoDesdeTurno.Name = ResourceStringLedger.GetDecodedText(1357260595, 565242071, 1045852992)
            Me.cmbMinutosDeRetardoDesdeTurno.Size = New System.Drawing.Size(211, 21)
            Me.cmbMinutosDeRetardoDesdeTurno.TabIndex = 0
            '
            'Label46
            '
            Me.Label46.AutoSize = True
            Me.Label46.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(930589562, 565241919, 1045853010), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label46.ForeColor = System.Drawing.Color.Blue
            Me.Label46.Location = New System.Drawing.Point(161, 21)
            Me.Label46.Name = ResourceStringLedger.GetDecodedText(543631295, 565241857, 1045853044)
            Me.Label46.Size = New System.Drawing.Size(13, 15)
            Me.Label46.TabIndex = 262
            Me.Label46.Text = ResourceStringLedger.GetDecodedText(848840947, 565241871, 1045853048)
            '
            'Label36
            '
            Me.Label36.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label36.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1445094693, 565241975, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label36.ForeColor = System.Drawing.Color.Black
            Me.Label36.Location = New System.Drawing.Point(0, 2)
            Me.Label36.Name = ResourceStringLedger.GetDecodedText(575692803, 565241977, 1045853044)
            Me.Label36.Size = New System.Drawing.Size(394, 14)
            Me.Label36.TabIndex = 158
            Me.Label36.Text = ResourceStringLedger.GetDecodedText(1506570519, 565241945, 1045853018)
            '
            'Label15
            '
            Me.Label15.AutoSize = True
            Me.Label15.ForeColor = System.Drawing.Color.Black
            Me.Label15.Location = New System.Drawing.Point(5, 86)
            Me.Label15.Name = ResourceStringLedger.GetDecodedText(1280433571, 565242795, 1045853044)
            Me.Label15.Size = New System.Drawing.Size(67, 13)
            Me.Label15.TabIndex = 257
            Me.Label15.Text = ResourceStringLedger.GetDecodedText(792494864, 565242755, 1045853026)
            '
            'Label17
            '
            Me.Label17.AutoSize = True
            Me.Label17.ForeColor = System.Drawing.Color.Black
            Me.Label17.Location = New System.Drawing.Point(220, 86)
            Me.Label17.Name = ResourceStringLedger.GetDecodedText(135325689, 565242773, 1045853044)
            Me.Label17.Size = New System.Drawing.Size(134, 13)
            Me.Label17.TabIndex = 259
            Me.Label17.Text = ResourceStringLedger.GetDecodedText(1731657548, 565242829, 1045852994)
            '
            'Label18
            '
            Me.Label18.AutoSize = True
            Me.Label18.ForeColor = System.Drawing.Color.Black
            Me.Label18.Location = New System.Drawing.Point(220, 58)
            Me.Label18.Name = ResourceStringLedger.GetDecodedText(1417379533, 565242847, 1045853044)
            Me.Label18.Size = New System.Drawing.Size(134, 13)
            Me.Label18.TabIndex = 258
            Me.Label18.Text = ResourceStringLedger.GetDecodedText(248771373, 565242647, 1045852994)
            '
            'Label19
            '
            Me.Label19.AutoSize = True
            Me.Label19.ForeColor = System.Drawing.Color.Black
            Me.Label19.Location = New System.Drawing.Point(42, 58)
            Me.Label19.Name = ResourceStringLedger.GetDecodedText(727312956, 565242649, 1045853044)
            Me.Label19.Size = New System.Drawing.Size(82, 13)
            Me.Label19.TabIndex = 251
            Me.Label19.Text = ResourceStringLedger.GetDecodedText(326109825, 565242749, 1045853030)
            '
            'txtMinsMaxToleraEntradaTurno_Falta
            '
            Me.txtMinsMaxToleraEntradaTurno_Falta.BackColor = System.Drawing.SystemColors.Window
            Me.txtMinsMaxToleraEntradaTurno_Falta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMinsMaxToleraEntradaTurno_Falta.ForeColor = System.Drawing.Color.Black
            Me.txtMinsMaxToleraEntradaTurno_Falta.Location = New System.Drawing.Point(172, 83)
            Me.txtMinsMaxToleraEntradaTurno_Falta.MaxLength = 3
            Me.txtMinsMaxToleraEntradaTurno_Falta.Name = ResourceStringLedger.GetDecodedText(1717375534, 565242553, 1045852990)
            Me.txtMinsMaxToleraEntradaTurno_Falta.Size = New System.Drawing.Size(40, 20)
            Me.txtMinsMaxToleraEntradaTurno_Falta.TabIndex = 2
            Me.txtMinsMaxToleraEntradaTurno_Falta.Text = ResourceStringLedger.GetDecodedText(829038613, 565242503, 1045853048)
            Me.txtMinsMaxToleraEntradaTurno_Falta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txtMinsMaxToleraEntradaTurno_Retardo
            '
            Me.txtMinsMaxToleraEntradaTurno_Retardo.BackColor = System.Drawing.SystemColors.Window
            Me.txtMinsMaxToleraEntradaTurno_Retardo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMinsMaxToleraEntradaTurno_Retardo.ForeColor = System.Drawing.Color.Black
            Me.txtMinsMaxToleraEntradaTurno_Retardo.Location = New System.Drawing.Point(172, 55)
            Me.txtMinsMaxToleraEntradaTurno_Retardo.MaxLength = 3
            Me.txtMinsMaxToleraEntradaTurno_Retardo.Name = ResourceStringLedger.GetDecodedText(974691102, 565242575, 1045852978)
            Me.txtMinsMaxToleraEntradaTurno_Retardo.Size = New System.Drawing.Size(40, 20)
            Me.txtMinsMaxToleraEntradaTurno_Retardo.TabIndex = 1
            Me.txtMinsMaxToleraEntradaTurno_Retardo.Text = ResourceStringLedger.GetDecodedText(1697038500, 565242573, 1045853048)
            Me.txtMinsMaxToleraEntradaTurno_Retardo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'tpHorariosHorasExtras
            '
            Me.tpHorariosHorasExtras.BackColor = System.Drawing.SystemColors.Window
            Me.tpHorariosHorasExtras.Controls.Add(Me.GroupBox2)
            Me.tpHorariosHorasExtras.Controls.Add(Me.GroupBox10)
            Me.tpHorariosHorasExtras.Controls.Add(Me.GroupBox7)
            Me.tpHorariosHorasExtras.Controls.Add(Me.GroupBox6)
            Me.tpHorariosHorasExtras.Controls.Add(Me.chkAplicarCriterios)
            Me.tpHorariosHorasExtras.Location = New System.Drawing.Point(4, 22)
            Me.tpHorariosHorasExtras.Name = ResourceStringLedger.GetDecodedText(2127337200, 565242419, 1045853008)
            Me.tpHorariosHorasExtras.Size = New System.Drawing.Size(408, 444)
            Me.tpHorariosHorasExtras.TabIndex = 6
            Me.tpHorariosHorasExtras.Text = ResourceStringLedger.GetDecodedText(221745294, 565242379, 1045853026)
            Me.tpHorariosHorasExtras.UseVisualStyleBackColor = True
            '
            'GroupBox2
            '
            Me.GroupBox2.Controls.Add(Me.txtHrExMultiplos)
            Me.GroupBox2.Controls.Add(Me.Label23)
            Me.GroupBox2.Controls.Add(Me.Label33)
            Me.GroupBox2.Controls.Add(Me.Label21)
            Me.GroupBox2.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox2.Location = New System.Drawing.Point(7, 279)
            Me.GroupBox2.Name = ResourceStringLedger.GetDecodedText(1140451964, 565242393, 1045853032)
            Me.GroupBox2.Size = New System.Drawing.Size(394, 50)
            Me.GroupBox2.TabIndex = 4
            Me.GroupBox2.TabStop = False
            Me.GroupBox2.Text = ResourceStringLedger.GetDecodedText(1480969555, 565242463, 1045852992)
            '
            'txtHrExMultiplos
            '
            Me.txtHrExMultiplos.BackColor = System.Drawing.SystemColors.Window
            Me.txtHrExMultiplos.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtHrExMultiplos.ForeColor = System.Drawing.Color.Black
            Me.txtHrExMultiplos.Location = New System.Drawing.Point(246, 21)
            Me.txtHrExMultiplos.MaxLength = 3
            Me.txtHrExMultiplos.Name = ResourceStringLedger.GetDecodedText(1309270992, 565243327, 1045853018)
            Me.txtHrExMultiplos.Size = New System.Drawing.Size(50, 20)
            Me.txtHrExMultiplos.TabIndex = 1
            Me.txtHrExMultiplos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'Label23
            '
            Me.Label23.AutoSize = True
            Me.Label23.ForeColor = System.Drawing.Color.Black
            Me.Label23.Location = New System.Drawing.Point(307, 24)
            Me.Label23.Name = ResourceStringLedger.GetDecodedText(1813856094, 565243265, 1045853044)
            Me.Label23.Size = New System.Drawing.Size(43, 13)
            Me.Label23.TabIndex = 160
            Me.Label23.Text = ResourceStringLedger.GetDecodedText(748483907, 565243283, 1045853044)
            '
            'Label33
            '
            Me.Label33.AutoSize = True
            Me.Label33.ForeColor = System.Drawing.Color.Black
            Me.Label33.Location = New System.Drawing.Point(12, 24)
            Me.Label33.Name = ResourceStringLedger.GetDecodedText(447318626, 565243365, 1045853044)
            Me.Label33.Size = New System.Drawing.Size(137, 13)
            Me.Label33.TabIndex = 159
            Me.Label33.Text = ResourceStringLedger.GetDecodedText(1208049907, 565243357, 1045852994)
            '
            'Label21
            '
            Me.Label21.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label21.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(154165039, 565243141, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label21.ForeColor = System.Drawing.Color.Black
            Me.Label21.Location = New System.Drawing.Point(0, 0)
            Me.Label21.Name = ResourceStringLedger.GetDecodedText(691238958, 565243159, 1045853044)
            Me.Label21.Size = New System.Drawing.Size(394, 14)
            Me.Label21.TabIndex = 1
            Me.Label21.Text = ResourceStringLedger.GetDecodedText(331267926, 565243237, 1045853032)
            '
            'GroupBox10
            '
            Me.GroupBox10.Controls.Add(Me.lblHlpMaxNumEnUnDia)
            Me.GroupBox10.Controls.Add(Me.cmbIncidenciaHorasExtrasExcedentes)
            Me.GroupBox10.Controls.Add(Me.lblHlpExcedentesEnUnPeriodo)
            Me.GroupBox10.Controls.Add(Me.Label31)
            Me.GroupBox10.Controls.Add(Me.txtMaximoHorasExtrasEnUnPeriodo)
            Me.GroupBox10.Controls.Add(Me.lblHlpMaxNumEnUnPeriodo)
            Me.GroupBox10.Controls.Add(Me.Label12)
            Me.GroupBox10.Controls.Add(Me.Label13)
            Me.GroupBox10.Controls.Add(Me.txtMaximoHorasExtrasEnUnDia)
            Me.GroupBox10.Controls.Add(Me.Label14)
            Me.GroupBox10.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox10.Location = New System.Drawing.Point(7, 151)
            Me.GroupBox10.Name = ResourceStringLedger.GetDecodedText(204372208, 565243249, 1045853038)
            Me.GroupBox10.Size = New System.Drawing.Size(394, 120)
            Me.GroupBox10.TabIndex = 3
            Me.GroupBox10.TabStop = False
            Me.GroupBox10.Text = ResourceStringLedger.GetDecodedText(71949985, 565243053, 1045853006)
            '
            'lblHlpMaxNumEnUnDia
            '
            Me.lblHlpMaxNumEnUnDia.AutoSize = True
            Me.lblHlpMaxNumEnUnDia.Cursor = System.Windows.Forms.Cursors.Hand
            Me.lblHlpMaxNumEnUnDia.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(577286547, 565243029, 1045853010), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblHlpMaxNumEnUnDia.ForeColor = System.Drawing.Color.Blue
            Me.lblHlpMaxNumEnUnDia.Location = New System.Drawing.Point(379, 28)
            Me.lblHlpMaxNumEnUnDia.Name = ResourceStringLedger.GetDecodedText(1865492308, 565243135, 1045853020)
            Me.lblHlpMaxNumEnUnDia.Size = New System.Drawing.Size(10, 12)
            Me.lblHlpMaxNumEnUnDia.TabIndex = 158
            Me.lblHlpMaxNumEnUnDia.Text = ResourceStringLedger.GetDecodedText(996351030, 565243133, 1045853048)
            '
            'cmbIncidenciaHorasExtrasExcedentes
            '
            Me.cmbIncidenciaHorasExtrasExcedentes.AccessibleDescription = ResourceStringLedger.GetDecodedText(1966253174, 565243133, 1045853050)
            Me.cmbIncidenciaHorasExtrasExcedentes.BackColor = System.Drawing.SystemColors.Window
            Me.cmbIncidenciaHorasExtrasExcedentes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbIncidenciaHorasExtrasExcedentes.FormattingEnabled = True
            Me.cmbIncidenciaHorasExtrasExcedentes.Location = New System.Drawing.Point(310, 89)
            Me.cmbIncidenciaHorasExtrasExcedentes.Name = ResourceStringLedger.GetDecodedText(1359638325, 565242937, 1045852990)
            Me.cmbIncidenciaHorasExtrasExcedentes.Size = New System.Drawing.Size(68, 21)
            Me.cmbIncidenciaHorasExtrasExcedentes.TabIndex = 2
            '
            'lblHlpExcedentesEnUnPeriodo
            '
            Me.lblHlpExcedentesEnUnPeriodo.AutoSize = True
            Me.lblHlpExcedentesEnUnPeriodo.Cursor = System.Windows.Forms.Cursors.Hand
            Me.lblHlpExcedentesEnUnPeriodo.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(870329691, 565242977, 1045853010), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblHlpExcedentesEnUnPeriodo.ForeColor = System.Drawing.Color.Blue
            Me.lblHlpExcedentesEnUnPeriodo.Location = New System.Drawing.Point(380, 87)
            Me.lblHlpExcedentesEnUnPeriodo.Name = ResourceStringLedger.GetDecodedText(1161663117, 565242971, 1045853004)
            Me.lblHlpExcedentesEnUnPeriodo.Size = New System.Drawing.Size(10, 12)
            Me.lblHlpExcedentesEnUnPeriodo.TabIndex = 10
            Me.lblHlpExcedentesEnUnPeriodo.Text = ResourceStringLedger.GetDecodedText(539791891, 565242969, 1045853048)
            '
            'Label31
            '
            Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label31.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1103071481, 565243777, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label31.ForeColor = System.Drawing.Color.Black
            Me.Label31.Location = New System.Drawing.Point(0, 2)
            Me.Label31.Name = ResourceStringLedger.GetDecodedText(56720596, 565243795, 1045853044)
            Me.Label31.Size = New System.Drawing.Size(394, 14)
            Me.Label31.TabIndex = 157
            Me.Label31.Text = ResourceStringLedger.GetDecodedText(1925630798, 565243685, 1045852980)
            '
            'txtMaximoHorasExtrasEnUnPeriodo
            '
            Me.txtMaximoHorasExtrasEnUnPeriodo.BackColor = System.Drawing.SystemColors.Window
            Me.txtMaximoHorasExtrasEnUnPeriodo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMaximoHorasExtrasEnUnPeriodo.ForeColor = System.Drawing.Color.Black
            Me.txtMaximoHorasExtrasEnUnPeriodo.Location = New System.Drawing.Point(310, 58)
            Me.txtMaximoHorasExtrasEnUnPeriodo.MaxLength = 2
            Me.txtMaximoHorasExtrasEnUnPeriodo.Name = ResourceStringLedger.GetDecodedText(426708326, 565243751, 1045852996)
            Me.txtMaximoHorasExtrasEnUnPeriodo.Size = New System.Drawing.Size(68, 20)
            Me.txtMaximoHorasExtrasEnUnPeriodo.TabIndex = 1
            Me.txtMaximoHorasExtrasEnUnPeriodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'lblHlpMaxNumEnUnPeriodo
            '
            Me.lblHlpMaxNumEnUnPeriodo.AutoSize = True
            Me.lblHlpMaxNumEnUnPeriodo.Cursor = System.Windows.Forms.Cursors.Hand
            Me.lblHlpMaxNumEnUnPeriodo.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(686428832, 565243727, 1045853010), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblHlpMaxNumEnUnPeriodo.ForeColor = System.Drawing.Color.Blue
            Me.lblHlpMaxNumEnUnPeriodo.Location = New System.Drawing.Point(380, 56)
            Me.lblHlpMaxNumEnUnPeriodo.Name = ResourceStringLedger.GetDecodedText(1426344898, 565243569, 1045853012)
            Me.lblHlpMaxNumEnUnPeriodo.Size = New System.Drawing.Size(10, 12)
            Me.lblHlpMaxNumEnUnPeriodo.TabIndex = 9
            Me.lblHlpMaxNumEnUnPeriodo.Text = ResourceStringLedger.GetDecodedText(2106243749, 565243583, 1045853048)
            '
            'Label12
            '
            Me.Label12.ForeColor = System.Drawing.Color.Black
            Me.Label12.Location = New System.Drawing.Point(12, 87)
            Me.Label12.Name = ResourceStringLedger.GetDecodedText(1824869129, 565243521, 1045853044)
            Me.Label12.Size = New System.Drawing.Size(267, 27)
            Me.Label12.TabIndex = 8
            Me.Label12.Text = ResourceStringLedger.GetDecodedText(1939221157, 565243415, 1045853168)
            '
            'Label13
            '
            Me.Label13.AutoSize = True
            Me.Label13.ForeColor = System.Drawing.Color.Black
            Me.Label13.Location = New System.Drawing.Point(12, 61)
            Me.Label13.Name = ResourceStringLedger.GetDecodedText(1405525517, 565243417, 1045853044)
            Me.Label13.Size = New System.Drawing.Size(229, 13)
            Me.Label13.TabIndex = 8
            Me.Label13.Text = ResourceStringLedger.GetDecodedText(1109771353, 565244337, 1045852962)
            '
            'txtMaximoHorasExtrasEnUnDia
            '
            Me.txtMaximoHorasExtrasEnUnDia.BackColor = System.Drawing.SystemColors.Window
            Me.txtMaximoHorasExtrasEnUnDia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtMaximoHorasExtrasEnUnDia.ForeColor = System.Drawing.Color.Black
            Me.txtMaximoHorasExtrasEnUnDia.Location = New System.Drawing.Point(310, 30)
            Me.txtMaximoHorasExtrasEnUnDia.MaxLength = 2
            Me.txtMaximoHorasExtrasEnUnDia.Name = ResourceStringLedger.GetDecodedText(1040441694, 565244395, 1045853004)
            Me.txtMaximoHorasExtrasEnUnDia.Size = New System.Drawing.Size(68, 20)
            Me.txtMaximoHorasExtrasEnUnDia.TabIndex = 0
            Me.txtMaximoHorasExtrasEnUnDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'Label14
            '
            Me.Label14.AutoSize = True
            Me.Label14.ForeColor = System.Drawing.Color.Black
            Me.Label14.Location = New System.Drawing.Point(12, 33)
            Me.Label14.Name = ResourceStringLedger.GetDecodedText(1590589379, 565244413, 1045853044)
            Me.Label14.Size = New System.Drawing.Size(208, 13)
            Me.Label14.TabIndex = 8
            Me.Label14.Text = ResourceStringLedger.GetDecodedText(577520944, 565244173, 1045852970)
            '
            'GroupBox7
            '
            Me.GroupBox7.Controls.Add(Me.Label16)
            Me.GroupBox7.Controls.Add(Me.txtHrExTriDE)
            Me.GroupBox7.Controls.Add(Me.Label30)
            Me.GroupBox7.Controls.Add(Me.txtHrExTriHASTA)
            Me.GroupBox7.Controls.Add(Me.txtHrExDobHASTA)
            Me.GroupBox7.Controls.Add(Me.txtHrExDobDE)
            Me.GroupBox7.Controls.Add(Me.txtHrExSenHASTA)
            Me.GroupBox7.Controls.Add(Me.txtHrExSenDE)
            Me.GroupBox7.Controls.Add(Me.Label26)
            Me.GroupBox7.Controls.Add(Me.Label27)
            Me.GroupBox7.Controls.Add(Me.Label28)
            Me.GroupBox7.Controls.Add(Me.Label29)
            Me.GroupBox7.Controls.Add(Me.Label32)
            Me.GroupBox7.Controls.Add(Me.Label39)
            Me.GroupBox7.Controls.Add(Me.Label40)
            Me.GroupBox7.Controls.Add(Me.Label41)
            Me.GroupBox7.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox7.Location = New System.Drawing.Point(7, 45)
            Me.GroupBox7.Name = ResourceStringLedger.GetDecodedText(880440671, 565244187, 1045853032)
            Me.GroupBox7.Size = New System.Drawing.Size(394, 100)
            Me.GroupBox7.TabIndex = 2
            Me.GroupBox7.TabStop = False
            Me.GroupBox7.Text = ResourceStringLedger.GetDecodedText(1714806393, 565244073, 1045852968)
            '
            'Label16
            '
            Me.Label16.AutoSize = True
            Me.Label16.ForeColor = System.Drawing.Color.Black
            Me.Label16.Location = New System.Drawing.Point(204, 77)
            Me.Label16.Name = ResourceStringLedger.GetDecodedText(569701117, 565244091, 1045853044)
            Me.Label16.Size = New System.Drawing.Size(33, 13)
            Me.Label16.TabIndex = 15
            Me.Label16.Text = ResourceStringLedger.GetDecodedText(406966000, 565244033, 1045853040)
            '
            'txtHrExTriDE
            '
            Me.txtHrExTriDE.BackColor = System.Drawing.SystemColors.Window
            Me.txtHrExTriDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtHrExTriDE.ForeColor = System.Drawing.Color.Black
            Me.txtHrExTriDE.Location = New System.Drawing.Point(144, 74)
            Me.txtHrExTriDE.MaxLength = 5
            Me.txtHrExTriDE.Name = ResourceStringLedger.GetDecodedText(509720904, 565244057, 1045853026)
            Me.txtHrExTriDE.Size = New System.Drawing.Size(50, 20)
            Me.txtHrExTriDE.TabIndex = 5
            Me.txtHrExTriDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'Label30
            '
            Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label30.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1932586457, 565244097, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label30.ForeColor = System.Drawing.Color.Black
            Me.Label30.Location = New System.Drawing.Point(0, 0)
            Me.Label30.Name = ResourceStringLedger.GetDecodedText(1986001523, 565244115, 1045853044)
            Me.Label30.Size = New System.Drawing.Size(394, 14)
            Me.Label30.TabIndex = 157
            Me.Label30.Text = ResourceStringLedger.GetDecodedText(431128404, 565244013, 1045852972)
            '
            'txtHrExTriHASTA
            '
            Me.txtHrExTriHASTA.BackColor = System.Drawing.SystemColors.Window
            Me.txtHrExTriHASTA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtHrExTriHASTA.ForeColor = System.Drawing.Color.Black
            Me.txtHrExTriHASTA.Location = New System.Drawing.Point(246, 74)
            Me.txtHrExTriHASTA.MaxLength = 5
            Me.txtHrExTriHASTA.Name = ResourceStringLedger.GetDecodedText(650176829, 565243983, 1045853028)
            Me.txtHrExTriHASTA.Size = New System.Drawing.Size(50, 20)
            Me.txtHrExTriHASTA.TabIndex = 6
            Me.txtHrExTriHASTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txtHrExDobHASTA
            '
            Me.txtHrExDobHASTA.BackColor = System.Drawing.SystemColors.Window
            Me.txtHrExDobHASTA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtHrExDobHASTA.ForeColor = System.Drawing.Color.Black
            Me.txtHrExDobHASTA.Location = New System.Drawing.Point(246, 49)
            Me.txtHrExDobHASTA.MaxLength = 5
            Me.txtHrExDobHASTA.Name = ResourceStringLedger.GetDecodedText(1991563376, 565244833, 1045853028)
            Me.txtHrExDobHASTA.Size = New System.Drawing.Size(50, 20)
            Me.txtHrExDobHASTA.TabIndex = 4
            Me.txtHrExDobHASTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txtHrExDobDE
            '
            Me.txtHrExDobDE.BackColor = System.Drawing.SystemColors.Window
            Me.txtHrExDobDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtHrExDobDE.ForeColor = System.Drawing.Color.Black
            Me.txtHrExDobDE.Location = New System.Drawing.Point(144, 49)
            Me.txtHrExDobDE.MaxLength = 5
            Me.txtHrExDobDE.Name = ResourceStringLedger.GetDecodedText(1958941691, 565244857, 1045853026)
            Me.txtHrExDobDE.Size = New System.Drawing.Size(50, 20)
            Me.txtHrExDobDE.TabIndex = 3
            Me.txtHrExDobDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txtHrExSenHASTA
            '
            Me.txtHrExSenHASTA.BackColor = System.Drawing.SystemColors.Window
            Me.txtHrExSenHASTA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtHrExSenHASTA.ForeColor = System.Drawing.Color.Black
            Me.txtHrExSenHASTA.Location = New System.Drawing.Point(246, 24)
            Me.txtHrExSenHASTA.MaxLength = 5
            Me.txtHrExSenHASTA.Name = ResourceStringLedger.GetDecodedText(142637733, 565244827, 1045853028)
            Me.txtHrExSenHASTA.Size = New System.Drawing.Size(50, 20)
            Me.txtHrExSenHASTA.TabIndex = 2
            Me.txtHrExSenHASTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'txtHrExSenDE
            '
            Me.txtHrExSenDE.BackColor = System.Drawing.SystemColors.Window
            Me.txtHrExSenDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtHrExSenDE.ForeColor = System.Drawing.Color.Black
            Me.txtHrExSenDE.Location = New System.Drawing.Point(144, 24)
            Me.txtHrExSenDE.MaxLength = 5
            Me.txtHrExSenDE.Name = ResourceStringLedger.GetDecodedText(1874154552, 565244915, 1045853026)
            Me.txtHrExSenDE.Size = New System.Drawing.Size(50, 20)
            Me.txtHrExSenDE.TabIndex = 1
            Me.txtHrExSenDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            '
            'Label26
            '
            Me.Label26.AutoSize = True
            Me.Label26.ForeColor = System.Drawing.Color.Black
            Me.Label26.Location = New System.Drawing.Point(12, 27)
            Me.Label26.Name = ResourceStringLedger.GetDecodedText(478265257, 565244869, 1045853044)
            Me.Label26.Size = New System.Drawing.Size(124, 13)
            Me.Label26.TabIndex = 1
            Me.Label26.Text = ResourceStringLedger.GetDecodedText(194538690, 565244723, 1045853000)
            '
            'Label27
            '
            Me.Label27.AutoSize = True
            Me.Label27.ForeColor = System.Drawing.Color.Black
            Me.Label27.Location = New System.Drawing.Point(204, 27)
            Me.Label27.Name = ResourceStringLedger.GetDecodedText(1838569371, 565244677, 1045853044)
            Me.Label27.Size = New System.Drawing.Size(33, 13)
            Me.Label27.TabIndex = 3
            Me.Label27.Text = ResourceStringLedger.GetDecodedText(412068202, 565244683, 1045853040)
            '
            'Label28
            '
            Me.Label28.AutoSize = True
            Me.Label28.ForeColor = System.Drawing.Color.Black
            Me.Label28.Location = New System.Drawing.Point(204, 52)
            Me.Label28.Name = ResourceStringLedger.GetDecodedText(1893955232, 565244701, 1045853044)
            Me.Label28.Size = New System.Drawing.Size(33, 13)
            Me.Label28.TabIndex = 8
            Me.Label28.Text = ResourceStringLedger.GetDecodedText(797432010, 565244771, 1045853040)
            '
            'Label29
            '
            Me.Label29.AutoSize = True
            Me.Label29.ForeColor = System.Drawing.Color.Black
            Me.Label29.Location = New System.Drawing.Point(307, 27)
            Me.Label29.Name = ResourceStringLedger.GetDecodedText(1098512267, 565244789, 1045853044)
            Me.Label29.Size = New System.Drawing.Size(79, 13)
            Me.Label29.TabIndex = 5
            Me.Label29.Text = ResourceStringLedger.GetDecodedText(1002884343, 565244759, 1045853028)
            '
            'Label32
            '
            Me.Label32.AutoSize = True
            Me.Label32.ForeColor = System.Drawing.Color.Black
            Me.Label32.Location = New System.Drawing.Point(307, 52)
            Me.Label32.Name = ResourceStringLedger.GetDecodedText(59864707, 565244761, 1045853044)
            Me.Label32.Size = New System.Drawing.Size(79, 13)
            Me.Label32.TabIndex = 10
            Me.Label32.Text = ResourceStringLedger.GetDecodedText(1255977604, 565244603, 1045853028)
            '
            'Label39
            '
            Me.Label39.AutoSize = True
            Me.Label39.ForeColor = System.Drawing.Color.Black
            Me.Label39.Location = New System.Drawing.Point(307, 77)
            Me.Label39.Name = ResourceStringLedger.GetDecodedText(2074333062, 565244557, 1045853044)
            Me.Label39.Size = New System.Drawing.Size(79, 13)
            Me.Label39.TabIndex = 13
            Me.Label39.Text = ResourceStringLedger.GetDecodedText(1879054087, 565244655, 1045853028)
            '
            'Label40
            '
            Me.Label40.AutoSize = True
            Me.Label40.ForeColor = System.Drawing.Color.Black
            Me.Label40.Location = New System.Drawing.Point(12, 77)
            Me.Label40.Name = ResourceStringLedger.GetDecodedText(916686276, 565244657, 1045853044)
            Me.Label40.Size = New System.Drawing.Size(111, 13)
            Me.Label40.TabIndex = 11
            Me.Label40.Text = ResourceStringLedger.GetDecodedText(37716339, 565244451, 1045853012)
            '
            'Label41
            '
            Me.Label41.AutoSize = True
            Me.Label41.ForeColor = System.Drawing.Color.Black
            Me.Label41.Location = New System.Drawing.Point(12, 52)
            Me.Label41.Name = ResourceStringLedger.GetDecodedText(1241674814, 565244469, 1045853044)
            Me.Label41.Size = New System.Drawing.Size(115, 13)
            Me.Label41.TabIndex = 6
            Me.Label41.Text = ResourceStringLedger.GetDecodedText(520201548, 565244441, 1045853014)
            '
            'GroupBox6
            '
            Me.GroupBox6.Controls.Add(Me.chkHrExDespuesHST)
            Me.GroupBox6.Controls.Add(Me.chkHrExComidaNoReg)
            Me.GroupBox6.Controls.Add(Me.chkHrExDiasInhabiles)
            Me.GroupBox6.Controls.Add(Me.Label42)
            Me.GroupBox6.Controls.Add(Me.chkHrExDiasDeDescanso)
            Me.GroupBox6.Controls.Add(Me.chkHrExAntesHET)
            Me.GroupBox6.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox6.Location = New System.Drawing.Point(7, 337)
            Me.GroupBox6.Name = ResourceStringLedger.GetDecodedText(1146189844, 565244535, 1045853032)
            Me.GroupBox6.Size = New System.Drawing.Size(394, 98)
            Me.GroupBox6.TabIndex = 5
            Me.GroupBox6.TabStop = False
            Me.GroupBox6.Text = ResourceStringLedger.GetDecodedText(512781982, 565245357, 1045852992)
            '
            'chkHrExDespuesHST
            '
            Me.chkHrExDespuesHST.ForeColor = System.Drawing.Color.Black
            Me.chkHrExDespuesHST.Location = New System.Drawing.Point(262, 23)
            Me.chkHrExDespuesHST.Name = ResourceStringLedger.GetDecodedText(223110563, 565245323, 1045853016)
            Me.chkHrExDespuesHST.Size = New System.Drawing.Size(124, 31)
            Me.chkHrExDespuesHST.TabIndex = 3
            Me.chkHrExDespuesHST.Text = ResourceStringLedger.GetDecodedText(414130719, 565245227, 1045852954)
            Me.chkHrExDespuesHST.UseVisualStyleBackColor = True
            Me.chkHrExDespuesHST.Visible = False
            '
            'chkHrExComidaNoReg
            '
            Me.chkHrExComidaNoReg.ForeColor = System.Drawing.Color.Black
            Me.chkHrExComidaNoReg.Location = New System.Drawing.Point(262, 67)
            Me.chkHrExComidaNoReg.Name = ResourceStringLedger.GetDecodedText(104922243, 565245207, 1045853022)
            Me.chkHrExComidaNoReg.Size = New System.Drawing.Size(124, 30)
            Me.chkHrExComidaNoReg.TabIndex = 4
            Me.chkHrExComidaNoReg.Text = ResourceStringLedger.GetDecodedText(1880476726, 565245279, 1045852978)
            Me.chkHrExComidaNoReg.UseVisualStyleBackColor = True
            Me.chkHrExComidaNoReg.Visible = False
            '
            'chkHrExDiasInhabiles
            '
            Me.chkHrExDiasInhabiles.ForeColor = System.Drawing.Color.Black
            Me.chkHrExDiasInhabiles.Location = New System.Drawing.Point(15, 45)
            Me.chkHrExDiasInhabiles.Name = ResourceStringLedger.GetDecodedText(996053953, 565245063, 1045853010)
            Me.chkHrExDiasInhabiles.Size = New System.Drawing.Size(273, 30)
            Me.chkHrExDiasInhabiles.TabIndex = 1
            Me.chkHrExDiasInhabiles.Text = ResourceStringLedger.GetDecodedText(1869079257, 565245139, 1045852974)
            Me.chkHrExDiasInhabiles.UseVisualStyleBackColor = True
            '
            'Label42
            '
            Me.Label42.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label42.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1719086952, 565244987, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label42.ForeColor = System.Drawing.Color.Black
            Me.Label42.Location = New System.Drawing.Point(0, 1)
            Me.Label42.Name = ResourceStringLedger.GetDecodedText(942050611, 565244941, 1045853044)
            Me.Label42.Size = New System.Drawing.Size(394, 14)
            Me.Label42.TabIndex = 0
            Me.Label42.Text = ResourceStringLedger.GetDecodedText(2036745344, 565245861, 1045852962)
            '
            'chkHrExDiasDeDescanso
            '
            Me.chkHrExDiasDeDescanso.ForeColor = System.Drawing.Color.Black
            Me.chkHrExDiasDeDescanso.Location = New System.Drawing.Point(15, 23)
            Me.chkHrExDiasDeDescanso.Name = ResourceStringLedger.GetDecodedText(2110484695, 565245835, 1045853008)
            Me.chkHrExDiasDeDescanso.Size = New System.Drawing.Size(274, 30)
            Me.chkHrExDiasDeDescanso.TabIndex = 0
            Me.chkHrExDiasDeDescanso.Text = ResourceStringLedger.GetDecodedText(1898147513, 565245731, 1045852962)
            Me.chkHrExDiasDeDescanso.UseVisualStyleBackColor = True
            '
            'chkHrExAntesHET
            '
            Me.chkHrExAntesHET.ForeColor = System.Drawing.Color.Black
            Me.chkHrExAntesHET.Location = New System.Drawing.Point(15, 67)
            Me.chkHrExAntesHET.Name = ResourceStringLedger.GetDecodedText(458611872, 565245701, 1045853028)
            Me.chkHrExAntesHET.Size = New System.Drawing.Size(273, 31)
            Me.chkHrExAntesHET.TabIndex = 2
            Me.chkHrExAntesHET.Text = ResourceStringLedger.GetDecodedText(826316570, 565245785, 1045852966)
            Me.chkHrExAntesHET.UseVisualStyleBackColor = True
            '
            'chkAplicarCriterios
            '
            Me.chkAplicarCriterios.BackColor = System.Drawing.SystemColors.Window
            Me.chkAplicarCriterios.ForeColor = System.Drawing.Color.Black
            Me.chkAplicarCriterios.Location = New System.Drawing.Point(7, 15)
            Me.chkAplicarCriterios.Name = ResourceStringLedger.GetDecodedText(158196276, 565245571, 1045853020)
            Me.chkAplicarCriterios.Size = New System.Drawing.Size(175, 17)
            Me.chkAplicarCriterios.TabIndex = 1
            Me.chkAplicarCriterios.Text = ResourceStringLedger.GetDecodedText(357110015, 565245633, 1045852984)
            Me.chkAplicarCriterios.UseVisualStyleBackColor = False
            '
            'tpPermisos
            '
            Me.tpPermisos.BackColor = System.Drawing.Color.White
            Me.tpPermisos.Controls.Add(Me.Label43)
            Me.tpPermisos.Controls.Add(Me.GroupBox3)
            Me.tpPermisos.Location = New System.Drawing.Point(4, 22)
            Me.tpPermisos.Name = ResourceStringLedger.GetDecodedText(269149918, 565245661, 1045853038)
            Me.tpPermisos.Size = New System.Drawing.Size(408, 444)
            Me.tpPermisos.TabIndex = 8
            Me.tpPermisos.Text = ResourceStringLedger.GetDecodedText(1952928481, 565245485, 1045853034)
            Me.tpPermisos.UseVisualStyleBackColor = True
            '
            'Label43
            '
            Me.Label43.BackColor = System.Drawing.Color.LightSteelBlue
            Me.Label43.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(581621375, 565245461, 1045853010), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label43.ForeColor = System.Drawing.Color.Black
            Me.Label43.Location = New System.Drawing.Point(7, 7)
            Me.Label43.Name = ResourceStringLedger.GetDecodedText(125499705, 565245543, 1045853044)
            Me.Label43.Size = New System.Drawing.Size(394, 14)
            Me.Label43.TabIndex = 8
            Me.Label43.Text = ResourceStringLedger.GetDecodedText(603644265, 565245559, 1045853034)
            '
            'GroupBox3
            '
            Me.GroupBox3.BackColor = System.Drawing.Color.White
            Me.GroupBox3.Controls.Add(Me.cmbIncidenciaConGS)
            Me.GroupBox3.Controls.Add(Me.cmbIncidenciaSinGS)
            Me.GroupBox3.Controls.Add(Me.Label49)
            Me.GroupBox3.Controls.Add(Me.Label50)
            Me.GroupBox3.Controls.Add(Me.Label51)
            Me.GroupBox3.Controls.Add(Me.Label52)
            Me.GroupBox3.ForeColor = System.Drawing.Color.MediumBlue
            Me.GroupBox3.Location = New System.Drawing.Point(7, 5)
            Me.GroupBox3.Name = ResourceStringLedger.GetDecodedText(1427856416, 565245509, 1045853032)
            Me.GroupBox3.Size = New System.Drawing.Size(394, 127)
            Me.GroupBox3.TabIndex = 7
            Me.GroupBox3.TabStop = False
            Me.GroupBox3.Text = ResourceStringLedger.GetDecodedText(925728202, 565245515, 1045853040)
            '
            'cmbIncidenciaConGS
            '
            Me.cmbIncidenciaConGS.AccessibleDescription = ResourceStringLedger.GetDecodedText(1675133739, 565245515, 1045853050)
            Me.cmbIncidenciaConGS.BackColor = System.Drawing.SystemColors.Window
            Me.cmbIncidenciaConGS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbIncidenciaConGS.FormattingEnabled = True
            Me.cmbIncidenciaConGS.Location = New System.Drawing.Point(310, 76)
            Me.cmbIncidenciaConGS.Name = ResourceStringLedger.GetDecodedText(1007822988, 565246391, 1045853022)
            Me.cmbIncidenciaConGS.Size = New System.Drawing.Size(68, 21)
            Me.cmbIncidenciaConGS.TabIndex = 1
            '
            'cmbIncidenciaSinGS
            '
            Me.cmbIncidenciaSinGS.AccessibleDescription = ResourceStringLedger.GetDecodedText(808265821, 565246391, 1045853050)
            Me.cmbIncidenciaSinGS.BackColor = System.Drawing.SystemColors.Window
            Me.cmbIncidenciaSinGS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbIncidenciaSinGS.FormattingEnabled = True
            Me.cmbIncidenciaSinGS.Location = New System.Drawing.Point(310, 46)
            Me.cmbIncidenciaSinGS.Name = ResourceStringLedger.GetDecodedText(355556210, 565246355, 1045853022)
            Me.cmbIncidenciaSinGS.Size = New System.Drawing.Size(68, 21)
            Me.cmbIncidenciaSinGS.TabIndex = 0
            '
            'Label49
            '
            Me.Label49.AutoSize = True
            Me.Label49.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(79285902, 565246459, 1045853010), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label49.ForeColor = System.Drawing.Color.Blue
            Me.Label49.Location = New System.Drawing.Point(300, 73)
            Me.Label49.Name = ResourceStringLedger.GetDecodedText(169477904, 565246413, 1045853044)
            Me.Label49.Size = New System.Drawing.Size(13, 15)
            Me.Label49.TabIndex = 11
            Me.Label49.Text = ResourceStringLedger.GetDecodedText(1122327988, 565246411, 1045853048)
            '
            'Label50
            '
            Me.Label50.AutoSize = True
            Me.Label50.Font = New System.Drawing.Font(ResourceStringLedger.GetDecodedText(1626626961, 565246259, 1045853010), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label50.ForeColor = System.Drawing.Color.Blue
            Me.Label50.Location = New System.Drawing.Point(300, 43)
            Me.Label50.Name = ResourceStringLedger.GetDecodedText(2143568914, 565246213, 1045853044)
            Me.Label50.Size = New System.Drawing.Size(13, 15)
            Me.Label50.TabIndex = 11
            Me.Label50.Text = ResourceStringLedger.GetDecodedText(120648901, 565246211, 1045853048)
            '
            'Label51
            '
            Me.Label51.AutoSize = True
            Me.Label51.ForeColor = System.Drawing.Color.Black
            Me.Label51.Location = New System.Drawing.Point(15, 79)
            Me.Label51.Name = ResourceStringLedger.GetDecodedText(905698454, 565246229, 1045853044)
            Me.Label51.Size = New System.Drawing.Size(286, 13)
            Me.Label51.TabIndex = 10
            Me.Label51.Text = ResourceStringLedger.GetDecodedText(1012549186, 565246085, 1045852938)
            '
            'Label52
            '
            Me.Label52.AutoSize = True
            Me.Label52.ForeColor = System.Drawing.Color.Black
            Me.Label52.Location = New System.Drawing.Point(15, 49)
            Me.Label52.Name = ResourceStringLedger.GetDecodedText(160689383, 565246103, 1045853044)
            Me.Label52.Size = New System.Drawing.Size(281, 13)
            Me.Label52.TabIndex = 10
            Me.Label52.Text = ResourceStringLedger.GetDecodedText(699163757, 565245959, 1045852938)
            '
            'tsConfiguracion
            '
            Me.tsConfiguracion.AllowMerge = False
            Me.tsConfiguracion.BackColor = System.Drawing.Color.LightSteelBlue
            Me.tsConfiguracion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
            Me.tsConfiguracion.CanOverflow = False
            Me.tsConfiguracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
            Me.tsConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.tsbConfiguracionGenerales, Me.ToolStripSeparator2, Me.tsbCalculadora, Me.sepRestaurar, Me.ToolStripButton3, Me.ToolStripSeparator5, Me.ToolStripButton4})
            Me.tsConfiguracion.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
            Me.tsConfiguracion.Location = New System.Drawing.Point(3, 3)
            Me.tsConfiguracion.Name = ResourceStringLedger.GetDecodedText(1948067279, 565245977, 1045853028)
            Me.tsConfiguracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
            Me.tsConfiguracion.Size = New System.Drawing.Size(856, 23)
            Me.tsConfiguracion.Stretch = True
            Me.tsConfiguracion.TabIndex = 6
            '
            'ToolStripButton1
            '
            Me.ToolStripButton1.Image = My.Resources.Resources.disk
            Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Black
            Me.ToolStripButton1.Name = ResourceStringLedger.GetDecodedText(491518786, 565246073, 1045853018)
            Me.ToolStripButton1.Size = New System.Drawing.Size(62, 20)
            Me.ToolStripButton1.Text = ResourceStringLedger.GetDecodedText(585116682, 565246027, 1045853044)
            Me.ToolStripButton1.ToolTipText = ResourceStringLedger.GetDecodedText(2024679309, 565246857, 1045852984)
            '
            'ToolStripButton2
            '
            Me.ToolStripButton2.Image = My.Resources.Resources.arrow_rotate_clockwise
            Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Black
            Me.ToolStripButton2.Name = ResourceStringLedger.GetDecodedText(807903628, 565246953, 1045853018)
            Me.ToolStripButton2.Size = New System.Drawing.Size(73, 20)
            Me.ToolStripButton2.Text = ResourceStringLedger.GetDecodedText(1381612952, 565246919, 1045853032)
            '
            'ToolStripSeparator1
            '
            Me.ToolStripSeparator1.Name = ResourceStringLedger.GetDecodedText(1796616141, 565246753, 1045853020)
            Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
            '
            'tsbConfiguracionGenerales
            '
            Me.tsbConfiguracionGenerales.Image = My.Resources.Resources.cog
            Me.tsbConfiguracionGenerales.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.tsbConfiguracionGenerales.ImageTransparentColor = System.Drawing.Color.Black
            Me.tsbConfiguracionGenerales.Name = ResourceStringLedger.GetDecodedText(955736558, 565246751, 1045853000)
            Me.tsbConfiguracionGenerales.Size = New System.Drawing.Size(76, 20)
            Me.tsbConfiguracionGenerales.Text = ResourceStringLedger.GetDecodedText(1672875596, 565246827, 1045853038)
            Me.tsbConfiguracionGenerales.ToolTipText = ResourceStringLedger.GetDecodedText(1214351401, 565246649, 1045852968)
            '
            'ToolStripSeparator2
            '
            Me.ToolStripSeparator2.Name = ResourceStringLedger.GetDecodedText(1806755023, 565246691, 1045853020)
            Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
            '
            'tsbCalculadora
            '
            Me.tsbCalculadora.Image = My.Resources.Resources.calculator
            Me.tsbCalculadora.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.tsbCalculadora.ImageTransparentColor = System.Drawing.Color.Black
            Me.tsbCalculadora.Name = ResourceStringLedger.GetDecodedText(1958651741, 565246663, 1045853030)
            Me.tsbCalculadora.Size = New System.Drawing.Size(90, 20)
            Me.tsbCalculadora.Text = ResourceStringLedger.GetDecodedText(1996031328, 565246687, 1045853026)
            '
            'sepRestaurar
            '
            Me.sepRestaurar.Name = ResourceStringLedger.GetDecodedText(233556032, 565246519, 1045853026)
            Me.sepRestaurar.Size = New System.Drawing.Size(6, 23)
            '
            'ToolStripButton3
            '
            Me.ToolStripButton3.Image = My.Resources.Resources.help
            Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Black
            Me.ToolStripButton3.Name = ResourceStringLedger.GetDecodedText(2136404957, 565246487, 1045853018)
            Me.ToolStripButton3.Size = New System.Drawing.Size(61, 20)
            Me.ToolStripButton3.Text = ResourceStringLedger.GetDecodedText(1034265368, 565246491, 1045853046)
            '
            'ToolStripSeparator5
            '
            Me.ToolStripSeparator5.Name = ResourceStringLedger.GetDecodedText(714572634, 565246533, 1045853020)
            Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
            '
            'ToolStripButton4
            '
            Me.ToolStripButton4.Image = My.Resources.Resources.door
            Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.ToolStripButton4.Name = ResourceStringLedger.GetDecodedText(99495922, 565247397, 1045853018)
            Me.ToolStripButton4.Size = New System.Drawing.Size(49, 20)
            Me.ToolStripButton4.Text = ResourceStringLedger.GetDecodedText(1183440425, 565247401, 1045853046)
            Me.ToolStripButton4.ToolTipText = ResourceStringLedger.GetDecodedText(45972307, 565247379, 1045853020)
            '
            'StatusStripLicencia
            '
            Me.StatusStripLicencia.BackColor = System.Drawing.Color.LightSteelBlue
            Me.StatusStripLicencia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4})
            Me.StatusStripLicencia.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
            Me.StatusStripLicencia.Location = New System.Drawing.Point(3, 553)
            Me.StatusStripLicencia.Name = ResourceStringLedger.GetDecodedText(1052684725, 565247485, 1045853020)
            Me.StatusStripLicencia.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
            Me.StatusStripLicencia.Size = New System.Drawing.Size(856, 20)
            Me.StatusStripLicencia.SizingGrip = False
            Me.StatusStripLicencia.TabIndex = 7
            Me.StatusStripLicencia.Text = ResourceStringLedger.GetDecodedText(100862874, 565247445, 1045853026)
            '
            'ToolStripStatusLabel1
            '
            Me.ToolStripStatusLabel1.Name = ResourceStringLedger.GetDecodedText(419618368, 565247291, 1045853008)
            Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 15)
            Me.ToolStripStatusLabel1.Text = ResourceStringLedger.GetDecodedText(1369286916, 565247255, 1045853038)
            '
            'tsslNumeroDeRegistros
            '
            Me.tsslNumeroDeRegistros.Name = ResourceStringLedger.GetDecodedText(1551053726, 565247357, 1045853008)
            Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(13, 15)
            Me.tsslNumeroDeRegistros.Text = ResourceStringLedger.GetDecodedText(586802732, 565247355, 1045853048)
            '
            'ToolStripStatusLabel3
            '
            Me.ToolStripStatusLabel3.Name = ResourceStringLedger.GetDecodedText(115167619, 565247137, 1045853008)
            Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 15)
            Me.ToolStripStatusLabel3.Text = ResourceStringLedger.GetDecodedText(1490787717, 565247151, 1045853048)
            '
            'ToolStripStatusLabel4
            '
            Me.ToolStripStatusLabel4.Name = ResourceStringLedger.GetDecodedText(572377997, 565247125, 1045853008)
            Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(16, 15)
            Me.ToolStripStatusLabel4.Text = ResourceStringLedger.GetDecodedText(1765049917, 565247135, 1045853052)
            '
            'ToolStripButton7
            '
            Me.ToolStripButton7.Image = My.Resources.Resources.disk
            Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Black
            Me.ToolStripButton7.Name = ResourceStringLedger.GetDecodedText(1595441026, 565247231, 1045853018)
            Me.ToolStripButton7.Size = New System.Drawing.Size(62, 20)
            Me.ToolStripButton7.Text = ResourceStringLedger.GetDecodedText(290874641, 565247169, 1045853044)
            '
            'ToolStripButton10
            '
            Me.ToolStripButton10.Image = My.Resources.Resources.arrow_rotate_clockwise
            Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Black
            Me.ToolStripButton10.Name = ResourceStringLedger.GetDecodedText(172601433, 565247023, 1045853016)
            Me.ToolStripButton10.Size = New System.Drawing.Size(73, 20)
            Me.ToolStripButton10.Text = ResourceStringLedger.GetDecodedText(400887575, 565247037, 1045853032)
            '
            'ToolStripSeparator3
            '
            Me.ToolStripSeparator3.Name = ResourceStringLedger.GetDecodedText(710137943, 565247079, 1045853020)
            Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 23)
            '
            'ToolStripButton11
            '
            Me.ToolStripButton11.Image = My.Resources.Resources.help
            Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Black
            Me.ToolStripButton11.Name = ResourceStringLedger.GetDecodedText(2132492278, 565247045, 1045853016)
            Me.ToolStripButton11.Size = New System.Drawing.Size(61, 20)
            Me.ToolStripButton11.Text = ResourceStringLedger.GetDecodedText(1420648512, 565247049, 1045853046)
            '
            'ToolStripSeparator4
            '
            Me.ToolStripSeparator4.Name = ResourceStringLedger.GetDecodedText(632263500, 565247923, 1045853020)
            Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
            '
            'ToolStripButton12
            '
            Me.ToolStripButton12.Image = My.Resources.Resources.door
            Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.ToolStripButton12.Name = ResourceStringLedger.GetDecodedText(1023813140, 565247889, 1045853016)
            Me.ToolStripButton12.Size = New System.Drawing.Size(49, 20)
            Me.ToolStripButton12.Text = ResourceStringLedger.GetDecodedText(541459713, 565247973, 1045853046)
            Me.ToolStripButton12.ToolTipText = ResourceStringLedger.GetDecodedText(1309527638, 565247951, 1045853020)
            '
            'tsHorarios
            '
            Me.tsHorarios.AllowMerge = False
            Me.tsHorarios.BackColor = System.Drawing.Color.LightSteelBlue
            Me.tsHorarios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
            Me.tsHorarios.CanOverflow = False
            Me.tsHorarios.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
            Me.tsHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbProyeccion, Me.ToolStripSeparator8, Me.tsbAyuda, Me.ToolStripSeparator10, Me.tsbSalir})
            Me.tsHorarios.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
            Me.tsHorarios.Location = New System.Drawing.Point(0, 0)
            Me.tsHorarios.Name = ResourceStringLedger.GetDecodedText(372517800, 565247963, 1045853038)
            Me.tsHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
            Me.tsHorarios.Size = New System.Drawing.Size(890, 23)
            Me.tsHorarios.Stretch = True
            Me.tsHorarios.TabIndex = 1
            '
            'tsbProyeccion
            '
            Me.tsbProyeccion.Image = My.Resources.Resources.application_side_expand
            Me.tsbProyeccion.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.tsbProyeccion.ImageTransparentColor = System.Drawing.Color.Black
            Me.tsbProyeccion.Name = ResourceStringLedger.GetDecodedText(1324371295, 565247793, 1045853024)
            Me.tsbProyeccion.Size = New System.Drawing.Size(146, 20)
            Me.tsbProyeccion.Text = ResourceStringLedger.GetDecodedText(1166873046, 565247845, 1045853014)
            Me.tsbProyeccion.ToolTipText = ResourceStringLedger.GetDecodedText(1936726863, 565247617, 1045852958)
            '
            'ToolStripSeparator8
            '
            Me.ToolStripSeparator8.Name = ResourceStringLedger.GetDecodedText(1833954133, 565247723, 1045853020)
            Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 23)
            '
            'tsbAyuda
            '
            Me.tsbAyuda.Image = My.Resources.Resources.help
            Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
            Me.tsbAyuda.Name = ResourceStringLedger.GetDecodedText(548476021, 565247739, 1045853034)
            Me.tsbAyuda.Size = New System.Drawing.Size(61, 20)
            Me.tsbAyuda.Text = ResourceStringLedger.GetDecodedText(1566934016, 565247695, 1045853046)
            '
            'ToolStripSeparator10
            '
            Me.ToolStripSeparator10.Name = ResourceStringLedger.GetDecodedText(896716398, 565247543, 1045853010)
            Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 23)
            '
            'tsbSalir
            '
            Me.tsbSalir.Image = My.Resources.Resources.door
            Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
            Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.tsbSalir.Name = ResourceStringLedger.GetDecodedText(361178839, 565247495, 1045853034)
            Me.tsbSalir.Size = New System.Drawing.Size(49, 20)
            Me.tsbSalir.Text = ResourceStringLedger.GetDecodedText(1686791627, 565247499, 1045853046)
            Me.tsbSalir.ToolTipText = ResourceStringLedger.GetDecodedText(414262624, 565247605, 1045853020)
            '
            'HorariosForm
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.BackColor = System.Drawing.Color.White
            Me.ClientSize = New System.Drawing.Size(890, 650)
            Me.Controls.Add(Me.tsHorarios)
            Me.Controls.Add(Me.tcHN)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.KeyPreview = True
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = ResourceStringLedger.GetDecodedText(1498403500, 565247611, 1045853040)
            Me.ShowIcon = False
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = ResourceStringLedger.GetDecodedText(264156681, 565247577, 1045853016)
            Me.tcHN.ResumeLayout(False)
            Me.tpHorario.ResumeLayout(False)
            Me.tpHorario.PerformLayout()
            Me.StatusStrip1.ResumeLayout(False)
            Me.StatusStrip1.PerformLayout()
            Me.ToolStrip1.ResumeLayout(False)
            Me.ToolStrip1.PerformLayout()
            CType(Me.dgvHorariosNormales, System.ComponentModel.ISupportInitialize).EndInit()
            Me.tpAjustes.ResumeLayout(False)
            Me.tpAjustes.PerformLayout()
            CType(Me.dgvEmpleadosRegistrados, System.ComponentModel.ISupportInitialize).EndInit()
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
            Me.GroupBox2.ResumeLayout(False)
            Me.GroupBox2.PerformLayout()
            Me.GroupBox10.ResumeLayout(False)
            Me.GroupBox10.PerformLayout()
            Me.GroupBox7.ResumeLayout(False)
            Me.GroupBox7.PerformLayout()
            Me.GroupBox6.ResumeLayout(False)
            Me.tpPermisos.ResumeLayout(False)
            Me.GroupBox3.ResumeLayout(False)
            Me.GroupBox3.PerformLayout()
            Me.tsConfiguracion.ResumeLayout(False)
            Me.tsConfiguracion.PerformLayout()
            Me.StatusStripLicencia.ResumeLayout(False)
            Me.StatusStripLicencia.PerformLayout()
            Me.tsHorarios.ResumeLayout(False)
            Me.tsHorarios.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()
        End Sub

    End Class
End Namespace
