Namespace TalviVan
Partial Class FrmZKAdmonTerminalesComedor
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmZKAdmonTerminalesComedor))
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblBackDGV = New System.Windows.Forms.Label()
        Me.tcTerminalesAdmon = New System.Windows.Forms.TabControl()
        Me.tpPrincipal = New System.Windows.Forms.TabPage()
        Me.AuthStatusLabel = New System.Windows.Forms.Label()
        Me.gbComunicacion = New System.Windows.Forms.GroupBox()
        Me.txtNumeroDispositivo = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtIP_Publica = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnProbarConexion = New System.Windows.Forms.Button()
        Me.txtLlaveCOMM = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPuerto = New System.Windows.Forms.TextBox()
        Me.cmbPuerto = New System.Windows.Forms.ComboBox()
        Me.cmbConexion = New System.Windows.Forms.ComboBox()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbl_IP_Rate = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.gbTerminales = New System.Windows.Forms.GroupBox()
        Me.txtAlgoritmoFacial = New System.Windows.Forms.TextBox()
        Me.txtAlgoritmoDactilar = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNumeroSerie = New System.Windows.Forms.TextBox()
        Me.txtModelo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmbUsoTerminal = New System.Windows.Forms.ComboBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTerminal = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tpHabilitacion = New System.Windows.Forms.TabPage()
        Me.pbHabilitacion = New System.Windows.Forms.PictureBox()
        Me.btnVerificarCodigo = New System.Windows.Forms.Button()
        Me.lblInformacionDeHabilitacion = New System.Windows.Forms.Label()
        Me.txtCodigoHabilitacion = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tpEmpleados = New System.Windows.Forms.TabPage()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnExtraerDesdeTerminal = New System.Windows.Forms.Button()
        Me.EmployeeCountLabel = New System.Windows.Forms.Label()
        Me.dgvEmpleados = New System.Windows.Forms.DataGridView()
        Me.dgvTerminales = New System.Windows.Forms.DataGridView()
        Me.StatusTerminales_ZK = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeTerminales = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSolicitarHabilitacion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbReinstalarDriver = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.tcTerminalesAdmon.SuspendLayout()
        Me.tpPrincipal.SuspendLayout()
        Me.gbComunicacion.SuspendLayout()
        Me.gbTerminales.SuspendLayout()
        Me.tpHabilitacion.SuspendLayout()
        CType(Me.pbHabilitacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpEmpleados.SuspendLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusTerminales_ZK.SuspendLayout()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(273, 20)
        Me.Label11.TabIndex = 177
        Me.Label11.Text = "Terminales de Control de Asistencia"
        '
        'lblBackDGV
        '
        Me.lblBackDGV.Location = New System.Drawing.Point(12, 240)
        Me.lblBackDGV.Name = "lblBackDGV"
        Me.lblBackDGV.Size = New System.Drawing.Size(256, 17)
        Me.lblBackDGV.TabIndex = 176
        Me.lblBackDGV.Text = "Contine  la Descripción y el Número de Serie"
        Me.lblBackDGV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tcTerminalesAdmon
        '
        Me.tcTerminalesAdmon.Controls.Add(Me.tpPrincipal)
        Me.tcTerminalesAdmon.Controls.Add(Me.tpHabilitacion)
        Me.tcTerminalesAdmon.Controls.Add(Me.tpEmpleados)
        Me.tcTerminalesAdmon.Location = New System.Drawing.Point(274, 68)
        Me.tcTerminalesAdmon.Name = "tcTerminalesAdmon"
        Me.tcTerminalesAdmon.SelectedIndex = 0
        Me.tcTerminalesAdmon.Size = New System.Drawing.Size(456, 467)
        Me.tcTerminalesAdmon.TabIndex = 173
        '
        'tpPrincipal
        '
        Me.tpPrincipal.BackColor = System.Drawing.Color.White
        Me.tpPrincipal.Controls.Add(Me.AuthStatusLabel)
        Me.tpPrincipal.Controls.Add(Me.gbComunicacion)
        Me.tpPrincipal.Controls.Add(Me.gbTerminales)
        Me.tpPrincipal.Location = New System.Drawing.Point(4, 22)
        Me.tpPrincipal.Name = "tpPrincipal"
        Me.tpPrincipal.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPrincipal.Size = New System.Drawing.Size(448, 441)
        Me.tpPrincipal.TabIndex = 0
        Me.tpPrincipal.Text = "Principal"
        Me.tpPrincipal.UseVisualStyleBackColor = True
        '
        'AuthStatusLabel
        '
        Me.AuthStatusLabel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.AuthStatusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AuthStatusLabel.ForeColor = System.Drawing.Color.Black
        Me.AuthStatusLabel.Location = New System.Drawing.Point(6, 407)
        Me.AuthStatusLabel.Name = "lblOrigenInformacion_1"
        Me.AuthStatusLabel.Size = New System.Drawing.Size(435, 17)
        Me.AuthStatusLabel.TabIndex = 172
        Me.AuthStatusLabel.Text = "Al Aplicar Conexión Vía WIFI es necesario configurar el router y la Terminal ZK"
        Me.AuthStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbComunicacion
        '
        Me.gbComunicacion.Controls.Add(Me.txtNumeroDispositivo)
        Me.gbComunicacion.Controls.Add(Me.Label20)
        Me.gbComunicacion.Controls.Add(Me.txtIP_Publica)
        Me.gbComunicacion.Controls.Add(Me.Label8)
        Me.gbComunicacion.Controls.Add(Me.Label6)
        Me.gbComunicacion.Controls.Add(Me.btnProbarConexion)
        Me.gbComunicacion.Controls.Add(Me.txtLlaveCOMM)
        Me.gbComunicacion.Controls.Add(Me.Label5)
        Me.gbComunicacion.Controls.Add(Me.txtPuerto)
        Me.gbComunicacion.Controls.Add(Me.cmbPuerto)
        Me.gbComunicacion.Controls.Add(Me.cmbConexion)
        Me.gbComunicacion.Controls.Add(Me.txtIP)
        Me.gbComunicacion.Controls.Add(Me.Label12)
        Me.gbComunicacion.Controls.Add(Me.lbl_IP_Rate)
        Me.gbComunicacion.Controls.Add(Me.Label15)
        Me.gbComunicacion.Controls.Add(Me.cmbBaudRate)
        Me.gbComunicacion.Location = New System.Drawing.Point(7, 251)
        Me.gbComunicacion.Name = "gbComunicacion"
        Me.gbComunicacion.Size = New System.Drawing.Size(435, 137)
        Me.gbComunicacion.TabIndex = 2
        Me.gbComunicacion.TabStop = False
        Me.gbComunicacion.Text = "Comunicación con la Terminal"
        '
        'txtNumeroDispositivo
        '
        Me.txtNumeroDispositivo.BackColor = System.Drawing.Color.White
        Me.txtNumeroDispositivo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumeroDispositivo.Location = New System.Drawing.Point(101, 101)
        Me.txtNumeroDispositivo.MaxLength = 3
        Me.txtNumeroDispositivo.Name = "txtNumeroDispositivo"
        Me.txtNumeroDispositivo.Size = New System.Drawing.Size(111, 20)
        Me.txtNumeroDispositivo.TabIndex = 4
        Me.txtNumeroDispositivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 104)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Dispositivo"
        '
        'txtIP_Publica
        '
        Me.txtIP_Publica.BackColor = System.Drawing.Color.White
        Me.txtIP_Publica.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIP_Publica.Enabled = False
        Me.txtIP_Publica.Location = New System.Drawing.Point(287, 106)
        Me.txtIP_Publica.MaxLength = 15
        Me.txtIP_Publica.Name = "txtIP_Publica"
        Me.txtIP_Publica.Size = New System.Drawing.Size(18, 20)
        Me.txtIP_Publica.TabIndex = 5
        Me.txtIP_Publica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIP_Publica.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(226, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "IP-Publica:"
        Me.Label8.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(0, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(435, 14)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Conexión y Comunicación"
        '
        'btnProbarConexion
        '
        Me.btnProbarConexion.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnProbarConexion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnProbarConexion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProbarConexion.Image = My.Resources.Resources.disconnect
        Me.btnProbarConexion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProbarConexion.Location = New System.Drawing.Point(311, 101)
        Me.btnProbarConexion.Name = "btnProbarConexion"
        Me.btnProbarConexion.Size = New System.Drawing.Size(111, 23)
        Me.btnProbarConexion.TabIndex = 6
        Me.btnProbarConexion.Text = "Probar Conexión"
        Me.btnProbarConexion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProbarConexion.UseVisualStyleBackColor = False
        '
        'txtLlaveCOMM
        '
        Me.txtLlaveCOMM.BackColor = System.Drawing.Color.White
        Me.txtLlaveCOMM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLlaveCOMM.Location = New System.Drawing.Point(311, 31)
        Me.txtLlaveCOMM.MaxLength = 6
        Me.txtLlaveCOMM.Name = "txtLlaveCOMM"
        Me.txtLlaveCOMM.ReadOnly = True
        Me.txtLlaveCOMM.Size = New System.Drawing.Size(112, 20)
        Me.txtLlaveCOMM.TabIndex = 1
        Me.txtLlaveCOMM.TabStop = False
        Me.txtLlaveCOMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(226, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Llave-COMM:"
        '
        'txtPuerto
        '
        Me.txtPuerto.BackColor = System.Drawing.Color.White
        Me.txtPuerto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPuerto.Location = New System.Drawing.Point(311, 66)
        Me.txtPuerto.MaxLength = 10
        Me.txtPuerto.Name = "txtPuerto"
        Me.txtPuerto.Size = New System.Drawing.Size(112, 20)
        Me.txtPuerto.TabIndex = 3
        Me.txtPuerto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbPuerto
        '
        Me.cmbPuerto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPuerto.FormattingEnabled = True
        Me.cmbPuerto.Items.AddRange(New Object() {"Puerto No. 4370 Predeterminado"})
        Me.cmbPuerto.Location = New System.Drawing.Point(312, 66)
        Me.cmbPuerto.Name = "cmbPuerto"
        Me.cmbPuerto.Size = New System.Drawing.Size(111, 21)
        Me.cmbPuerto.TabIndex = 3
        '
        'cmbConexion
        '
        Me.cmbConexion.Enabled = False
        Me.cmbConexion.FormattingEnabled = True
        Me.cmbConexion.Items.AddRange(New Object() {"Ethernet", "Wi-Fi"})
        Me.cmbConexion.Location = New System.Drawing.Point(102, 31)
        Me.cmbConexion.Name = "cmbConexion"
        Me.cmbConexion.Size = New System.Drawing.Size(111, 21)
        Me.cmbConexion.TabIndex = 0
        '
        'txtIP
        '
        Me.txtIP.BackColor = System.Drawing.Color.White
        Me.txtIP.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIP.Location = New System.Drawing.Point(102, 66)
        Me.txtIP.MaxLength = 150
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(111, 20)
        Me.txtIP.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(226, 69)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Puerto"
        '
        'lbl_IP_Rate
        '
        Me.lbl_IP_Rate.AutoSize = True
        Me.lbl_IP_Rate.Location = New System.Drawing.Point(10, 69)
        Me.lbl_IP_Rate.Name = "lbl_IP_Rate"
        Me.lbl_IP_Rate.Size = New System.Drawing.Size(77, 13)
        Me.lbl_IP_Rate.TabIndex = 1
        Me.lbl_IP_Rate.Text = "Localizar por IP"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Conexión"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.FormattingEnabled = True
        Me.cmbBaudRate.Items.AddRange(New Object() {"9600", "19200", "38400", "57200", "115200"})
        Me.cmbBaudRate.Location = New System.Drawing.Point(102, 66)
        Me.cmbBaudRate.Name = "cmbBaudRate"
        Me.cmbBaudRate.Size = New System.Drawing.Size(101, 21)
        Me.cmbBaudRate.TabIndex = 1
        Me.cmbBaudRate.Visible = False
        '
        'gbTerminales
        '
        Me.gbTerminales.Controls.Add(Me.txtAlgoritmoFacial)
        Me.gbTerminales.Controls.Add(Me.txtAlgoritmoDactilar)
        Me.gbTerminales.Controls.Add(Me.Label10)
        Me.gbTerminales.Controls.Add(Me.Label4)
        Me.gbTerminales.Controls.Add(Me.txtNumeroSerie)
        Me.gbTerminales.Controls.Add(Me.txtModelo)
        Me.gbTerminales.Controls.Add(Me.Label13)
        Me.gbTerminales.Controls.Add(Me.Label18)
        Me.gbTerminales.Controls.Add(Me.Label34)
        Me.gbTerminales.Controls.Add(Me.cmbUsoTerminal)
        Me.gbTerminales.Controls.Add(Me.txtDescripcion)
        Me.gbTerminales.Controls.Add(Me.txtObservaciones)
        Me.gbTerminales.Controls.Add(Me.Label9)
        Me.gbTerminales.Controls.Add(Me.lblTerminal)
        Me.gbTerminales.Controls.Add(Me.Label1)
        Me.gbTerminales.Controls.Add(Me.Label2)
        Me.gbTerminales.Controls.Add(Me.Label3)
        Me.gbTerminales.Location = New System.Drawing.Point(6, 6)
        Me.gbTerminales.Name = "gbTerminales"
        Me.gbTerminales.Size = New System.Drawing.Size(435, 239)
        Me.gbTerminales.TabIndex = 1
        Me.gbTerminales.TabStop = False
        Me.gbTerminales.Text = "Información de la Terminal"
        '
        'txtAlgoritmoFacial
        '
        Me.txtAlgoritmoFacial.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAlgoritmoFacial.Location = New System.Drawing.Point(312, 206)
        Me.txtAlgoritmoFacial.Name = "txtAlgoritmoFacial"
        Me.txtAlgoritmoFacial.ReadOnly = True
        Me.txtAlgoritmoFacial.Size = New System.Drawing.Size(111, 20)
        Me.txtAlgoritmoFacial.TabIndex = 11
        Me.txtAlgoritmoFacial.TabStop = False
        Me.txtAlgoritmoFacial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAlgoritmoDactilar
        '
        Me.txtAlgoritmoDactilar.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAlgoritmoDactilar.Location = New System.Drawing.Point(103, 206)
        Me.txtAlgoritmoDactilar.Name = "txtAlgoritmoDactilar"
        Me.txtAlgoritmoDactilar.ReadOnly = True
        Me.txtAlgoritmoDactilar.Size = New System.Drawing.Size(110, 20)
        Me.txtAlgoritmoDactilar.TabIndex = 10
        Me.txtAlgoritmoDactilar.TabStop = False
        Me.txtAlgoritmoDactilar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(227, 209)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Algoritmo Facial"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 209)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Algoritmo Dactilar"
        '
        'txtNumeroSerie
        '
        Me.txtNumeroSerie.BackColor = System.Drawing.Color.White
        Me.txtNumeroSerie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumeroSerie.Location = New System.Drawing.Point(312, 122)
        Me.txtNumeroSerie.MaxLength = 50
        Me.txtNumeroSerie.Name = "txtNumeroSerie"
        Me.txtNumeroSerie.ReadOnly = True
        Me.txtNumeroSerie.Size = New System.Drawing.Size(111, 20)
        Me.txtNumeroSerie.TabIndex = 5
        Me.txtNumeroSerie.TabStop = False
        Me.txtNumeroSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtModelo
        '
        Me.txtModelo.BackColor = System.Drawing.Color.White
        Me.txtModelo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtModelo.Location = New System.Drawing.Point(102, 122)
        Me.txtModelo.MaxLength = 20
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.ReadOnly = True
        Me.txtModelo.Size = New System.Drawing.Size(111, 20)
        Me.txtModelo.TabIndex = 4
        Me.txtModelo.TabStop = False
        Me.txtModelo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 125)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Modelo"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(227, 125)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 13)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Número de Serie"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(0, 2)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(435, 14)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Información General"
        '
        'cmbUsoTerminal
        '
        Me.cmbUsoTerminal.BackColor = System.Drawing.Color.White
        Me.cmbUsoTerminal.Enabled = False
        Me.cmbUsoTerminal.FormattingEnabled = True
        Me.cmbUsoTerminal.Items.AddRange(New Object() {"Checador", "Comedor", "Huella Digital"})
        Me.cmbUsoTerminal.Location = New System.Drawing.Point(102, 89)
        Me.cmbUsoTerminal.Name = "cmbUsoTerminal"
        Me.cmbUsoTerminal.Size = New System.Drawing.Size(321, 21)
        Me.cmbUsoTerminal.TabIndex = 3
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BackColor = System.Drawing.Color.White
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(102, 59)
        Me.txtDescripcion.MaxLength = 50
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(321, 20)
        Me.txtDescripcion.TabIndex = 2
        '
        'txtObservaciones
        '
        Me.txtObservaciones.BackColor = System.Drawing.Color.White
        Me.txtObservaciones.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservaciones.Location = New System.Drawing.Point(102, 151)
        Me.txtObservaciones.MaxLength = 250
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(321, 47)
        Me.txtObservaciones.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Observaciones"
        '
        'lblTerminal
        '
        Me.lblTerminal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTerminal.Location = New System.Drawing.Point(376, 28)
        Me.lblTerminal.Name = "lblTerminal"
        Me.lblTerminal.Size = New System.Drawing.Size(47, 17)
        Me.lblTerminal.TabIndex = 1
        Me.lblTerminal.Text = "0"
        Me.lblTerminal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(309, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Terminal"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Descripción"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Uso"
        '
        'tpHabilitacion
        '
        Me.tpHabilitacion.BackColor = System.Drawing.Color.White
        Me.tpHabilitacion.Controls.Add(Me.pbHabilitacion)
        Me.tpHabilitacion.Controls.Add(Me.btnVerificarCodigo)
        Me.tpHabilitacion.Controls.Add(Me.lblInformacionDeHabilitacion)
        Me.tpHabilitacion.Controls.Add(Me.txtCodigoHabilitacion)
        Me.tpHabilitacion.Controls.Add(Me.Label7)
        Me.tpHabilitacion.Location = New System.Drawing.Point(4, 22)
        Me.tpHabilitacion.Name = "tpHabilitacion"
        Me.tpHabilitacion.Size = New System.Drawing.Size(448, 441)
        Me.tpHabilitacion.TabIndex = 3
        Me.tpHabilitacion.Text = "Habilitación"
        Me.tpHabilitacion.UseVisualStyleBackColor = True
        '
        'pbHabilitacion
        '
        Me.pbHabilitacion.Image = My.Resources.Resources.flag_red_cuadrado
        Me.pbHabilitacion.Location = New System.Drawing.Point(365, 187)
        Me.pbHabilitacion.Name = "pbHabilitacion"
        Me.pbHabilitacion.Size = New System.Drawing.Size(18, 19)
        Me.pbHabilitacion.TabIndex = 172
        Me.pbHabilitacion.TabStop = False
        '
        'btnVerificarCodigo
        '
        Me.btnVerificarCodigo.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnVerificarCodigo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnVerificarCodigo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerificarCodigo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVerificarCodigo.Location = New System.Drawing.Point(160, 214)
        Me.btnVerificarCodigo.Name = "btnVerificarCodigo"
        Me.btnVerificarCodigo.Size = New System.Drawing.Size(129, 23)
        Me.btnVerificarCodigo.TabIndex = 1
        Me.btnVerificarCodigo.Text = "Verificar Código"
        Me.btnVerificarCodigo.UseVisualStyleBackColor = False
        '
        'lblInformacionDeHabilitacion
        '
        Me.lblInformacionDeHabilitacion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblInformacionDeHabilitacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformacionDeHabilitacion.ForeColor = System.Drawing.Color.Black
        Me.lblInformacionDeHabilitacion.Location = New System.Drawing.Point(3, 407)
        Me.lblInformacionDeHabilitacion.Name = "lblInformacionDeHabilitacion"
        Me.lblInformacionDeHabilitacion.Size = New System.Drawing.Size(435, 17)
        Me.lblInformacionDeHabilitacion.TabIndex = 171
        Me.lblInformacionDeHabilitacion.Text = "Al Aplicar Conexión Vía WIFI es necesario configurar el router y la Terminal ZK"
        Me.lblInformacionDeHabilitacion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCodigoHabilitacion
        '
        Me.txtCodigoHabilitacion.BackColor = System.Drawing.Color.White
        Me.txtCodigoHabilitacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoHabilitacion.Location = New System.Drawing.Point(67, 187)
        Me.txtCodigoHabilitacion.MaxLength = 42
        Me.txtCodigoHabilitacion.Name = "txtCodigoHabilitacion"
        Me.txtCodigoHabilitacion.Size = New System.Drawing.Size(292, 20)
        Me.txtCodigoHabilitacion.TabIndex = 0
        Me.txtCodigoHabilitacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(169, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 13)
        Me.Label7.TabIndex = 163
        Me.Label7.Text = "Código de Habilitación"
        '
        'tpEmpleados
        '
        Me.tpEmpleados.BackColor = System.Drawing.Color.White
        Me.tpEmpleados.Controls.Add(Me.btnExcel)
        Me.tpEmpleados.Controls.Add(Me.btnExtraerDesdeTerminal)
        Me.tpEmpleados.Controls.Add(Me.EmployeeCountLabel)
        Me.tpEmpleados.Controls.Add(Me.dgvEmpleados)
        Me.tpEmpleados.Location = New System.Drawing.Point(4, 22)
        Me.tpEmpleados.Name = "tpEmpleados"
        Me.tpEmpleados.Size = New System.Drawing.Size(448, 441)
        Me.tpEmpleados.TabIndex = 4
        Me.tpEmpleados.Text = "Empleados"
        Me.tpEmpleados.UseVisualStyleBackColor = True
        '
        'btnExcel
        '
        Me.btnExcel.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcel.Image = My.Resources.Resources.accept
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(314, 415)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(127, 23)
        Me.btnExcel.TabIndex = 172
        Me.btnExcel.Text = "Exportar a Excel"
        Me.btnExcel.UseVisualStyleBackColor = False
        '
        'btnExtraerDesdeTerminal
        '
        Me.btnExtraerDesdeTerminal.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnExtraerDesdeTerminal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnExtraerDesdeTerminal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtraerDesdeTerminal.Image = My.Resources.Resources.application_get
        Me.btnExtraerDesdeTerminal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExtraerDesdeTerminal.Location = New System.Drawing.Point(314, 389)
        Me.btnExtraerDesdeTerminal.Name = "btnExtraerDesdeTerminal"
        Me.btnExtraerDesdeTerminal.Size = New System.Drawing.Size(127, 23)
        Me.btnExtraerDesdeTerminal.TabIndex = 2
        Me.btnExtraerDesdeTerminal.Text = "Extraer Acceso ZK"
        Me.btnExtraerDesdeTerminal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExtraerDesdeTerminal.UseVisualStyleBackColor = False
        '
        'EmployeeCountLabel
        '
        Me.EmployeeCountLabel.BackColor = System.Drawing.Color.White
        Me.EmployeeCountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmployeeCountLabel.ForeColor = System.Drawing.Color.Black
        Me.EmployeeCountLabel.Location = New System.Drawing.Point(6, 395)
        Me.EmployeeCountLabel.Name = "lblOrigenInformacion_3"
        Me.EmployeeCountLabel.Size = New System.Drawing.Size(302, 17)
        Me.EmployeeCountLabel.TabIndex = 171
        Me.EmployeeCountLabel.Text = "-Los Empleados mostrados son los que tengan Seleccionado un Comedor."
        Me.EmployeeCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AccessibleDescription = "dgvTerminales"
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToOrderColumns = True
        Me.dgvEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleados.ColumnHeadersHeight = 17
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleados.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleados.EnableHeadersVisualStyles = False
        Me.dgvEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleados.Location = New System.Drawing.Point(5, 8)
        Me.dgvEmpleados.MultiSelect = False
        Me.dgvEmpleados.Name = "dgvEmpleados"
        Me.dgvEmpleados.ReadOnly = True
        Me.dgvEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.RowHeadersWidth = 20
        Me.dgvEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.Height = 17
        Me.dgvEmpleados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.ShowCellToolTips = False
        Me.dgvEmpleados.Size = New System.Drawing.Size(436, 375)
        Me.dgvEmpleados.StandardTab = True
        Me.dgvEmpleados.TabIndex = 1
        '
        'dgvTerminales
        '
        Me.dgvTerminales.AccessibleDescription = "dgvTerminales"
        Me.dgvTerminales.AllowUserToAddRows = False
        Me.dgvTerminales.AllowUserToDeleteRows = False
        Me.dgvTerminales.AllowUserToOrderColumns = True
        Me.dgvTerminales.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvTerminales.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvTerminales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTerminales.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvTerminales.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvTerminales.ColumnHeadersHeight = 17
        Me.dgvTerminales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTerminales.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvTerminales.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTerminales.EnableHeadersVisualStyles = False
        Me.dgvTerminales.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvTerminales.Location = New System.Drawing.Point(8, 68)
        Me.dgvTerminales.MultiSelect = False
        Me.dgvTerminales.Name = "dgvTerminales"
        Me.dgvTerminales.ReadOnly = True
        Me.dgvTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvTerminales.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminales.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvTerminales.RowHeadersVisible = False
        Me.dgvTerminales.RowHeadersWidth = 20
        Me.dgvTerminales.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvTerminales.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.RowTemplate.Height = 17
        Me.dgvTerminales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTerminales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.Size = New System.Drawing.Size(260, 463)
        Me.dgvTerminales.StandardTab = True
        Me.dgvTerminales.TabIndex = 172
        '
        'StatusTerminales_ZK
        '
        Me.StatusTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumeroDeTerminales, Me.ToolStripStatusLabel3, Me.tsslMensaje})
        Me.StatusTerminales_ZK.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusTerminales_ZK.Location = New System.Drawing.Point(0, 538)
        Me.StatusTerminales_ZK.Name = "StatusTerminales_ZK"
        Me.StatusTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusTerminales_ZK.Size = New System.Drawing.Size(741, 20)
        Me.StatusTerminales_ZK.SizingGrip = False
        Me.StatusTerminales_ZK.TabIndex = 175
        Me.StatusTerminales_ZK.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(70, 15)
        Me.ToolStripStatusLabel2.Text = "Terminales:"
        '
        'tsslNumeroDeTerminales
        '
        Me.tsslNumeroDeTerminales.Name = "tsslNumeroDeTerminales"
        Me.tsslNumeroDeTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumeroDeTerminales.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeTerminales.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel3.Text = "  "
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = "  "
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbEliminar, Me.ToolStripSeparator3, Me.tsbSolicitarHabilitacion, Me.ToolStripSeparator7, Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbReinstalarDriver, Me.ToolStripSeparator4, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(741, 25)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 174
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = CType(resources.GetObject("tsbNuevo.Image"), System.Drawing.Image)
        Me.tsbNuevo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(62, 22)
        Me.tsbNuevo.Text = "&Nuevo"
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = CType(resources.GetObject("tsbModificar.Image"), System.Drawing.Image)
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(78, 22)
        Me.tsbModificar.Text = "&Modificar"
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = CType(resources.GetObject("tsbEliminar.Image"), System.Drawing.Image)
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(70, 22)
        Me.tsbEliminar.Text = "&Eliminar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSolicitarHabilitacion
        '
        Me.tsbSolicitarHabilitacion.Image = My.Resources.Resources.email_solicitar
        Me.tsbSolicitarHabilitacion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSolicitarHabilitacion.Name = "tsbSolicitarHabilitacion"
        Me.tsbSolicitarHabilitacion.Size = New System.Drawing.Size(134, 22)
        Me.tsbSolicitarHabilitacion.Text = "&Solic. Habilitación"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = "&Grabar"
        Me.tsbGrabar.ToolTipText = "Ctrl + i"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 22)
        Me.tsbCancelar.Text = "&Cancelar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbReinstalarDriver
        '
        Me.tsbReinstalarDriver.Image = My.Resources.Resources.drive_disk
        Me.tsbReinstalarDriver.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReinstalarDriver.Name = "tsbReinstalarDriver"
        Me.tsbReinstalarDriver.Size = New System.Drawing.Size(111, 22)
        Me.tsbReinstalarDriver.Text = "Reins. Driver ZK"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ay&uda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Sali&r"
        Me.tsbSalir.ToolTipText = "Esc"
        '
        'FrmZKAdmonTerminalesComedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(741, 558)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblBackDGV)
        Me.Controls.Add(Me.tcTerminalesAdmon)
        Me.Controls.Add(Me.dgvTerminales)
        Me.Controls.Add(Me.StatusTerminales_ZK)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMantenimientoTerminales_V2"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Catálogo de Terminales de Checador ZK"
        Me.tcTerminalesAdmon.ResumeLayout(False)
        Me.tpPrincipal.ResumeLayout(False)
        Me.gbComunicacion.ResumeLayout(False)
        Me.gbComunicacion.PerformLayout()
        Me.gbTerminales.ResumeLayout(False)
        Me.gbTerminales.PerformLayout()
        Me.tpHabilitacion.ResumeLayout(False)
        Me.tpHabilitacion.PerformLayout()
        CType(Me.pbHabilitacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpEmpleados.ResumeLayout(False)
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusTerminales_ZK.ResumeLayout(False)
        Me.StatusTerminales_ZK.PerformLayout()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tcTerminalesAdmon As System.Windows.Forms.TabControl
    Friend WithEvents tpPrincipal As System.Windows.Forms.TabPage
    Friend WithEvents gbComunicacion As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtIP_Publica As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnProbarConexion As System.Windows.Forms.Button
    Friend WithEvents txtLlaveCOMM As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPuerto As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl_IP_Rate As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents gbTerminales As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cmbUsoTerminal As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTerminal As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tpHabilitacion As System.Windows.Forms.TabPage
    Friend WithEvents btnVerificarCodigo As System.Windows.Forms.Button
    Friend WithEvents lblInformacionDeHabilitacion As System.Windows.Forms.Label
    Friend WithEvents txtCodigoHabilitacion As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tpEmpleados As System.Windows.Forms.TabPage
    Friend WithEvents EmployeeCountLabel As System.Windows.Forms.Label
    Friend WithEvents dgvEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents btnExtraerDesdeTerminal As System.Windows.Forms.Button
    Friend WithEvents pbHabilitacion As System.Windows.Forms.PictureBox
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents AuthStatusLabel As System.Windows.Forms.Label
    Public WithEvents dgvTerminales As System.Windows.Forms.DataGridView
    Friend WithEvents StatusTerminales_ZK As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeTerminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripTerminales_ZK As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSolicitarHabilitacion As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbReinstalarDriver As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtNumeroDispositivo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblBackDGV As System.Windows.Forms.Label
    Friend WithEvents txtAlgoritmoFacial As System.Windows.Forms.TextBox
    Friend WithEvents txtAlgoritmoDactilar As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroSerie As Windows.Forms.TextBox
    Friend WithEvents txtModelo As Windows.Forms.TextBox
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents Label18 As Windows.Forms.Label
    Friend WithEvents cmbConexion As Windows.Forms.ComboBox
    Friend WithEvents txtIP As Windows.Forms.TextBox
    Friend WithEvents cmbPuerto As Windows.Forms.ComboBox
End Class
End Namespace
