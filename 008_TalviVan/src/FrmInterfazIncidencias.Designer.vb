Namespace TalviVan
Partial Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    'Component initializer generado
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
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusInterfaz = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeEmpleados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeEventos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslIncidenciasGenCal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeIncidencias = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeIncidenciasAplicadas = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.scEmpleados_EventosIncidencias = New System.Windows.Forms.SplitContainer()
        Me.lblPerfilRotActual = New System.Windows.Forms.Label()
        Me.lblPerfilRotativo = New System.Windows.Forms.Label()
        Me.dgvCopiar = New System.Windows.Forms.DataGridView()
        Me.Lbl_Leyenda_Frontal = New System.Windows.Forms.Label()
        Me.btnBusquedaCodigoF3 = New System.Windows.Forms.Button()
        Me.btnBusquedaPINF5 = New System.Windows.Forms.Button()
        Me.btnBusquedaNombreF4 = New System.Windows.Forms.Button()
        Me.lblDiasDeDesfase = New System.Windows.Forms.Label()
        Me.dgvInterfaz = New System.Windows.Forms.DataGridView()
        Me.scEventos_Incidencias = New System.Windows.Forms.SplitContainer()
        Me.scEventos = New System.Windows.Forms.SplitContainer()
        Me.lblEventos = New System.Windows.Forms.Label()
        Me.dgvEventosDelChecador = New System.Windows.Forms.DataGridView()
        Me.scIncidenciasSegunEventos = New System.Windows.Forms.SplitContainer()
        Me.lblIncidencias = New System.Windows.Forms.Label()
        Me.dgvIncidenciasSegunEventos = New System.Windows.Forms.DataGridView()
        Me.scInterfaz = New System.Windows.Forms.SplitContainer()
        Me.LblCentroCostos = New System.Windows.Forms.Label()
        Me.LblArea = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblPeriodoPasadoVigenteFuturo = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroEstado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroTipoEmpleado = New System.Windows.Forms.Label()
        Me.LblPuestoSeleccionado = New System.Windows.Forms.Label()
        Me.LblEstadoSeleccionado = New System.Windows.Forms.Label()
        Me.LblTipoEmpleadoSeleccionado = New System.Windows.Forms.Label()
        Me.LblDepartamentoSeleccionado = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroHorario = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroDepartamento = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroPuesto = New System.Windows.Forms.Label()
        Me.LblTiposDeHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.LblHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.LblTipoPeriodo = New System.Windows.Forms.Label()
        Me.LblEjercicio = New System.Windows.Forms.Label()
        Me.LblPeriodoLargo = New System.Windows.Forms.Label()
        Me.LblIdPeriodo = New System.Windows.Forms.Label()
        Me.LblDesde = New System.Windows.Forms.Label()
        Me.LblHasta = New System.Windows.Forms.Label()
        Me.LblNumeroPeriodo = New System.Windows.Forms.Label()
        Me.LblEtiquetaPeriodo = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolStripInterfaz = New System.Windows.Forms.ToolStrip()
        Me.tsbPeriodo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbExportar = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiExportarTxt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportarExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatosCONTPAQiNóminasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientoDYHPorPeriodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbEnviar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEnviarExt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsdbAcciones = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiBarraEstado_Recalcular = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiBarraEstado_DetallesInterfaz = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiBarraEstado_OrigenHorasExtras = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiCopiarAlPortapapeles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReacomodarIncidenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFiltro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPanel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbProyecciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepProyecciones = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbHorario = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.LblStatusIncidencia = New System.Windows.Forms.Label()
        Me.StatusInterfaz.SuspendLayout()
        CType(Me.scEmpleados_EventosIncidencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scEmpleados_EventosIncidencias.Panel1.SuspendLayout()
        Me.scEmpleados_EventosIncidencias.Panel2.SuspendLayout()
        Me.scEmpleados_EventosIncidencias.SuspendLayout()
        CType(Me.dgvCopiar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvInterfaz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scEventos_Incidencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scEventos_Incidencias.Panel1.SuspendLayout()
        Me.scEventos_Incidencias.Panel2.SuspendLayout()
        Me.scEventos_Incidencias.SuspendLayout()
        CType(Me.scEventos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scEventos.Panel1.SuspendLayout()
        Me.scEventos.Panel2.SuspendLayout()
        Me.scEventos.SuspendLayout()
        CType(Me.dgvEventosDelChecador, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scIncidenciasSegunEventos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scIncidenciasSegunEventos.Panel1.SuspendLayout()
        Me.scIncidenciasSegunEventos.Panel2.SuspendLayout()
        Me.scIncidenciasSegunEventos.SuspendLayout()
        CType(Me.dgvIncidenciasSegunEventos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scInterfaz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scInterfaz.Panel1.SuspendLayout()
        Me.scInterfaz.Panel2.SuspendLayout()
        Me.scInterfaz.SuspendLayout()
        Me.ToolStripInterfaz.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusInterfaz
        '
        Me.StatusInterfaz.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusInterfaz.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusInterfaz.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeEmpleados, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2, Me.tsslNumeroDeEventos, Me.ToolStripStatusLabel7, Me.tsslIncidenciasGenCal, Me.tsslNumeroDeIncidencias, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel6, Me.tsslNumeroDeIncidenciasAplicadas, Me.ToolStripStatusLabel9, Me.tsslMensaje})
        Me.StatusInterfaz.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusInterfaz.Location = New System.Drawing.Point(0, 594)
        Me.StatusInterfaz.Name = "StatusInterfaz"
        Me.StatusInterfaz.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusInterfaz.Size = New System.Drawing.Size(1013, 20)
        Me.StatusInterfaz.SizingGrip = False
        Me.StatusInterfaz.TabIndex = 144
        Me.StatusInterfaz.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(71, 15)
        Me.ToolStripStatusLabel1.Text = "Empleados:"
        '
        'tsslNumeroDeEmpleados
        '
        Me.tsslNumeroDeEmpleados.Name = "tsslNumeroDeEmpleados"
        Me.tsslNumeroDeEmpleados.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeEmpleados.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel3.Text = "/"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(51, 15)
        Me.ToolStripStatusLabel2.Text = "Eventos:"
        '
        'tsslNumeroDeEventos
        '
        Me.tsslNumeroDeEventos.Name = "tsslNumeroDeEventos"
        Me.tsslNumeroDeEventos.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeEventos.Text = "0"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel7.Text = "|"
        '
        'tsslIncidenciasGenCal
        '
        Me.tsslIncidenciasGenCal.Name = "tsslIncidenciasGenCal"
        Me.tsslIncidenciasGenCal.Size = New System.Drawing.Size(130, 15)
        Me.tsslIncidenciasGenCal.Text = "Incidencias Generadas:"
        '
        'tsslNumeroDeIncidencias
        '
        Me.tsslNumeroDeIncidencias.Name = "tsslNumeroDeIncidencias"
        Me.tsslNumeroDeIncidencias.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeIncidencias.Text = "0"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(124, 15)
        Me.ToolStripStatusLabel6.Text = "Incidencias Aplicadas:"
        '
        'tsslNumeroDeIncidenciasAplicadas
        '
        Me.tsslNumeroDeIncidenciasAplicadas.Name = "tsslNumeroDeIncidenciasAplicadas"
        Me.tsslNumeroDeIncidenciasAplicadas.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeIncidenciasAplicadas.Text = "0"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel9.Text = "|"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = "..."
        '
        'scEmpleados_EventosIncidencias
        '
        Me.scEmpleados_EventosIncidencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scEmpleados_EventosIncidencias.Location = New System.Drawing.Point(0, 0)
        Me.scEmpleados_EventosIncidencias.Name = "scEmpleados_EventosIncidencias"
        '
        'scEmpleados_EventosIncidencias.Panel1
        '
        Me.scEmpleados_EventosIncidencias.Panel1.BackColor = System.Drawing.Color.White
        Me.scEmpleados_EventosIncidencias.Panel1.Controls.Add(Me.lblPerfilRotActual)
        Me.scEmpleados_EventosIncidencias.Panel1.Controls.Add(Me.lblPerfilRotativo)
        Me.scEmpleados_EventosIncidencias.Panel1.Controls.Add(Me.dgvCopiar)
        Me.scEmpleados_EventosIncidencias.Panel1.Controls.Add(Me.Lbl_Leyenda_Frontal)
        Me.scEmpleados_EventosIncidencias.Panel1.Controls.Add(Me.btnBusquedaCodigoF3)
        Me.scEmpleados_EventosIncidencias.Panel1.Controls.Add(Me.btnBusquedaPINF5)
        Me.scEmpleados_EventosIncidencias.Panel1.Controls.Add(Me.btnBusquedaNombreF4)
        Me.scEmpleados_EventosIncidencias.Panel1.Controls.Add(Me.lblDiasDeDesfase)
        Me.scEmpleados_EventosIncidencias.Panel1.Controls.Add(Me.dgvInterfaz)
        Me.scEmpleados_EventosIncidencias.Panel1MinSize = 0
        '
        'scEmpleados_EventosIncidencias.Panel2
        '
        Me.scEmpleados_EventosIncidencias.Panel2.Controls.Add(Me.scEventos_Incidencias)
        Me.scEmpleados_EventosIncidencias.Panel2MinSize = 0
        Me.scEmpleados_EventosIncidencias.Size = New System.Drawing.Size(1013, 511)
        Me.scEmpleados_EventosIncidencias.SplitterDistance = 886
        Me.scEmpleados_EventosIncidencias.TabIndex = 0
        '
        'lblPerfilRotActual
        '
        Me.lblPerfilRotActual.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPerfilRotActual.AutoSize = True
        Me.lblPerfilRotActual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerfilRotActual.ForeColor = System.Drawing.Color.Navy
        Me.lblPerfilRotActual.Location = New System.Drawing.Point(458, 489)
        Me.lblPerfilRotActual.Name = "lblPerfilRotActual"
        Me.lblPerfilRotActual.Size = New System.Drawing.Size(158, 15)
        Me.lblPerfilRotActual.TabIndex = 197
        Me.lblPerfilRotActual.Text = "Perfil Rotativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblPerfilRotActual.Visible = False
        '
        'lblPerfilRotativo
        '
        Me.lblPerfilRotativo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPerfilRotativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerfilRotativo.ForeColor = System.Drawing.Color.Navy
        Me.lblPerfilRotativo.Location = New System.Drawing.Point(610, 489)
        Me.lblPerfilRotativo.Name = "lblPerfilRotativo"
        Me.lblPerfilRotativo.Size = New System.Drawing.Size(30, 15)
        Me.lblPerfilRotativo.TabIndex = 196
        Me.lblPerfilRotativo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPerfilRotativo.Visible = False
        '
        'dgvCopiar
        '
        Me.dgvCopiar.AccessibleDescription = "Tabla Temporal para Copia"
        Me.dgvCopiar.AllowUserToAddRows = False
        Me.dgvCopiar.AllowUserToDeleteRows = False
        Me.dgvCopiar.AllowUserToResizeColumns = False
        Me.dgvCopiar.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvCopiar.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCopiar.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvCopiar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvCopiar.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgvCopiar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCopiar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCopiar.ColumnHeadersHeight = 17
        Me.dgvCopiar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCopiar.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvCopiar.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvCopiar.Enabled = False
        Me.dgvCopiar.EnableHeadersVisualStyles = False
        Me.dgvCopiar.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvCopiar.Location = New System.Drawing.Point(579, 485)
        Me.dgvCopiar.Name = "dgvCopiar"
        Me.dgvCopiar.ReadOnly = True
        Me.dgvCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvCopiar.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCopiar.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvCopiar.RowHeadersVisible = False
        Me.dgvCopiar.RowHeadersWidth = 15
        Me.dgvCopiar.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvCopiar.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvCopiar.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvCopiar.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvCopiar.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvCopiar.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvCopiar.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvCopiar.RowTemplate.Height = 15
        Me.dgvCopiar.RowTemplate.ReadOnly = True
        Me.dgvCopiar.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCopiar.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvCopiar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCopiar.Size = New System.Drawing.Size(59, 23)
        Me.dgvCopiar.StandardTab = True
        Me.dgvCopiar.TabIndex = 195
        Me.dgvCopiar.Visible = False
        '
        'Lbl_Leyenda_Frontal
        '
        Me.Lbl_Leyenda_Frontal.BackColor = System.Drawing.Color.White
        Me.Lbl_Leyenda_Frontal.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_Leyenda_Frontal.Location = New System.Drawing.Point(12, 435)
        Me.Lbl_Leyenda_Frontal.Name = "Lbl_Leyenda_Frontal"
        Me.Lbl_Leyenda_Frontal.Size = New System.Drawing.Size(178, 36)
        Me.Lbl_Leyenda_Frontal.TabIndex = 0
        Me.Lbl_Leyenda_Frontal.Text = "Leyenda"
        Me.Lbl_Leyenda_Frontal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_Leyenda_Frontal.Visible = False
        '
        'btnBusquedaCodigoF3
        '
        Me.btnBusquedaCodigoF3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBusquedaCodigoF3.Enabled = False
        Me.btnBusquedaCodigoF3.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaCodigoF3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaCodigoF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaCodigoF3.Location = New System.Drawing.Point(644, 485)
        Me.btnBusquedaCodigoF3.Name = "btnBusquedaCodigoF3"
        Me.btnBusquedaCodigoF3.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaCodigoF3.TabIndex = 1
        Me.btnBusquedaCodigoF3.Text = "Codigo F3"
        Me.btnBusquedaCodigoF3.UseVisualStyleBackColor = False
        '
        'btnBusquedaPINF5
        '
        Me.btnBusquedaPINF5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBusquedaPINF5.Enabled = False
        Me.btnBusquedaPINF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPINF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaPINF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPINF5.Location = New System.Drawing.Point(810, 485)
        Me.btnBusquedaPINF5.Name = "btnBusquedaPINF5"
        Me.btnBusquedaPINF5.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaPINF5.TabIndex = 3
        Me.btnBusquedaPINF5.Text = "Pin F5"
        Me.btnBusquedaPINF5.UseVisualStyleBackColor = False
        '
        'btnBusquedaNombreF4
        '
        Me.btnBusquedaNombreF4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBusquedaNombreF4.Enabled = False
        Me.btnBusquedaNombreF4.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNombreF4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaNombreF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNombreF4.Location = New System.Drawing.Point(727, 485)
        Me.btnBusquedaNombreF4.Name = "btnBusquedaNombreF4"
        Me.btnBusquedaNombreF4.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaNombreF4.TabIndex = 2
        Me.btnBusquedaNombreF4.Text = "Nombre F4"
        Me.btnBusquedaNombreF4.UseVisualStyleBackColor = False
        '
        'lblDiasDeDesfase
        '
        Me.lblDiasDeDesfase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDiasDeDesfase.BackColor = System.Drawing.Color.White
        Me.lblDiasDeDesfase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiasDeDesfase.ForeColor = System.Drawing.Color.Purple
        Me.lblDiasDeDesfase.Location = New System.Drawing.Point(3, 489)
        Me.lblDiasDeDesfase.Name = "lblDiasDeDesfase"
        Me.lblDiasDeDesfase.Size = New System.Drawing.Size(457, 15)
        Me.lblDiasDeDesfase.TabIndex = 153
        Me.lblDiasDeDesfase.Text = "Para proceso de prenómina es posible."
        Me.lblDiasDeDesfase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvInterfaz
        '
        Me.dgvInterfaz.AllowUserToAddRows = False
        Me.dgvInterfaz.AllowUserToDeleteRows = False
        Me.dgvInterfaz.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvInterfaz.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvInterfaz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvInterfaz.BackgroundColor = System.Drawing.Color.White
        Me.dgvInterfaz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvInterfaz.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvInterfaz.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInterfaz.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvInterfaz.ColumnHeadersHeight = 34
        Me.dgvInterfaz.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvInterfaz.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvInterfaz.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvInterfaz.Enabled = False
        Me.dgvInterfaz.EnableHeadersVisualStyles = False
        Me.dgvInterfaz.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvInterfaz.Location = New System.Drawing.Point(0, 0)
        Me.dgvInterfaz.MultiSelect = False
        Me.dgvInterfaz.Name = "dgvInterfaz"
        Me.dgvInterfaz.ReadOnly = True
        Me.dgvInterfaz.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInterfaz.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvInterfaz.RowHeadersVisible = False
        Me.dgvInterfaz.RowHeadersWidth = 20
        Me.dgvInterfaz.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvInterfaz.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvInterfaz.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvInterfaz.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvInterfaz.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvInterfaz.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvInterfaz.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvInterfaz.RowTemplate.Height = 15
        Me.dgvInterfaz.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvInterfaz.Size = New System.Drawing.Size(886, 484)
        Me.dgvInterfaz.StandardTab = True
        Me.dgvInterfaz.TabIndex = 0
        '
        'scEventos_Incidencias
        '
        Me.scEventos_Incidencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scEventos_Incidencias.Location = New System.Drawing.Point(0, 0)
        Me.scEventos_Incidencias.Name = "scEventos_Incidencias"
        Me.scEventos_Incidencias.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scEventos_Incidencias.Panel1
        '
        Me.scEventos_Incidencias.Panel1.AutoScroll = True
        Me.scEventos_Incidencias.Panel1.Controls.Add(Me.scEventos)
        Me.scEventos_Incidencias.Panel1MinSize = 10
        '
        'scEventos_Incidencias.Panel2
        '
        Me.scEventos_Incidencias.Panel2.AutoScroll = True
        Me.scEventos_Incidencias.Panel2.Controls.Add(Me.scIncidenciasSegunEventos)
        Me.scEventos_Incidencias.Panel2MinSize = 10
        Me.scEventos_Incidencias.Size = New System.Drawing.Size(123, 511)
        Me.scEventos_Incidencias.SplitterDistance = 373
        Me.scEventos_Incidencias.TabIndex = 9
        '
        'scEventos
        '
        Me.scEventos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scEventos.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scEventos.IsSplitterFixed = True
        Me.scEventos.Location = New System.Drawing.Point(0, 0)
        Me.scEventos.Name = "scEventos"
        Me.scEventos.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scEventos.Panel1
        '
        Me.scEventos.Panel1.Controls.Add(Me.lblEventos)
        Me.scEventos.Panel1MinSize = 10
        '
        'scEventos.Panel2
        '
        Me.scEventos.Panel2.Controls.Add(Me.dgvEventosDelChecador)
        Me.scEventos.Size = New System.Drawing.Size(123, 373)
        Me.scEventos.SplitterDistance = 25
        Me.scEventos.SplitterWidth = 1
        Me.scEventos.TabIndex = 0
        '
        'lblEventos
        '
        Me.lblEventos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEventos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEventos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventos.ForeColor = System.Drawing.Color.Black
        Me.lblEventos.Location = New System.Drawing.Point(0, 0)
        Me.lblEventos.Name = "lblEventos"
        Me.lblEventos.Size = New System.Drawing.Size(123, 25)
        Me.lblEventos.TabIndex = 162
        Me.lblEventos.Text = "Eventos"
        Me.lblEventos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvEventosDelChecador
        '
        Me.dgvEventosDelChecador.AllowUserToAddRows = False
        Me.dgvEventosDelChecador.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Red
        Me.dgvEventosDelChecador.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvEventosDelChecador.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEventosDelChecador.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEventosDelChecador.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEventosDelChecador.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEventosDelChecador.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvEventosDelChecador.ColumnHeadersHeight = 19
        Me.dgvEventosDelChecador.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEventosDelChecador.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvEventosDelChecador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEventosDelChecador.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEventosDelChecador.EnableHeadersVisualStyles = False
        Me.dgvEventosDelChecador.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEventosDelChecador.Location = New System.Drawing.Point(0, 0)
        Me.dgvEventosDelChecador.MultiSelect = False
        Me.dgvEventosDelChecador.Name = "dgvEventosDelChecador"
        Me.dgvEventosDelChecador.ReadOnly = True
        Me.dgvEventosDelChecador.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEventosDelChecador.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvEventosDelChecador.RowHeadersVisible = False
        Me.dgvEventosDelChecador.RowHeadersWidth = 20
        Me.dgvEventosDelChecador.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEventosDelChecador.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvEventosDelChecador.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEventosDelChecador.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEventosDelChecador.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEventosDelChecador.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEventosDelChecador.RowTemplate.Height = 17
        Me.dgvEventosDelChecador.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEventosDelChecador.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEventosDelChecador.Size = New System.Drawing.Size(123, 347)
        Me.dgvEventosDelChecador.StandardTab = True
        Me.dgvEventosDelChecador.TabIndex = 0
        '
        'scIncidenciasSegunEventos
        '
        Me.scIncidenciasSegunEventos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scIncidenciasSegunEventos.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scIncidenciasSegunEventos.IsSplitterFixed = True
        Me.scIncidenciasSegunEventos.Location = New System.Drawing.Point(0, 0)
        Me.scIncidenciasSegunEventos.Name = "scIncidenciasSegunEventos"
        Me.scIncidenciasSegunEventos.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scIncidenciasSegunEventos.Panel1
        '
        Me.scIncidenciasSegunEventos.Panel1.Controls.Add(Me.lblIncidencias)
        Me.scIncidenciasSegunEventos.Panel1MinSize = 10
        '
        'scIncidenciasSegunEventos.Panel2
        '
        Me.scIncidenciasSegunEventos.Panel2.Controls.Add(Me.dgvIncidenciasSegunEventos)
        Me.scIncidenciasSegunEventos.Size = New System.Drawing.Size(123, 134)
        Me.scIncidenciasSegunEventos.SplitterDistance = 25
        Me.scIncidenciasSegunEventos.SplitterWidth = 1
        Me.scIncidenciasSegunEventos.TabIndex = 0
        '
        'lblIncidencias
        '
        Me.lblIncidencias.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblIncidencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIncidencias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncidencias.ForeColor = System.Drawing.Color.Black
        Me.lblIncidencias.Location = New System.Drawing.Point(0, 0)
        Me.lblIncidencias.Name = "lblIncidencias"
        Me.lblIncidencias.Size = New System.Drawing.Size(123, 25)
        Me.lblIncidencias.TabIndex = 163
        Me.lblIncidencias.Text = "Incidencias"
        Me.lblIncidencias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvIncidenciasSegunEventos
        '
        Me.dgvIncidenciasSegunEventos.AllowUserToAddRows = False
        Me.dgvIncidenciasSegunEventos.AllowUserToDeleteRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Red
        Me.dgvIncidenciasSegunEventos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvIncidenciasSegunEventos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvIncidenciasSegunEventos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvIncidenciasSegunEventos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvIncidenciasSegunEventos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIncidenciasSegunEventos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvIncidenciasSegunEventos.ColumnHeadersHeight = 19
        Me.dgvIncidenciasSegunEventos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIncidenciasSegunEventos.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgvIncidenciasSegunEventos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvIncidenciasSegunEventos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvIncidenciasSegunEventos.EnableHeadersVisualStyles = False
        Me.dgvIncidenciasSegunEventos.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvIncidenciasSegunEventos.Location = New System.Drawing.Point(0, 0)
        Me.dgvIncidenciasSegunEventos.Name = "dgvIncidenciasSegunEventos"
        Me.dgvIncidenciasSegunEventos.ReadOnly = True
        Me.dgvIncidenciasSegunEventos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIncidenciasSegunEventos.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvIncidenciasSegunEventos.RowHeadersVisible = False
        Me.dgvIncidenciasSegunEventos.RowHeadersWidth = 20
        Me.dgvIncidenciasSegunEventos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvIncidenciasSegunEventos.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvIncidenciasSegunEventos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvIncidenciasSegunEventos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvIncidenciasSegunEventos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvIncidenciasSegunEventos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvIncidenciasSegunEventos.RowTemplate.Height = 17
        Me.dgvIncidenciasSegunEventos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIncidenciasSegunEventos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIncidenciasSegunEventos.Size = New System.Drawing.Size(123, 108)
        Me.dgvIncidenciasSegunEventos.StandardTab = True
        Me.dgvIncidenciasSegunEventos.TabIndex = 0
        '
        'scInterfaz
        '
        Me.scInterfaz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scInterfaz.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scInterfaz.IsSplitterFixed = True
        Me.scInterfaz.Location = New System.Drawing.Point(0, 0)
        Me.scInterfaz.Name = "scInterfaz"
        Me.scInterfaz.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scInterfaz.Panel1
        '
        Me.scInterfaz.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.scInterfaz.Panel1.Controls.Add(Me.LblCentroCostos)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblArea)
        Me.scInterfaz.Panel1.Controls.Add(Me.Label4)
        Me.scInterfaz.Panel1.Controls.Add(Me.Label5)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblPeriodoPasadoVigenteFuturo)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblEtiquetaFiltroEstado)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblEtiquetaFiltroTipoEmpleado)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblPuestoSeleccionado)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblEstadoSeleccionado)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblTipoEmpleadoSeleccionado)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblDepartamentoSeleccionado)
        Me.scInterfaz.Panel1.Controls.Add(Me.Label2)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblEtiquetaFiltroHorario)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblEtiquetaFiltroDepartamento)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblEtiquetaFiltroPuesto)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblTiposDeHorarioSeleccionado)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblHorarioSeleccionado)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblTipoPeriodo)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblEjercicio)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblPeriodoLargo)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblIdPeriodo)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblDesde)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblHasta)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblNumeroPeriodo)
        Me.scInterfaz.Panel1.Controls.Add(Me.LblEtiquetaPeriodo)
        Me.scInterfaz.Panel1.Controls.Add(Me.Label8)
        Me.scInterfaz.Panel1.Controls.Add(Me.Label7)
        Me.scInterfaz.Panel1.Controls.Add(Me.ToolStripInterfaz)
        Me.scInterfaz.Panel1MinSize = 0
        '
        'scInterfaz.Panel2
        '
        Me.scInterfaz.Panel2.Controls.Add(Me.scEmpleados_EventosIncidencias)
        Me.scInterfaz.Panel2MinSize = 0
        Me.scInterfaz.Size = New System.Drawing.Size(1013, 594)
        Me.scInterfaz.SplitterDistance = 82
        Me.scInterfaz.SplitterWidth = 1
        Me.scInterfaz.TabIndex = 145
        '
        'LblCentroCostos
        '
        Me.LblCentroCostos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblCentroCostos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblCentroCostos.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblCentroCostos.Location = New System.Drawing.Point(418, 47)
        Me.LblCentroCostos.Name = "LblCentroCostos"
        Me.LblCentroCostos.Size = New System.Drawing.Size(160, 13)
        Me.LblCentroCostos.TabIndex = 156
        Me.LblCentroCostos.Text = "Centro Costos"
        '
        'LblArea
        '
        Me.LblArea.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblArea.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblArea.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblArea.Location = New System.Drawing.Point(418, 29)
        Me.LblArea.Name = "LblArea"
        Me.LblArea.Size = New System.Drawing.Size(160, 13)
        Me.LblArea.TabIndex = 154
        Me.LblArea.Text = "Area"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(337, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 153
        Me.Label4.Text = "Area:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(337, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 155
        Me.Label5.Text = "Centro Costos"
        '
        'LblPeriodoPasadoVigenteFuturo
        '
        Me.LblPeriodoPasadoVigenteFuturo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblPeriodoPasadoVigenteFuturo.Image = Global.My.Resources.Resources.bullet_tick
        Me.LblPeriodoPasadoVigenteFuturo.Location = New System.Drawing.Point(86, 63)
        Me.LblPeriodoPasadoVigenteFuturo.Name = "LblPeriodoPasadoVigenteFuturo"
        Me.LblPeriodoPasadoVigenteFuturo.Size = New System.Drawing.Size(10, 16)
        Me.LblPeriodoPasadoVigenteFuturo.TabIndex = 152
        Me.LblPeriodoPasadoVigenteFuturo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblPeriodoPasadoVigenteFuturo.Visible = False
        '
        'LblEtiquetaFiltroEstado
        '
        Me.LblEtiquetaFiltroEstado.AutoSize = True
        Me.LblEtiquetaFiltroEstado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroEstado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroEstado.Location = New System.Drawing.Point(834, 65)
        Me.LblEtiquetaFiltroEstado.Name = "LblEtiquetaFiltroEstado"
        Me.LblEtiquetaFiltroEstado.Size = New System.Drawing.Size(43, 13)
        Me.LblEtiquetaFiltroEstado.TabIndex = 147
        Me.LblEtiquetaFiltroEstado.Text = "Estado:"
        '
        'LblEtiquetaFiltroTipoEmpleado
        '
        Me.LblEtiquetaFiltroTipoEmpleado.AutoSize = True
        Me.LblEtiquetaFiltroTipoEmpleado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroTipoEmpleado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoEmpleado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoEmpleado.Location = New System.Drawing.Point(834, 47)
        Me.LblEtiquetaFiltroTipoEmpleado.Name = "LblEtiquetaFiltroTipoEmpleado"
        Me.LblEtiquetaFiltroTipoEmpleado.Size = New System.Drawing.Size(95, 13)
        Me.LblEtiquetaFiltroTipoEmpleado.TabIndex = 146
        Me.LblEtiquetaFiltroTipoEmpleado.Text = "Tipo de Empleado:"
        '
        'LblPuestoSeleccionado
        '
        Me.LblPuestoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblPuestoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPuestoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblPuestoSeleccionado.Location = New System.Drawing.Point(660, 47)
        Me.LblPuestoSeleccionado.Name = "LblPuestoSeleccionado"
        Me.LblPuestoSeleccionado.Size = New System.Drawing.Size(168, 13)
        Me.LblPuestoSeleccionado.TabIndex = 151
        Me.LblPuestoSeleccionado.Text = "TODOS"
        '
        'LblEstadoSeleccionado
        '
        Me.LblEstadoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEstadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblEstadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblEstadoSeleccionado.Location = New System.Drawing.Point(930, 65)
        Me.LblEstadoSeleccionado.Name = "LblEstadoSeleccionado"
        Me.LblEstadoSeleccionado.Size = New System.Drawing.Size(72, 13)
        Me.LblEstadoSeleccionado.TabIndex = 150
        Me.LblEstadoSeleccionado.Text = "TODOS"
        '
        'LblTipoEmpleadoSeleccionado
        '
        Me.LblTipoEmpleadoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTipoEmpleadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoEmpleadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoEmpleadoSeleccionado.Location = New System.Drawing.Point(930, 47)
        Me.LblTipoEmpleadoSeleccionado.Name = "LblTipoEmpleadoSeleccionado"
        Me.LblTipoEmpleadoSeleccionado.Size = New System.Drawing.Size(73, 13)
        Me.LblTipoEmpleadoSeleccionado.TabIndex = 149
        Me.LblTipoEmpleadoSeleccionado.Text = "TODOS"
        '
        'LblDepartamentoSeleccionado
        '
        Me.LblDepartamentoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblDepartamentoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblDepartamentoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblDepartamentoSeleccionado.Location = New System.Drawing.Point(660, 29)
        Me.LblDepartamentoSeleccionado.Name = "LblDepartamentoSeleccionado"
        Me.LblDepartamentoSeleccionado.Size = New System.Drawing.Size(168, 13)
        Me.LblDepartamentoSeleccionado.TabIndex = 142
        Me.LblDepartamentoSeleccionado.Text = "TODOS"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(615, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 141
        Me.Label2.Text = "Horario:"
        '
        'LblEtiquetaFiltroHorario
        '
        Me.LblEtiquetaFiltroHorario.AutoSize = True
        Me.LblEtiquetaFiltroHorario.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroHorario.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroHorario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroHorario.Location = New System.Drawing.Point(834, 28)
        Me.LblEtiquetaFiltroHorario.Name = "LblEtiquetaFiltroHorario"
        Me.LblEtiquetaFiltroHorario.Size = New System.Drawing.Size(81, 13)
        Me.LblEtiquetaFiltroHorario.TabIndex = 141
        Me.LblEtiquetaFiltroHorario.Text = "Tipos de Horario:"
        '
        'LblEtiquetaFiltroDepartamento
        '
        Me.LblEtiquetaFiltroDepartamento.AutoSize = True
        Me.LblEtiquetaFiltroDepartamento.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroDepartamento.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroDepartamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroDepartamento.Location = New System.Drawing.Point(615, 28)
        Me.LblEtiquetaFiltroDepartamento.Name = "LblEtiquetaFiltroDepartamento"
        Me.LblEtiquetaFiltroDepartamento.Size = New System.Drawing.Size(42, 13)
        Me.LblEtiquetaFiltroDepartamento.TabIndex = 140
        Me.LblEtiquetaFiltroDepartamento.Text = "Depto:"
        '
        'LblEtiquetaFiltroPuesto
        '
        Me.LblEtiquetaFiltroPuesto.AutoSize = True
        Me.LblEtiquetaFiltroPuesto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroPuesto.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroPuesto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroPuesto.Location = New System.Drawing.Point(615, 47)
        Me.LblEtiquetaFiltroPuesto.Name = "LblEtiquetaFiltroPuesto"
        Me.LblEtiquetaFiltroPuesto.Size = New System.Drawing.Size(43, 13)
        Me.LblEtiquetaFiltroPuesto.TabIndex = 145
        Me.LblEtiquetaFiltroPuesto.Text = "Puesto:"
        '
        'LblTiposDeHorarioSeleccionado
        '
        Me.LblTiposDeHorarioSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTiposDeHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTiposDeHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTiposDeHorarioSeleccionado.Location = New System.Drawing.Point(930, 29)
        Me.LblTiposDeHorarioSeleccionado.Name = "LblTiposDeHorarioSeleccionado"
        Me.LblTiposDeHorarioSeleccionado.Size = New System.Drawing.Size(73, 13)
        Me.LblTiposDeHorarioSeleccionado.TabIndex = 143
        Me.LblTiposDeHorarioSeleccionado.Text = "TODOS"
        '
        'LblHorarioSeleccionado
        '
        Me.LblHorarioSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblHorarioSeleccionado.Location = New System.Drawing.Point(660, 65)
        Me.LblHorarioSeleccionado.Name = "LblHorarioSeleccionado"
        Me.LblHorarioSeleccionado.Size = New System.Drawing.Size(168, 13)
        Me.LblHorarioSeleccionado.TabIndex = 143
        Me.LblHorarioSeleccionado.Text = "TODOS"
        '
        'LblTipoPeriodo
        '
        Me.LblTipoPeriodo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTipoPeriodo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoPeriodo.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoPeriodo.Location = New System.Drawing.Point(101, 28)
        Me.LblTipoPeriodo.Name = "LblTipoPeriodo"
        Me.LblTipoPeriodo.Size = New System.Drawing.Size(266, 13)
        Me.LblTipoPeriodo.TabIndex = 3
        Me.LblTipoPeriodo.Text = "Quincena"
        Me.LblTipoPeriodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEjercicio
        '
        Me.LblEjercicio.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEjercicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblEjercicio.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblEjercicio.Location = New System.Drawing.Point(101, 47)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(132, 13)
        Me.LblEjercicio.TabIndex = 3
        Me.LblEjercicio.Text = "Quincena"
        Me.LblEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPeriodoLargo
        '
        Me.LblPeriodoLargo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblPeriodoLargo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPeriodoLargo.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblPeriodoLargo.Location = New System.Drawing.Point(101, 65)
        Me.LblPeriodoLargo.Name = "LblPeriodoLargo"
        Me.LblPeriodoLargo.Size = New System.Drawing.Size(374, 13)
        Me.LblPeriodoLargo.TabIndex = 3
        Me.LblPeriodoLargo.Text = "Quincena"
        Me.LblPeriodoLargo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblIdPeriodo
        '
        Me.LblIdPeriodo.AutoSize = True
        Me.LblIdPeriodo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblIdPeriodo.Location = New System.Drawing.Point(49, 47)
        Me.LblIdPeriodo.Name = "LblIdPeriodo"
        Me.LblIdPeriodo.Size = New System.Drawing.Size(13, 13)
        Me.LblIdPeriodo.TabIndex = 3
        Me.LblIdPeriodo.Text = "0"
        Me.LblIdPeriodo.Visible = False
        '
        'LblDesde
        '
        Me.LblDesde.AutoSize = True
        Me.LblDesde.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblDesde.Location = New System.Drawing.Point(71, 47)
        Me.LblDesde.Name = "LblDesde"
        Me.LblDesde.Size = New System.Drawing.Size(10, 13)
        Me.LblDesde.TabIndex = 3
        Me.LblDesde.Text = "0"
        Me.LblDesde.Visible = False
        '
        'LblHasta
        '
        Me.LblHasta.AutoSize = True
        Me.LblHasta.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblHasta.Location = New System.Drawing.Point(82, 47)
        Me.LblHasta.Name = "LblHasta"
        Me.LblHasta.Size = New System.Drawing.Size(10, 13)
        Me.LblHasta.TabIndex = 3
        Me.LblHasta.Text = "0"
        Me.LblHasta.Visible = False
        '
        'LblNumeroPeriodo
        '
        Me.LblNumeroPeriodo.AutoSize = True
        Me.LblNumeroPeriodo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblNumeroPeriodo.Location = New System.Drawing.Point(60, 47)
        Me.LblNumeroPeriodo.Name = "LblNumeroPeriodo"
        Me.LblNumeroPeriodo.Size = New System.Drawing.Size(10, 13)
        Me.LblNumeroPeriodo.TabIndex = 3
        Me.LblNumeroPeriodo.Text = "0"
        Me.LblNumeroPeriodo.Visible = False
        '
        'LblEtiquetaPeriodo
        '
        Me.LblEtiquetaPeriodo.AutoSize = True
        Me.LblEtiquetaPeriodo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaPeriodo.Location = New System.Drawing.Point(3, 65)
        Me.LblEtiquetaPeriodo.Name = "LblEtiquetaPeriodo"
        Me.LblEtiquetaPeriodo.Size = New System.Drawing.Size(48, 13)
        Me.LblEtiquetaPeriodo.TabIndex = 3
        Me.LblEtiquetaPeriodo.Text = "Periodo:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.Location = New System.Drawing.Point(3, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Ejercicio:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.Location = New System.Drawing.Point(3, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Tipo de Periodo:"
        '
        'ToolStripInterfaz
        '
        Me.ToolStripInterfaz.AllowMerge = False
        Me.ToolStripInterfaz.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripInterfaz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripInterfaz.CanOverflow = False
        Me.ToolStripInterfaz.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripInterfaz.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripInterfaz.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPeriodo, Me.ToolStripSeparator5, Me.tsbGrabar, Me.tsbExportar, Me.tsbEnviar, Me.tsbEnviarExt, Me.ToolStripSeparator4, Me.tsbCancelar, Me.ToolStripSeparator3, Me.tsdbAcciones, Me.ToolStripSeparator7, Me.tsbFiltro, Me.ToolStripSeparator1, Me.tsbPanel, Me.ToolStripSeparator6, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripInterfaz.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripInterfaz.Name = "ToolStripInterfaz"
        Me.ToolStripInterfaz.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripInterfaz.Size = New System.Drawing.Size(1013, 27)
        Me.ToolStripInterfaz.Stretch = True
        Me.ToolStripInterfaz.TabIndex = 0
        '
        'tsbPeriodo
        '
        Me.tsbPeriodo.Image = Global.My.Resources.Resources.date_magnify
        Me.tsbPeriodo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPeriodo.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbPeriodo.Name = "tsbPeriodo"
        Me.tsbPeriodo.Size = New System.Drawing.Size(68, 24)
        Me.tsbPeriodo.Text = "Periodo"
        Me.tsbPeriodo.ToolTipText = "Cambio de Periodo"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = Global.My.Resources.Resources.disk
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(66, 24)
        Me.tsbGrabar.Text = "Grabar"
        '
        'tsbExportar
        '
        Me.tsbExportar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExportarTxt, Me.tsmiExportarExcel, Me.FormatosCONTPAQiNóminasToolStripMenuItem})
        Me.tsbExportar.Image = Global.My.Resources.Resources.script_go
        Me.tsbExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportar.Name = "tsbExportar"
        Me.tsbExportar.Size = New System.Drawing.Size(84, 24)
        Me.tsbExportar.Text = "Exportar"
        '
        'tsmiExportarTxt
        '
        Me.tsmiExportarTxt.Name = "tsmiExportarTxt"
        Me.tsmiExportarTxt.Size = New System.Drawing.Size(248, 22)
        Me.tsmiExportarTxt.Text = "Exportar a Texto para Contpaq"
        '
        'tsmiExportarExcel
        '
        Me.tsmiExportarExcel.Name = "tsmiExportarExcel"
        Me.tsmiExportarExcel.Size = New System.Drawing.Size(248, 22)
        Me.tsmiExportarExcel.Text = "Exportar a Excel Para Contpaq"
        '
        'FormatosCONTPAQiNóminasToolStripMenuItem
        '
        Me.FormatosCONTPAQiNóminasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MovimientoDYHPorPeriodoToolStripMenuItem})
        Me.FormatosCONTPAQiNóminasToolStripMenuItem.Name = "FormatosCONTPAQiNóminasToolStripMenuItem"
        Me.FormatosCONTPAQiNóminasToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.FormatosCONTPAQiNóminasToolStripMenuItem.Text = "Exportar Especial a Texto"
        '
        'MovimientoDYHPorPeriodoToolStripMenuItem
        '
        Me.MovimientoDYHPorPeriodoToolStripMenuItem.Name = "MovimientoDYHPorPeriodoToolStripMenuItem"
        Me.MovimientoDYHPorPeriodoToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.MovimientoDYHPorPeriodoToolStripMenuItem.Text = "Movimiento DYH Por Periodo"
        '
        'tsbEnviar
        '
        Me.tsbEnviar.Image = Global.My.Resources.Resources.IconoNominas
        Me.tsbEnviar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbEnviar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbEnviar.Name = "tsbEnviar"
        Me.tsbEnviar.Size = New System.Drawing.Size(207, 24)
        Me.tsbEnviar.Text = "Enviar Incidencias a Nóminas"
        Me.tsbEnviar.ToolTipText = "Envía todas las incidencias a Nóminas."
        '
        'tsbEnviarExt
        '
        Me.tsbEnviarExt.Image = Global.My.Resources.Resources.IconoNominas
        Me.tsbEnviarExt.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbEnviarExt.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbEnviarExt.Name = "tsbEnviarExt"
        Me.tsbEnviarExt.Size = New System.Drawing.Size(204, 24)
        Me.tsbEnviarExt.Text = "Enviar Incidencias Nóminas-EXT"
        Me.tsbEnviarExt.ToolTipText = "Envía todas las incidencias Extraordinarias a Nóminas."
        Me.tsbEnviarExt.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = Global.My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(77, 24)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsdbAcciones
        '
        Me.tsdbAcciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiBarraEstado_Recalcular, Me.ToolStripMenuItem1, Me.tsmiBarraEstado_DetallesInterfaz, Me.ToolStripMenuItem2, Me.tsmiBarraEstado_OrigenHorasExtras, Me.ToolStripSeparator8, Me.tsmiCopiarAlPortapapeles, Me.ToolStripSeparator9, Me.ReacomodarIncidenciasToolStripMenuItem})
        Me.tsdbAcciones.Image = Global.My.Resources.Resources.lightbulb
        Me.tsdbAcciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdbAcciones.Name = "tsdbAcciones"
        Me.tsdbAcciones.Size = New System.Drawing.Size(88, 24)
        Me.tsdbAcciones.Text = "Acciones"
        '
        'tsmiBarraEstado_Recalcular
        '
        Me.tsmiBarraEstado_Recalcular.Image = Global.My.Resources.Resources.table_refresh
        Me.tsmiBarraEstado_Recalcular.Name = "tsmiBarraEstado_Recalcular"
        Me.tsmiBarraEstado_Recalcular.Size = New System.Drawing.Size(260, 22)
        Me.tsmiBarraEstado_Recalcular.Text = "Recalcular e Inicial Interfaz"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(257, 6)
        '
        'tsmiBarraEstado_DetallesInterfaz
        '
        Me.tsmiBarraEstado_DetallesInterfaz.Name = "tsmiBarraEstado_DetallesInterfaz"
        Me.tsmiBarraEstado_DetallesInterfaz.Size = New System.Drawing.Size(260, 22)
        Me.tsmiBarraEstado_DetallesInterfaz.Text = "Detalles Incidencias en Interfaz"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(257, 6)
        '
        'tsmiBarraEstado_OrigenHorasExtras
        '
        Me.tsmiBarraEstado_OrigenHorasExtras.Name = "tsmiBarraEstado_OrigenHorasExtras"
        Me.tsmiBarraEstado_OrigenHorasExtras.Size = New System.Drawing.Size(260, 22)
        Me.tsmiBarraEstado_OrigenHorasExtras.Text = "Origen De Horas Extras"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(257, 6)
        '
        'tsmiCopiarAlPortapapeles
        '
        Me.tsmiCopiarAlPortapapeles.Name = "tsmiCopiarAlPortapapeles"
        Me.tsmiCopiarAlPortapapeles.Size = New System.Drawing.Size(260, 22)
        Me.tsmiCopiarAlPortapapeles.Text = "Copiar al Portapapeles"
        Me.tsmiCopiarAlPortapapeles.ToolTipText = "Copia toda la interfaz con Incidencias al Portapapeles"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(257, 6)
        '
        'ReacomodarIncidenciasToolStripMenuItem
        '
        Me.ReacomodarIncidenciasToolStripMenuItem.Name = "ReacomodarIncidenciasToolStripMenuItem"
        Me.ReacomodarIncidenciasToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.ReacomodarIncidenciasToolStripMenuItem.Text = "Reacomodar Incidencias"
        Me.ReacomodarIncidenciasToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ReacomodarIncidenciasToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 27)
        '
        'tsbFiltro
        '
        Me.tsbFiltro.Image = Global.My.Resources.Resources.FiltroGris
        Me.tsbFiltro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFiltro.Name = "tsbFiltro"
        Me.tsbFiltro.Size = New System.Drawing.Size(135, 24)
        Me.tsbFiltro.Text = "Mostrar Filtros"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbPanel
        '
        Me.tsbPanel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbProyecciones, Me.sepProyecciones, Me.tsbHorario})
        Me.tsbPanel.Image = Global.My.Resources.Resources.shape_move_front
        Me.tsbPanel.Name = "tsbPanel"
        Me.tsbPanel.Size = New System.Drawing.Size(129, 27)
        Me.tsbPanel.Text = "Proyecciones"
        '
        'tsbProyecciones
        '
        Me.tsbProyecciones.Image = Global.My.Resources.Resources.application_side_expand
        Me.tsbProyecciones.Name = "tsbProyecciones"
        Me.tsbProyecciones.Size = New System.Drawing.Size(156, 22)
        Me.tsbProyecciones.Text = "Horas Extras"
        '
        'sepProyecciones
        '
        Me.sepProyecciones.Name = "sepProyecciones"
        Me.sepProyecciones.Size = New System.Drawing.Size(153, 6)
        '
        'tsbHorario
        '
        Me.tsbHorario.Image = Global.My.Resources.Resources.clock
        Me.tsbHorario.Name = "tsbHorario"
        Me.tsbHorario.Size = New System.Drawing.Size(156, 22)
        Me.tsbHorario.Text = "Horario"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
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
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "REGRESAR"
        '
        'LblStatusIncidencia
        '
        Me.LblStatusIncidencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblStatusIncidencia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblStatusIncidencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatusIncidencia.ForeColor = System.Drawing.Color.Black
        Me.LblStatusIncidencia.Location = New System.Drawing.Point(837, 595)
        Me.LblStatusIncidencia.Name = "LblStatusIncidencia"
        Me.LblStatusIncidencia.Size = New System.Drawing.Size(173, 18)
        Me.LblStatusIncidencia.TabIndex = 146
        Me.LblStatusIncidencia.Text = "AUTORIZADO"
        Me.LblStatusIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmInterfazIncidencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1013, 614)
        Me.Controls.Add(Me.LblStatusIncidencia)
        Me.Controls.Add(Me.scInterfaz)
        Me.Controls.Add(Me.StatusInterfaz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmInterfazIncidencias"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Incidencias"
        Me.StatusInterfaz.ResumeLayout(False)
        Me.StatusInterfaz.PerformLayout()
        Me.scEmpleados_EventosIncidencias.Panel1.ResumeLayout(False)
        Me.scEmpleados_EventosIncidencias.Panel1.PerformLayout()
        Me.scEmpleados_EventosIncidencias.Panel2.ResumeLayout(False)
        CType(Me.scEmpleados_EventosIncidencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scEmpleados_EventosIncidencias.ResumeLayout(False)
        CType(Me.dgvCopiar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvInterfaz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scEventos_Incidencias.Panel1.ResumeLayout(False)
        Me.scEventos_Incidencias.Panel2.ResumeLayout(False)
        CType(Me.scEventos_Incidencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scEventos_Incidencias.ResumeLayout(False)
        Me.scEventos.Panel1.ResumeLayout(False)
        Me.scEventos.Panel2.ResumeLayout(False)
        CType(Me.scEventos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scEventos.ResumeLayout(False)
        CType(Me.dgvEventosDelChecador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scIncidenciasSegunEventos.Panel1.ResumeLayout(False)
        Me.scIncidenciasSegunEventos.Panel2.ResumeLayout(False)
        CType(Me.scIncidenciasSegunEventos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scIncidenciasSegunEventos.ResumeLayout(False)
        CType(Me.dgvIncidenciasSegunEventos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scInterfaz.Panel1.ResumeLayout(False)
        Me.scInterfaz.Panel1.PerformLayout()
        Me.scInterfaz.Panel2.ResumeLayout(False)
        CType(Me.scInterfaz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scInterfaz.ResumeLayout(False)
        Me.ToolStripInterfaz.ResumeLayout(False)
        Me.ToolStripInterfaz.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
