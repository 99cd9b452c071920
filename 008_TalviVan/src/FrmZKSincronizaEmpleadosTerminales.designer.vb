Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZKSincronizaEmpleadosTerminales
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
        Me.dgvTerminalesDestino = New System.Windows.Forms.DataGridView()
        Me.StatusTerminales_ZK = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeEmpleados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeTerminales = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RecordCountLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.totalbiometria = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.tsbSincronizar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslEmpleado = New System.Windows.Forms.ToolStripDropDownButton()
        Me.RegistrosBiométricosTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.CapturarTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminarEmpleadoTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvEmpleados = New System.Windows.Forms.DataGridView()
        Me.btnBusquedaDescripcionF4Empleados = New System.Windows.Forms.Button()
        Me.btnBusquedaNumeroF3Empleados = New System.Windows.Forms.Button()
        Me.btnBusquedaPinF5 = New System.Windows.Forms.Button()
        Me.lblHuellas = New System.Windows.Forms.Label()
        Me.btnHuellas = New System.Windows.Forms.Button()
        CType(Me.dgvTerminalesDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusTerminales_ZK.SuspendLayout()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvTerminalesDestino
        '
        Me.dgvTerminalesDestino.AccessibleDescription = "SELLECT=0,TERMINAL=1,TERMINAL_NOMBRE_ORIGEN_ZK=2,NUMERO_DE_SERIE=3,IP=4,PUERTO=5," &
    "VERIFICADO=6"
        Me.dgvTerminalesDestino.AllowUserToAddRows = False
        Me.dgvTerminalesDestino.AllowUserToDeleteRows = False
        Me.dgvTerminalesDestino.AllowUserToOrderColumns = True
        Me.dgvTerminalesDestino.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvTerminalesDestino.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTerminalesDestino.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTerminalesDestino.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTerminalesDestino.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvTerminalesDestino.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminalesDestino.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvTerminalesDestino.ColumnHeadersHeight = 17
        Me.dgvTerminalesDestino.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTerminalesDestino.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvTerminalesDestino.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTerminalesDestino.EnableHeadersVisualStyles = False
        Me.dgvTerminalesDestino.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvTerminalesDestino.Location = New System.Drawing.Point(428, 38)
        Me.dgvTerminalesDestino.Name = "dgvTerminalesDestino"
        Me.dgvTerminalesDestino.ReadOnly = True
        Me.dgvTerminalesDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvTerminalesDestino.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminalesDestino.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvTerminalesDestino.RowHeadersVisible = False
        Me.dgvTerminalesDestino.RowHeadersWidth = 20
        Me.dgvTerminalesDestino.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvTerminalesDestino.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvTerminalesDestino.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvTerminalesDestino.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvTerminalesDestino.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvTerminalesDestino.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvTerminalesDestino.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvTerminalesDestino.RowTemplate.Height = 17
        Me.dgvTerminalesDestino.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTerminalesDestino.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminalesDestino.Size = New System.Drawing.Size(260, 212)
        Me.dgvTerminalesDestino.StandardTab = True
        Me.dgvTerminalesDestino.TabIndex = 2
        '
        'StatusTerminales_ZK
        '
        Me.StatusTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeEmpleados, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel2, Me.tsslNumeroDeTerminales, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel3, Me.RecordCountLabel, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel7, Me.totalbiometria})
        Me.StatusTerminales_ZK.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusTerminales_ZK.Location = New System.Drawing.Point(0, 489)
        Me.StatusTerminales_ZK.Name = "StatusTerminales_ZK"
        Me.StatusTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusTerminales_ZK.Size = New System.Drawing.Size(710, 20)
        Me.StatusTerminales_ZK.SizingGrip = False
        Me.StatusTerminales_ZK.TabIndex = 176
        Me.StatusTerminales_ZK.Text = "StatusTerminales_ZK"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(71, 15)
        Me.ToolStripStatusLabel1.Text = "N° de Empleados"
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
        Me.ToolStripStatusLabel5.Text = " | "
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(129, 15)
        Me.ToolStripStatusLabel2.Text = "Terminales Habilitadas"
        '
        'tsslNumeroDeTerminales
        '
        Me.tsslNumeroDeTerminales.Name = "tsslNumeroDeTerminales"
        Me.tsslNumeroDeTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumeroDeTerminales.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeTerminales.Text = "0"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel6.Text = " - "
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(193, 15)
        Me.ToolStripStatusLabel3.Text = "ChecadaResultadoCheckHuella(0)"
        '
        'RecordCountLabel
        '
        Me.RecordCountLabel.Name = "Chrtc"
        Me.RecordCountLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RecordCountLabel.Size = New System.Drawing.Size(13, 15)
        Me.RecordCountLabel.Text = "0"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel4.Text = " - "
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(184, 15)
        Me.ToolStripStatusLabel7.Text = "Registros Enviados de Huella(1)"
        '
        'totalbiometria
        '
        Me.totalbiometria.Name = "totalbiometria"
        Me.totalbiometria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.totalbiometria.Size = New System.Drawing.Size(13, 15)
        Me.totalbiometria.Text = "0"
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSincronizar, Me.ToolStripSeparator4, Me.tslEmpleado, Me.Separator2, Me.tsbSeleccionarTodos, Me.ToolStripSeparator1, Me.tsbSeleccionarTodas, Me.ToolStripSeparator3, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(710, 25)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 0
        '
        'tsbSincronizar
        '
        Me.tsbSincronizar.Image = Global.My.Resources.Resources.lightning
        Me.tsbSincronizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSincronizar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSincronizar.Name = "tsbSincronizar"
        Me.tsbSincronizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSincronizar.Size = New System.Drawing.Size(73, 22)
        Me.tsbSincronizar.Text = "&Transmitir"
        Me.tsbSincronizar.ToolTipText = "Transmite Empleados A Las Terminal"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tslEmpleado
        '
        Me.tslEmpleado.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.tslEmpleado.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrosBiométricosTSMI, Me.ToolStripSeparator5, Me.EliminarEmpleadoTSMI})
        Me.tslEmpleado.Image = Global.My.Resources.Resources.user
        Me.tslEmpleado.Name = "tslEmpleado"
        Me.tslEmpleado.Size = New System.Drawing.Size(89, 22)
        Me.tslEmpleado.Text = "&Empleados"
        Me.tslEmpleado.ToolTipText = "Registros de Empleados..."
        '
        'RegistrosBiométricosTSMI
        '
        Me.RegistrosBiométricosTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CapturarTSMI, Me.EliminarTSMI})
        Me.RegistrosBiométricosTSMI.Image = Global.My.Resources.Resources.thumb_up
        Me.RegistrosBiométricosTSMI.Name = "RegistrosBiométricosTSMI"
        Me.RegistrosBiométricosTSMI.Size = New System.Drawing.Size(252, 22)
        Me.RegistrosBiométricosTSMI.Text = "Registros &Biométricos"
        '
        'CapturarTSMI
        '
        Me.CapturarTSMI.Image = Global.My.Resources.Resources.lightning_add
        Me.CapturarTSMI.Name = "CapturarTSMI"
        Me.CapturarTSMI.Size = New System.Drawing.Size(180, 22)
        Me.CapturarTSMI.Text = "Cap&turar"
        '
        'EliminarTSMI
        '
        Me.EliminarTSMI.Image = Global.My.Resources.Resources.lightning_delete
        Me.EliminarTSMI.Name = "EliminarTSMI"
        Me.EliminarTSMI.Size = New System.Drawing.Size(180, 22)
        Me.EliminarTSMI.Text = "Elimina&r"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(249, 6)
        '
        'EliminarEmpleadoTSMI
        '
        Me.EliminarEmpleadoTSMI.Image = Global.My.Resources.Resources.user_delete
        Me.EliminarEmpleadoTSMI.Name = "EliminarEmpleadoTSMI"
        Me.EliminarEmpleadoTSMI.Size = New System.Drawing.Size(252, 22)
        Me.EliminarEmpleadoTSMI.Text = "Eliminar Empleado"
        '
        'Separator2
        '
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSeleccionarTodos
        '
        Me.tsbSeleccionarTodos.Image = Global.My.Resources.Resources.application_side_boxes
        Me.tsbSeleccionarTodos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionarTodos.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionarTodos.Name = "tsbSeleccionarTodos"
        Me.tsbSeleccionarTodos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionarTodos.Size = New System.Drawing.Size(120, 22)
        Me.tsbSeleccionarTodos.Text = "Empleados"
        Me.tsbSeleccionarTodos.ToolTipText = "Selecciona Todos los Empleados"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSeleccionarTodas
        '
        Me.tsbSeleccionarTodas.Image = Global.My.Resources.Resources.application_side_boxes
        Me.tsbSeleccionarTodas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionarTodas.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionarTodas.Name = "tsbSeleccionarTodas"
        Me.tsbSeleccionarTodas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionarTodas.Size = New System.Drawing.Size(119, 22)
        Me.tsbSeleccionarTodas.Text = "Terminales"
        Me.tsbSeleccionarTodas.ToolTipText = "Selecciona Todas las Terminales"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "A&yuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "&Cerrar"
        Me.tsbSalir.ToolTipText = "Cierra la Pantalla de Traspasos"
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AccessibleDescription = "SELECCION=0,NUMERO_DE_EMPLEADO=1,DESCRIPCION=2,DEPARTAMENTO=3,PUESTO=4,PIN=5,IMA" &
    "GEN_CREDENCIAL=6"
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToOrderColumns = True
        Me.dgvEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvEmpleados.ColumnHeadersHeight = 17
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleados.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleados.EnableHeadersVisualStyles = False
        Me.dgvEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleados.Location = New System.Drawing.Point(13, 38)
        Me.dgvEmpleados.Name = "dgvEmpleados"
        Me.dgvEmpleados.ReadOnly = True
        Me.dgvEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.RowHeadersWidth = 20
        Me.dgvEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.Height = 17
        Me.dgvEmpleados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.Size = New System.Drawing.Size(409, 415)
        Me.dgvEmpleados.StandardTab = True
        Me.dgvEmpleados.TabIndex = 1
        '
        'btnBusquedaDescripcionF4Empleados
        '
        Me.btnBusquedaDescripcionF4Empleados.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaDescripcionF4Empleados.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaDescripcionF4Empleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaDescripcionF4Empleados.Location = New System.Drawing.Point(96, 459)
        Me.btnBusquedaDescripcionF4Empleados.Name = "btnBusquedaDescripcionF4Empleados"
        Me.btnBusquedaDescripcionF4Empleados.Size = New System.Drawing.Size(96, 23)
        Me.btnBusquedaDescripcionF4Empleados.TabIndex = 4
        Me.btnBusquedaDescripcionF4Empleados.Text = "Descripción F4"
        Me.btnBusquedaDescripcionF4Empleados.UseVisualStyleBackColor = False
        '
        'btnBusquedaNumeroF3Empleados
        '
        Me.btnBusquedaNumeroF3Empleados.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNumeroF3Empleados.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaNumeroF3Empleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNumeroF3Empleados.Location = New System.Drawing.Point(13, 459)
        Me.btnBusquedaNumeroF3Empleados.Name = "btnBusquedaNumeroF3Empleados"
        Me.btnBusquedaNumeroF3Empleados.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaNumeroF3Empleados.TabIndex = 3
        Me.btnBusquedaNumeroF3Empleados.Text = "N° F3"
        Me.btnBusquedaNumeroF3Empleados.UseVisualStyleBackColor = False
        '
        'btnBusquedaPinF5
        '
        Me.btnBusquedaPinF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPinF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaPinF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPinF5.Location = New System.Drawing.Point(198, 459)
        Me.btnBusquedaPinF5.Name = "btnBusquedaPinF5"
        Me.btnBusquedaPinF5.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaPinF5.TabIndex = 5
        Me.btnBusquedaPinF5.Text = "Pin F5"
        Me.btnBusquedaPinF5.UseVisualStyleBackColor = False
        '
        'lblHuellas
        '
        Me.lblHuellas.BackColor = System.Drawing.Color.Transparent
        Me.lblHuellas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHuellas.ForeColor = System.Drawing.Color.Red
        Me.lblHuellas.Location = New System.Drawing.Point(516, 400)
        Me.lblHuellas.Name = "lblHuellas"
        Me.lblHuellas.Size = New System.Drawing.Size(103, 35)
        Me.lblHuellas.TabIndex = 220
        Me.lblHuellas.Text = "Sin Huella Registrada"
        Me.lblHuellas.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnHuellas
        '
        Me.btnHuellas.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnHuellas.BackgroundImage = Global.My.Resources.Resources.HuellaRoja
        Me.btnHuellas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnHuellas.Enabled = False
        Me.btnHuellas.Location = New System.Drawing.Point(516, 277)
        Me.btnHuellas.Name = "btnHuellas"
        Me.btnHuellas.Size = New System.Drawing.Size(103, 120)
        Me.btnHuellas.TabIndex = 219
        Me.btnHuellas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHuellas.UseVisualStyleBackColor = False
        '
        'FrmZKSincronizaEmpleadosTerminales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(710, 509)
        Me.Controls.Add(Me.lblHuellas)
        Me.Controls.Add(Me.btnHuellas)
        Me.Controls.Add(Me.btnBusquedaPinF5)
        Me.Controls.Add(Me.btnBusquedaNumeroF3Empleados)
        Me.Controls.Add(Me.btnBusquedaDescripcionF4Empleados)
        Me.Controls.Add(Me.dgvEmpleados)
        Me.Controls.Add(Me.dgvTerminalesDestino)
        Me.Controls.Add(Me.StatusTerminales_ZK)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmZKSincronizaEmpleadosTerminales"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transferencia Empleados Hacia Terminales"
        CType(Me.dgvTerminalesDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusTerminales_ZK.ResumeLayout(False)
        Me.StatusTerminales_ZK.PerformLayout()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvTerminalesDestino As DataGridView
    Friend WithEvents StatusTerminales_ZK As StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeTerminales As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeEmpleados As ToolStripStatusLabel
    Friend WithEvents ToolStripTerminales_ZK As ToolStrip
    Friend WithEvents tsbSincronizar As ToolStripButton
    Friend WithEvents Separator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbSeleccionarTodas As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents dgvEmpleados As DataGridView
    Friend WithEvents tsbSeleccionarTodos As ToolStripButton
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents btnBusquedaDescripcionF4Empleados As Button
    Friend WithEvents btnBusquedaNumeroF3Empleados As Button
    Friend WithEvents btnBusquedaPinF5 As Button
    Friend WithEvents lblHuellas As Label
    Friend WithEvents btnHuellas As Button
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tslEmpleado As ToolStripDropDownButton
    Friend WithEvents RegistrosBiométricosTSMI As ToolStripMenuItem
    Friend WithEvents CapturarTSMI As ToolStripMenuItem
    Friend WithEvents EliminarTSMI As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents EliminarEmpleadoTSMI As ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents RecordCountLabel As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Friend WithEvents totalbiometria As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
End Class
End Namespace
