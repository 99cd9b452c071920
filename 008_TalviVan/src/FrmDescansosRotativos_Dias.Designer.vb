Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDescansosRotativos_Dias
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
        Me.mcDescansos = New System.Windows.Forms.MonthCalendar()
        Me.ssBarraDeEstado = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeElementos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbAplicar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvDiasDescansoDeUnEmpleado = New System.Windows.Forms.DataGridView()
        Me.lblEmpleado = New System.Windows.Forms.Label()
        Me.txtEmpleados = New System.Windows.Forms.TextBox()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.lblHorario = New System.Windows.Forms.Label()
        Me.txtHorario = New System.Windows.Forms.TextBox()
        Me.lblDepartamento = New System.Windows.Forms.Label()
        Me.txtDepartamento = New System.Windows.Forms.TextBox()
        Me.lblPuesto = New System.Windows.Forms.Label()
        Me.txtPuesto = New System.Windows.Forms.TextBox()
        Me.lblArea = New System.Windows.Forms.Label()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.lblCentroDeCostos = New System.Windows.Forms.Label()
        Me.txtCentroDeCostos = New System.Windows.Forms.TextBox()
        Me.dgvTurnos = New System.Windows.Forms.DataGridView()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ssBarraDeEstado.SuspendLayout()
        Me.tsMenu.SuspendLayout()
        CType(Me.dgvDiasDescansoDeUnEmpleado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTurnos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mcDescansos
        '
        Me.mcDescansos.BackColor = System.Drawing.Color.White
        Me.mcDescansos.CalendarDimensions = New System.Drawing.Size(3, 4)
        Me.mcDescansos.FirstDayOfWeek = System.Windows.Forms.Day.Monday
        Me.mcDescansos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mcDescansos.ForeColor = System.Drawing.Color.Black
        Me.mcDescansos.Location = New System.Drawing.Point(18, 112)
        Me.mcDescansos.MaxSelectionCount = 1
        Me.mcDescansos.Name = "mcDescansos"
        Me.mcDescansos.ShowToday = False
        Me.mcDescansos.ShowTodayCircle = False
        Me.mcDescansos.ShowWeekNumbers = True
        Me.mcDescansos.TabIndex = 0
        Me.mcDescansos.TitleBackColor = System.Drawing.Color.LightSteelBlue
        Me.mcDescansos.TitleForeColor = System.Drawing.Color.Black
        Me.mcDescansos.TrailingForeColor = System.Drawing.Color.Black
        '
        'ssBarraDeEstado
        '
        Me.ssBarraDeEstado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ssBarraDeEstado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeElementos})
        Me.ssBarraDeEstado.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ssBarraDeEstado.Location = New System.Drawing.Point(0, 700)
        Me.ssBarraDeEstado.Name = "ssBarraDeEstado"
        Me.ssBarraDeEstado.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ssBarraDeEstado.Size = New System.Drawing.Size(1020, 20)
        Me.ssBarraDeEstado.SizingGrip = False
        Me.ssBarraDeEstado.TabIndex = 194
        Me.ssBarraDeEstado.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(182, 15)
        Me.ToolStripStatusLabel1.Text = "Número de Elementos de la Tabla :"
        '
        'tsslNumeroDeElementos
        '
        Me.tsslNumeroDeElementos.Name = "tsslNumeroDeElementos"
        Me.tsslNumeroDeElementos.Size = New System.Drawing.Size(16, 15)
        Me.tsslNumeroDeElementos.Text = "0"
        '
        'tsMenu
        '
        Me.tsMenu.AllowMerge = False
        Me.tsMenu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsMenu.CanOverflow = False
        Me.tsMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAplicar, Me.ToolStripSeparator1, Me.tsbEliminar, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.tsMenu.Location = New System.Drawing.Point(0, 0)
        Me.tsMenu.Name = "tsMenu"
        Me.tsMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMenu.Size = New System.Drawing.Size(1020, 25)
        Me.tsMenu.Stretch = True
        Me.tsMenu.TabIndex = 193
        '
        'tsbAplicar
        '
        Me.tsbAplicar.Image = My.Resources.Resources.bullet_tick
        Me.tsbAplicar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAplicar.Name = "tsbAplicar"
        Me.tsbAplicar.Size = New System.Drawing.Size(64, 22)
        Me.tsbAplicar.Text = "Aplicar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.cross
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(70, 22)
        Me.tsbEliminar.Text = "Eliminar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "&Salir de la Forma"
        '
        'dgvDiasDescansoDeUnEmpleado
        '
        Me.dgvDiasDescansoDeUnEmpleado.AccessibleDescription = "Layout de Calendario de Descansos por Empleado"
        Me.dgvDiasDescansoDeUnEmpleado.AllowUserToAddRows = False
        Me.dgvDiasDescansoDeUnEmpleado.AllowUserToDeleteRows = False
        Me.dgvDiasDescansoDeUnEmpleado.AllowUserToResizeColumns = False
        Me.dgvDiasDescansoDeUnEmpleado.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvDiasDescansoDeUnEmpleado.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDiasDescansoDeUnEmpleado.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvDiasDescansoDeUnEmpleado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvDiasDescansoDeUnEmpleado.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvDiasDescansoDeUnEmpleado.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDiasDescansoDeUnEmpleado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDiasDescansoDeUnEmpleado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDiasDescansoDeUnEmpleado.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDiasDescansoDeUnEmpleado.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDiasDescansoDeUnEmpleado.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDiasDescansoDeUnEmpleado.EnableHeadersVisualStyles = False
        Me.dgvDiasDescansoDeUnEmpleado.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvDiasDescansoDeUnEmpleado.Location = New System.Drawing.Point(839, 140)
        Me.dgvDiasDescansoDeUnEmpleado.Name = "dgvDiasDescansoDeUnEmpleado"
        Me.dgvDiasDescansoDeUnEmpleado.ReadOnly = True
        Me.dgvDiasDescansoDeUnEmpleado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvDiasDescansoDeUnEmpleado.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDiasDescansoDeUnEmpleado.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDiasDescansoDeUnEmpleado.RowHeadersVisible = False
        Me.dgvDiasDescansoDeUnEmpleado.RowHeadersWidth = 15
        Me.dgvDiasDescansoDeUnEmpleado.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvDiasDescansoDeUnEmpleado.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDiasDescansoDeUnEmpleado.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvDiasDescansoDeUnEmpleado.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvDiasDescansoDeUnEmpleado.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvDiasDescansoDeUnEmpleado.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvDiasDescansoDeUnEmpleado.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvDiasDescansoDeUnEmpleado.RowTemplate.Height = 17
        Me.dgvDiasDescansoDeUnEmpleado.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDiasDescansoDeUnEmpleado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDiasDescansoDeUnEmpleado.ShowCellToolTips = False
        Me.dgvDiasDescansoDeUnEmpleado.Size = New System.Drawing.Size(151, 548)
        Me.dgvDiasDescansoDeUnEmpleado.StandardTab = True
        Me.dgvDiasDescansoDeUnEmpleado.TabIndex = 1
        '
        'lblEmpleado
        '
        Me.lblEmpleado.AutoSize = True
        Me.lblEmpleado.Location = New System.Drawing.Point(204, 34)
        Me.lblEmpleado.Name = "lblEmpleado"
        Me.lblEmpleado.Size = New System.Drawing.Size(54, 13)
        Me.lblEmpleado.TabIndex = 195
        Me.lblEmpleado.Text = "Empleado"
        '
        'txtEmpleados
        '
        Me.txtEmpleados.Location = New System.Drawing.Point(264, 31)
        Me.txtEmpleados.Name = "txtEmpleados"
        Me.txtEmpleados.ReadOnly = True
        Me.txtEmpleados.Size = New System.Drawing.Size(311, 20)
        Me.txtEmpleados.TabIndex = 196
        '
        'lblCodigo
        '
        Me.lblCodigo.AutoSize = True
        Me.lblCodigo.Location = New System.Drawing.Point(31, 34)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(40, 13)
        Me.lblCodigo.TabIndex = 197
        Me.lblCodigo.Text = "Código"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(77, 31)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.ReadOnly = True
        Me.txtCodigo.Size = New System.Drawing.Size(111, 20)
        Me.txtCodigo.TabIndex = 198
        '
        'lblHorario
        '
        Me.lblHorario.AutoSize = True
        Me.lblHorario.Location = New System.Drawing.Point(594, 34)
        Me.lblHorario.Name = "lblHorario"
        Me.lblHorario.Size = New System.Drawing.Size(41, 13)
        Me.lblHorario.TabIndex = 199
        Me.lblHorario.Text = "Horario"
        '
        'txtHorario
        '
        Me.txtHorario.Location = New System.Drawing.Point(641, 31)
        Me.txtHorario.Name = "txtHorario"
        Me.txtHorario.ReadOnly = True
        Me.txtHorario.Size = New System.Drawing.Size(267, 20)
        Me.txtHorario.TabIndex = 200
        '
        'lblDepartamento
        '
        Me.lblDepartamento.AutoSize = True
        Me.lblDepartamento.Location = New System.Drawing.Point(31, 63)
        Me.lblDepartamento.Name = "lblDepartamento"
        Me.lblDepartamento.Size = New System.Drawing.Size(74, 13)
        Me.lblDepartamento.TabIndex = 201
        Me.lblDepartamento.Text = "Departamento"
        '
        'txtDepartamento
        '
        Me.txtDepartamento.Location = New System.Drawing.Point(111, 60)
        Me.txtDepartamento.Name = "txtDepartamento"
        Me.txtDepartamento.ReadOnly = True
        Me.txtDepartamento.Size = New System.Drawing.Size(137, 20)
        Me.txtDepartamento.TabIndex = 202
        '
        'lblPuesto
        '
        Me.lblPuesto.AutoSize = True
        Me.lblPuesto.Location = New System.Drawing.Point(261, 63)
        Me.lblPuesto.Name = "lblPuesto"
        Me.lblPuesto.Size = New System.Drawing.Size(40, 13)
        Me.lblPuesto.TabIndex = 203
        Me.lblPuesto.Text = "Puesto"
        '
        'txtPuesto
        '
        Me.txtPuesto.Location = New System.Drawing.Point(307, 60)
        Me.txtPuesto.Name = "txtPuesto"
        Me.txtPuesto.ReadOnly = True
        Me.txtPuesto.Size = New System.Drawing.Size(136, 20)
        Me.txtPuesto.TabIndex = 204
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.Location = New System.Drawing.Point(462, 63)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(29, 13)
        Me.lblArea.TabIndex = 205
        Me.lblArea.Text = "Área"
        '
        'txtArea
        '
        Me.txtArea.Location = New System.Drawing.Point(497, 60)
        Me.txtArea.Name = "txtArea"
        Me.txtArea.ReadOnly = True
        Me.txtArea.Size = New System.Drawing.Size(148, 20)
        Me.txtArea.TabIndex = 206
        '
        'lblCentroDeCostos
        '
        Me.lblCentroDeCostos.AutoSize = True
        Me.lblCentroDeCostos.Location = New System.Drawing.Point(651, 63)
        Me.lblCentroDeCostos.Name = "lblCentroDeCostos"
        Me.lblCentroDeCostos.Size = New System.Drawing.Size(88, 13)
        Me.lblCentroDeCostos.TabIndex = 207
        Me.lblCentroDeCostos.Text = "Centro de costos"
        '
        'txtCentroDeCostos
        '
        Me.txtCentroDeCostos.Location = New System.Drawing.Point(745, 60)
        Me.txtCentroDeCostos.Name = "txtCentroDeCostos"
        Me.txtCentroDeCostos.ReadOnly = True
        Me.txtCentroDeCostos.Size = New System.Drawing.Size(163, 20)
        Me.txtCentroDeCostos.TabIndex = 208
        '
        'dgvTurnos
        '
        Me.dgvTurnos.AccessibleDescription = "Layout de Calendario de Descansos por Empleado"
        Me.dgvTurnos.AccessibleName = "Control de Turnos ROTATIVOS"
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
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTurnos.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvTurnos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTurnos.EnableHeadersVisualStyles = False
        Me.dgvTurnos.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvTurnos.Location = New System.Drawing.Point(74, 112)
        Me.dgvTurnos.Name = "dgvTurnos"
        Me.dgvTurnos.ReadOnly = True
        Me.dgvTurnos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.dgvTurnos.TabIndex = 209
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label49.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(266, 97)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(144, 14)
        Me.Label49.TabIndex = 216
        Me.Label49.Text = "Jueves"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label55.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(756, 97)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(68, 14)
        Me.Label55.TabIndex = 213
        Me.Label55.Text = "Domingo"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label52.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(411, 97)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(54, 14)
        Me.Label52.TabIndex = 214
        Me.Label52.Text = "Lunes"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label50.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(74, 97)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(46, 14)
        Me.Label50.TabIndex = 215
        Me.Label50.Text = "Fecha"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label54.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(611, 97)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(144, 14)
        Me.Label54.TabIndex = 210
        Me.Label54.Text = "Sábado"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label53.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(466, 97)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(144, 14)
        Me.Label53.TabIndex = 211
        Me.Label53.Text = "Viernes"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label51.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(121, 97)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(144, 14)
        Me.Label51.TabIndex = 212
        Me.Label51.Text = "Miércoles"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmDescansosRotativos_Dias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1020, 720)
        Me.Controls.Add(Me.dgvTurnos)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.txtCentroDeCostos)
        Me.Controls.Add(Me.lblCentroDeCostos)
        Me.Controls.Add(Me.txtArea)
        Me.Controls.Add(Me.lblArea)
        Me.Controls.Add(Me.txtPuesto)
        Me.Controls.Add(Me.lblPuesto)
        Me.Controls.Add(Me.txtDepartamento)
        Me.Controls.Add(Me.lblDepartamento)
        Me.Controls.Add(Me.txtHorario)
        Me.Controls.Add(Me.lblHorario)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.lblCodigo)
        Me.Controls.Add(Me.txtEmpleados)
        Me.Controls.Add(Me.lblEmpleado)
        Me.Controls.Add(Me.dgvDiasDescansoDeUnEmpleado)
        Me.Controls.Add(Me.ssBarraDeEstado)
        Me.Controls.Add(Me.tsMenu)
        Me.Controls.Add(Me.mcDescansos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDescansosRotativos_Dias"
        Me.ShowIcon = False
        Me.Text = "Días de Descansos por Empleado"
        Me.ssBarraDeEstado.ResumeLayout(False)
        Me.ssBarraDeEstado.PerformLayout()
        Me.tsMenu.ResumeLayout(False)
        Me.tsMenu.PerformLayout()
        CType(Me.dgvDiasDescansoDeUnEmpleado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTurnos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mcDescansos As System.Windows.Forms.MonthCalendar
    Friend WithEvents ssBarraDeEstado As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslNumeroDeElementos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAplicar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgvDiasDescansoDeUnEmpleado As System.Windows.Forms.DataGridView
    Friend WithEvents lblEmpleado As System.Windows.Forms.Label
    Friend WithEvents txtEmpleados As System.Windows.Forms.TextBox
    Friend WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents lblHorario As System.Windows.Forms.Label
    Friend WithEvents txtHorario As System.Windows.Forms.TextBox
    Friend WithEvents lblDepartamento As System.Windows.Forms.Label
    Friend WithEvents txtDepartamento As System.Windows.Forms.TextBox
    Friend WithEvents lblPuesto As System.Windows.Forms.Label
    Friend WithEvents txtPuesto As System.Windows.Forms.TextBox
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents lblCentroDeCostos As System.Windows.Forms.Label
    Friend WithEvents txtCentroDeCostos As System.Windows.Forms.TextBox
    Friend WithEvents dgvTurnos As System.Windows.Forms.DataGridView
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
