Namespace TalviVan
Partial Class FrmHorariosMaestro
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHorariosMaestro))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tsHorarios = New System.Windows.Forms.ToolStrip
        Me.tsbNuevo = New System.Windows.Forms.ToolStripDropDownButton
        Me.NormalTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.RotativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.AbiertoTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.PorHorasTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.NormalNuevoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton
        Me.tsbAjustar = New System.Windows.Forms.ToolStripButton
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton
        Me.tsbCopiar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbTipos = New System.Windows.Forms.ToolStripDropDownButton
        Me.TipoTODOSTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.TipoNormalTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.TipoPorHorasTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.TipoRotativoTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiiAbierto = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbBusqueda = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbProyeccion = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton
        Me.cmDias = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.tsmiCopiarEn = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiDetalleDelDía = New System.Windows.Forms.ToolStripMenuItem
        Me.dgvHorariosMaestro = New System.Windows.Forms.DataGridView
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.tsmiModificar = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAjustar = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiEliminar = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiProyeccion = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusHorarios = New System.Windows.Forms.StatusStrip
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton
        Me.EliminarHorariosHistTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ArbolDeHorariosTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.DescansosRotativosTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsHorarios.SuspendLayout()
        Me.cmDias.SuspendLayout()
        CType(Me.dgvHorariosMaestro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMenu.SuspendLayout()
        Me.StatusHorarios.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsHorarios
        '
        Me.tsHorarios.AllowMerge = False
        Me.tsHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsHorarios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsHorarios.CanOverflow = False
        Me.tsHorarios.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsHorarios.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbAjustar, Me.tsbCopiar, Me.tsbEliminar, Me.ToolStripSeparator5, Me.tsbTipos, Me.tsbBusqueda, Me.ToolStripSeparator1, Me.tsbProyeccion, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator6, Me.tsbSalir})
        Me.tsHorarios.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tsHorarios.Location = New System.Drawing.Point(0, 0)
        Me.tsHorarios.Name = "tsHorarios"
        Me.tsHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsHorarios.Size = New System.Drawing.Size(1044, 27)
        Me.tsHorarios.Stretch = True
        Me.tsHorarios.TabIndex = 13
        '
        'tsbNuevo
        '
        Me.tsbNuevo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NormalTSMI, Me.ToolStripSeparator3, Me.RotativoToolStripMenuItem, Me.ToolStripMenuItem4, Me.AbiertoTSMI, Me.ToolStripSeparator4, Me.PorHorasTSMI, Me.NormalNuevoToolStripMenuItem})
        Me.tsbNuevo.Image = My.Resources.Resources.add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(86, 24)
        Me.tsbNuevo.Text = "Nuevo"
        '
        'NormalTSMI
        '
        Me.NormalTSMI.Image = My.Resources.Resources.calendar_view_week
        Me.NormalTSMI.Name = "NormalTSMI"
        Me.NormalTSMI.Size = New System.Drawing.Size(185, 26)
        Me.NormalTSMI.Text = "Horarios Fijos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(182, 6)
        '
        'RotativoToolStripMenuItem
        '
        Me.RotativoToolStripMenuItem.Image = My.Resources.Resources.calendar_select_week
        Me.RotativoToolStripMenuItem.Name = "RotativoToolStripMenuItem"
        Me.RotativoToolStripMenuItem.Size = New System.Drawing.Size(185, 26)
        Me.RotativoToolStripMenuItem.Text = "Ciclos Rotativos"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(182, 6)
        '
        'AbiertoTSMI
        '
        Me.AbiertoTSMI.Image = My.Resources.Resources.calendar_view_day
        Me.AbiertoTSMI.Name = "AbiertoTSMI"
        Me.AbiertoTSMI.Size = New System.Drawing.Size(185, 26)
        Me.AbiertoTSMI.Text = "Tiempo Indefinido"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(182, 6)
        '
        'PorHorasTSMI
        '
        Me.PorHorasTSMI.Image = My.Resources.Resources.calendar
        Me.PorHorasTSMI.Name = "PorHorasTSMI"
        Me.PorHorasTSMI.Size = New System.Drawing.Size(185, 26)
        Me.PorHorasTSMI.Text = "Por Horas"
        '
        'NormalNuevoToolStripMenuItem
        '
        Me.NormalNuevoToolStripMenuItem.Name = "NormalNuevoToolStripMenuItem"
        Me.NormalNuevoToolStripMenuItem.Size = New System.Drawing.Size(185, 26)
        Me.NormalNuevoToolStripMenuItem.Text = "Reemplazar"
        Me.NormalNuevoToolStripMenuItem.Visible = False
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = CType(resources.GetObject("tsbModificar.Image"), System.Drawing.Image)
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = "Modificar"
        '
        'tsbAjustar
        '
        Me.tsbAjustar.Image = My.Resources.Resources.wrench
        Me.tsbAjustar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAjustar.Name = "tsbAjustar"
        Me.tsbAjustar.Size = New System.Drawing.Size(79, 24)
        Me.tsbAjustar.Text = "Ajustar"
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = CType(resources.GetObject("tsbEliminar.Image"), System.Drawing.Image)
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbEliminar.Text = "Eliminar"
        '
        'tsbCopiar
        '
        Me.tsbCopiar.Image = My.Resources.Resources.paste_plain
        Me.tsbCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopiar.Name = "tsbCopiar"
        Me.tsbCopiar.Size = New System.Drawing.Size(77, 24)
        Me.tsbCopiar.Text = "Copiar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        '
        'tsbTipos
        '
        Me.tsbTipos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TipoTODOSTSMI, Me.ToolStripMenuItem5, Me.TipoNormalTSMI, Me.TipoPorHorasTSMI, Me.TipoRotativoTSMI, Me.tsmiiAbierto})
        Me.tsbTipos.Image = My.Resources.Resources.FiltroGris
        Me.tsbTipos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTipos.Name = "tsbTipos"
        Me.tsbTipos.Size = New System.Drawing.Size(128, 24)
        Me.tsbTipos.Text = "Filtrar Tipos"
        '
        'TipoTODOSTSMI
        '
        Me.TipoTODOSTSMI.Image = My.Resources.Resources.calculator
        Me.TipoTODOSTSMI.Name = "TipoTODOSTSMI"
        Me.TipoTODOSTSMI.Size = New System.Drawing.Size(153, 26)
        Me.TipoTODOSTSMI.Text = "TODOS"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(150, 6)
        '
        'TipoNormalTSMI
        '
        Me.TipoNormalTSMI.Image = My.Resources.Resources.calendar_view_week
        Me.TipoNormalTSMI.Name = "TipoNormalTSMI"
        Me.TipoNormalTSMI.Size = New System.Drawing.Size(153, 26)
        Me.TipoNormalTSMI.Text = "NORMAL"
        '
        'TipoPorHorasTSMI
        '
        Me.TipoPorHorasTSMI.Image = My.Resources.Resources.calendar
        Me.TipoPorHorasTSMI.Name = "TipoPorHorasTSMI"
        Me.TipoPorHorasTSMI.Size = New System.Drawing.Size(153, 26)
        Me.TipoPorHorasTSMI.Text = "Por Horas"
        '
        'TipoRotativoTSMI
        '
        Me.TipoRotativoTSMI.Image = My.Resources.Resources.calendar_select_week
        Me.TipoRotativoTSMI.Name = "TipoRotativoTSMI"
        Me.TipoRotativoTSMI.Size = New System.Drawing.Size(153, 26)
        Me.TipoRotativoTSMI.Text = "ROTATIVOS"
        '
        'tsmiiAbierto
        '
        Me.tsmiiAbierto.Image = My.Resources.Resources.calendar_view_day
        Me.tsmiiAbierto.Name = "tsmiiAbierto"
        Me.tsmiiAbierto.Size = New System.Drawing.Size(153, 26)
        Me.tsmiiAbierto.Text = "ABIERTO"
        '
        'tsbBusqueda
        '
        Me.tsbBusqueda.Image = My.Resources.Resources.zoom
        Me.tsbBusqueda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBusqueda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbBusqueda.Name = "tsbBusqueda"
        Me.tsbBusqueda.Size = New System.Drawing.Size(94, 24)
        Me.tsbBusqueda.Text = "Busqueda"
        Me.tsbBusqueda.ToolTipText = "Buscar Registro"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'tsbProyeccion
        '
        Me.tsbProyeccion.Image = My.Resources.Resources.application_side_expand
        Me.tsbProyeccion.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbProyeccion.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbProyeccion.Name = "tsbProyeccion"
        Me.tsbProyeccion.Size = New System.Drawing.Size(177, 24)
        Me.tsbProyeccion.Text = "Vista Proyección"
        Me.tsbProyeccion.ToolTipText = "Vista de documento de detalle"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 23)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "SALIR DE LA VENTANA"
        '
        'cmDias
        '
        Me.cmDias.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmDias.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopiarEn, Me.ToolStripMenuItem2, Me.tsmiDetalleDelDía})
        Me.cmDias.Name = "cmDias"
        Me.cmDias.Size = New System.Drawing.Size(181, 62)
        '
        'tsmiCopiarEn
        '
        Me.tsmiCopiarEn.Image = My.Resources.Resources.page_white_stack
        Me.tsmiCopiarEn.Name = "tsmiCopiarEn"
        Me.tsmiCopiarEn.Size = New System.Drawing.Size(180, 26)
        Me.tsmiCopiarEn.Text = "Copiar  en..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(177, 6)
        '
        'tsmiDetalleDelDía
        '
        Me.tsmiDetalleDelDía.Image = My.Resources.Resources.page
        Me.tsmiDetalleDelDía.Name = "tsmiDetalleDelDía"
        Me.tsmiDetalleDelDía.Size = New System.Drawing.Size(180, 26)
        Me.tsmiDetalleDelDía.Text = "Detalle del día"
        '
        'dgvHorariosMaestro
        '
        Me.dgvHorariosMaestro.AllowUserToAddRows = False
        Me.dgvHorariosMaestro.AllowUserToDeleteRows = False
        Me.dgvHorariosMaestro.AllowUserToOrderColumns = True
        Me.dgvHorariosMaestro.AllowUserToResizeColumns = False
        Me.dgvHorariosMaestro.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        Me.dgvHorariosMaestro.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvHorariosMaestro.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosMaestro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvHorariosMaestro.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvHorariosMaestro.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosMaestro.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvHorariosMaestro.ColumnHeadersHeight = 17
        Me.dgvHorariosMaestro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorariosMaestro.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvHorariosMaestro.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvHorariosMaestro.EnableHeadersVisualStyles = False
        Me.dgvHorariosMaestro.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvHorariosMaestro.Location = New System.Drawing.Point(7, 34)
        Me.dgvHorariosMaestro.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvHorariosMaestro.MultiSelect = False
        Me.dgvHorariosMaestro.Name = "dgvHorariosMaestro"
        Me.dgvHorariosMaestro.ReadOnly = True
        Me.dgvHorariosMaestro.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosMaestro.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvHorariosMaestro.RowHeadersVisible = False
        Me.dgvHorariosMaestro.RowHeadersWidth = 20
        Me.dgvHorariosMaestro.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvHorariosMaestro.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvHorariosMaestro.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosMaestro.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvHorariosMaestro.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvHorariosMaestro.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosMaestro.RowTemplate.Height = 17
        Me.dgvHorariosMaestro.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvHorariosMaestro.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHorariosMaestro.Size = New System.Drawing.Size(1029, 430)
        Me.dgvHorariosMaestro.StandardTab = True
        Me.dgvHorariosMaestro.TabIndex = 0
        '
        'cmsMenu
        '
        Me.cmsMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiModificar, Me.tsmiAjustar, Me.tsmiEliminar, Me.ToolStripSeparator7, Me.tsmiProyeccion})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(231, 114)
        '
        'tsmiModificar
        '
        Me.tsmiModificar.Image = My.Resources.Resources.pencil
        Me.tsmiModificar.Name = "tsmiModificar"
        Me.tsmiModificar.Size = New System.Drawing.Size(230, 26)
        Me.tsmiModificar.Text = "Modificar"
        '
        'tsmiAjustar
        '
        Me.tsmiAjustar.Image = My.Resources.Resources.wrench
        Me.tsmiAjustar.Name = "tsmiAjustar"
        Me.tsmiAjustar.Size = New System.Drawing.Size(230, 26)
        Me.tsmiAjustar.Text = "Ajustar Horario"
        '
        'tsmiEliminar
        '
        Me.tsmiEliminar.Image = My.Resources.Resources.delete
        Me.tsmiEliminar.Name = "tsmiEliminar"
        Me.tsmiEliminar.Size = New System.Drawing.Size(230, 26)
        Me.tsmiEliminar.Text = "Eliminar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(227, 6)
        '
        'tsmiProyeccion
        '
        Me.tsmiProyeccion.Image = My.Resources.Resources.application_side_expand
        Me.tsmiProyeccion.Name = "tsmiProyeccion"
        Me.tsmiProyeccion.Size = New System.Drawing.Size(230, 26)
        Me.tsmiProyeccion.Text = "Vista Proyección"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(69, 20)
        Me.ToolStripStatusLabel2.Text = "Registros:"
        '
        'StatusHorarios
        '
        Me.StatusHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusHorarios.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton2, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel4, Me.tsslMensaje})
        Me.StatusHorarios.Location = New System.Drawing.Point(0, 470)
        Me.StatusHorarios.Name = "StatusHorarios"
        Me.StatusHorarios.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusHorarios.Size = New System.Drawing.Size(1044, 26)
        Me.StatusHorarios.SizingGrip = False
        Me.StatusHorarios.TabIndex = 14
        Me.StatusHorarios.Text = "StatusStrip1"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EliminarHorariosHistTSMI, Me.ToolStripMenuItem1, Me.ArbolDeHorariosTSMI, Me.ToolStripMenuItem3, Me.DescansosRotativosTSMI})
        Me.ToolStripDropDownButton2.Image = My.Resources.Resources.lightbulb
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(117, 24)
        Me.ToolStripDropDownButton2.Text = "Opciones"
        Me.ToolStripDropDownButton2.ToolTipText = "Herramientas de mantenimiento"
        '
        'EliminarHorariosHistTSMI
        '
        Me.EliminarHorariosHistTSMI.Image = My.Resources.Resources.clock_red
        Me.EliminarHorariosHistTSMI.Name = "EliminarHorariosHistTSMI"
        Me.EliminarHorariosHistTSMI.Size = New System.Drawing.Size(302, 26)
        Me.EliminarHorariosHistTSMI.Text = "Eliminar Horarios sin Uso del Sistema"
        Me.EliminarHorariosHistTSMI.ToolTipText = "Herramienta para limpiar todos los horarios sin uso en el sistema."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(299, 6)
        '
        'ArbolDeHorariosTSMI
        '
        Me.ArbolDeHorariosTSMI.Image = My.Resources.Resources.Arbol
        Me.ArbolDeHorariosTSMI.Name = "ArbolDeHorariosTSMI"
        Me.ArbolDeHorariosTSMI.Size = New System.Drawing.Size(302, 26)
        Me.ArbolDeHorariosTSMI.Text = "Arbol de Horarios"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(299, 6)
        '
        'DescansosRotativosTSMI
        '
        Me.DescansosRotativosTSMI.Image = My.Resources.Resources.chart_line
        Me.DescansosRotativosTSMI.Name = "DescansosRotativosTSMI"
        Me.DescansosRotativosTSMI.Size = New System.Drawing.Size(302, 26)
        Me.DescansosRotativosTSMI.Text = "Descansos en Turnos Rotativos"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(21, 20)
        Me.ToolStripStatusLabel1.Text = "  |"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(12, 20)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel4.Text = " |"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(420, 20)
        Me.tsslMensaje.Text = "Presione la tecla ESC para salir de la ventana de Horarios de Pensiones"
        '
        'FrmHorariosMaestro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1044, 496)
        Me.Controls.Add(Me.dgvHorariosMaestro)
        Me.Controls.Add(Me.tsHorarios)
        Me.Controls.Add(Me.StatusHorarios)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHorariosMaestro"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Horarios Maestros"
        Me.tsHorarios.ResumeLayout(False)
        Me.tsHorarios.PerformLayout()
        Me.cmDias.ResumeLayout(False)
        CType(Me.dgvHorariosMaestro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMenu.ResumeLayout(False)
        Me.StatusHorarios.ResumeLayout(False)
        Me.StatusHorarios.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
