Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDescansosRotativos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusStripNotificaciones = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeEmpleados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeElementos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripDiasDescanso = New System.Windows.Forms.ToolStrip()
        Me.tsbSeleccionarDias = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEstablecerCiclos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvDiasDescanso = New System.Windows.Forms.DataGridView()
        Me.btnBusquedaPinF5 = New System.Windows.Forms.Button()
        Me.btnBusquedaNumeroF3Empleados = New System.Windows.Forms.Button()
        Me.btnBusquedaDescripcionF4Empleados = New System.Windows.Forms.Button()
        Me.dgvEmpleados = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.StatusStripNotificaciones.SuspendLayout()
        Me.ToolStripDiasDescanso.SuspendLayout()
        CType(Me.dgvDiasDescanso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStripNotificaciones
        '
        Me.StatusStripNotificaciones.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripNotificaciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeEmpleados, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel2, Me.tsslNumeroDeElementos})
        Me.StatusStripNotificaciones.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripNotificaciones.Location = New System.Drawing.Point(0, 476)
        Me.StatusStripNotificaciones.Name = "StatusStripNotificaciones"
        Me.StatusStripNotificaciones.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStripNotificaciones.Size = New System.Drawing.Size(840, 20)
        Me.StatusStripNotificaciones.SizingGrip = False
        Me.StatusStripNotificaciones.TabIndex = 158
        Me.StatusStripNotificaciones.Text = "StatusStrip1"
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
        Me.tsslNumeroDeEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumeroDeEmpleados.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeEmpleados.Text = "0"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel5.Text = "-"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(100, 15)
        Me.ToolStripStatusLabel2.Text = "Número de Dias:"
        '
        'tsslNumeroDeElementos
        '
        Me.tsslNumeroDeElementos.Name = "tsslNumeroDeElementos"
        Me.tsslNumeroDeElementos.Size = New System.Drawing.Size(10, 15)
        Me.tsslNumeroDeElementos.Text = "0"
        '
        'ToolStripDiasDescanso
        '
        Me.ToolStripDiasDescanso.AllowMerge = False
        Me.ToolStripDiasDescanso.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripDiasDescanso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripDiasDescanso.CanOverflow = False
        Me.ToolStripDiasDescanso.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripDiasDescanso.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSeleccionarDias, Me.ToolStripSeparator2, Me.tsbEstablecerCiclos, Me.ToolStripSeparator1, Me.tsbCopiar, Me.ToolStripSeparator3, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.ToolStripDiasDescanso.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripDiasDescanso.Name = "ToolStripDiasDescanso"
        Me.ToolStripDiasDescanso.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripDiasDescanso.Size = New System.Drawing.Size(840, 25)
        Me.ToolStripDiasDescanso.Stretch = True
        Me.ToolStripDiasDescanso.TabIndex = 157
        '
        'tsbSeleccionarDias
        '
        Me.tsbSeleccionarDias.Image = My.Resources.Resources.chart_line
        Me.tsbSeleccionarDias.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionarDias.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionarDias.Name = "tsbSeleccionarDias"
        Me.tsbSeleccionarDias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionarDias.Size = New System.Drawing.Size(124, 22)
        Me.tsbSeleccionarDias.Text = "Seleccionar Días"
        Me.tsbSeleccionarDias.ToolTipText = "Seleccionar Días de Descanso para el empleado."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEstablecerCiclos
        '
        Me.tsbEstablecerCiclos.Image = My.Resources.Resources.reload
        Me.tsbEstablecerCiclos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbEstablecerCiclos.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbEstablecerCiclos.Name = "tsbEstablecerCiclos"
        Me.tsbEstablecerCiclos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbEstablecerCiclos.Size = New System.Drawing.Size(97, 22)
        Me.tsbEstablecerCiclos.Text = "Establecer Ciclos"
        Me.tsbEstablecerCiclos.ToolTipText = "Establecer los dias de amparo para este empleado."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbCopiar
        '
        Me.tsbCopiar.Image = My.Resources.Resources.page_white_stack
        Me.tsbCopiar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCopiar.Name = "tsbCopiar"
        Me.tsbCopiar.Size = New System.Drawing.Size(62, 22)
        Me.tsbCopiar.Text = "Copiar"
        Me.tsbCopiar.ToolTipText = "Copiar estructura de descansos a otro empleado para este registro."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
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
        Me.tsbSalir.Text = "&Salir"
        Me.tsbSalir.ToolTipText = "Salir sin Guardar"
        '
        'dgvDiasDescanso
        '
        Me.dgvDiasDescanso.AccessibleDescription = "dgv"
        Me.dgvDiasDescanso.AllowUserToAddRows = False
        Me.dgvDiasDescanso.AllowUserToDeleteRows = False
        Me.dgvDiasDescanso.AllowUserToResizeColumns = False
        Me.dgvDiasDescanso.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvDiasDescanso.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvDiasDescanso.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvDiasDescanso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvDiasDescanso.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvDiasDescanso.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDiasDescanso.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvDiasDescanso.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDiasDescanso.ColumnHeadersVisible = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDiasDescanso.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvDiasDescanso.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDiasDescanso.EnableHeadersVisualStyles = False
        Me.dgvDiasDescanso.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvDiasDescanso.Location = New System.Drawing.Point(663, 54)
        Me.dgvDiasDescanso.MultiSelect = False
        Me.dgvDiasDescanso.Name = "dgvDiasDescanso"
        Me.dgvDiasDescanso.ReadOnly = True
        Me.dgvDiasDescanso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvDiasDescanso.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDiasDescanso.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvDiasDescanso.RowHeadersVisible = False
        Me.dgvDiasDescanso.RowHeadersWidth = 15
        Me.dgvDiasDescanso.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvDiasDescanso.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvDiasDescanso.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvDiasDescanso.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvDiasDescanso.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvDiasDescanso.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvDiasDescanso.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvDiasDescanso.RowTemplate.Height = 17
        Me.dgvDiasDescanso.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDiasDescanso.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDiasDescanso.ShowCellToolTips = False
        Me.dgvDiasDescanso.Size = New System.Drawing.Size(161, 411)
        Me.dgvDiasDescanso.StandardTab = True
        Me.dgvDiasDescanso.TabIndex = 4
        '
        'btnBusquedaPinF5
        '
        Me.btnBusquedaPinF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPinF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaPinF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPinF5.Location = New System.Drawing.Point(195, 442)
        Me.btnBusquedaPinF5.Name = "btnBusquedaPinF5"
        Me.btnBusquedaPinF5.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaPinF5.TabIndex = 7
        Me.btnBusquedaPinF5.Text = "&3.- Ir a PIN"
        Me.btnBusquedaPinF5.UseVisualStyleBackColor = False
        '
        'btnBusquedaNumeroF3Empleados
        '
        Me.btnBusquedaNumeroF3Empleados.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNumeroF3Empleados.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaNumeroF3Empleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNumeroF3Empleados.Location = New System.Drawing.Point(10, 442)
        Me.btnBusquedaNumeroF3Empleados.Name = "btnBusquedaNumeroF3Empleados"
        Me.btnBusquedaNumeroF3Empleados.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaNumeroF3Empleados.TabIndex = 5
        Me.btnBusquedaNumeroF3Empleados.Text = "&1.- Ir a ID"
        Me.btnBusquedaNumeroF3Empleados.UseVisualStyleBackColor = False
        '
        'btnBusquedaDescripcionF4Empleados
        '
        Me.btnBusquedaDescripcionF4Empleados.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaDescripcionF4Empleados.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaDescripcionF4Empleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaDescripcionF4Empleados.Location = New System.Drawing.Point(93, 442)
        Me.btnBusquedaDescripcionF4Empleados.Name = "btnBusquedaDescripcionF4Empleados"
        Me.btnBusquedaDescripcionF4Empleados.Size = New System.Drawing.Size(96, 23)
        Me.btnBusquedaDescripcionF4Empleados.TabIndex = 6
        Me.btnBusquedaDescripcionF4Empleados.Text = "&2.- Ir a Nombre"
        Me.btnBusquedaDescripcionF4Empleados.UseVisualStyleBackColor = False
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AccessibleDescription = "dgv"
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToOrderColumns = True
        Me.dgvEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvEmpleados.ColumnHeadersHeight = 17
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleados.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgvEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleados.EnableHeadersVisualStyles = False
        Me.dgvEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleados.Location = New System.Drawing.Point(10, 34)
        Me.dgvEmpleados.MultiSelect = False
        Me.dgvEmpleados.Name = "dgvEmpleados"
        Me.dgvEmpleados.ReadOnly = True
        Me.dgvEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.RowHeadersWidth = 20
        Me.dgvEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.Height = 17
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.Size = New System.Drawing.Size(623, 402)
        Me.dgvEmpleados.StandardTab = True
        Me.dgvEmpleados.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.Location = New System.Drawing.Point(663, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 19)
        Me.Label5.TabIndex = 194
        Me.Label5.Text = "Días de Descanso"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmDescansosRotativos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(840, 496)
        Me.Controls.Add(Me.StatusStripNotificaciones)
        Me.Controls.Add(Me.dgvDiasDescanso)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnBusquedaPinF5)
        Me.Controls.Add(Me.btnBusquedaNumeroF3Empleados)
        Me.Controls.Add(Me.btnBusquedaDescripcionF4Empleados)
        Me.Controls.Add(Me.dgvEmpleados)
        Me.Controls.Add(Me.ToolStripDiasDescanso)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDescansosRotativos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Días de Descanso"
        Me.StatusStripNotificaciones.ResumeLayout(False)
        Me.StatusStripNotificaciones.PerformLayout()
        Me.ToolStripDiasDescanso.ResumeLayout(False)
        Me.ToolStripDiasDescanso.PerformLayout()
        CType(Me.dgvDiasDescanso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStripNotificaciones As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeElementos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripDiasDescanso As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvDiasDescanso As System.Windows.Forms.DataGridView
    Friend WithEvents btnBusquedaPinF5 As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaNumeroF3Empleados As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaDescripcionF4Empleados As System.Windows.Forms.Button
    Friend WithEvents dgvEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeEmpleados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tsbSeleccionarDias As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEstablecerCiclos As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
