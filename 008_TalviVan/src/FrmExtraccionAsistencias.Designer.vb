Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExtraccionAsistencias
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblFechaFinal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRegistrosDeLasTerminales = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvTerminales = New System.Windows.Forms.DataGridView()
        Me.dgvRegistros = New System.Windows.Forms.DataGridView()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbVolver = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblFechaInicial = New System.Windows.Forms.Label()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbSeleccionarTodas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFechasSegunPeriodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRangoDeFechas = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbExtraer = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsslNumRegistrosNoSincronizados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumRegistrosTodasTerminales = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeTerminales = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusTerminales_ZK = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_Terminales = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_ActivoInactivo = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRegistros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        Me.StatusTerminales_ZK.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFechaFinal
        '
        Me.lblFechaFinal.AutoSize = True
        Me.lblFechaFinal.Location = New System.Drawing.Point(516, 36)
        Me.lblFechaFinal.Name = "lblFechaFinal"
        Me.lblFechaFinal.Size = New System.Drawing.Size(41, 13)
        Me.lblFechaFinal.TabIndex = 187
        Me.lblFechaFinal.Text = "Label4"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(448, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 185
        Me.Label3.Text = "Fecha final:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(293, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "Fecha inicial:"
        '
        'lblRegistrosDeLasTerminales
        '
        Me.lblRegistrosDeLasTerminales.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblRegistrosDeLasTerminales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistrosDeLasTerminales.ForeColor = System.Drawing.Color.Black
        Me.lblRegistrosDeLasTerminales.Location = New System.Drawing.Point(275, 431)
        Me.lblRegistrosDeLasTerminales.Name = "lblRegistrosDeLasTerminales"
        Me.lblRegistrosDeLasTerminales.Size = New System.Drawing.Size(532, 19)
        Me.lblRegistrosDeLasTerminales.TabIndex = 183
        Me.lblRegistrosDeLasTerminales.Text = "Registros descargados de la terminal"
        Me.lblRegistrosDeLasTerminales.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Location = New System.Drawing.Point(275, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(532, 17)
        Me.Label2.TabIndex = 182
        Me.Label2.Text = "Registros descargados"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvTerminales
        '
        Me.dgvTerminales.AccessibleDescription = ""
        Me.dgvTerminales.AllowUserToAddRows = False
        Me.dgvTerminales.AllowUserToDeleteRows = False
        Me.dgvTerminales.AllowUserToOrderColumns = True
        Me.dgvTerminales.AllowUserToResizeRows = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvTerminales.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvTerminales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTerminales.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvTerminales.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvTerminales.ColumnHeadersHeight = 17
        Me.dgvTerminales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTerminales.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgvTerminales.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTerminales.EnableHeadersVisualStyles = False
        Me.dgvTerminales.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvTerminales.Location = New System.Drawing.Point(9, 36)
        Me.dgvTerminales.Name = "dgvTerminales"
        Me.dgvTerminales.ReadOnly = True
        Me.dgvTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvTerminales.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminales.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvTerminales.RowHeadersVisible = False
        Me.dgvTerminales.RowHeadersWidth = 20
        Me.dgvTerminales.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvTerminales.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.RowTemplate.Height = 17
        Me.dgvTerminales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTerminales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.Size = New System.Drawing.Size(260, 414)
        Me.dgvTerminales.StandardTab = True
        Me.dgvTerminales.TabIndex = 178
        '
        'dgvRegistros
        '
        Me.dgvRegistros.AccessibleDescription = ""
        Me.dgvRegistros.AllowUserToAddRows = False
        Me.dgvRegistros.AllowUserToDeleteRows = False
        Me.dgvRegistros.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvRegistros.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvRegistros.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvRegistros.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgvRegistros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegistros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvRegistros.ColumnHeadersHeight = 17
        Me.dgvRegistros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegistros.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgvRegistros.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvRegistros.EnableHeadersVisualStyles = False
        Me.dgvRegistros.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvRegistros.Location = New System.Drawing.Point(275, 78)
        Me.dgvRegistros.MultiSelect = False
        Me.dgvRegistros.Name = "dgvRegistros"
        Me.dgvRegistros.ReadOnly = True
        Me.dgvRegistros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvRegistros.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegistros.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.dgvRegistros.RowHeadersVisible = False
        Me.dgvRegistros.RowHeadersWidth = 15
        Me.dgvRegistros.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvRegistros.RowsDefaultCellStyle = DataGridViewCellStyle28
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvRegistros.RowTemplate.Height = 17
        Me.dgvRegistros.RowTemplate.ReadOnly = True
        Me.dgvRegistros.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegistros.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRegistros.ShowCellToolTips = False
        Me.dgvRegistros.Size = New System.Drawing.Size(532, 344)
        Me.dgvRegistros.StandardTab = True
        Me.dgvRegistros.TabIndex = 179
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = Global.My.Resources.Resources.delete
        Me.tsbEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbEliminar.Size = New System.Drawing.Size(70, 22)
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.ToolTipText = "Eliminar registros de la terminal"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbVolver
        '
        Me.tsbVolver.Image = Global.My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbVolver.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbVolver.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbVolver.Name = "tsbVolver"
        Me.tsbVolver.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbVolver.Size = New System.Drawing.Size(59, 22)
        Me.tsbVolver.Text = "Volver"
        Me.tsbVolver.ToolTipText = "Volver a extraer registros sin sincronizar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'lblFechaInicial
        '
        Me.lblFechaInicial.AutoSize = True
        Me.lblFechaInicial.Location = New System.Drawing.Point(368, 36)
        Me.lblFechaInicial.Name = "lblFechaInicial"
        Me.lblFechaInicial.Size = New System.Drawing.Size(41, 13)
        Me.lblFechaInicial.TabIndex = 186
        Me.lblFechaInicial.Text = "Label6"
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = Global.My.Resources.Resources.disk_multiple
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(158, 22)
        Me.tsbGrabar.Text = "Procesar lecturas extraidas"
        Me.tsbGrabar.ToolTipText = "Procesar la lectura de las tarjetas de proximidad"
        '
        'tsbSeleccionarTodas
        '
        Me.tsbSeleccionarTodas.Image = Global.My.Resources.Resources.application_side_boxes
        Me.tsbSeleccionarTodas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionarTodas.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionarTodas.Name = "tsbSeleccionarTodas"
        Me.tsbSeleccionarTodas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionarTodas.Size = New System.Drawing.Size(119, 22)
        Me.tsbSeleccionarTodas.Text = "Seleccionar todas"
        Me.tsbSeleccionarTodas.ToolTipText = "Selecciona todas las terminales para extraer los registros"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tsmiFechasSegunPeriodo
        '
        Me.tsmiFechasSegunPeriodo.Image = Global.My.Resources.Resources.date_magnify
        Me.tsmiFechasSegunPeriodo.Name = "tsmiFechasSegunPeriodo"
        Me.tsmiFechasSegunPeriodo.Size = New System.Drawing.Size(189, 22)
        Me.tsmiFechasSegunPeriodo.Text = "Por periodo de nómina"
        '
        'tsmiRangoDeFechas
        '
        Me.tsmiRangoDeFechas.Image = Global.My.Resources.Resources.calendar_select_week
        Me.tsmiRangoDeFechas.Name = "tsmiRangoDeFechas"
        Me.tsmiRangoDeFechas.Size = New System.Drawing.Size(189, 22)
        Me.tsmiRangoDeFechas.Text = "Por rango de fechas"
        '
        'tsbExtraer
        '
        Me.tsbExtraer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRangoDeFechas, Me.tsmiFechasSegunPeriodo})
        Me.tsbExtraer.Image = Global.My.Resources.Resources.application_get
        Me.tsbExtraer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbExtraer.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbExtraer.Name = "tsbExtraer"
        Me.tsbExtraer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbExtraer.Size = New System.Drawing.Size(72, 22)
        Me.tsbExtraer.Text = "Extraer"
        Me.tsbExtraer.ToolTipText = "Extraer los registros de la terminal"
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbExtraer, Me.ToolStripSeparator7, Me.tsbSeleccionarTodas, Me.ToolStripSeparator3, Me.tsbGrabar, Me.ToolStripSeparator6, Me.tsbVolver, Me.ToolStripSeparator4, Me.tsbEliminar, Me.ToolStripSeparator5, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(817, 25)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 180
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsslNumRegistrosNoSincronizados
        '
        Me.tsslNumRegistrosNoSincronizados.Name = "tsslNumRegistrosNoSincronizados"
        Me.tsslNumRegistrosNoSincronizados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumRegistrosNoSincronizados.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumRegistrosNoSincronizados.Text = "0"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(163, 15)
        Me.ToolStripStatusLabel7.Text = "Registros no sincronizados:"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel4.Text = "   "
        '
        'tsslNumRegistrosTodasTerminales
        '
        Me.tsslNumRegistrosTodasTerminales.Name = "tsslNumRegistrosTodasTerminales"
        Me.tsslNumRegistrosTodasTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumRegistrosTodasTerminales.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumRegistrosTodasTerminales.Text = "0"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(163, 15)
        Me.ToolStripStatusLabel10.Text = "Registros descargados:"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel3.Text = "   "
        '
        'tsslNumeroDeTerminales
        '
        Me.tsslNumeroDeTerminales.Name = "tsslNumeroDeTerminales"
        Me.tsslNumeroDeTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumeroDeTerminales.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeTerminales.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(69, 15)
        Me.ToolStripStatusLabel2.Text = "Terminales -"
        '
        'StatusTerminales_ZK
        '
        Me.StatusTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumeroDeTerminales, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel10, Me.tsslNumRegistrosTodasTerminales, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel7, Me.tsslNumRegistrosNoSincronizados, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel_Terminales, Me.ToolStripStatusLabel_ActivoInactivo})
        Me.StatusTerminales_ZK.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusTerminales_ZK.Location = New System.Drawing.Point(0, 459)
        Me.StatusTerminales_ZK.Name = "StatusTerminales_ZK"
        Me.StatusTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusTerminales_ZK.Size = New System.Drawing.Size(817, 20)
        Me.StatusTerminales_ZK.SizingGrip = False
        Me.StatusTerminales_ZK.TabIndex = 181
        Me.StatusTerminales_ZK.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel1.Text = "   "
        '
        'ToolStripStatusLabel_Terminales
        '
        Me.ToolStripStatusLabel_Terminales.Name = "ToolStripStatusLabel_Terminales"
        Me.ToolStripStatusLabel_Terminales.Size = New System.Drawing.Size(42, 15)
        Me.ToolStripStatusLabel_Terminales.Text = "estatus"
        '
        'ToolStripStatusLabel_ActivoInactivo
        '
        Me.ToolStripStatusLabel_ActivoInactivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel_ActivoInactivo.Name = "ToolStripStatusLabel_ActivoInactivo"
        Me.ToolStripStatusLabel_ActivoInactivo.Size = New System.Drawing.Size(14, 15)
        Me.ToolStripStatusLabel_ActivoInactivo.Text = "  "
        '
        'FrmExtraccionAsistencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 479)
        Me.Controls.Add(Me.lblFechaFinal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblRegistrosDeLasTerminales)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvTerminales)
        Me.Controls.Add(Me.dgvRegistros)
        Me.Controls.Add(Me.lblFechaInicial)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.Controls.Add(Me.StatusTerminales_ZK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExtraccionAsistencias"
        Me.ShowIcon = False
        Me.Text = "Extracción de asistencias"
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRegistros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        Me.StatusTerminales_ZK.ResumeLayout(False)
        Me.StatusTerminales_ZK.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblFechaFinal As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRegistrosDeLasTerminales As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvTerminales As System.Windows.Forms.DataGridView
    Friend WithEvents dgvRegistros As System.Windows.Forms.DataGridView
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbVolver As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblFechaInicial As System.Windows.Forms.Label
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSeleccionarTodas As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFechasSegunPeriodo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRangoDeFechas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbExtraer As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripTerminales_ZK As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsslNumRegistrosNoSincronizados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumRegistrosTodasTerminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeTerminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusTerminales_ZK As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_Terminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_ActivoInactivo As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
