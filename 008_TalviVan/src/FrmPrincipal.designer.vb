Namespace TalviVan
Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
		Me._components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrincipal))
		Me.MenuPrincipal = New System.Windows.Forms.MenuStrip()
		Me.ppalSistemaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.RegistrarTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.CambioDeUsuarioTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.sepConfigurarSistemaTSMI = New System.Windows.Forms.ToolStripSeparator()
		Me.ControlDeUsuariosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
		Me.ConfigurarSistemaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
		Me.SalirSistemaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
		Me.ppalEmpresaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.SeleccionarEmpresaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.sepSeleccionarEmpresaTSMI = New System.Windows.Forms.ToolStripSeparator()
		Me.UtileríasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.TransferirEmpresaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripSeparator()
		Me.RespaldarEmpresaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.RecuperarRespaldoEmpresaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripSeparator()
		Me.EliminarHorariosHistTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.MantenimientoBDDTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator()
		Me.InformacionDeLaEmpresaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ppalCatálogosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.EmpleadosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.RegistroPatronalTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.AreasTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.CentroDeCostosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.DepartamentosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.PuestosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.TurnosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.TiposDePeríodoTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.PeríodosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ConceptosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.TiposDeIncidenciaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.TiposDeAcumuladoTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ControlDeVacacionesTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.IncapacidadesNominas = New System.Windows.Forms.ToolStripMenuItem()
		Me.sepImportacion = New System.Windows.Forms.ToolStripSeparator()
		Me.ImportacionTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ExportaciónDeIncidenciasconfigurarTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ConfigurarEstructuraTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ppalProcesosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.HuellasTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.sepHuellasTSMI = New System.Windows.Forms.ToolStripSeparator()
		Me.HorariosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolStripMenuItem_CambioHorarioAutomatizado = New System.Windows.Forms.ToolStripMenuItem()
		Me.sepHorariosTSMI = New System.Windows.Forms.ToolStripSeparator()
		Me.InterfazTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.sepInterfazTSMI = New System.Windows.Forms.ToolStripSeparator()
		Me.DíasInhábilesTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.sepDíasInhábilesTSMI = New System.Windows.Forms.ToolStripSeparator()
		Me.NotificacionesTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
		Me.DescansosRotativosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
		Me.PermutaDeHorariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
		Me.EventosManualesTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.AsistenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
		Me.AsistenciasManualesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ImportarAsistenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
		Me.tsmConsultaInasistencia = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.FaltasManualesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ImportarFaltasManualesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
		Me.PermisosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ConsultaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ImportarPermisosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
		Me.TerminalesTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.TerminalesAdministracionTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
		Me.SincronizarEmpleadosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
		Me.ExtraerHuellasDigitalesTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
		Me.TerminalesExtraccionTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.DesdeTerminalesTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
		Me.DesdeMemoriaUSBTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.AsistenciasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ComedorToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
		Me.SincronizarHoraFechaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.RecalcularEventosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripSeparator()
		Me.PáginaWebTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.tsmiCatReportes = New System.Windows.Forms.ToolStripMenuItem()
		Me.MódulosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RelojTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.sepRelojChecadorTSMI = New System.Windows.Forms.ToolStripSeparator()
		Me.MonitoreadorTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ppalTimbradoTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ComedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.HorariosComedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
		Me.IntegraciónComedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
		Me.TerminalesComedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AdministracionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
		Me.Registro = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
		Me.tsExtrae = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
		Me.ExtraerAsistenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.tsDesdeTerminales = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
		Me.DesdeMemoriaUSBToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
		Me.tslFechaHora = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
		Me.AsistenciasManualesComedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.tslConsultaasistencias = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
		Me.tslAsistenciasManuales = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
		Me.tlsComedor_Reportes = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
		Me.RecalculoDeEventosComedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
		Me.TerminalesComedorNUBEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AdministraciónNUBEComedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ExtraerAsistenciasNUBEComedorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.NubeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AdministraciónTerminalesNubeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ExtracciónDeAsistenciasNubeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.MovilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.TerminalesMovilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AdministracionTerminalesMovilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ExtraccionAsistenciasMovilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
		Me.VisorEvidenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
		Me.IntegracionEmpleadosMovilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolStripMenuItem_EnlaceChecadorWeb = New System.Windows.Forms.ToolStripMenuItem()
		Me.RegistrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ppalAyudaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.AyudaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
		Me.BuscarActualizacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.BuscarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ActivarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.NovedadesTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
		Me.ContratoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.VerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.DescargarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AcercaDeTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.MenuBotones = New System.Windows.Forms.MenuStrip()
		Me.btnPaginaWebTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.btnEmpresaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.btnHuellaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.btnHorarioTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.btnRecalcularTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.btnInterfazTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.btnTerminalesTSMI = New System.Windows.Forms.ToolStripDropDownButton()
		Me.btnTerminalesAdministracionTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
		Me.btnSincronizarEmpleadosTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
		Me.btnExtraerHuellasDigitalesTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
		Me.btnTerminalesExtraccionTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.btnDesdeTerminalesTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
		Me.btnDesdeMemoriaUSBTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.AsistenciasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ComedorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
		Me.btnSincronizarHoraFechaTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.btnSalirTSMI = New System.Windows.Forms.ToolStripMenuItem()
		Me.StatusPrincipal = New System.Windows.Forms.StatusStrip()
		Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.tsslServidor = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.tsslNombreUsuario = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
		Me.tsslDemo = New System.Windows.Forms.ToolStripStatusLabel()
		Me.tsslMensajeDemo = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.licTipo = New System.Windows.Forms.ToolStripStatusLabel()
		Me.TsslModoDesarrollo = New System.Windows.Forms.ToolStripStatusLabel()
		Me.Tssl_DiasRestantesLicenciaNube = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ttPrincipal = New System.Windows.Forms.ToolTip(Me._components)
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.PictureBox_WebNuevaVersion = New System.Windows.Forms.PictureBox()
		Me.PicturePrincipal = New System.Windows.Forms.PictureBox()
		Me.MenuPrincipal.SuspendLayout()
		Me.MenuBotones.SuspendLayout()
		Me.StatusPrincipal.SuspendLayout()
		Me.Panel1.SuspendLayout()
		CType(Me.PictureBox_WebNuevaVersion, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PicturePrincipal, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MenuPrincipal
		'
		Me.MenuPrincipal.BackColor = System.Drawing.SystemColors.Control
		Me.MenuPrincipal.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.MenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ppalSistemaTSMI, Me.ppalEmpresaTSMI, Me.ppalCatálogosTSMI, Me.ppalProcesosTSMI, Me.tsmiCatReportes, Me.MódulosToolStripMenuItem, Me.ppalTimbradoTSMI, Me.ComedorToolStripMenuItem, Me.NubeToolStripMenuItem, Me.MovilToolStripMenuItem, Me.RegistrosToolStripMenuItem, Me.ppalAyudaTSMI})
		Me.MenuPrincipal.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
		Me.MenuPrincipal.Location = New System.Drawing.Point(0, 0)
		Me.MenuPrincipal.Name = "MenuPrincipal"
		Me.MenuPrincipal.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
		Me.MenuPrincipal.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
		Me.MenuPrincipal.Size = New System.Drawing.Size(1323, 28)
		Me.MenuPrincipal.TabIndex = 5
		'
		'ppalSistemaTSMI
		'
		Me.ppalSistemaTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrarTSMI, Me.CambioDeUsuarioTSMI, Me.sepConfigurarSistemaTSMI, Me.ControlDeUsuariosTSMI, Me.ToolStripMenuItem13, Me.ConfigurarSistemaToolStripMenuItem, Me.ToolStripMenuItem23, Me.SalirSistemaTSMI, Me.ToolStripSeparator21})
		Me.ppalSistemaTSMI.Name = "ppalSistemaTSMI"
		Me.ppalSistemaTSMI.Size = New System.Drawing.Size(75, 24)
		Me.ppalSistemaTSMI.Text = "&Sistema"
		'
		'RegistrarTSMI
		'
		Me.RegistrarTSMI.Image = My.Resources.Resources.star
		Me.RegistrarTSMI.Name = "RegistrarTSMI"
		Me.RegistrarTSMI.Size = New System.Drawing.Size(220, 26)
		Me.RegistrarTSMI.Text = "&Registrar copia del sistema."
		'
		'CambioDeUsuarioTSMI
		'
		Me.CambioDeUsuarioTSMI.Image = My.Resources.Resources.user
		Me.CambioDeUsuarioTSMI.Name = "CambioDeUsuarioTSMI"
		Me.CambioDeUsuarioTSMI.Size = New System.Drawing.Size(220, 26)
		Me.CambioDeUsuarioTSMI.Text = "Cambio de &Usuario."
		'
		'sepConfigurarSistemaTSMI
		'
		Me.sepConfigurarSistemaTSMI.Name = "sepConfigurarSistemaTSMI"
		Me.sepConfigurarSistemaTSMI.Size = New System.Drawing.Size(217, 6)
		'
		'ControlDeUsuariosTSMI
		'
		Me.ControlDeUsuariosTSMI.Image = My.Resources.Resources.folder_user
		Me.ControlDeUsuariosTSMI.Name = "ControlDeUsuariosTSMI"
		Me.ControlDeUsuariosTSMI.Size = New System.Drawing.Size(220, 26)
		Me.ControlDeUsuariosTSMI.Text = "Control de Usuarios"
		'
		'ToolStripMenuItem13
		'
		Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
		Me.ToolStripMenuItem13.Size = New System.Drawing.Size(217, 6)
		'
		'ConfigurarSistemaToolStripMenuItem
		'
		Me.ConfigurarSistemaToolStripMenuItem.Image = My.Resources.Resources.cog
		Me.ConfigurarSistemaToolStripMenuItem.Name = "ConfigurarSistemaToolStripMenuItem"
		Me.ConfigurarSistemaToolStripMenuItem.Size = New System.Drawing.Size(220, 26)
		Me.ConfigurarSistemaToolStripMenuItem.Text = "&Configurar Sistema"
		'
		'ToolStripMenuItem23
		'
		Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
		Me.ToolStripMenuItem23.Size = New System.Drawing.Size(217, 6)
		'
		'SalirSistemaTSMI
		'
		Me.SalirSistemaTSMI.Image = My.Resources.Resources.door_out
		Me.SalirSistemaTSMI.Name = "SalirSistemaTSMI"
		Me.SalirSistemaTSMI.Size = New System.Drawing.Size(220, 26)
		Me.SalirSistemaTSMI.Text = "Salir del Sistema"
		'
		'ToolStripSeparator21
		'
		Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
		Me.ToolStripSeparator21.Size = New System.Drawing.Size(217, 6)
		'
		'ppalEmpresaTSMI
		'
		Me.ppalEmpresaTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionarEmpresaTSMI, Me.sepSeleccionarEmpresaTSMI, Me.UtileríasToolStripMenuItem, Me.ToolStripMenuItem24, Me.InformacionDeLaEmpresaTSMI})
		Me.ppalEmpresaTSMI.Name = "ppalEmpresaTSMI"
		Me.ppalEmpresaTSMI.Size = New System.Drawing.Size(80, 24)
		Me.ppalEmpresaTSMI.Text = "Empresa"
		Me.ppalEmpresaTSMI.ToolTipText = "Definir características de la empresa."
		'
		'SeleccionarEmpresaTSMI
		'
		Me.SeleccionarEmpresaTSMI.Image = My.Resources.Resources.building
		Me.SeleccionarEmpresaTSMI.Name = "SeleccionarEmpresaTSMI"
		Me.SeleccionarEmpresaTSMI.Size = New System.Drawing.Size(224, 26)
		Me.SeleccionarEmpresaTSMI.Text = "Seleccionar Empresa"
		'
		'sepSeleccionarEmpresaTSMI
		'
		Me.sepSeleccionarEmpresaTSMI.Name = "sepSeleccionarEmpresaTSMI"
		Me.sepSeleccionarEmpresaTSMI.Size = New System.Drawing.Size(221, 6)
		'
		'UtileríasToolStripMenuItem
		'
		Me.UtileríasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransferirEmpresaTSMI, Me.ToolStripMenuItem26, Me.RespaldarEmpresaTSMI, Me.RecuperarRespaldoEmpresaTSMI, Me.ToolStripMenuItem27, Me.EliminarHorariosHistTSMI, Me.MantenimientoBDDTSMI})
		Me.UtileríasToolStripMenuItem.Image = My.Resources.Resources.tag
		Me.UtileríasToolStripMenuItem.Name = "UtileríasToolStripMenuItem"
		Me.UtileríasToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
		Me.UtileríasToolStripMenuItem.Text = "Utilerías"
		'
		'TransferirEmpresaTSMI
		'
		Me.TransferirEmpresaTSMI.Image = My.Resources.Resources.building_go
		Me.TransferirEmpresaTSMI.Name = "TransferirEmpresaTSMI"
		Me.TransferirEmpresaTSMI.Size = New System.Drawing.Size(271, 26)
		Me.TransferirEmpresaTSMI.Text = "Transferir Empresa"
		'
		'ToolStripMenuItem26
		'
		Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
		Me.ToolStripMenuItem26.Size = New System.Drawing.Size(268, 6)
		'
		'RespaldarEmpresaTSMI
		'
		Me.RespaldarEmpresaTSMI.Image = My.Resources.Resources.disk_download
		Me.RespaldarEmpresaTSMI.Name = "RespaldarEmpresaTSMI"
		Me.RespaldarEmpresaTSMI.Size = New System.Drawing.Size(271, 26)
		Me.RespaldarEmpresaTSMI.Text = "Respaldar y Recuperar Empresa"
		'
		'RecuperarRespaldoEmpresaTSMI
		'
		Me.RecuperarRespaldoEmpresaTSMI.Image = My.Resources.Resources.disk_upload
		Me.RecuperarRespaldoEmpresaTSMI.Name = "RecuperarRespaldoEmpresaTSMI"
		Me.RecuperarRespaldoEmpresaTSMI.Size = New System.Drawing.Size(271, 26)
		Me.RecuperarRespaldoEmpresaTSMI.Text = "Recuperar Empresa"
		'
		'ToolStripMenuItem27
		'
		Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
		Me.ToolStripMenuItem27.Size = New System.Drawing.Size(268, 6)
		'
		'EliminarHorariosHistTSMI
		'
		Me.EliminarHorariosHistTSMI.Image = My.Resources.Resources.clock_red
		Me.EliminarHorariosHistTSMI.Name = "EliminarHorariosHistTSMI"
		Me.EliminarHorariosHistTSMI.Size = New System.Drawing.Size(271, 26)
		Me.EliminarHorariosHistTSMI.Text = "Eliminar Horarios Historicos"
		'
		'MantenimientoBDDTSMI
		'
		Me.MantenimientoBDDTSMI.Image = My.Resources.Resources.database_delete
		Me.MantenimientoBDDTSMI.Name = "MantenimientoBDDTSMI"
		Me.MantenimientoBDDTSMI.Size = New System.Drawing.Size(271, 26)
		Me.MantenimientoBDDTSMI.Text = "Mantenimiento de la Base de Datos"
		'
		'ToolStripMenuItem24
		'
		Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
		Me.ToolStripMenuItem24.Size = New System.Drawing.Size(221, 6)
		'
		'InformacionDeLaEmpresaTSMI
		'
		Me.InformacionDeLaEmpresaTSMI.Image = My.Resources.Resources.information
		Me.InformacionDeLaEmpresaTSMI.Name = "InformacionDeLaEmpresaTSMI"
		Me.InformacionDeLaEmpresaTSMI.Size = New System.Drawing.Size(224, 26)
		Me.InformacionDeLaEmpresaTSMI.Text = "Información De La Empresa"
		'
		'ppalCatálogosTSMI
		'
		Me.ppalCatálogosTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmpleadosTSMI, Me.RegistroPatronalTSMI, Me.AreasTSMI, Me.CentroDeCostosTSMI, Me.DepartamentosTSMI, Me.PuestosTSMI, Me.TurnosTSMI, Me.TiposDePeríodoTSMI, Me.PeríodosTSMI, Me.ConceptosTSMI, Me.TiposDeIncidenciaTSMI, Me.TiposDeAcumuladoTSMI, Me.ControlDeVacacionesTSMI, Me.IncapacidadesNominas, Me.sepImportacion, Me.ImportacionTSMI, Me.ExportaciónDeIncidenciasconfigurarTSMI})
		Me.ppalCatálogosTSMI.Name = "ppalCatálogosTSMI"
		Me.ppalCatálogosTSMI.Size = New System.Drawing.Size(188, 24)
		Me.ppalCatálogosTSMI.Text = "&Catálogos de la Nómina"
		Me.ppalCatálogosTSMI.ToolTipText = "Catálogos de los datos generales de la nómina."
		'
		'EmpleadosTSMI
		'
		Me.EmpleadosTSMI.Name = "EmpleadosTSMI"
		Me.EmpleadosTSMI.Size = New System.Drawing.Size(269, 26)
		Me.EmpleadosTSMI.Text = "Empleados"
		'
		'RegistroPatronalTSMI
		'
		Me.RegistroPatronalTSMI.Name = "RegistroPatronalTSMI"
		Me.RegistroPatronalTSMI.Size = New System.Drawing.Size(269, 26)
		Me.RegistroPatronalTSMI.Text = "Registro Patronal"
		'
		'AreasTSMI
		'
		Me.AreasTSMI.Name = "AreasTSMI"
		Me.AreasTSMI.Size = New System.Drawing.Size(269, 26)
		Me.AreasTSMI.Text = "Areas"
		'
		'CentroDeCostosTSMI
		'
		Me.CentroDeCostosTSMI.Name = "CentroDeCostosTSMI"
		Me.CentroDeCostosTSMI.Size = New System.Drawing.Size(269, 26)
		Me.CentroDeCostosTSMI.Text = "Centro De Costos"
		'
		'DepartamentosTSMI
		'
		Me.DepartamentosTSMI.Name = "DepartamentosTSMI"
		Me.DepartamentosTSMI.Size = New System.Drawing.Size(269, 26)
		Me.DepartamentosTSMI.Text = "Departamentos"
		'
		'PuestosTSMI
		'
		Me.PuestosTSMI.Name = "PuestosTSMI"
		Me.PuestosTSMI.Size = New System.Drawing.Size(269, 26)
		Me.PuestosTSMI.Text = "Puestos"
		'
		'TurnosTSMI
		'
		Me.TurnosTSMI.Name = "TurnosTSMI"
		Me.TurnosTSMI.Size = New System.Drawing.Size(269, 26)
		Me.TurnosTSMI.Text = "Turnos"
		'
		'TiposDePeríodoTSMI
		'
		Me.TiposDePeríodoTSMI.Name = "TiposDePeríodoTSMI"
		Me.TiposDePeríodoTSMI.Size = New System.Drawing.Size(269, 26)
		Me.TiposDePeríodoTSMI.Text = "Tipos de Período"
		'
		'PeríodosTSMI
		'
		Me.PeríodosTSMI.Name = "PeríodosTSMI"
		Me.PeríodosTSMI.Size = New System.Drawing.Size(269, 26)
		Me.PeríodosTSMI.Text = "Períodos"
		'
		'ConceptosTSMI
		'
		Me.ConceptosTSMI.Name = "ConceptosTSMI"
		Me.ConceptosTSMI.Size = New System.Drawing.Size(269, 26)
		Me.ConceptosTSMI.Text = "Conceptos"
		'
		'TiposDeIncidenciaTSMI
		'
		Me.TiposDeIncidenciaTSMI.Name = "TiposDeIncidenciaTSMI"
		Me.TiposDeIncidenciaTSMI.Size = New System.Drawing.Size(269, 26)
		Me.TiposDeIncidenciaTSMI.Text = "Tipos de Incidencia"
		'
		'TiposDeAcumuladoTSMI
		'
		Me.TiposDeAcumuladoTSMI.Name = "TiposDeAcumuladoTSMI"
		Me.TiposDeAcumuladoTSMI.Size = New System.Drawing.Size(269, 26)
		Me.TiposDeAcumuladoTSMI.Text = "Tipos de Acumulado"
		'
		'ControlDeVacacionesTSMI
		'
		Me.ControlDeVacacionesTSMI.Name = "ControlDeVacacionesTSMI"
		Me.ControlDeVacacionesTSMI.Size = New System.Drawing.Size(269, 26)
		Me.ControlDeVacacionesTSMI.Text = "Control de Vacaciones"
		'
		'IncapacidadesNominas
		'
		Me.IncapacidadesNominas.Name = "IncapacidadesNominas"
		Me.IncapacidadesNominas.Size = New System.Drawing.Size(269, 26)
		Me.IncapacidadesNominas.Text = "Incapacidades"
		'
		'sepImportacion
		'
		Me.sepImportacion.Name = "sepImportacion"
		Me.sepImportacion.Size = New System.Drawing.Size(266, 6)
		'
		'ImportacionTSMI
		'
		Me.ImportacionTSMI.Name = "ImportacionTSMI"
		Me.ImportacionTSMI.Size = New System.Drawing.Size(269, 26)
		Me.ImportacionTSMI.Text = "Importación"
		'
		'ExportaciónDeIncidenciasconfigurarTSMI
		'
		Me.ExportaciónDeIncidenciasconfigurarTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurarEstructuraTSMI})
		Me.ExportaciónDeIncidenciasconfigurarTSMI.Name = "ExportaciónDeIncidenciasconfigurarTSMI"
		Me.ExportaciónDeIncidenciasconfigurarTSMI.Size = New System.Drawing.Size(269, 26)
		Me.ExportaciónDeIncidenciasconfigurarTSMI.Text = "Exportación de Incidencias"
		'
		'ConfigurarEstructuraTSMI
		'
		Me.ConfigurarEstructuraTSMI.Name = "ConfigurarEstructuraTSMI"
		Me.ConfigurarEstructuraTSMI.Size = New System.Drawing.Size(231, 26)
		Me.ConfigurarEstructuraTSMI.Text = "Configurar Estructura"
		'
		'ppalProcesosTSMI
		'
		Me.ppalProcesosTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HuellasTSMI, Me.sepHuellasTSMI, Me.HorariosTSMI, Me.ToolStripSeparator19, Me.ToolStripMenuItem_CambioHorarioAutomatizado, Me.sepHorariosTSMI, Me.InterfazTSMI, Me.sepInterfazTSMI, Me.DíasInhábilesTSMI, Me.sepDíasInhábilesTSMI, Me.NotificacionesTSMI, Me.ToolStripMenuItem1, Me.DescansosRotativosTSMI, Me.ToolStripSeparator4, Me.PermutaDeHorariosToolStripMenuItem, Me.ToolStripMenuItem7, Me.EventosManualesTSMI, Me.ToolStripMenuItem2, Me.PermisosTSMI, Me.ToolStripMenuItem4, Me.TerminalesTSMI, Me.ToolStripSeparator3, Me.RecalcularEventosTSMI, Me.ToolStripMenuItem25, Me.PáginaWebTSMI})
		Me.ppalProcesosTSMI.Name = "ppalProcesosTSMI"
		Me.ppalProcesosTSMI.Size = New System.Drawing.Size(81, 24)
		Me.ppalProcesosTSMI.Text = "&Procesos"
		'
		'HuellasTSMI
		'
		Me.HuellasTSMI.Image = My.Resources.Resources.vcard
		Me.HuellasTSMI.Name = "HuellasTSMI"
		Me.HuellasTSMI.Size = New System.Drawing.Size(280, 26)
		Me.HuellasTSMI.Text = "Huellas digitales"
		'
		'sepHuellasTSMI
		'
		Me.sepHuellasTSMI.Name = "sepHuellasTSMI"
		Me.sepHuellasTSMI.Size = New System.Drawing.Size(277, 6)
		'
		'HorariosTSMI
		'
		Me.HorariosTSMI.Image = My.Resources.Resources.clock
		Me.HorariosTSMI.Name = "HorariosTSMI"
		Me.HorariosTSMI.Size = New System.Drawing.Size(280, 26)
		Me.HorariosTSMI.Text = "Horarios"
		'
		'ToolStripSeparator19
		'
		Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
		Me.ToolStripSeparator19.Size = New System.Drawing.Size(277, 6)
		'
		'ToolStripMenuItem_CambioHorarioAutomatizado
		'
		Me.ToolStripMenuItem_CambioHorarioAutomatizado.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ToolStripMenuItem_CambioHorarioAutomatizado.Image = My.Resources.Resources.arrow_down
		Me.ToolStripMenuItem_CambioHorarioAutomatizado.Name = "ToolStripMenuItem_CambioHorarioAutomatizado"
		Me.ToolStripMenuItem_CambioHorarioAutomatizado.Size = New System.Drawing.Size(280, 26)
		Me.ToolStripMenuItem_CambioHorarioAutomatizado.Text = "Descargar Cambio Horario"
		'
		'sepHorariosTSMI
		'
		Me.sepHorariosTSMI.Name = "sepHorariosTSMI"
		Me.sepHorariosTSMI.Size = New System.Drawing.Size(277, 6)
		'
		'InterfazTSMI
		'
		Me.InterfazTSMI.Image = My.Resources.Resources.Interfaz
		Me.InterfazTSMI.Name = "InterfazTSMI"
		Me.InterfazTSMI.Size = New System.Drawing.Size(280, 26)
		Me.InterfazTSMI.Text = "Interfaz de Relojes"
		'
		'sepInterfazTSMI
		'
		Me.sepInterfazTSMI.Name = "sepInterfazTSMI"
		Me.sepInterfazTSMI.Size = New System.Drawing.Size(277, 6)
		'
		'DíasInhábilesTSMI
		'
		Me.DíasInhábilesTSMI.Image = My.Resources.Resources.rainbow
		Me.DíasInhábilesTSMI.Name = "DíasInhábilesTSMI"
		Me.DíasInhábilesTSMI.Size = New System.Drawing.Size(280, 26)
		Me.DíasInhábilesTSMI.Text = "Días Inhábiles"
		'
		'sepDíasInhábilesTSMI
		'
		Me.sepDíasInhábilesTSMI.Name = "sepDíasInhábilesTSMI"
		Me.sepDíasInhábilesTSMI.Size = New System.Drawing.Size(277, 6)
		'
		'NotificacionesTSMI
		'
		Me.NotificacionesTSMI.Image = My.Resources.Resources.book_open
		Me.NotificacionesTSMI.Name = "NotificacionesTSMI"
		Me.NotificacionesTSMI.Size = New System.Drawing.Size(280, 26)
		Me.NotificacionesTSMI.Text = "Notificaciones"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(277, 6)
		'
		'DescansosRotativosTSMI
		'
		Me.DescansosRotativosTSMI.Image = My.Resources.Resources.chart_line
		Me.DescansosRotativosTSMI.Name = "DescansosRotativosTSMI"
		Me.DescansosRotativosTSMI.Size = New System.Drawing.Size(280, 26)
		Me.DescansosRotativosTSMI.Text = "Descansos Rotativos"
		'
		'ToolStripSeparator4
		'
		Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
		Me.ToolStripSeparator4.Size = New System.Drawing.Size(277, 6)
		'
		'PermutaDeHorariosToolStripMenuItem
		'
		Me.PermutaDeHorariosToolStripMenuItem.Image = My.Resources.Resources.group_go
		Me.PermutaDeHorariosToolStripMenuItem.Name = "PermutaDeHorariosToolStripMenuItem"
		Me.PermutaDeHorariosToolStripMenuItem.Size = New System.Drawing.Size(280, 26)
		Me.PermutaDeHorariosToolStripMenuItem.Text = "Permuta de Horarios"
		'
		'ToolStripMenuItem7
		'
		Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
		Me.ToolStripMenuItem7.Size = New System.Drawing.Size(277, 6)
		'
		'EventosManualesTSMI
		'
		Me.EventosManualesTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsistenciasToolStripMenuItem, Me.ToolStripSeparator22, Me.AsistenciasManualesToolStripMenuItem, Me.ImportarAsistenciasToolStripMenuItem, Me.ToolStripSeparator24, Me.tsmConsultaInasistencia, Me.ToolStripSeparator1, Me.FaltasManualesToolStripMenuItem, Me.ImportarFaltasManualesToolStripMenuItem})
		Me.EventosManualesTSMI.Image = My.Resources.Resources.book
		Me.EventosManualesTSMI.Name = "EventosManualesTSMI"
		Me.EventosManualesTSMI.Size = New System.Drawing.Size(280, 26)
		Me.EventosManualesTSMI.Text = "Eventos Manuales"
		'
		'AsistenciasToolStripMenuItem
		'
		Me.AsistenciasToolStripMenuItem.Image = My.Resources.Resources.book_open
		Me.AsistenciasToolStripMenuItem.Name = "AsistenciasToolStripMenuItem"
		Me.AsistenciasToolStripMenuItem.Size = New System.Drawing.Size(291, 26)
		Me.AsistenciasToolStripMenuItem.Text = "Permisos Con Goce"
		'
		'ToolStripSeparator22
		'
		Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
		Me.ToolStripSeparator22.Size = New System.Drawing.Size(288, 6)
		'
		'AsistenciasManualesToolStripMenuItem
		'
		Me.AsistenciasManualesToolStripMenuItem.Image = My.Resources.Resources.book_edit
		Me.AsistenciasManualesToolStripMenuItem.Name = "AsistenciasManualesToolStripMenuItem"
		Me.AsistenciasManualesToolStripMenuItem.Size = New System.Drawing.Size(291, 26)
		Me.AsistenciasManualesToolStripMenuItem.Text = "Asistencias Manuales"
		'
		'ImportarAsistenciasToolStripMenuItem
		'
		Me.ImportarAsistenciasToolStripMenuItem.Image = My.Resources.Resources.arrow_down
		Me.ImportarAsistenciasToolStripMenuItem.Name = "ImportarAsistenciasToolStripMenuItem"
		Me.ImportarAsistenciasToolStripMenuItem.Size = New System.Drawing.Size(291, 26)
		Me.ImportarAsistenciasToolStripMenuItem.Text = "Importación Asistencias Manuales"
		'
		'ToolStripSeparator24
		'
		Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
		Me.ToolStripSeparator24.Size = New System.Drawing.Size(288, 6)
		'
		'tsmConsultaInasistencia
		'
		Me.tsmConsultaInasistencia.Image = My.Resources.Resources.book_open
		Me.tsmConsultaInasistencia.Name = "tsmConsultaInasistencia"
		Me.tsmConsultaInasistencia.Size = New System.Drawing.Size(291, 26)
		Me.tsmConsultaInasistencia.Text = "Consulta de eventos"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(288, 6)
		'
		'FaltasManualesToolStripMenuItem
		'
		Me.FaltasManualesToolStripMenuItem.Image = My.Resources.Resources.book_edit
		Me.FaltasManualesToolStripMenuItem.Name = "FaltasManualesToolStripMenuItem"
		Me.FaltasManualesToolStripMenuItem.Size = New System.Drawing.Size(291, 26)
		Me.FaltasManualesToolStripMenuItem.Text = "Faltas Manuales"
		'
		'ImportarFaltasManualesToolStripMenuItem
		'
		Me.ImportarFaltasManualesToolStripMenuItem.Image = My.Resources.Resources.arrow_down
		Me.ImportarFaltasManualesToolStripMenuItem.Name = "ImportarFaltasManualesToolStripMenuItem"
		Me.ImportarFaltasManualesToolStripMenuItem.Size = New System.Drawing.Size(291, 26)
		Me.ImportarFaltasManualesToolStripMenuItem.Text = "Importación faltas manuales"
		'
		'ToolStripMenuItem2
		'
		Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
		Me.ToolStripMenuItem2.Size = New System.Drawing.Size(277, 6)
		'
		'PermisosTSMI
		'
		Me.PermisosTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultaToolStripMenuItem, Me.ImportarPermisosToolStripMenuItem})
		Me.PermisosTSMI.Image = My.Resources.Resources.hourglass
		Me.PermisosTSMI.Name = "PermisosTSMI"
		Me.PermisosTSMI.Size = New System.Drawing.Size(280, 26)
		Me.PermisosTSMI.Text = "Riesgos de Trabajo"
		'
		'ConsultaToolStripMenuItem
		'
		Me.ConsultaToolStripMenuItem.Image = My.Resources.Resources.zoom
		Me.ConsultaToolStripMenuItem.Name = "ConsultaToolStripMenuItem"
		Me.ConsultaToolStripMenuItem.Size = New System.Drawing.Size(212, 26)
		Me.ConsultaToolStripMenuItem.Text = "Consulta"
		'
		'ImportarPermisosToolStripMenuItem
		'
		Me.ImportarPermisosToolStripMenuItem.Image = My.Resources.Resources.arrow_down
		Me.ImportarPermisosToolStripMenuItem.Name = "ImportarPermisosToolStripMenuItem"
		Me.ImportarPermisosToolStripMenuItem.Size = New System.Drawing.Size(212, 26)
		Me.ImportarPermisosToolStripMenuItem.Text = "Importar Permisos"
		'
		'ToolStripMenuItem4
		'
		Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
		Me.ToolStripMenuItem4.Size = New System.Drawing.Size(277, 6)
		'
		'TerminalesTSMI
		'
		Me.TerminalesTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TerminalesAdministracionTSMI, Me.ToolStripMenuItem8, Me.SincronizarEmpleadosTSMI, Me.ToolStripMenuItem19, Me.ExtraerHuellasDigitalesTSMI, Me.ToolStripMenuItem10, Me.TerminalesExtraccionTSMI, Me.ToolStripMenuItem11, Me.SincronizarHoraFechaTSMI})
		Me.TerminalesTSMI.Image = My.Resources.Resources.transmit_blue
		Me.TerminalesTSMI.Name = "TerminalesTSMI"
		Me.TerminalesTSMI.Size = New System.Drawing.Size(280, 26)
		Me.TerminalesTSMI.Text = "Integración con Relojes"
		'
		'TerminalesAdministracionTSMI
		'
		Me.TerminalesAdministracionTSMI.Image = My.Resources.Resources.application_view_gallery
		Me.TerminalesAdministracionTSMI.Name = "TerminalesAdministracionTSMI"
		Me.TerminalesAdministracionTSMI.Size = New System.Drawing.Size(363, 26)
		Me.TerminalesAdministracionTSMI.Text = "Administración de relojes"
		'
		'ToolStripMenuItem8
		'
		Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
		Me.ToolStripMenuItem8.Size = New System.Drawing.Size(360, 6)
		'
		'SincronizarEmpleadosTSMI
		'
		Me.SincronizarEmpleadosTSMI.Image = My.Resources.Resources.user_suit
		Me.SincronizarEmpleadosTSMI.Name = "SincronizarEmpleadosTSMI"
		Me.SincronizarEmpleadosTSMI.Size = New System.Drawing.Size(363, 26)
		Me.SincronizarEmpleadosTSMI.Text = "Enviar Usuarios a Relojes o Checadores"
		Me.SincronizarEmpleadosTSMI.ToolTipText = "Sincronizar Empleados"
		'
		'ToolStripMenuItem19
		'
		Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
		Me.ToolStripMenuItem19.Size = New System.Drawing.Size(360, 6)
		'
		'ExtraerHuellasDigitalesTSMI
		'
		Me.ExtraerHuellasDigitalesTSMI.Image = My.Resources.Resources.thumb_up
		Me.ExtraerHuellasDigitalesTSMI.Name = "ExtraerHuellasDigitalesTSMI"
		Me.ExtraerHuellasDigitalesTSMI.Size = New System.Drawing.Size(363, 26)
		Me.ExtraerHuellasDigitalesTSMI.Text = "Enviar Huellas a Checadores o Relojes"
		Me.ExtraerHuellasDigitalesTSMI.ToolTipText = "Extraer Huellas digitales."
		'
		'ToolStripMenuItem10
		'
		Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
		Me.ToolStripMenuItem10.Size = New System.Drawing.Size(360, 6)
		'
		'TerminalesExtraccionTSMI
		'
		Me.TerminalesExtraccionTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesdeTerminalesTSMI, Me.ToolStripMenuItem15, Me.DesdeMemoriaUSBTSMI})
		Me.TerminalesExtraccionTSMI.Image = My.Resources.Resources.application_get
		Me.TerminalesExtraccionTSMI.Name = "TerminalesExtraccionTSMI"
		Me.TerminalesExtraccionTSMI.Size = New System.Drawing.Size(363, 26)
		Me.TerminalesExtraccionTSMI.Text = "Extracción de Asistencias y Comedor"
		'
		'DesdeTerminalesTSMI
		'
		Me.DesdeTerminalesTSMI.Image = My.Resources.Resources.arrow_join
		Me.DesdeTerminalesTSMI.Name = "DesdeTerminalesTSMI"
		Me.DesdeTerminalesTSMI.Size = New System.Drawing.Size(244, 26)
		Me.DesdeTerminalesTSMI.Text = "Desde la Red"
		'
		'ToolStripMenuItem15
		'
		Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
		Me.ToolStripMenuItem15.Size = New System.Drawing.Size(241, 6)
		'
		'DesdeMemoriaUSBTSMI
		'
		Me.DesdeMemoriaUSBTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsistenciasToolStripMenuItem2, Me.ComedorToolStripMenuItem2})
		Me.DesdeMemoriaUSBTSMI.Image = My.Resources.Resources.UsbGreen
		Me.DesdeMemoriaUSBTSMI.Name = "DesdeMemoriaUSBTSMI"
		Me.DesdeMemoriaUSBTSMI.Size = New System.Drawing.Size(244, 26)
		Me.DesdeMemoriaUSBTSMI.Text = "Desde Memoria USB"
		'
		'AsistenciasToolStripMenuItem2
		'
		Me.AsistenciasToolStripMenuItem2.Image = My.Resources.Resources.application
		Me.AsistenciasToolStripMenuItem2.Name = "AsistenciasToolStripMenuItem2"
		Me.AsistenciasToolStripMenuItem2.Size = New System.Drawing.Size(164, 26)
		Me.AsistenciasToolStripMenuItem2.Text = "Asistencias"
		'
		'ComedorToolStripMenuItem2
		'
		Me.ComedorToolStripMenuItem2.Image = My.Resources.Resources.comedor_ico
		Me.ComedorToolStripMenuItem2.Name = "ComedorToolStripMenuItem2"
		Me.ComedorToolStripMenuItem2.Size = New System.Drawing.Size(164, 26)
		Me.ComedorToolStripMenuItem2.Text = "Comedor"
		'
		'ToolStripMenuItem11
		'
		Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
		Me.ToolStripMenuItem11.Size = New System.Drawing.Size(360, 6)
		'
		'SincronizarHoraFechaTSMI
		'
		Me.SincronizarHoraFechaTSMI.Image = My.Resources.Resources.time
		Me.SincronizarHoraFechaTSMI.Name = "SincronizarHoraFechaTSMI"
		Me.SincronizarHoraFechaTSMI.Size = New System.Drawing.Size(363, 26)
		Me.SincronizarHoraFechaTSMI.Text = "Sincronizar Hora-Fecha"
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(277, 6)
		'
		'RecalcularEventosTSMI
		'
		Me.RecalcularEventosTSMI.Image = My.Resources.Resources.table_refresh
		Me.RecalcularEventosTSMI.Name = "RecalcularEventosTSMI"
		Me.RecalcularEventosTSMI.Size = New System.Drawing.Size(280, 26)
		Me.RecalcularEventosTSMI.Text = "Recalcular Eventos"
		'
		'ToolStripMenuItem25
		'
		Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
		Me.ToolStripMenuItem25.Size = New System.Drawing.Size(277, 6)
		'
		'PáginaWebTSMI
		'
		Me.PáginaWebTSMI.Image = My.Resources.Resources.house
		Me.PáginaWebTSMI.Name = "PáginaWebTSMI"
		Me.PáginaWebTSMI.Size = New System.Drawing.Size(280, 26)
		Me.PáginaWebTSMI.Text = "Página Web"
		Me.PáginaWebTSMI.Visible = False
		'
		'tsmiCatReportes
		'
		Me.tsmiCatReportes.Name = "tsmiCatReportes"
		Me.tsmiCatReportes.Size = New System.Drawing.Size(82, 24)
		Me.tsmiCatReportes.Text = "&Reportes"
		'
		'MódulosToolStripMenuItem
		'
		Me.MódulosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RelojTSMI, Me.sepRelojChecadorTSMI, Me.MonitoreadorTSMI})
		Me.MódulosToolStripMenuItem.Name = "MódulosToolStripMenuItem"
		Me.MódulosToolStripMenuItem.Size = New System.Drawing.Size(160, 24)
		Me.MódulosToolStripMenuItem.Text = "Módulos del sistema"
		Me.MódulosToolStripMenuItem.Visible = False
		'
		'RelojTSMI
		'
		Me.RelojTSMI.Image = My.Resources.Resources.Checador_16
		Me.RelojTSMI.Name = "RelojTSMI"
		Me.RelojTSMI.Size = New System.Drawing.Size(120, 26)
		Me.RelojTSMI.Text = "Reloj"
		Me.RelojTSMI.ToolTipText = "Ejecuta el Reloj Checador para tomar huellas digitales."
		Me.RelojTSMI.Visible = False
		'
		'sepRelojChecadorTSMI
		'
		Me.sepRelojChecadorTSMI.Name = "sepRelojChecadorTSMI"
		Me.sepRelojChecadorTSMI.Size = New System.Drawing.Size(117, 6)
		'
		'MonitoreadorTSMI
		'
		Me.MonitoreadorTSMI.Image = My.Resources.Resources.TempoMonitoreo
		Me.MonitoreadorTSMI.Name = "MonitoreadorTSMI"
		Me.MonitoreadorTSMI.Size = New System.Drawing.Size(120, 26)
		Me.MonitoreadorTSMI.Text = "Monitor"
		'
		'ppalTimbradoTSMI
		'
		Me.ppalTimbradoTSMI.Name = "ppalTimbradoTSMI"
		Me.ppalTimbradoTSMI.Size = New System.Drawing.Size(88, 24)
		Me.ppalTimbradoTSMI.Text = "Timbrado"
		Me.ppalTimbradoTSMI.Visible = False
		'
		'ComedorToolStripMenuItem
		'
		Me.ComedorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HorariosComedorToolStripMenuItem, Me.ToolStripSeparator5, Me.IntegraciónComedorToolStripMenuItem, Me.ToolStripSeparator6, Me.TerminalesComedorToolStripMenuItem, Me.ToolStripSeparator7, Me.AsistenciasManualesComedorToolStripMenuItem, Me.ToolStripSeparator15, Me.tlsComedor_Reportes, Me.ToolStripSeparator23, Me.RecalculoDeEventosComedorToolStripMenuItem, Me.ToolStripSeparator14, Me.TerminalesComedorNUBEToolStripMenuItem})
		Me.ComedorToolStripMenuItem.Name = "ComedorToolStripMenuItem"
		Me.ComedorToolStripMenuItem.Size = New System.Drawing.Size(85, 24)
		Me.ComedorToolStripMenuItem.Text = "Comedor"
		'
		'HorariosComedorToolStripMenuItem
		'
		Me.HorariosComedorToolStripMenuItem.Image = My.Resources.Resources.comedor_ico
		Me.HorariosComedorToolStripMenuItem.Name = "HorariosComedorToolStripMenuItem"
		Me.HorariosComedorToolStripMenuItem.Size = New System.Drawing.Size(313, 26)
		Me.HorariosComedorToolStripMenuItem.Text = "Horarios de Comedor"
		'
		'ToolStripSeparator5
		'
		Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
		Me.ToolStripSeparator5.Size = New System.Drawing.Size(310, 6)
		'
		'IntegraciónComedorToolStripMenuItem
		'
		Me.IntegraciónComedorToolStripMenuItem.Image = My.Resources.Resources.group
		Me.IntegraciónComedorToolStripMenuItem.Name = "IntegraciónComedorToolStripMenuItem"
		Me.IntegraciónComedorToolStripMenuItem.Size = New System.Drawing.Size(313, 26)
		Me.IntegraciónComedorToolStripMenuItem.Text = "Configura Comedor a Empleados"
		'
		'ToolStripSeparator6
		'
		Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
		Me.ToolStripSeparator6.Size = New System.Drawing.Size(310, 6)
		'
		'TerminalesComedorToolStripMenuItem
		'
		Me.TerminalesComedorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdministracionToolStripMenuItem, Me.ToolStripSeparator9, Me.Registro, Me.ToolStripSeparator10, Me.tsExtrae, Me.ToolStripSeparator11, Me.ExtraerAsistenciasToolStripMenuItem, Me.ToolStripSeparator12, Me.tslFechaHora})
		Me.TerminalesComedorToolStripMenuItem.Image = My.Resources.Resources.tcpip
		Me.TerminalesComedorToolStripMenuItem.Name = "TerminalesComedorToolStripMenuItem"
		Me.TerminalesComedorToolStripMenuItem.Size = New System.Drawing.Size(313, 26)
		Me.TerminalesComedorToolStripMenuItem.Text = "Integración Con Terminales"
		'
		'AdministracionToolStripMenuItem
		'
		Me.AdministracionToolStripMenuItem.Image = My.Resources.Resources.application_view_gallery
		Me.AdministracionToolStripMenuItem.Name = "AdministracionToolStripMenuItem"
		Me.AdministracionToolStripMenuItem.Size = New System.Drawing.Size(363, 26)
		Me.AdministracionToolStripMenuItem.Text = "Administración de terminales"
		'
		'ToolStripSeparator9
		'
		Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
		Me.ToolStripSeparator9.Size = New System.Drawing.Size(360, 6)
		'
		'Registro
		'
		Me.Registro.Image = My.Resources.Resources.user_suit
		Me.Registro.Name = "Registro"
		Me.Registro.Size = New System.Drawing.Size(363, 26)
		Me.Registro.Text = "Enviar Empleados a comedor"
		Me.Registro.ToolTipText = "Registrar y Eliminar Empleados Terminales"
		'
		'ToolStripSeparator10
		'
		Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
		Me.ToolStripSeparator10.Size = New System.Drawing.Size(360, 6)
		'
		'tsExtrae
		'
		Me.tsExtrae.Image = My.Resources.Resources.thumb_up
		Me.tsExtrae.Name = "tsExtrae"
		Me.tsExtrae.Size = New System.Drawing.Size(363, 26)
		Me.tsExtrae.Text = "Enviar Huellas a comedor"
		Me.tsExtrae.ToolTipText = "Extraer Huellas Digitales en terminales checadores de comedor"
		'
		'ToolStripSeparator11
		'
		Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
		Me.ToolStripSeparator11.Size = New System.Drawing.Size(360, 6)
		'
		'ExtraerAsistenciasToolStripMenuItem
		'
		Me.ExtraerAsistenciasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsDesdeTerminales, Me.ToolStripSeparator13, Me.DesdeMemoriaUSBToolStripMenuItem1})
		Me.ExtraerAsistenciasToolStripMenuItem.Image = My.Resources.Resources.application_get
		Me.ExtraerAsistenciasToolStripMenuItem.Name = "ExtraerAsistenciasToolStripMenuItem"
		Me.ExtraerAsistenciasToolStripMenuItem.Size = New System.Drawing.Size(363, 26)
		Me.ExtraerAsistenciasToolStripMenuItem.Text = "Extraer Comedor"
		'
		'tsDesdeTerminales
		'
		Me.tsDesdeTerminales.Image = My.Resources.Resources.arrow_join
		Me.tsDesdeTerminales.Name = "tsDesdeTerminales"
		Me.tsDesdeTerminales.Size = New System.Drawing.Size(244, 26)
		Me.tsDesdeTerminales.Text = "Desde la red"
		'
		'ToolStripSeparator13
		'
		Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
		Me.ToolStripSeparator13.Size = New System.Drawing.Size(241, 6)
		'
		'DesdeMemoriaUSBToolStripMenuItem1
		'
		Me.DesdeMemoriaUSBToolStripMenuItem1.Image = My.Resources.Resources.UsbGreen
		Me.DesdeMemoriaUSBToolStripMenuItem1.Name = "DesdeMemoriaUSBToolStripMenuItem1"
		Me.DesdeMemoriaUSBToolStripMenuItem1.Size = New System.Drawing.Size(244, 26)
		Me.DesdeMemoriaUSBToolStripMenuItem1.Text = "Desde memoria USB"
		'
		'ToolStripSeparator12
		'
		Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
		Me.ToolStripSeparator12.Size = New System.Drawing.Size(360, 6)
		'
		'tslFechaHora
		'
		Me.tslFechaHora.Image = My.Resources.Resources.time
		Me.tslFechaHora.Name = "tslFechaHora"
		Me.tslFechaHora.Size = New System.Drawing.Size(363, 26)
		Me.tslFechaHora.Text = "Sincronizar Hora-Fecha"
		'
		'ToolStripSeparator7
		'
		Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
		Me.ToolStripSeparator7.Size = New System.Drawing.Size(310, 6)
		'
		'AsistenciasManualesComedorToolStripMenuItem
		'
		Me.AsistenciasManualesComedorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslConsultaasistencias, Me.ToolStripSeparator16, Me.tslAsistenciasManuales})
		Me.AsistenciasManualesComedorToolStripMenuItem.Image = My.Resources.Resources.book
		Me.AsistenciasManualesComedorToolStripMenuItem.Name = "AsistenciasManualesComedorToolStripMenuItem"
		Me.AsistenciasManualesComedorToolStripMenuItem.Size = New System.Drawing.Size(313, 26)
		Me.AsistenciasManualesComedorToolStripMenuItem.Text = "Consumos Manuales Comedor"
		'
		'tslConsultaasistencias
		'
		Me.tslConsultaasistencias.Image = My.Resources.Resources.book_open
		Me.tslConsultaasistencias.Name = "tslConsultaasistencias"
		Me.tslConsultaasistencias.Size = New System.Drawing.Size(246, 26)
		Me.tslConsultaasistencias.Text = "Consulta consumos"
		'
		'ToolStripSeparator16
		'
		Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
		Me.ToolStripSeparator16.Size = New System.Drawing.Size(243, 6)
		'
		'tslAsistenciasManuales
		'
		Me.tslAsistenciasManuales.Image = My.Resources.Resources.book_edit
		Me.tslAsistenciasManuales.Name = "tslAsistenciasManuales"
		Me.tslAsistenciasManuales.Size = New System.Drawing.Size(246, 26)
		Me.tslAsistenciasManuales.Text = "Asistencias Manuales"
		'
		'ToolStripSeparator15
		'
		Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
		Me.ToolStripSeparator15.Size = New System.Drawing.Size(310, 6)
		'
		'tlsComedor_Reportes
		'
		Me.tlsComedor_Reportes.Image = My.Resources.Resources.application_form_magnify
		Me.tlsComedor_Reportes.Name = "tlsComedor_Reportes"
		Me.tlsComedor_Reportes.Size = New System.Drawing.Size(313, 26)
		Me.tlsComedor_Reportes.Text = "Reportes Comedor"
		'
		'ToolStripSeparator23
		'
		Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
		Me.ToolStripSeparator23.Size = New System.Drawing.Size(310, 6)
		'
		'RecalculoDeEventosComedorToolStripMenuItem
		'
		Me.RecalculoDeEventosComedorToolStripMenuItem.Image = My.Resources.Resources.table_refresh
		Me.RecalculoDeEventosComedorToolStripMenuItem.Name = "RecalculoDeEventosComedorToolStripMenuItem"
		Me.RecalculoDeEventosComedorToolStripMenuItem.Size = New System.Drawing.Size(313, 26)
		Me.RecalculoDeEventosComedorToolStripMenuItem.Text = "Recalculo de consumos Comedor"
		'
		'ToolStripSeparator14
		'
		Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
		Me.ToolStripSeparator14.Size = New System.Drawing.Size(310, 6)
		'
		'TerminalesComedorNUBEToolStripMenuItem
		'
		Me.TerminalesComedorNUBEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdministraciónNUBEComedorToolStripMenuItem, Me.ExtraerAsistenciasNUBEComedorToolStripMenuItem1})
		Me.TerminalesComedorNUBEToolStripMenuItem.Image = My.Resources.Resources.transmit_blue
		Me.TerminalesComedorNUBEToolStripMenuItem.Name = "TerminalesComedorNUBEToolStripMenuItem"
		Me.TerminalesComedorNUBEToolStripMenuItem.Size = New System.Drawing.Size(313, 26)
		Me.TerminalesComedorNUBEToolStripMenuItem.Text = "Integración con  terminaleS NUBE"
		'
		'AdministraciónNUBEComedorToolStripMenuItem
		'
		Me.AdministraciónNUBEComedorToolStripMenuItem.Image = My.Resources.Resources.layout_add
		Me.AdministraciónNUBEComedorToolStripMenuItem.Name = "AdministraciónNUBEComedorToolStripMenuItem"
		Me.AdministraciónNUBEComedorToolStripMenuItem.Size = New System.Drawing.Size(214, 26)
		Me.AdministraciónNUBEComedorToolStripMenuItem.Text = "Administración"
		'
		'ExtraerAsistenciasNUBEComedorToolStripMenuItem1
		'
		Me.ExtraerAsistenciasNUBEComedorToolStripMenuItem1.Image = My.Resources.Resources.database_refresh
		Me.ExtraerAsistenciasNUBEComedorToolStripMenuItem1.Name = "ExtraerAsistenciasNUBEComedorToolStripMenuItem1"
		Me.ExtraerAsistenciasNUBEComedorToolStripMenuItem1.Size = New System.Drawing.Size(214, 26)
		Me.ExtraerAsistenciasNUBEComedorToolStripMenuItem1.Text = "Extraer Asistencias"
		'
		'NubeToolStripMenuItem
		'
		Me.NubeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdministraciónTerminalesNubeToolStripMenuItem, Me.ExtracciónDeAsistenciasNubeToolStripMenuItem, Me.EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem})
		Me.NubeToolStripMenuItem.Name = "NubeToolStripMenuItem"
		Me.NubeToolStripMenuItem.Size = New System.Drawing.Size(59, 24)
		Me.NubeToolStripMenuItem.Text = "WEB"
		'
		'AdministraciónTerminalesNubeToolStripMenuItem
		'
		Me.AdministraciónTerminalesNubeToolStripMenuItem.Image = My.Resources.Resources.application_view_gallery
		Me.AdministraciónTerminalesNubeToolStripMenuItem.Name = "AdministraciónTerminalesNubeToolStripMenuItem"
		Me.AdministraciónTerminalesNubeToolStripMenuItem.Size = New System.Drawing.Size(431, 26)
		Me.AdministraciónTerminalesNubeToolStripMenuItem.Text = "Administración de Terminales   checadores/comedor"
		'
		'ExtracciónDeAsistenciasNubeToolStripMenuItem
		'
		Me.ExtracciónDeAsistenciasNubeToolStripMenuItem.Image = My.Resources.Resources.application_get
		Me.ExtracciónDeAsistenciasNubeToolStripMenuItem.Name = "ExtracciónDeAsistenciasNubeToolStripMenuItem"
		Me.ExtracciónDeAsistenciasNubeToolStripMenuItem.Size = New System.Drawing.Size(431, 26)
		Me.ExtracciónDeAsistenciasNubeToolStripMenuItem.Text = "Extracción De Asistencias y Comedor"
		'
		'EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem
		'
		Me.EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem.Image = My.Resources.Resources.database_refresh
		Me.EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem.Name = "EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem"
		Me.EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem.Size = New System.Drawing.Size(431, 26)
		Me.EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem.Text = "Sincronización de Base de Datos"
		Me.EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
		'
		'MovilToolStripMenuItem
		'
		Me.MovilToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TerminalesMovilToolStripMenuItem, Me.ToolStripSeparator18, Me.IntegracionEmpleadosMovilToolStripMenuItem, Me.ToolStripSeparator20, Me.ToolStripMenuItem_EnlaceChecadorWeb})
		Me.MovilToolStripMenuItem.Name = "MovilToolStripMenuItem"
		Me.MovilToolStripMenuItem.Size = New System.Drawing.Size(104, 24)
		Me.MovilToolStripMenuItem.Text = "CHECADOR"
		'
		'TerminalesMovilToolStripMenuItem
		'
		Me.TerminalesMovilToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdministracionTerminalesMovilToolStripMenuItem, Me.ExtraccionAsistenciasMovilToolStripMenuItem, Me.ToolStripSeparator17, Me.VisorEvidenciasToolStripMenuItem})
		Me.TerminalesMovilToolStripMenuItem.Image = My.Resources.Resources.icono_cel_16x16
		Me.TerminalesMovilToolStripMenuItem.Name = "TerminalesMovilToolStripMenuItem"
		Me.TerminalesMovilToolStripMenuItem.Size = New System.Drawing.Size(301, 26)
		Me.TerminalesMovilToolStripMenuItem.Text = "Integración con Tu celular"
		'
		'AdministracionTerminalesMovilToolStripMenuItem
		'
		Me.AdministracionTerminalesMovilToolStripMenuItem.Image = My.Resources.Resources.application_view_gallery
		Me.AdministracionTerminalesMovilToolStripMenuItem.Name = "AdministracionTerminalesMovilToolStripMenuItem"
		Me.AdministracionTerminalesMovilToolStripMenuItem.Size = New System.Drawing.Size(251, 26)
		Me.AdministracionTerminalesMovilToolStripMenuItem.Text = "Administración de CHECADOR"
		'
		'ExtraccionAsistenciasMovilToolStripMenuItem
		'
		Me.ExtraccionAsistenciasMovilToolStripMenuItem.Image = My.Resources.Resources.application_get
		Me.ExtraccionAsistenciasMovilToolStripMenuItem.Name = "ExtraccionAsistenciasMovilToolStripMenuItem"
		Me.ExtraccionAsistenciasMovilToolStripMenuItem.Size = New System.Drawing.Size(251, 26)
		Me.ExtraccionAsistenciasMovilToolStripMenuItem.Text = "Extraccion Asistencias Móvil"
		'
		'ToolStripSeparator17
		'
		Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
		Me.ToolStripSeparator17.Size = New System.Drawing.Size(248, 6)
		'
		'VisorEvidenciasToolStripMenuItem
		'
		Me.VisorEvidenciasToolStripMenuItem.Image = My.Resources.Resources.zoom
		Me.VisorEvidenciasToolStripMenuItem.Name = "VisorEvidenciasToolStripMenuItem"
		Me.VisorEvidenciasToolStripMenuItem.Size = New System.Drawing.Size(251, 26)
		Me.VisorEvidenciasToolStripMenuItem.Text = "Visor de Evidencias"
		'
		'ToolStripSeparator18
		'
		Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
		Me.ToolStripSeparator18.Size = New System.Drawing.Size(298, 6)
		'
		'IntegracionEmpleadosMovilToolStripMenuItem
		'
		Me.IntegracionEmpleadosMovilToolStripMenuItem.Image = My.Resources.Resources.user1
		Me.IntegracionEmpleadosMovilToolStripMenuItem.Name = "IntegracionEmpleadosMovilToolStripMenuItem"
		Me.IntegracionEmpleadosMovilToolStripMenuItem.Size = New System.Drawing.Size(301, 26)
		Me.IntegracionEmpleadosMovilToolStripMenuItem.Text = "Integración empleados Móvil"
		'
		'ToolStripSeparator20
		'
		Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
		Me.ToolStripSeparator20.Size = New System.Drawing.Size(298, 6)
		'
		'ToolStripMenuItem_EnlaceChecadorWeb
		'
		Me.ToolStripMenuItem_EnlaceChecadorWeb.Image = My.Resources.Resources.world
		Me.ToolStripMenuItem_EnlaceChecadorWeb.Name = "ToolStripMenuItem_EnlaceChecadorWeb"
		Me.ToolStripMenuItem_EnlaceChecadorWeb.Size = New System.Drawing.Size(301, 26)
		Me.ToolStripMenuItem_EnlaceChecadorWeb.Text = "Enlace Checador Móvil (WEB)"
		'
		'RegistrosToolStripMenuItem
		'
		Me.RegistrosToolStripMenuItem.Name = "RegistrosToolStripMenuItem"
		Me.RegistrosToolStripMenuItem.Size = New System.Drawing.Size(84, 24)
		Me.RegistrosToolStripMenuItem.Text = "Registros"
		'
		'ppalAyudaTSMI
		'
		Me.ppalAyudaTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaTSMI, Me.ToolStripMenuItem3, Me.BuscarActualizacionesToolStripMenuItem, Me.ToolStripSeparator2, Me.NovedadesTSMI, Me.ToolStripMenuItem6, Me.ContratoToolStripMenuItem, Me.AcercaDeTSMI})
		Me.ppalAyudaTSMI.Name = "ppalAyudaTSMI"
		Me.ppalAyudaTSMI.Size = New System.Drawing.Size(65, 24)
		Me.ppalAyudaTSMI.Text = "Ayuda"
		Me.ppalAyudaTSMI.ToolTipText = "Sección de Ayuda del Sistema."
		'
		'AyudaTSMI
		'
		Me.AyudaTSMI.Image = My.Resources.Resources.help
		Me.AyudaTSMI.Name = "AyudaTSMI"
		Me.AyudaTSMI.Size = New System.Drawing.Size(195, 26)
		Me.AyudaTSMI.Text = "Ayuda"
		'
		'ToolStripMenuItem3
		'
		Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
		Me.ToolStripMenuItem3.Size = New System.Drawing.Size(192, 6)
		'
		'BuscarActualizacionesToolStripMenuItem
		'
		Me.BuscarActualizacionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuscarToolStripMenuItem, Me.ActivarToolStripMenuItem})
		Me.BuscarActualizacionesToolStripMenuItem.Image = My.Resources.Resources.agt_update_misc
		Me.BuscarActualizacionesToolStripMenuItem.Name = "BuscarActualizacionesToolStripMenuItem"
		Me.BuscarActualizacionesToolStripMenuItem.Size = New System.Drawing.Size(195, 26)
		Me.BuscarActualizacionesToolStripMenuItem.Text = "Actualización"
		'
		'BuscarToolStripMenuItem
		'
		Me.BuscarToolStripMenuItem.Enabled = False
		Me.BuscarToolStripMenuItem.Name = "BuscarToolStripMenuItem"
		Me.BuscarToolStripMenuItem.Size = New System.Drawing.Size(153, 26)
		Me.BuscarToolStripMenuItem.Text = "Buscar"
		Me.BuscarToolStripMenuItem.Visible = False
		'
		'ActivarToolStripMenuItem
		'
		Me.ActivarToolStripMenuItem.Name = "ActivarToolStripMenuItem"
		Me.ActivarToolStripMenuItem.Size = New System.Drawing.Size(153, 26)
		Me.ActivarToolStripMenuItem.Text = "Activar"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(192, 6)
		'
		'NovedadesTSMI
		'
		Me.NovedadesTSMI.Image = My.Resources.Resources.page
		Me.NovedadesTSMI.Name = "NovedadesTSMI"
		Me.NovedadesTSMI.Size = New System.Drawing.Size(195, 26)
		Me.NovedadesTSMI.Text = "Novedades"
		'
		'ToolStripMenuItem6
		'
		Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
		Me.ToolStripMenuItem6.Size = New System.Drawing.Size(192, 6)
		'
		'ContratoToolStripMenuItem
		'
		Me.ContratoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerToolStripMenuItem, Me.DescargarToolStripMenuItem})
		Me.ContratoToolStripMenuItem.Image = My.Resources.Resources.book_open
		Me.ContratoToolStripMenuItem.Name = "ContratoToolStripMenuItem"
		Me.ContratoToolStripMenuItem.Size = New System.Drawing.Size(195, 26)
		Me.ContratoToolStripMenuItem.Text = "Contrato"
		'
		'VerToolStripMenuItem
		'
		Me.VerToolStripMenuItem.Image = My.Resources.Resources.xmag
		Me.VerToolStripMenuItem.Name = "VerToolStripMenuItem"
		Me.VerToolStripMenuItem.Size = New System.Drawing.Size(159, 26)
		Me.VerToolStripMenuItem.Text = "Ver "
		'
		'DescargarToolStripMenuItem
		'
		Me.DescargarToolStripMenuItem.Image = My.Resources.Resources.agt_update_misc
		Me.DescargarToolStripMenuItem.Name = "DescargarToolStripMenuItem"
		Me.DescargarToolStripMenuItem.Size = New System.Drawing.Size(159, 26)
		Me.DescargarToolStripMenuItem.Text = "Descargar"
		'
		'AcercaDeTSMI
		'
		Me.AcercaDeTSMI.Image = My.Resources.Resources.wand
		Me.AcercaDeTSMI.Name = "AcercaDeTSMI"
		Me.AcercaDeTSMI.Size = New System.Drawing.Size(195, 26)
		Me.AcercaDeTSMI.Text = "Acerca De..."
		'
		'MenuBotones
		'
		Me.MenuBotones.BackColor = System.Drawing.Color.White
		Me.MenuBotones.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.MenuBotones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPaginaWebTSMI, Me.btnEmpresaTSMI, Me.btnHuellaTSMI, Me.btnHorarioTSMI, Me.btnRecalcularTSMI, Me.btnInterfazTSMI, Me.btnTerminalesTSMI, Me.btnSalirTSMI})
		Me.MenuBotones.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
		Me.MenuBotones.Location = New System.Drawing.Point(0, 28)
		Me.MenuBotones.Name = "MenuBotones"
		Me.MenuBotones.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
		Me.MenuBotones.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
		Me.MenuBotones.Size = New System.Drawing.Size(1323, 31)
		Me.MenuBotones.TabIndex = 9
		Me.MenuBotones.Text = "MenuStrip2"
		'
		'btnPaginaWebTSMI
		'
		Me.btnPaginaWebTSMI.Image = My.Resources.Resources.house
		Me.btnPaginaWebTSMI.Name = "btnPaginaWebTSMI"
		Me.btnPaginaWebTSMI.Size = New System.Drawing.Size(119, 27)
		Me.btnPaginaWebTSMI.Text = "Página Web"
		Me.btnPaginaWebTSMI.ToolTipText = "Visita nuestra página WEB aquí."
		'
		'btnEmpresaTSMI
		'
		Me.btnEmpresaTSMI.Image = My.Resources.Resources.building
		Me.btnEmpresaTSMI.Name = "btnEmpresaTSMI"
		Me.btnEmpresaTSMI.Size = New System.Drawing.Size(119, 27)
		Me.btnEmpresaTSMI.Text = "Empresa"
		Me.btnEmpresaTSMI.ToolTipText = "Definir características de la empresa"
		'
		'btnHuellaTSMI
		'
		Me.btnHuellaTSMI.Image = My.Resources.Resources.vcard
		Me.btnHuellaTSMI.Name = "btnHuellaTSMI"
		Me.btnHuellaTSMI.Size = New System.Drawing.Size(217, 27)
		Me.btnHuellaTSMI.Text = "Huellas Digitales - Tarjetas"
		Me.btnHuellaTSMI.ToolTipText = "Alta de nuevas huellas digitales"
		'
		'btnHorarioTSMI
		'
		Me.btnHorarioTSMI.Image = My.Resources.Resources.clock
		Me.btnHorarioTSMI.Name = "btnHorarioTSMI"
		Me.btnHorarioTSMI.Size = New System.Drawing.Size(100, 27)
		Me.btnHorarioTSMI.Text = "Horarios"
		Me.btnHorarioTSMI.ToolTipText = "Alta de horarios de trabajo"
		'
		'btnRecalcularTSMI
		'
		Me.btnRecalcularTSMI.Image = My.Resources.Resources.table_refresh
		Me.btnRecalcularTSMI.Name = "btnRecalcularTSMI"
		Me.btnRecalcularTSMI.Size = New System.Drawing.Size(166, 27)
		Me.btnRecalcularTSMI.Text = "Recalcular Eventos"
		Me.btnRecalcularTSMI.ToolTipText = "Recálculo de los eventos"
		'
		'btnInterfazTSMI
		'
		Me.btnInterfazTSMI.Image = My.Resources.Resources.Interfaz
		Me.btnInterfazTSMI.Name = "btnInterfazTSMI"
		Me.btnInterfazTSMI.Size = New System.Drawing.Size(93, 27)
		Me.btnInterfazTSMI.Text = "Interfaz"
		Me.btnInterfazTSMI.ToolTipText = "Configura tus dispositivos checadores o relojes"
		'
		'btnTerminalesTSMI
		'
		Me.btnTerminalesTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTerminalesAdministracionTSMI, Me.ToolStripMenuItem9, Me.btnSincronizarEmpleadosTSMI, Me.ToolStripMenuItem5, Me.btnExtraerHuellasDigitalesTSMI, Me.ToolStripMenuItem16, Me.btnTerminalesExtraccionTSMI, Me.ToolStripMenuItem18, Me.btnSincronizarHoraFechaTSMI})
		Me.btnTerminalesTSMI.Image = My.Resources.Resources.transmit_blue
		Me.btnTerminalesTSMI.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnTerminalesTSMI.Name = "btnTerminalesTSMI"
		Me.btnTerminalesTSMI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnTerminalesTSMI.Size = New System.Drawing.Size(114, 24)
		Me.btnTerminalesTSMI.Text = "Relojes"
		'
		'btnTerminalesAdministracionTSMI
		'
		Me.btnTerminalesAdministracionTSMI.AccessibleDescription = "Terminales"
		Me.btnTerminalesAdministracionTSMI.Image = My.Resources.Resources.application_view_gallery
		Me.btnTerminalesAdministracionTSMI.Name = "btnTerminalesAdministracionTSMI"
		Me.btnTerminalesAdministracionTSMI.Size = New System.Drawing.Size(363, 26)
		Me.btnTerminalesAdministracionTSMI.Text = "Administración de Relojes"
		'
		'ToolStripMenuItem9
		'
		Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
		Me.ToolStripMenuItem9.Size = New System.Drawing.Size(360, 6)
		'
		'btnSincronizarEmpleadosTSMI
		'
		Me.btnSincronizarEmpleadosTSMI.Image = My.Resources.Resources.user_suit
		Me.btnSincronizarEmpleadosTSMI.Name = "btnSincronizarEmpleadosTSMI"
		Me.btnSincronizarEmpleadosTSMI.Size = New System.Drawing.Size(363, 26)
		Me.btnSincronizarEmpleadosTSMI.Text = "Enviar usuarios a checador o relojes"
		Me.btnSincronizarEmpleadosTSMI.ToolTipText = "Sincronizar Empleados"
		'
		'ToolStripMenuItem5
		'
		Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
		Me.ToolStripMenuItem5.Size = New System.Drawing.Size(360, 6)
		'
		'btnExtraerHuellasDigitalesTSMI
		'
		Me.btnExtraerHuellasDigitalesTSMI.Image = My.Resources.Resources.thumb_up
		Me.btnExtraerHuellasDigitalesTSMI.Name = "btnExtraerHuellasDigitalesTSMI"
		Me.btnExtraerHuellasDigitalesTSMI.Size = New System.Drawing.Size(363, 26)
		Me.btnExtraerHuellasDigitalesTSMI.Text = "Enviar huellas a checador o relojes"
		Me.btnExtraerHuellasDigitalesTSMI.ToolTipText = "Extraer Huellas digitales"
		'
		'ToolStripMenuItem16
		'
		Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
		Me.ToolStripMenuItem16.Size = New System.Drawing.Size(360, 6)
		'
		'btnTerminalesExtraccionTSMI
		'
		Me.btnTerminalesExtraccionTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDesdeTerminalesTSMI, Me.ToolStripSeparator8, Me.btnDesdeMemoriaUSBTSMI})
		Me.btnTerminalesExtraccionTSMI.Image = My.Resources.Resources.application_get
		Me.btnTerminalesExtraccionTSMI.Name = "btnTerminalesExtraccionTSMI"
		Me.btnTerminalesExtraccionTSMI.Size = New System.Drawing.Size(363, 26)
		Me.btnTerminalesExtraccionTSMI.Text = "Extracción de Asistencia"
		'
		'btnDesdeTerminalesTSMI
		'
		Me.btnDesdeTerminalesTSMI.Image = My.Resources.Resources.arrow_join
		Me.btnDesdeTerminalesTSMI.Name = "btnDesdeTerminalesTSMI"
		Me.btnDesdeTerminalesTSMI.Size = New System.Drawing.Size(244, 26)
		Me.btnDesdeTerminalesTSMI.Text = "Desde la red"
		'
		'ToolStripSeparator8
		'
		Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
		Me.ToolStripSeparator8.Size = New System.Drawing.Size(241, 6)
		'
		'btnDesdeMemoriaUSBTSMI
		'
		Me.btnDesdeMemoriaUSBTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsistenciasToolStripMenuItem1, Me.ComedorToolStripMenuItem1})
		Me.btnDesdeMemoriaUSBTSMI.Image = My.Resources.Resources.UsbGreen
		Me.btnDesdeMemoriaUSBTSMI.Name = "btnDesdeMemoriaUSBTSMI"
		Me.btnDesdeMemoriaUSBTSMI.Size = New System.Drawing.Size(244, 26)
		Me.btnDesdeMemoriaUSBTSMI.Text = "Desde Memoria USB"
		'
		'AsistenciasToolStripMenuItem1
		'
		Me.AsistenciasToolStripMenuItem1.Image = My.Resources.Resources.application
		Me.AsistenciasToolStripMenuItem1.Name = "AsistenciasToolStripMenuItem1"
		Me.AsistenciasToolStripMenuItem1.Size = New System.Drawing.Size(164, 26)
		Me.AsistenciasToolStripMenuItem1.Text = "Asistencias"
		'
		'ComedorToolStripMenuItem1
		'
		Me.ComedorToolStripMenuItem1.Image = My.Resources.Resources.comedor_ico
		Me.ComedorToolStripMenuItem1.Name = "ComedorToolStripMenuItem1"
		Me.ComedorToolStripMenuItem1.Size = New System.Drawing.Size(164, 26)
		Me.ComedorToolStripMenuItem1.Text = "Comedor"
		'
		'ToolStripMenuItem18
		'
		Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
		Me.ToolStripMenuItem18.Size = New System.Drawing.Size(360, 6)
		'
		'btnSincronizarHoraFechaTSMI
		'
		Me.btnSincronizarHoraFechaTSMI.Image = My.Resources.Resources.time
		Me.btnSincronizarHoraFechaTSMI.Name = "btnSincronizarHoraFechaTSMI"
		Me.btnSincronizarHoraFechaTSMI.Size = New System.Drawing.Size(363, 26)
		Me.btnSincronizarHoraFechaTSMI.Text = "Sincronizar Hora - Fecha"
		'
		'btnSalirTSMI
		'
		Me.btnSalirTSMI.AutoToolTip = True
		Me.btnSalirTSMI.Image = My.Resources.Resources.door_out
		Me.btnSalirTSMI.Name = "btnSalirTSMI"
		Me.btnSalirTSMI.Size = New System.Drawing.Size(153, 27)
		Me.btnSalirTSMI.Text = "Salir del Sistema"
		Me.btnSalirTSMI.ToolTipText = "Salir del Sistema."
		'
		'StatusPrincipal
		'
		Me.StatusPrincipal.BackColor = System.Drawing.Color.LightSteelBlue
		Me.StatusPrincipal.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.StatusPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslServidor, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel1, Me.tsslNombreUsuario, Me.ToolStripStatusLabel6, Me.tsslMensaje, Me.tsslDemo, Me.tsslMensajeDemo, Me.ToolStripStatusLabel4, Me.licTipo, Me.TsslModoDesarrollo, Me.Tssl_DiasRestantesLicenciaNube})
		Me.StatusPrincipal.Location = New System.Drawing.Point(0, 789)
		Me.StatusPrincipal.Name = "StatusPrincipal"
		Me.StatusPrincipal.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
		Me.StatusPrincipal.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
		Me.StatusPrincipal.Size = New System.Drawing.Size(1323, 26)
		Me.StatusPrincipal.SizingGrip = False
		Me.StatusPrincipal.TabIndex = 11
		Me.StatusPrincipal.Text = "StatusStrip1"
		'
		'ToolStripStatusLabel2
		'
		Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
		Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(96, 20)
		Me.ToolStripStatusLabel2.Text = " Servidor:"
		'
		'tsslServidor
		'
		Me.tsslServidor.Name = "tsslServidor"
		Me.tsslServidor.Size = New System.Drawing.Size(18, 20)
		Me.tsslServidor.Text = "..."
		'
		'ToolStripStatusLabel3
		'
		Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
		Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(13, 20)
		Me.ToolStripStatusLabel3.Text = "|"
		'
		'ToolStripStatusLabel1
		'
		Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
		Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(62, 20)
		Me.ToolStripStatusLabel1.Text = " Usuario:"
		'
		'tsslNombreUsuario
		'
		Me.tsslNombreUsuario.Name = "tsslNombreUsuario"
		Me.tsslNombreUsuario.Size = New System.Drawing.Size(18, 20)
		Me.tsslNombreUsuario.Text = "..."
		'
		'ToolStripStatusLabel6
		'
		Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
		Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(13, 20)
		Me.ToolStripStatusLabel6.Text = "|"
		'
		'tsslMensaje
		'
		Me.tsslMensaje.Name = "tsslMensaje"
		Me.tsslMensaje.Size = New System.Drawing.Size(18, 20)
		Me.tsslMensaje.Text = "..."
		'
		'tsslDemo
		'
		Me.tsslDemo.Name = "tsslDemo"
		Me.tsslDemo.Size = New System.Drawing.Size(13, 20)
		Me.tsslDemo.Text = "|"
		'
		'tsslMensajeDemo
		'
		Me.tsslMensajeDemo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tsslMensajeDemo.ForeColor = System.Drawing.Color.Red
		Me.tsslMensajeDemo.Name = "tsslMensajeDemo"
		Me.tsslMensajeDemo.Size = New System.Drawing.Size(54, 20)
		Me.tsslMensajeDemo.Text = "Demo -"
		'
		'ToolStripStatusLabel4
		'
		Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
		Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(13, 20)
		Me.ToolStripStatusLabel4.Text = "|"
		'
		'licTipo
		'
		Me.licTipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
		Me.licTipo.ForeColor = System.Drawing.Color.Red
		Me.licTipo.Name = "licTipo"
		Me.licTipo.Size = New System.Drawing.Size(0, 20)
		'
		'TsslModoDesarrollo
		'
		Me.TsslModoDesarrollo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TsslModoDesarrollo.ForeColor = System.Drawing.Color.Red
		Me.TsslModoDesarrollo.Name = "TsslModoDesarrollo"
		Me.TsslModoDesarrollo.Size = New System.Drawing.Size(122, 20)
		Me.TsslModoDesarrollo.Text = "En desarrolllo -"
		'
		'Tssl_DiasRestantesLicenciaNube
		'
		Me.Tssl_DiasRestantesLicenciaNube.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Tssl_DiasRestantesLicenciaNube.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Tssl_DiasRestantesLicenciaNube.Name = "Tssl_DiasRestantesLicenciaNube"
		Me.Tssl_DiasRestantesLicenciaNube.Size = New System.Drawing.Size(863, 20)
		Me.Tssl_DiasRestantesLicenciaNube.Spring = True
		Me.Tssl_DiasRestantesLicenciaNube.Text = "licenciaNube"
		Me.Tssl_DiasRestantesLicenciaNube.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'ttPrincipal
		'
		Me.ttPrincipal.BackColor = System.Drawing.Color.Lavender
		Me.ttPrincipal.IsBalloon = True
		Me.ttPrincipal.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
		Me.ttPrincipal.ToolTipTitle = "TalviVan"
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.White
		Me.Panel1.Controls.Add(Me.PictureBox_WebNuevaVersion)
		Me.Panel1.Controls.Add(Me.PicturePrincipal)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(0, 59)
		Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(1323, 730)
		Me.Panel1.TabIndex = 13
		'
		'PictureBox_WebNuevaVersion
		'
		Me.PictureBox_WebNuevaVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox_WebNuevaVersion.Image = My.Resources.Resources.notificacion
		Me.PictureBox_WebNuevaVersion.Location = New System.Drawing.Point(908, 606)
		Me.PictureBox_WebNuevaVersion.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
		Me.PictureBox_WebNuevaVersion.Name = "PictureBox_WebNuevaVersion"
		Me.PictureBox_WebNuevaVersion.Size = New System.Drawing.Size(400, 111)
		Me.PictureBox_WebNuevaVersion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox_WebNuevaVersion.TabIndex = 4
		Me.PictureBox_WebNuevaVersion.TabStop = False
		Me.PictureBox_WebNuevaVersion.Visible = False
		'
		'PicturePrincipal
		'
		Me.PicturePrincipal.BackColor = System.Drawing.SystemColors.Control
		Me.PicturePrincipal.Dock = System.Windows.Forms.DockStyle.Fill
		Me.PicturePrincipal.Image = My.Resources.Resources.FONDO_TC_10
		Me.PicturePrincipal.InitialImage = My.Resources.Resources.FONDO_TEMPO_CONTOL_8_1
		Me.PicturePrincipal.Location = New System.Drawing.Point(0, 0)
		Me.PicturePrincipal.Margin = New System.Windows.Forms.Padding(4)
		Me.PicturePrincipal.Name = "PicturePrincipal"
		Me.PicturePrincipal.Padding = New System.Windows.Forms.Padding(7, 0, 7, 0)
		Me.PicturePrincipal.Size = New System.Drawing.Size(1323, 730)
		Me.PicturePrincipal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PicturePrincipal.TabIndex = 3
		Me.PicturePrincipal.TabStop = False
		'
		'FrmPrincipal
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.AutoSize = True
		Me.BackColor = System.Drawing.Color.White
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ClientSize = New System.Drawing.Size(1323, 815)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.StatusPrincipal)
		Me.Controls.Add(Me.MenuBotones)
		Me.Controls.Add(Me.MenuPrincipal)
		Me.DoubleBuffered = True
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.IsMdiContainer = True
		Me.KeyPreview = True
		Me.MainMenuStrip = Me.MenuPrincipal
		Me.Margin = New System.Windows.Forms.Padding(4)
		Me.Name = "FrmPrincipal"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Selnotor Benefit - TalviVan"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.MenuPrincipal.ResumeLayout(False)
		Me.MenuPrincipal.PerformLayout()
		Me.MenuBotones.ResumeLayout(False)
		Me.MenuBotones.PerformLayout()
		Me.StatusPrincipal.ResumeLayout(False)
		Me.StatusPrincipal.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		CType(Me.PictureBox_WebNuevaVersion, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PicturePrincipal, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
End Namespace
