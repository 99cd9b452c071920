Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRecalcularEventos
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
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusStripDetalleDelDia = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslAsistenciasSegunEmpleadosSel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroTotalDeAsistencias = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslEventosSegunAsistencia = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroTotalDeEventos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslEmpleadosSeleccionados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroTotalDeEmpleados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripDetalleDelDia = New System.Windows.Forms.ToolStrip()
        Me.tsbRangosFecha = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFechasSegunPeriodo = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarEmpleados = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRecalcularEventos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCopiarAlPortapapeles = New System.Windows.Forms.ToolStripButton()
        Me.sepGenerarProyeccion = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvAsistencias = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLeyendaFechas = New System.Windows.Forms.Label()
        Me.lblBackAsistencias = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvEventoSegunAsistencia = New System.Windows.Forms.DataGridView()
        Me.btnVerTodosLosEventos = New System.Windows.Forms.Button()
        Me.dgvCopiar = New System.Windows.Forms.DataGridView()
        Me.StatusStripDetalleDelDia.SuspendLayout()
        Me.ToolStripDetalleDelDia.SuspendLayout()
        CType(Me.dgvAsistencias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEventoSegunAsistencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCopiar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStripDetalleDelDia
        '
        Me.StatusStripDetalleDelDia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripDetalleDelDia.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStripDetalleDelDia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslAsistenciasSegunEmpleadosSel, Me.ToolStripStatusLabel7, Me.tsslNumeroTotalDeAsistencias, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel4, Me.tsslEventosSegunAsistencia, Me.ToolStripStatusLabel1, Me.tsslNumeroTotalDeEventos, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel10, Me.tsslEmpleadosSeleccionados, Me.ToolStripStatusLabel3, Me.tsslNumeroTotalDeEmpleados, Me.ToolStripStatusLabel9})
        Me.StatusStripDetalleDelDia.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripDetalleDelDia.Location = New System.Drawing.Point(0, 594)
        Me.StatusStripDetalleDelDia.Name = "StatusStripDetalleDelDia"
        Me.StatusStripDetalleDelDia.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStripDetalleDelDia.Size = New System.Drawing.Size(862, 20)
        Me.StatusStripDetalleDelDia.SizingGrip = False
        Me.StatusStripDetalleDelDia.TabIndex = 181
        Me.StatusStripDetalleDelDia.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(71, 15)
        Me.ToolStripStatusLabel2.Text = "Asistencias:"
        '
        'tsslAsistenciasSegunEmpleadosSel
        '
        Me.tsslAsistenciasSegunEmpleadosSel.Name = "tsslAsistenciasSegunEmpleadosSel"
        Me.tsslAsistenciasSegunEmpleadosSel.Size = New System.Drawing.Size(13, 15)
        Me.tsslAsistenciasSegunEmpleadosSel.Text = "0"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(26, 15)
        Me.ToolStripStatusLabel7.Text = "Total:"
        '
        'tsslNumeroTotalDeAsistencias
        '
        Me.tsslNumeroTotalDeAsistencias.Name = "tsslNumeroTotalDeAsistencias"
        Me.tsslNumeroTotalDeAsistencias.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroTotalDeAsistencias.Text = "0"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel5.Text = "/"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(54, 15)
        Me.ToolStripStatusLabel4.Text = "Eventos: "
        '
        'tsslEventosSegunAsistencia
        '
        Me.tsslEventosSegunAsistencia.Name = "tsslEventosSegunAsistencia"
        Me.tsslEventosSegunAsistencia.Size = New System.Drawing.Size(13, 15)
        Me.tsslEventosSegunAsistencia.Text = "0"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(26, 15)
        Me.ToolStripStatusLabel1.Text = "Total:"
        '
        'tsslNumeroTotalDeEventos
        '
        Me.tsslNumeroTotalDeEventos.Name = "tsslNumeroTotalDeEventos"
        Me.tsslNumeroTotalDeEventos.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroTotalDeEventos.Text = "0"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel6.Text = "/"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(71, 15)
        Me.ToolStripStatusLabel10.Text = "Empleados:"
        '
        'tsslEmpleadosSeleccionados
        '
        Me.tsslEmpleadosSeleccionados.Name = "tsslEmpleadosSeleccionados"
        Me.tsslEmpleadosSeleccionados.Size = New System.Drawing.Size(13, 15)
        Me.tsslEmpleadosSeleccionados.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(26, 15)
        Me.ToolStripStatusLabel3.Text = "Total:"
        '
        'tsslNumeroTotalDeEmpleados
        '
        Me.tsslNumeroTotalDeEmpleados.Name = "tsslNumeroTotalDeEmpleados"
        Me.tsslNumeroTotalDeEmpleados.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroTotalDeEmpleados.Text = "0"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel9.Text = "/"
        '
        'ToolStripDetalleDelDia
        '
        Me.ToolStripDetalleDelDia.AllowMerge = False
        Me.ToolStripDetalleDelDia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripDetalleDelDia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripDetalleDelDia.CanOverflow = False
        Me.ToolStripDetalleDelDia.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripDetalleDelDia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRangosFecha, Me.ToolStripSeparator2, Me.tsbFechasSegunPeriodo, Me.ToolStripSeparator3, Me.tsbSeleccionarEmpleados, Me.ToolStripSeparator4, Me.tsbRecalcularEventos, Me.ToolStripSeparator5, Me.tsbCopiarAlPortapapeles, Me.sepGenerarProyeccion, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripDetalleDelDia.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripDetalleDelDia.Name = "ToolStripDetalleDelDia"
        Me.ToolStripDetalleDelDia.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripDetalleDelDia.Size = New System.Drawing.Size(862, 25)
        Me.ToolStripDetalleDelDia.Stretch = True
        Me.ToolStripDetalleDelDia.TabIndex = 179
        '
        'tsbRangosFecha
        '
        Me.tsbRangosFecha.Image = My.Resources.Resources.calendar_select_week
        Me.tsbRangosFecha.Name = "tsbRangosFecha"
        Me.tsbRangosFecha.Size = New System.Drawing.Size(110, 22)
        Me.tsbRangosFecha.Text = "Rangos fechas"
        Me.tsbRangosFecha.ToolTipText = "Cambiar periodos de tiempo a analizar."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbFechasSegunPeriodo
        '
        Me.tsbFechasSegunPeriodo.Image = My.Resources.Resources.date_magnify
        Me.tsbFechasSegunPeriodo.Name = "tsbFechasSegunPeriodo"
        Me.tsbFechasSegunPeriodo.Size = New System.Drawing.Size(138, 22)
        Me.tsbFechasSegunPeriodo.Text = "Rangos preestablecidos"
        Me.tsbFechasSegunPeriodo.ToolTipText = "Cambiar fechas del periodo seleccionado."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSeleccionarEmpleados
        '
        Me.tsbSeleccionarEmpleados.Image = My.Resources.Resources.group
        Me.tsbSeleccionarEmpleados.Name = "tsbSeleccionarEmpleados"
        Me.tsbSeleccionarEmpleados.Size = New System.Drawing.Size(152, 22)
        Me.tsbSeleccionarEmpleados.Text = "Seleccionar empleados"
        Me.tsbSeleccionarEmpleados.ToolTipText = "Selección de colaboradores a recalcular eventos."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbRecalcularEventos
        '
        Me.tsbRecalcularEventos.Image = My.Resources.Resources.table_refresh
        Me.tsbRecalcularEventos.Name = "tsbRecalcularEventos"
        Me.tsbRecalcularEventos.Size = New System.Drawing.Size(133, 25)
        Me.tsbRecalcularEventos.Text = "Recalcular eventos"
        Me.tsbRecalcularEventos.ToolTipText = "Se eliminarán los eventos existentes para todos los días seleccionados y se gener" & _
            "arán nuevos a partir de las asistencias."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbCopiarAlPortapapeles
        '
        Me.tsbCopiarAlPortapapeles.Image = My.Resources.Resources.application_get
        Me.tsbCopiarAlPortapapeles.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCopiarAlPortapapeles.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCopiarAlPortapapeles.Name = "tsbCopiarAlPortapapeles"
        Me.tsbCopiarAlPortapapeles.Size = New System.Drawing.Size(145, 22)
        Me.tsbCopiarAlPortapapeles.Text = "Copiar al portapapeles"
        Me.tsbCopiarAlPortapapeles.ToolTipText = "Copiar información del detalle al portapapeles."
        '
        'sepGenerarProyeccion
        '
        Me.sepGenerarProyeccion.Name = "sepGenerarProyeccion"
        Me.sepGenerarProyeccion.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir de esta opción."
        '
        'dgvAsistencias
        '
        Me.dgvAsistencias.AccessibleDescription = "Detalle de eventos del día. TAG: Detalle General"
        Me.dgvAsistencias.AllowUserToAddRows = False
        Me.dgvAsistencias.AllowUserToDeleteRows = False
        Me.dgvAsistencias.AllowUserToResizeColumns = False
        Me.dgvAsistencias.AllowUserToResizeRows = False
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvAsistencias.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle37
        Me.dgvAsistencias.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvAsistencias.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAsistencias.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgvAsistencias.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.dgvAsistencias.ColumnHeadersHeight = 17
        Me.dgvAsistencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsistencias.DefaultCellStyle = DataGridViewCellStyle39
        Me.dgvAsistencias.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvAsistencias.EnableHeadersVisualStyles = False
        Me.dgvAsistencias.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvAsistencias.Location = New System.Drawing.Point(11, 98)
        Me.dgvAsistencias.MultiSelect = False
        Me.dgvAsistencias.Name = "dgvAsistencias"
        Me.dgvAsistencias.ReadOnly = True
        Me.dgvAsistencias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvAsistencias.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias.RowHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.dgvAsistencias.RowHeadersVisible = False
        Me.dgvAsistencias.RowHeadersWidth = 15
        Me.dgvAsistencias.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvAsistencias.RowsDefaultCellStyle = DataGridViewCellStyle41
        Me.dgvAsistencias.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvAsistencias.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvAsistencias.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvAsistencias.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvAsistencias.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvAsistencias.RowTemplate.Height = 15
        Me.dgvAsistencias.RowTemplate.ReadOnly = True
        Me.dgvAsistencias.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsistencias.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAsistencias.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsistencias.Size = New System.Drawing.Size(839, 349)
        Me.dgvAsistencias.StandardTab = True
        Me.dgvAsistencias.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Location = New System.Drawing.Point(11, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(839, 17)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "Eventos de asistencia:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLeyendaFechas
        '
        Me.lblLeyendaFechas.AutoSize = True
        Me.lblLeyendaFechas.ForeColor = System.Drawing.Color.Blue
        Me.lblLeyendaFechas.Location = New System.Drawing.Point(8, 44)
        Me.lblLeyendaFechas.Name = "lblLeyendaFechas"
        Me.lblLeyendaFechas.Size = New System.Drawing.Size(265, 13)
        Me.lblLeyendaFechas.TabIndex = 190
        Me.lblLeyendaFechas.Text = "Fechas   desde  [00 AAA 0000]   hasta  [00 AAA 0000] "
        '
        'lblBackAsistencias
        '
        Me.lblBackAsistencias.Location = New System.Drawing.Point(12, 98)
        Me.lblBackAsistencias.Name = "lblBackAsistencias"
        Me.lblBackAsistencias.Size = New System.Drawing.Size(838, 227)
        Me.lblBackAsistencias.TabIndex = 191
        Me.lblBackAsistencias.Text = "No hay eventos de asistencia disponibles."
        Me.lblBackAsistencias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.Location = New System.Drawing.Point(11, 467)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(839, 17)
        Me.Label3.TabIndex = 193
        Me.Label3.Text = "Detalle de evento según este seleccionado en grilla superior:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvEventoSegunAsistencia
        '
        Me.dgvEventoSegunAsistencia.AccessibleDescription = "Detalle del evento. TAG:Detalle GeneralnoEliminar"
        Me.dgvEventoSegunAsistencia.AllowUserToAddRows = False
        Me.dgvEventoSegunAsistencia.AllowUserToDeleteRows = False
        Me.dgvEventoSegunAsistencia.AllowUserToResizeColumns = False
        Me.dgvEventoSegunAsistencia.AllowUserToResizeRows = False
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEventoSegunAsistencia.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle42
        Me.dgvEventoSegunAsistencia.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEventoSegunAsistencia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEventoSegunAsistencia.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgvEventoSegunAsistencia.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEventoSegunAsistencia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.dgvEventoSegunAsistencia.ColumnHeadersHeight = 17
        Me.dgvEventoSegunAsistencia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEventoSegunAsistencia.DefaultCellStyle = DataGridViewCellStyle44
        Me.dgvEventoSegunAsistencia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEventoSegunAsistencia.EnableHeadersVisualStyles = False
        Me.dgvEventoSegunAsistencia.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEventoSegunAsistencia.Location = New System.Drawing.Point(11, 485)
        Me.dgvEventoSegunAsistencia.MultiSelect = False
        Me.dgvEventoSegunAsistencia.Name = "dgvEventoSegunAsistencia"
        Me.dgvEventoSegunAsistencia.ReadOnly = True
        Me.dgvEventoSegunAsistencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEventoSegunAsistencia.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEventoSegunAsistencia.RowHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.dgvEventoSegunAsistencia.RowHeadersVisible = False
        Me.dgvEventoSegunAsistencia.RowHeadersWidth = 15
        Me.dgvEventoSegunAsistencia.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEventoSegunAsistencia.RowsDefaultCellStyle = DataGridViewCellStyle46
        Me.dgvEventoSegunAsistencia.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEventoSegunAsistencia.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEventoSegunAsistencia.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEventoSegunAsistencia.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEventoSegunAsistencia.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEventoSegunAsistencia.RowTemplate.Height = 15
        Me.dgvEventoSegunAsistencia.RowTemplate.ReadOnly = True
        Me.dgvEventoSegunAsistencia.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEventoSegunAsistencia.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEventoSegunAsistencia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEventoSegunAsistencia.Size = New System.Drawing.Size(839, 97)
        Me.dgvEventoSegunAsistencia.StandardTab = True
        Me.dgvEventoSegunAsistencia.TabIndex = 1
        Me.dgvEventoSegunAsistencia.TabStop = False
        '
        'btnVerTodosLosEventos
        '
        Me.btnVerTodosLosEventos.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnVerTodosLosEventos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnVerTodosLosEventos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerTodosLosEventos.Location = New System.Drawing.Point(708, 40)
        Me.btnVerTodosLosEventos.Name = "btnVerTodosLosEventos"
        Me.btnVerTodosLosEventos.Size = New System.Drawing.Size(142, 23)
        Me.btnVerTodosLosEventos.TabIndex = 2
        Me.btnVerTodosLosEventos.Text = "Ver todos los eventos"
        Me.btnVerTodosLosEventos.UseVisualStyleBackColor = False
        '
        'dgvCopiar
        '
        Me.dgvCopiar.AccessibleDescription = "Detalle de eventos del día. TAG: Detalle General"
        Me.dgvCopiar.AllowUserToAddRows = False
        Me.dgvCopiar.AllowUserToDeleteRows = False
        Me.dgvCopiar.AllowUserToResizeColumns = False
        Me.dgvCopiar.AllowUserToResizeRows = False
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvCopiar.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle47
        Me.dgvCopiar.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvCopiar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvCopiar.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgvCopiar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCopiar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.dgvCopiar.ColumnHeadersHeight = 17
        Me.dgvCopiar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCopiar.DefaultCellStyle = DataGridViewCellStyle49
        Me.dgvCopiar.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvCopiar.Enabled = False
        Me.dgvCopiar.EnableHeadersVisualStyles = False
        Me.dgvCopiar.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvCopiar.Location = New System.Drawing.Point(565, 40)
        Me.dgvCopiar.Name = "dgvCopiar"
        Me.dgvCopiar.ReadOnly = True
        Me.dgvCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvCopiar.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCopiar.RowHeadersDefaultCellStyle = DataGridViewCellStyle50
        Me.dgvCopiar.RowHeadersVisible = False
        Me.dgvCopiar.RowHeadersWidth = 15
        Me.dgvCopiar.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvCopiar.RowsDefaultCellStyle = DataGridViewCellStyle51
        Me.dgvCopiar.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvCopiar.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvCopiar.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvCopiar.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvCopiar.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvCopiar.RowTemplate.Height = 15
        Me.dgvCopiar.RowTemplate.ReadOnly = True
        Me.dgvCopiar.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCopiar.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvCopiar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCopiar.Size = New System.Drawing.Size(125, 23)
        Me.dgvCopiar.StandardTab = True
        Me.dgvCopiar.TabIndex = 194
        Me.dgvCopiar.Visible = False
        '
        'FrmRecalcularEventos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(862, 614)
        Me.Controls.Add(Me.dgvCopiar)
        Me.Controls.Add(Me.btnVerTodosLosEventos)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgvEventoSegunAsistencia)
        Me.Controls.Add(Me.lblLeyendaFechas)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvAsistencias)
        Me.Controls.Add(Me.StatusStripDetalleDelDia)
        Me.Controls.Add(Me.ToolStripDetalleDelDia)
        Me.Controls.Add(Me.lblBackAsistencias)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRecalcularEventos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TalviVan -  Recalcular eventos"
        Me.StatusStripDetalleDelDia.ResumeLayout(False)
        Me.StatusStripDetalleDelDia.PerformLayout()
        Me.ToolStripDetalleDelDia.ResumeLayout(False)
        Me.ToolStripDetalleDelDia.PerformLayout()
        CType(Me.dgvAsistencias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEventoSegunAsistencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCopiar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStripDetalleDelDia As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroTotalDeAsistencias As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripDetalleDelDia As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbRecalcularEventos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepGenerarProyeccion As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvAsistencias As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFechasSegunPeriodo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslEventosSegunAsistencia As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblLeyendaFechas As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRangosFecha As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbSeleccionarEmpleados As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblBackAsistencias As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgvEventoSegunAsistencia As System.Windows.Forms.DataGridView
    Friend WithEvents btnVerTodosLosEventos As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroTotalDeEventos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroTotalDeEmpleados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslEmpleadosSeleccionados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslAsistenciasSegunEmpleadosSel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgvCopiar As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCopiarAlPortapapeles As System.Windows.Forms.ToolStripButton
End Class
End Namespace
