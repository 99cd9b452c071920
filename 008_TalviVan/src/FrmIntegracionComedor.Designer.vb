Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIntegracionComedor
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.LblEtiquetaFiltroEstado = New System.Windows.Forms.Label()
        Me.LblEstadoSeleccionado = New System.Windows.Forms.Label()
        Me.StatusStripDetalleDelDia = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeEmpleados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvIntegrarEmpleados = New System.Windows.Forms.DataGridView()
        Me.tsConfiguracion = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroTipoPeriodo = New System.Windows.Forms.Label()
        Me.LblTipoPeriodoSeleccionado = New System.Windows.Forms.Label()
        Me.LblCentroCostoSeleccionado = New System.Windows.Forms.Label()
        Me.LblAreaSeleccionada = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblTiposDeHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroTipoEmpleado = New System.Windows.Forms.Label()
        Me.LblPuestoSeleccionado = New System.Windows.Forms.Label()
        Me.LblTipoEmpleadoSeleccionado = New System.Windows.Forms.Label()
        Me.LblDepartamentoSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroDepartamento = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroPuesto = New System.Windows.Forms.Label()
        Me.LblHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.dgvHorariosRegistrados = New System.Windows.Forms.DataGridView()
        Me.dgvHorarioAIntegrar = New System.Windows.Forms.DataGridView()
        Me.Todos = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CCG = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CCC = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CCP = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.idHorarioMaestro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HoraInicial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HoraFinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Costo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnQuitar = New System.Windows.Forms.Button()
        Me.btnAgregarHorario = New System.Windows.Forms.Button()
        Me.btnBusquedaPINF5 = New System.Windows.Forms.Button()
        Me.btnBusquedaCodigoF3 = New System.Windows.Forms.Button()
        Me.btnBusquedaNombreF4 = New System.Windows.Forms.Button()
        Me.TxtBuscarH = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStripDetalleDelDia.SuspendLayout()
        CType(Me.dgvIntegrarEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsConfiguracion.SuspendLayout()
        CType(Me.dgvHorariosRegistrados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvHorarioAIntegrar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblEtiquetaFiltroEstado
        '
        Me.LblEtiquetaFiltroEstado.AutoSize = True
        Me.LblEtiquetaFiltroEstado.BackColor = System.Drawing.Color.White
        Me.LblEtiquetaFiltroEstado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroEstado.Location = New System.Drawing.Point(310, 65)
        Me.LblEtiquetaFiltroEstado.Name = "LblEtiquetaFiltroEstado"
        Me.LblEtiquetaFiltroEstado.Size = New System.Drawing.Size(43, 13)
        Me.LblEtiquetaFiltroEstado.TabIndex = 238
        Me.LblEtiquetaFiltroEstado.Text = "Estado:"
        Me.LblEtiquetaFiltroEstado.Visible = False
        '
        'LblEstadoSeleccionado
        '
        Me.LblEstadoSeleccionado.BackColor = System.Drawing.Color.White
        Me.LblEstadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblEstadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblEstadoSeleccionado.Location = New System.Drawing.Point(372, 65)
        Me.LblEstadoSeleccionado.Name = "LblEstadoSeleccionado"
        Me.LblEstadoSeleccionado.Size = New System.Drawing.Size(115, 13)
        Me.LblEstadoSeleccionado.TabIndex = 239
        Me.LblEstadoSeleccionado.Text = "Activos"
        Me.LblEstadoSeleccionado.Visible = False
        '
        'StatusStripDetalleDelDia
        '
        Me.StatusStripDetalleDelDia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripDetalleDelDia.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStripDetalleDelDia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeEmpleados, Me.ToolStripStatusLabel3})
        Me.StatusStripDetalleDelDia.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripDetalleDelDia.Location = New System.Drawing.Point(0, 465)
        Me.StatusStripDetalleDelDia.Name = "StatusStripDetalleDelDia"
        Me.StatusStripDetalleDelDia.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStripDetalleDelDia.Size = New System.Drawing.Size(785, 20)
        Me.StatusStripDetalleDelDia.SizingGrip = False
        Me.StatusStripDetalleDelDia.TabIndex = 237
        Me.StatusStripDetalleDelDia.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 15)
        Me.ToolStripStatusLabel1.Text = "Empleados:"
        '
        'tsslNumeroDeEmpleados
        '
        Me.tsslNumeroDeEmpleados.Name = "tsslNumeroDeEmpleados"
        Me.tsslNumeroDeEmpleados.Size = New System.Drawing.Size(10, 15)
        Me.tsslNumeroDeEmpleados.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel3.Text = "0"
        '
        'dgvIntegrarEmpleados
        '
        Me.dgvIntegrarEmpleados.AllowUserToAddRows = False
        Me.dgvIntegrarEmpleados.AllowUserToDeleteRows = False
        Me.dgvIntegrarEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvIntegrarEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvIntegrarEmpleados.BackgroundColor = System.Drawing.Color.White
        Me.dgvIntegrarEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvIntegrarEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvIntegrarEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIntegrarEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvIntegrarEmpleados.ColumnHeadersHeight = 25
        Me.dgvIntegrarEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIntegrarEmpleados.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvIntegrarEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvIntegrarEmpleados.EnableHeadersVisualStyles = False
        Me.dgvIntegrarEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvIntegrarEmpleados.Location = New System.Drawing.Point(341, 81)
        Me.dgvIntegrarEmpleados.Name = "dgvIntegrarEmpleados"
        Me.dgvIntegrarEmpleados.ReadOnly = True
        Me.dgvIntegrarEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIntegrarEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvIntegrarEmpleados.RowHeadersVisible = False
        Me.dgvIntegrarEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        Me.dgvIntegrarEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvIntegrarEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIntegrarEmpleados.ShowCellToolTips = False
        Me.dgvIntegrarEmpleados.ShowEditingIcon = False
        Me.dgvIntegrarEmpleados.Size = New System.Drawing.Size(430, 349)
        Me.dgvIntegrarEmpleados.TabIndex = 236
        '
        'tsConfiguracion
        '
        Me.tsConfiguracion.AllowMerge = False
        Me.tsConfiguracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsConfiguracion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsConfiguracion.CanOverflow = False
        Me.tsConfiguracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator3, Me.tsbSalir})
        Me.tsConfiguracion.Location = New System.Drawing.Point(0, 0)
        Me.tsConfiguracion.Name = "tsConfiguracion"
        Me.tsConfiguracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsConfiguracion.Size = New System.Drawing.Size(785, 25)
        Me.tsConfiguracion.Stretch = True
        Me.tsConfiguracion.TabIndex = 235
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(131, 22)
        Me.tsbGrabar.Text = "Agregar al comedor"
        Me.tsbGrabar.ToolTipText = "Grabar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(62, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 15)
        Me.Label1.TabIndex = 234
        Me.Label1.Text = "Centro de costos:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(62, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 15)
        Me.Label2.TabIndex = 233
        Me.Label2.Text = "Area:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(62, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 15)
        Me.Label3.TabIndex = 232
        Me.Label3.Text = "Horario:"
        '
        'LblEtiquetaFiltroTipoPeriodo
        '
        Me.LblEtiquetaFiltroTipoPeriodo.AutoSize = True
        Me.LblEtiquetaFiltroTipoPeriodo.BackColor = System.Drawing.Color.White
        Me.LblEtiquetaFiltroTipoPeriodo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoPeriodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoPeriodo.Location = New System.Drawing.Point(490, 65)
        Me.LblEtiquetaFiltroTipoPeriodo.Name = "LblEtiquetaFiltroTipoPeriodo"
        Me.LblEtiquetaFiltroTipoPeriodo.Size = New System.Drawing.Size(86, 13)
        Me.LblEtiquetaFiltroTipoPeriodo.TabIndex = 230
        Me.LblEtiquetaFiltroTipoPeriodo.Text = "Tipo de Periodo:"
        '
        'LblTipoPeriodoSeleccionado
        '
        Me.LblTipoPeriodoSeleccionado.BackColor = System.Drawing.Color.White
        Me.LblTipoPeriodoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoPeriodoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoPeriodoSeleccionado.Location = New System.Drawing.Point(606, 65)
        Me.LblTipoPeriodoSeleccionado.Name = "LblTipoPeriodoSeleccionado"
        Me.LblTipoPeriodoSeleccionado.Size = New System.Drawing.Size(131, 13)
        Me.LblTipoPeriodoSeleccionado.TabIndex = 231
        Me.LblTipoPeriodoSeleccionado.Text = "Todos"
        '
        'LblCentroCostoSeleccionado
        '
        Me.LblCentroCostoSeleccionado.BackColor = System.Drawing.Color.White
        Me.LblCentroCostoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblCentroCostoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblCentroCostoSeleccionado.Location = New System.Drawing.Point(173, 45)
        Me.LblCentroCostoSeleccionado.Name = "LblCentroCostoSeleccionado"
        Me.LblCentroCostoSeleccionado.Size = New System.Drawing.Size(115, 13)
        Me.LblCentroCostoSeleccionado.TabIndex = 229
        Me.LblCentroCostoSeleccionado.Text = "Todos"
        '
        'LblAreaSeleccionada
        '
        Me.LblAreaSeleccionada.BackColor = System.Drawing.Color.White
        Me.LblAreaSeleccionada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAreaSeleccionada.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblAreaSeleccionada.Location = New System.Drawing.Point(173, 25)
        Me.LblAreaSeleccionada.Name = "LblAreaSeleccionada"
        Me.LblAreaSeleccionada.Size = New System.Drawing.Size(115, 13)
        Me.LblAreaSeleccionada.TabIndex = 228
        Me.LblAreaSeleccionada.Text = "Todos"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(490, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(93, 15)
        Me.Label20.TabIndex = 227
        Me.Label20.Text = "Tipo de Horarios:"
        '
        'LblTiposDeHorarioSeleccionado
        '
        Me.LblTiposDeHorarioSeleccionado.BackColor = System.Drawing.Color.White
        Me.LblTiposDeHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTiposDeHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTiposDeHorarioSeleccionado.Location = New System.Drawing.Point(606, 25)
        Me.LblTiposDeHorarioSeleccionado.Name = "LblTiposDeHorarioSeleccionado"
        Me.LblTiposDeHorarioSeleccionado.Size = New System.Drawing.Size(131, 13)
        Me.LblTiposDeHorarioSeleccionado.TabIndex = 226
        Me.LblTiposDeHorarioSeleccionado.Text = "Todos"
        '
        'LblEtiquetaFiltroTipoEmpleado
        '
        Me.LblEtiquetaFiltroTipoEmpleado.AutoSize = True
        Me.LblEtiquetaFiltroTipoEmpleado.BackColor = System.Drawing.Color.White
        Me.LblEtiquetaFiltroTipoEmpleado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoEmpleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEtiquetaFiltroTipoEmpleado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoEmpleado.Location = New System.Drawing.Point(490, 43)
        Me.LblEtiquetaFiltroTipoEmpleado.Name = "LblEtiquetaFiltroTipoEmpleado"
        Me.LblEtiquetaFiltroTipoEmpleado.Size = New System.Drawing.Size(110, 15)
        Me.LblEtiquetaFiltroTipoEmpleado.TabIndex = 219
        Me.LblEtiquetaFiltroTipoEmpleado.Text = "Tipo de Empleado:"
        '
        'LblPuestoSeleccionado
        '
        Me.LblPuestoSeleccionado.BackColor = System.Drawing.Color.White
        Me.LblPuestoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPuestoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblPuestoSeleccionado.Location = New System.Drawing.Point(372, 45)
        Me.LblPuestoSeleccionado.Name = "LblPuestoSeleccionado"
        Me.LblPuestoSeleccionado.Size = New System.Drawing.Size(115, 13)
        Me.LblPuestoSeleccionado.TabIndex = 220
        Me.LblPuestoSeleccionado.Text = "Todos"
        '
        'LblTipoEmpleadoSeleccionado
        '
        Me.LblTipoEmpleadoSeleccionado.BackColor = System.Drawing.Color.White
        Me.LblTipoEmpleadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoEmpleadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoEmpleadoSeleccionado.Location = New System.Drawing.Point(606, 45)
        Me.LblTipoEmpleadoSeleccionado.Name = "LblTipoEmpleadoSeleccionado"
        Me.LblTipoEmpleadoSeleccionado.Size = New System.Drawing.Size(131, 13)
        Me.LblTipoEmpleadoSeleccionado.TabIndex = 221
        Me.LblTipoEmpleadoSeleccionado.Text = "Todos"
        '
        'LblDepartamentoSeleccionado
        '
        Me.LblDepartamentoSeleccionado.BackColor = System.Drawing.Color.White
        Me.LblDepartamentoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblDepartamentoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblDepartamentoSeleccionado.Location = New System.Drawing.Point(372, 25)
        Me.LblDepartamentoSeleccionado.Name = "LblDepartamentoSeleccionado"
        Me.LblDepartamentoSeleccionado.Size = New System.Drawing.Size(112, 13)
        Me.LblDepartamentoSeleccionado.TabIndex = 222
        Me.LblDepartamentoSeleccionado.Text = "Todos"
        '
        'LblEtiquetaFiltroDepartamento
        '
        Me.LblEtiquetaFiltroDepartamento.AutoSize = True
        Me.LblEtiquetaFiltroDepartamento.BackColor = System.Drawing.Color.White
        Me.LblEtiquetaFiltroDepartamento.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroDepartamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEtiquetaFiltroDepartamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroDepartamento.Location = New System.Drawing.Point(310, 23)
        Me.LblEtiquetaFiltroDepartamento.Name = "LblEtiquetaFiltroDepartamento"
        Me.LblEtiquetaFiltroDepartamento.Size = New System.Drawing.Size(46, 15)
        Me.LblEtiquetaFiltroDepartamento.TabIndex = 223
        Me.LblEtiquetaFiltroDepartamento.Text = "Depto:"
        '
        'LblEtiquetaFiltroPuesto
        '
        Me.LblEtiquetaFiltroPuesto.AutoSize = True
        Me.LblEtiquetaFiltroPuesto.BackColor = System.Drawing.Color.White
        Me.LblEtiquetaFiltroPuesto.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroPuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEtiquetaFiltroPuesto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroPuesto.Location = New System.Drawing.Point(310, 43)
        Me.LblEtiquetaFiltroPuesto.Name = "LblEtiquetaFiltroPuesto"
        Me.LblEtiquetaFiltroPuesto.Size = New System.Drawing.Size(48, 15)
        Me.LblEtiquetaFiltroPuesto.TabIndex = 224
        Me.LblEtiquetaFiltroPuesto.Text = "Puesto:"
        '
        'LblHorarioSeleccionado
        '
        Me.LblHorarioSeleccionado.BackColor = System.Drawing.Color.White
        Me.LblHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblHorarioSeleccionado.Location = New System.Drawing.Point(173, 65)
        Me.LblHorarioSeleccionado.Name = "LblHorarioSeleccionado"
        Me.LblHorarioSeleccionado.Size = New System.Drawing.Size(115, 13)
        Me.LblHorarioSeleccionado.TabIndex = 225
        Me.LblHorarioSeleccionado.Text = "Todos"
        '
        'dgvHorariosRegistrados
        '
        Me.dgvHorariosRegistrados.AllowUserToAddRows = False
        Me.dgvHorariosRegistrados.AllowUserToDeleteRows = False
        Me.dgvHorariosRegistrados.AllowUserToResizeColumns = False
        Me.dgvHorariosRegistrados.AllowUserToResizeRows = False
        Me.dgvHorariosRegistrados.BackgroundColor = System.Drawing.Color.White
        Me.dgvHorariosRegistrados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvHorariosRegistrados.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgvHorariosRegistrados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosRegistrados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorariosRegistrados.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvHorariosRegistrados.EnableHeadersVisualStyles = False
        Me.dgvHorariosRegistrados.GridColor = System.Drawing.SystemColors.HighlightText
        Me.dgvHorariosRegistrados.Location = New System.Drawing.Point(12, 81)
        Me.dgvHorariosRegistrados.Name = "dgvHorariosRegistrados"
        Me.dgvHorariosRegistrados.ReadOnly = True
        Me.dgvHorariosRegistrados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosRegistrados.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvHorariosRegistrados.RowHeadersVisible = False
        Me.dgvHorariosRegistrados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        Me.dgvHorariosRegistrados.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvHorariosRegistrados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHorariosRegistrados.ShowEditingIcon = False
        Me.dgvHorariosRegistrados.Size = New System.Drawing.Size(323, 150)
        Me.dgvHorariosRegistrados.TabIndex = 240
        '
        'dgvHorarioAIntegrar
        '
        Me.dgvHorarioAIntegrar.AllowUserToAddRows = False
        Me.dgvHorarioAIntegrar.AllowUserToResizeColumns = False
        Me.dgvHorarioAIntegrar.AllowUserToResizeRows = False
        Me.dgvHorarioAIntegrar.BackgroundColor = System.Drawing.Color.White
        Me.dgvHorarioAIntegrar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvHorarioAIntegrar.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgvHorarioAIntegrar.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorarioAIntegrar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvHorarioAIntegrar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Todos, Me.CCG, Me.CCC, Me.CCP, Me.idHorarioMaestro, Me.Descripcion, Me.HoraInicial, Me.HoraFinal, Me.Costo})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorarioAIntegrar.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvHorarioAIntegrar.EnableHeadersVisualStyles = False
        Me.dgvHorarioAIntegrar.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvHorarioAIntegrar.Location = New System.Drawing.Point(12, 280)
        Me.dgvHorarioAIntegrar.Name = "dgvHorarioAIntegrar"
        Me.dgvHorarioAIntegrar.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorarioAIntegrar.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvHorarioAIntegrar.RowHeadersVisible = False
        Me.dgvHorarioAIntegrar.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvHorarioAIntegrar.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvHorarioAIntegrar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHorarioAIntegrar.ShowEditingIcon = False
        Me.dgvHorarioAIntegrar.Size = New System.Drawing.Size(323, 150)
        Me.dgvHorarioAIntegrar.TabIndex = 241
        '
        'Todos
        '
        Me.Todos.HeaderText = "T"
        Me.Todos.Name = "Todos"
        Me.Todos.ReadOnly = True
        Me.Todos.Width = 40
        '
        'CCG
        '
        Me.CCG.HeaderText = "G"
        Me.CCG.Name = "CCG"
        Me.CCG.ReadOnly = True
        Me.CCG.Width = 30
        '
        'CCC
        '
        Me.CCC.HeaderText = "C"
        Me.CCC.Name = "CCC"
        Me.CCC.ReadOnly = True
        Me.CCC.Width = 30
        '
        'CCP
        '
        Me.CCP.HeaderText = "P"
        Me.CCP.Name = "CCP"
        Me.CCP.ReadOnly = True
        Me.CCP.Width = 30
        '
        'idHorarioMaestro
        '
        Me.idHorarioMaestro.HeaderText = "IdHorario"
        Me.idHorarioMaestro.Name = "idHorarioMaestro"
        Me.idHorarioMaestro.ReadOnly = True
        '
        'Descripcion
        '
        Me.Descripcion.HeaderText = "Descipcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        '
        'HoraInicial
        '
        Me.HoraInicial.HeaderText = "Hora Inicial"
        Me.HoraInicial.Name = "HoraInicial"
        Me.HoraInicial.ReadOnly = True
        '
        'HoraFinal
        '
        Me.HoraFinal.HeaderText = "Hora Final"
        Me.HoraFinal.Name = "HoraFinal"
        Me.HoraFinal.ReadOnly = True
        '
        'Costo
        '
        Me.Costo.HeaderText = "Costo"
        Me.Costo.Name = "Costo"
        Me.Costo.ReadOnly = True
        '
        'btnQuitar
        '
        Me.btnQuitar.Location = New System.Drawing.Point(239, 237)
        Me.btnQuitar.Name = "btnQuitar"
        Me.btnQuitar.Size = New System.Drawing.Size(96, 37)
        Me.btnQuitar.TabIndex = 242
        Me.btnQuitar.Text = "<-- Quitar"
        Me.btnQuitar.UseVisualStyleBackColor = True
        '
        'btnAgregarHorario
        '
        Me.btnAgregarHorario.Location = New System.Drawing.Point(12, 237)
        Me.btnAgregarHorario.Name = "btnAgregarHorario"
        Me.btnAgregarHorario.Size = New System.Drawing.Size(96, 37)
        Me.btnAgregarHorario.TabIndex = 243
        Me.btnAgregarHorario.Text = "Agregar  -->"
        Me.btnAgregarHorario.UseVisualStyleBackColor = True
        '
        'btnBusquedaPINF5
        '
        Me.btnBusquedaPINF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPINF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaPINF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPINF5.Location = New System.Drawing.Point(514, 437)
        Me.btnBusquedaPINF5.Name = "btnBusquedaPINF5"
        Me.btnBusquedaPINF5.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaPINF5.TabIndex = 246
        Me.btnBusquedaPINF5.Text = "F5 Código"
        Me.btnBusquedaPINF5.UseVisualStyleBackColor = False
        '
        'btnBusquedaCodigoF3
        '
        Me.btnBusquedaCodigoF3.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaCodigoF3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaCodigoF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaCodigoF3.Location = New System.Drawing.Point(341, 437)
        Me.btnBusquedaCodigoF3.Name = "btnBusquedaCodigoF3"
        Me.btnBusquedaCodigoF3.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaCodigoF3.TabIndex = 244
        Me.btnBusquedaCodigoF3.Text = "F3 Código"
        Me.btnBusquedaCodigoF3.UseVisualStyleBackColor = False
        '
        'btnBusquedaNombreF4
        '
        Me.btnBusquedaNombreF4.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNombreF4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaNombreF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNombreF4.Location = New System.Drawing.Point(423, 437)
        Me.btnBusquedaNombreF4.Name = "btnBusquedaNombreF4"
        Me.btnBusquedaNombreF4.Size = New System.Drawing.Size(85, 23)
        Me.btnBusquedaNombreF4.TabIndex = 245
        Me.btnBusquedaNombreF4.Text = "F4 Nombre"
        Me.btnBusquedaNombreF4.UseVisualStyleBackColor = False
        '
        'TxtBuscarH
        '
        Me.TxtBuscarH.Location = New System.Drawing.Point(101, 439)
        Me.TxtBuscarH.Name = "TxtBuscarH"
        Me.TxtBuscarH.Size = New System.Drawing.Size(171, 20)
        Me.TxtBuscarH.TabIndex = 248
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 441)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 247
        Me.Label4.Text = "Buscar Horario:"
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.FillWeight = 150.0!
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Todos"
        Me.DataGridViewCheckBoxColumn1.IndeterminateValue = "Todos"
        Me.DataGridViewCheckBoxColumn1.Name = "Todos"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn1.Width = 130
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "G"
        Me.DataGridViewCheckBoxColumn2.Name = "CCG"
        Me.DataGridViewCheckBoxColumn2.Width = 30
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.HeaderText = "C"
        Me.DataGridViewCheckBoxColumn3.Name = "CCC"
        Me.DataGridViewCheckBoxColumn3.Width = 30
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.HeaderText = "P"
        Me.DataGridViewCheckBoxColumn4.Name = "CCP"
        Me.DataGridViewCheckBoxColumn4.Width = 30
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "IdHorario"
        Me.DataGridViewTextBoxColumn1.Name = "idHorarioMaestro"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descipcion"
        Me.DataGridViewTextBoxColumn2.Name = "Descripcion"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Hora Inicial"
        Me.DataGridViewTextBoxColumn3.Name = "HoraInicial"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Hora Final"
        Me.DataGridViewTextBoxColumn4.Name = "HoraFinal"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Costo"
        Me.DataGridViewTextBoxColumn5.Name = "Costo"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'FrmIntegracionComedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(785, 485)
        Me.Controls.Add(Me.TxtBuscarH)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnBusquedaPINF5)
        Me.Controls.Add(Me.btnBusquedaCodigoF3)
        Me.Controls.Add(Me.btnBusquedaNombreF4)
        Me.Controls.Add(Me.btnAgregarHorario)
        Me.Controls.Add(Me.btnQuitar)
        Me.Controls.Add(Me.dgvHorarioAIntegrar)
        Me.Controls.Add(Me.dgvHorariosRegistrados)
        Me.Controls.Add(Me.LblEtiquetaFiltroEstado)
        Me.Controls.Add(Me.LblEstadoSeleccionado)
        Me.Controls.Add(Me.StatusStripDetalleDelDia)
        Me.Controls.Add(Me.dgvIntegrarEmpleados)
        Me.Controls.Add(Me.tsConfiguracion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblEtiquetaFiltroTipoPeriodo)
        Me.Controls.Add(Me.LblTipoPeriodoSeleccionado)
        Me.Controls.Add(Me.LblCentroCostoSeleccionado)
        Me.Controls.Add(Me.LblAreaSeleccionada)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.LblTiposDeHorarioSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroTipoEmpleado)
        Me.Controls.Add(Me.LblPuestoSeleccionado)
        Me.Controls.Add(Me.LblTipoEmpleadoSeleccionado)
        Me.Controls.Add(Me.LblDepartamentoSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroDepartamento)
        Me.Controls.Add(Me.LblEtiquetaFiltroPuesto)
        Me.Controls.Add(Me.LblHorarioSeleccionado)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmIntegracionComedor"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registros Comedor"
        Me.StatusStripDetalleDelDia.ResumeLayout(False)
        Me.StatusStripDetalleDelDia.PerformLayout()
        CType(Me.dgvIntegrarEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsConfiguracion.ResumeLayout(False)
        Me.tsConfiguracion.PerformLayout()
        CType(Me.dgvHorariosRegistrados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvHorarioAIntegrar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblEtiquetaFiltroEstado As Label
    Friend WithEvents LblEstadoSeleccionado As Label
    Friend WithEvents StatusStripDetalleDelDia As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeEmpleados As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents dgvIntegrarEmpleados As DataGridView
    Friend WithEvents tsConfiguracion As ToolStrip
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LblEtiquetaFiltroTipoPeriodo As Label
    Friend WithEvents LblTipoPeriodoSeleccionado As Label
    Friend WithEvents LblCentroCostoSeleccionado As Label
    Friend WithEvents LblAreaSeleccionada As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents LblTiposDeHorarioSeleccionado As Label
    Friend WithEvents LblEtiquetaFiltroTipoEmpleado As Label
    Friend WithEvents LblPuestoSeleccionado As Label
    Friend WithEvents LblTipoEmpleadoSeleccionado As Label
    Friend WithEvents LblDepartamentoSeleccionado As Label
    Friend WithEvents LblEtiquetaFiltroDepartamento As Label
    Friend WithEvents LblEtiquetaFiltroPuesto As Label
    Friend WithEvents LblHorarioSeleccionado As Label
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents dgvHorariosRegistrados As DataGridView
    Friend WithEvents dgvHorarioAIntegrar As DataGridView
    Friend WithEvents btnQuitar As Button
    Friend WithEvents btnAgregarHorario As Button
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents btnBusquedaPINF5 As Button
    Friend WithEvents btnBusquedaCodigoF3 As Button
    Friend WithEvents btnBusquedaNombreF4 As Button
    Friend WithEvents TxtBuscarH As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents Todos As DataGridViewCheckBoxColumn
    Friend WithEvents CCG As DataGridViewCheckBoxColumn
    Friend WithEvents CCC As DataGridViewCheckBoxColumn
    Friend WithEvents CCP As DataGridViewCheckBoxColumn
    Friend WithEvents idHorarioMaestro As DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As DataGridViewTextBoxColumn
    Friend WithEvents HoraInicial As DataGridViewTextBoxColumn
    Friend WithEvents HoraFinal As DataGridViewTextBoxColumn
    Friend WithEvents Costo As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As DataGridViewCheckBoxColumn
End Class
End Namespace
