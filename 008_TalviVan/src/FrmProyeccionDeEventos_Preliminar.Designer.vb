Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProyeccionDeEventos_Preliminar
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
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblDomingo = New System.Windows.Forms.Label()
        Me.LblSabado = New System.Windows.Forms.Label()
        Me.LblViernes = New System.Windows.Forms.Label()
        Me.LblJueves = New System.Windows.Forms.Label()
        Me.LblMiercoles = New System.Windows.Forms.Label()
        Me.LblMartes = New System.Windows.Forms.Label()
        Me.LblTodos = New System.Windows.Forms.Label()
        Me.LblLunes = New System.Windows.Forms.Label()
        Me.dgvProyeccionDeEventos = New System.Windows.Forms.DataGridView()
        Me.lblParcheToolStrip = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbInvertirSeleccion = New System.Windows.Forms.ToolStripButton()
        Me.tsbSeleccionIncremental = New System.Windows.Forms.ToolStripButton()
        Me.lblMensajeErroneas = New System.Windows.Forms.Label()
        Me.StatusStripDetalleDelDia = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeProyecciones = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripDetalleDelDia = New System.Windows.Forms.ToolStrip()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bPerfilRotativo = New System.Windows.Forms.ToolStripButton()
        Me.tscbPerfilRotativo = New System.Windows.Forms.ToolStripComboBox()
        Me.sPerfilRotativo = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.LblBackDgvDetallePorDia = New System.Windows.Forms.Label()
        Me.btnBusquedaCodigoF3 = New System.Windows.Forms.Button()
        Me.btnBusquedaNombreF4 = New System.Windows.Forms.Button()
        Me.dgvEmpleadosRegistrados = New System.Windows.Forms.DataGridView()
        Me.btnBusquedaPINF5 = New System.Windows.Forms.Button()
        Me.lblLeyenda = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.dgvProyeccionDeEventos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStripDetalleDelDia.SuspendLayout()
        Me.ToolStripDetalleDelDia.SuspendLayout()
        CType(Me.dgvEmpleadosRegistrados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblDomingo
        '
        Me.LblDomingo.BackColor = System.Drawing.Color.White
        Me.LblDomingo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblDomingo.ForeColor = System.Drawing.Color.Black
        Me.LblDomingo.Location = New System.Drawing.Point(807, 32)
        Me.LblDomingo.Name = "LblDomingo"
        Me.LblDomingo.Size = New System.Drawing.Size(68, 17)
        Me.LblDomingo.TabIndex = 190
        Me.LblDomingo.Text = "Domingo"
        Me.LblDomingo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSabado
        '
        Me.LblSabado.BackColor = System.Drawing.Color.White
        Me.LblSabado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblSabado.ForeColor = System.Drawing.Color.Black
        Me.LblSabado.Location = New System.Drawing.Point(740, 32)
        Me.LblSabado.Name = "LblSabado"
        Me.LblSabado.Size = New System.Drawing.Size(65, 17)
        Me.LblSabado.TabIndex = 189
        Me.LblSabado.Text = "Sábado"
        Me.LblSabado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblViernes
        '
        Me.LblViernes.BackColor = System.Drawing.Color.White
        Me.LblViernes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblViernes.ForeColor = System.Drawing.Color.Black
        Me.LblViernes.Location = New System.Drawing.Point(673, 32)
        Me.LblViernes.Name = "LblViernes"
        Me.LblViernes.Size = New System.Drawing.Size(65, 17)
        Me.LblViernes.TabIndex = 194
        Me.LblViernes.Text = "Viernes"
        Me.LblViernes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblJueves
        '
        Me.LblJueves.BackColor = System.Drawing.Color.White
        Me.LblJueves.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblJueves.ForeColor = System.Drawing.Color.Black
        Me.LblJueves.Location = New System.Drawing.Point(606, 32)
        Me.LblJueves.Name = "LblJueves"
        Me.LblJueves.Size = New System.Drawing.Size(65, 17)
        Me.LblJueves.TabIndex = 193
        Me.LblJueves.Text = "Jueves"
        Me.LblJueves.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblMiercoles
        '
        Me.LblMiercoles.BackColor = System.Drawing.Color.White
        Me.LblMiercoles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblMiercoles.ForeColor = System.Drawing.Color.Black
        Me.LblMiercoles.Location = New System.Drawing.Point(539, 32)
        Me.LblMiercoles.Name = "LblMiercoles"
        Me.LblMiercoles.Size = New System.Drawing.Size(65, 17)
        Me.LblMiercoles.TabIndex = 192
        Me.LblMiercoles.Text = "Miércoles"
        Me.LblMiercoles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblMartes
        '
        Me.LblMartes.BackColor = System.Drawing.Color.White
        Me.LblMartes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblMartes.ForeColor = System.Drawing.Color.Black
        Me.LblMartes.Location = New System.Drawing.Point(472, 32)
        Me.LblMartes.Name = "LblMartes"
        Me.LblMartes.Size = New System.Drawing.Size(65, 17)
        Me.LblMartes.TabIndex = 191
        Me.LblMartes.Text = "Martes"
        Me.LblMartes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTodos
        '
        Me.LblTodos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTodos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTodos.ForeColor = System.Drawing.Color.Black
        Me.LblTodos.Location = New System.Drawing.Point(339, 32)
        Me.LblTodos.Name = "LblTodos"
        Me.LblTodos.Size = New System.Drawing.Size(64, 17)
        Me.LblTodos.TabIndex = 188
        Me.LblTodos.Text = "Todos"
        Me.LblTodos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblLunes
        '
        Me.LblLunes.BackColor = System.Drawing.Color.White
        Me.LblLunes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblLunes.ForeColor = System.Drawing.Color.Black
        Me.LblLunes.Location = New System.Drawing.Point(405, 32)
        Me.LblLunes.Name = "LblLunes"
        Me.LblLunes.Size = New System.Drawing.Size(65, 17)
        Me.LblLunes.TabIndex = 195
        Me.LblLunes.Text = "Lunes"
        Me.LblLunes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvProyeccionDeEventos
        '
        Me.dgvProyeccionDeEventos.AccessibleDescription = "ConAlternado"
        Me.dgvProyeccionDeEventos.AllowUserToAddRows = False
        Me.dgvProyeccionDeEventos.AllowUserToDeleteRows = False
        Me.dgvProyeccionDeEventos.AllowUserToResizeColumns = False
        Me.dgvProyeccionDeEventos.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvProyeccionDeEventos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvProyeccionDeEventos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvProyeccionDeEventos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvProyeccionDeEventos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgvProyeccionDeEventos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProyeccionDeEventos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvProyeccionDeEventos.ColumnHeadersHeight = 17
        Me.dgvProyeccionDeEventos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProyeccionDeEventos.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgvProyeccionDeEventos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvProyeccionDeEventos.EnableHeadersVisualStyles = False
        Me.dgvProyeccionDeEventos.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvProyeccionDeEventos.Location = New System.Drawing.Point(339, 50)
        Me.dgvProyeccionDeEventos.Name = "dgvProyeccionDeEventos"
        Me.dgvProyeccionDeEventos.ReadOnly = True
        Me.dgvProyeccionDeEventos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvProyeccionDeEventos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProyeccionDeEventos.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvProyeccionDeEventos.RowHeadersVisible = False
        Me.dgvProyeccionDeEventos.RowHeadersWidth = 15
        Me.dgvProyeccionDeEventos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvProyeccionDeEventos.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvProyeccionDeEventos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvProyeccionDeEventos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvProyeccionDeEventos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvProyeccionDeEventos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvProyeccionDeEventos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvProyeccionDeEventos.RowTemplate.Height = 23
        Me.dgvProyeccionDeEventos.RowTemplate.ReadOnly = True
        Me.dgvProyeccionDeEventos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProyeccionDeEventos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvProyeccionDeEventos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProyeccionDeEventos.ShowCellToolTips = False
        Me.dgvProyeccionDeEventos.Size = New System.Drawing.Size(584, 495)
        Me.dgvProyeccionDeEventos.StandardTab = True
        Me.dgvProyeccionDeEventos.TabIndex = 185
        '
        'lblParcheToolStrip
        '
        Me.lblParcheToolStrip.BackColor = System.Drawing.Color.White
        Me.lblParcheToolStrip.Location = New System.Drawing.Point(871, 49)
        Me.lblParcheToolStrip.Name = "lblParcheToolStrip"
        Me.lblParcheToolStrip.Size = New System.Drawing.Size(58, 17)
        Me.lblParcheToolStrip.TabIndex = 198
        Me.lblParcheToolStrip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowMerge = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbInvertirSeleccion, Me.tsbSeleccionIncremental})
        Me.ToolStrip1.Location = New System.Drawing.Point(878, 27)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(49, 25)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 184
        '
        'tsbInvertirSeleccion
        '
        Me.tsbInvertirSeleccion.BackColor = System.Drawing.Color.White
        Me.tsbInvertirSeleccion.Enabled = False
        Me.tsbInvertirSeleccion.Image = Global.My.Resources.Resources.arrow_switch
        Me.tsbInvertirSeleccion.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbInvertirSeleccion.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbInvertirSeleccion.Name = "tsbInvertirSeleccion"
        Me.tsbInvertirSeleccion.Size = New System.Drawing.Size(23, 22)
        Me.tsbInvertirSeleccion.ToolTipText = "Invertir selección"
        '
        'tsbSeleccionIncremental
        '
        Me.tsbSeleccionIncremental.BackColor = System.Drawing.Color.White
        Me.tsbSeleccionIncremental.Image = Global.My.Resources.Resources.SumaVerde
        Me.tsbSeleccionIncremental.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionIncremental.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSeleccionIncremental.Name = "tsbSeleccionIncremental"
        Me.tsbSeleccionIncremental.Size = New System.Drawing.Size(23, 22)
        Me.tsbSeleccionIncremental.ToolTipText = "Inhabilitar la selección incremental"
        '
        'lblMensajeErroneas
        '
        Me.lblMensajeErroneas.BackColor = System.Drawing.Color.White
        Me.lblMensajeErroneas.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblMensajeErroneas.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajeErroneas.ForeColor = System.Drawing.Color.Red
        Me.lblMensajeErroneas.Location = New System.Drawing.Point(570, 554)
        Me.lblMensajeErroneas.Name = "lblMensajeErroneas"
        Me.lblMensajeErroneas.Size = New System.Drawing.Size(353, 17)
        Me.lblMensajeErroneas.TabIndex = 197
        Me.lblMensajeErroneas.Text = "EMPLEADOS CON INCONSISTENCIA DE TURNOS:"
        Me.lblMensajeErroneas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStripDetalleDelDia
        '
        Me.StatusStripDetalleDelDia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripDetalleDelDia.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStripDetalleDelDia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2, Me.tsslNumeroDeProyecciones, Me.ToolStripStatusLabel5, Me.tsslMensaje})
        Me.StatusStripDetalleDelDia.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripDetalleDelDia.Location = New System.Drawing.Point(0, 579)
        Me.StatusStripDetalleDelDia.Name = "StatusStripDetalleDelDia"
        Me.StatusStripDetalleDelDia.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStripDetalleDelDia.Size = New System.Drawing.Size(929, 20)
        Me.StatusStripDetalleDelDia.SizingGrip = False
        Me.StatusStripDetalleDelDia.TabIndex = 183
        Me.StatusStripDetalleDelDia.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 15)
        Me.ToolStripStatusLabel1.Text = "Registros:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(10, 15)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(148, 15)
        Me.ToolStripStatusLabel2.Text = "Número de proyecciones:"
        '
        'tsslNumeroDeProyecciones
        '
        Me.tsslNumeroDeProyecciones.Name = "tsslNumeroDeProyecciones"
        Me.tsslNumeroDeProyecciones.Size = New System.Drawing.Size(10, 15)
        Me.tsslNumeroDeProyecciones.Text = "0"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel5.Text = "|"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = "  "
        '
        'ToolStripDetalleDelDia
        '
        Me.ToolStripDetalleDelDia.AllowMerge = False
        Me.ToolStripDetalleDelDia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripDetalleDelDia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripDetalleDelDia.CanOverflow = False
        Me.ToolStripDetalleDelDia.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripDetalleDelDia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bPerfilRotativo, Me.tscbPerfilRotativo, Me.sPerfilRotativo, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripDetalleDelDia.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripDetalleDelDia.Name = "ToolStripDetalleDelDia"
        Me.ToolStripDetalleDelDia.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripDetalleDelDia.Size = New System.Drawing.Size(929, 25)
        Me.ToolStripDetalleDelDia.Stretch = True
        Me.ToolStripDetalleDelDia.TabIndex = 181
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "A&yuda"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'bPerfilRotativo
        '
        Me.bPerfilRotativo.Image = Global.My.Resources.Resources.stock_calendar_view_work_week
        Me.bPerfilRotativo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bPerfilRotativo.Name = "bPerfilRotativo"
        Me.bPerfilRotativo.Size = New System.Drawing.Size(172, 22)
        Me.bPerfilRotativo.Text = "Selección de Perfil Rotativo"
        '
        'tscbPerfilRotativo
        '
        Me.tscbPerfilRotativo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscbPerfilRotativo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.tscbPerfilRotativo.Name = "tscbPerfilRotativo"
        Me.tscbPerfilRotativo.Size = New System.Drawing.Size(75, 25)
        '
        'sPerfilRotativo
        '
        Me.sPerfilRotativo.Name = "sPerfilRotativo"
        Me.sPerfilRotativo.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "&Salir"
        Me.tsbSalir.ToolTipText = "Cerrar el catálogo"
        '
        'LblBackDgvDetallePorDia
        '
        Me.LblBackDgvDetallePorDia.AutoSize = True
        Me.LblBackDgvDetallePorDia.Location = New System.Drawing.Point(466, 297)
        Me.LblBackDgvDetallePorDia.Name = "LblBackDgvDetallePorDia"
        Me.LblBackDgvDetallePorDia.Size = New System.Drawing.Size(336, 13)
        Me.LblBackDgvDetallePorDia.TabIndex = 196
        Me.LblBackDgvDetallePorDia.Text = "EL EMPLEADO SELECCIONADO NO CUENTA CON PROYECCIONES ASIGNADAS"
        Me.LblBackDgvDetallePorDia.Visible = False
        '
        'btnBusquedaCodigoF3
        '
        Me.btnBusquedaCodigoF3.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaCodigoF3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaCodigoF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaCodigoF3.Location = New System.Drawing.Point(6, 551)
        Me.btnBusquedaCodigoF3.Name = "btnBusquedaCodigoF3"
        Me.btnBusquedaCodigoF3.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaCodigoF3.TabIndex = 186
        Me.btnBusquedaCodigoF3.Text = "Código F3"
        Me.btnBusquedaCodigoF3.UseVisualStyleBackColor = False
        '
        'btnBusquedaNombreF4
        '
        Me.btnBusquedaNombreF4.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNombreF4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaNombreF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNombreF4.Location = New System.Drawing.Point(88, 551)
        Me.btnBusquedaNombreF4.Name = "btnBusquedaNombreF4"
        Me.btnBusquedaNombreF4.Size = New System.Drawing.Size(85, 23)
        Me.btnBusquedaNombreF4.TabIndex = 187
        Me.btnBusquedaNombreF4.Text = "Apellido F4"
        Me.btnBusquedaNombreF4.UseVisualStyleBackColor = False
        '
        'dgvEmpleadosRegistrados
        '
        Me.dgvEmpleadosRegistrados.AccessibleDescription = "ConAlternado"
        Me.dgvEmpleadosRegistrados.AllowUserToAddRows = False
        Me.dgvEmpleadosRegistrados.AllowUserToDeleteRows = False
        Me.dgvEmpleadosRegistrados.AllowUserToOrderColumns = True
        Me.dgvEmpleadosRegistrados.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleadosRegistrados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvEmpleadosRegistrados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosRegistrados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleadosRegistrados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleadosRegistrados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosRegistrados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvEmpleadosRegistrados.ColumnHeadersHeight = 17
        Me.dgvEmpleadosRegistrados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleadosRegistrados.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgvEmpleadosRegistrados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleadosRegistrados.EnableHeadersVisualStyles = False
        Me.dgvEmpleadosRegistrados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleadosRegistrados.Location = New System.Drawing.Point(6, 32)
        Me.dgvEmpleadosRegistrados.MultiSelect = False
        Me.dgvEmpleadosRegistrados.Name = "dgvEmpleadosRegistrados"
        Me.dgvEmpleadosRegistrados.ReadOnly = True
        Me.dgvEmpleadosRegistrados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleadosRegistrados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosRegistrados.RowHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvEmpleadosRegistrados.RowHeadersVisible = False
        Me.dgvEmpleadosRegistrados.RowHeadersWidth = 15
        Me.dgvEmpleadosRegistrados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleadosRegistrados.RowsDefaultCellStyle = DataGridViewCellStyle26
        Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleadosRegistrados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosRegistrados.RowTemplate.Height = 17
        Me.dgvEmpleadosRegistrados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleadosRegistrados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosRegistrados.ShowCellToolTips = False
        Me.dgvEmpleadosRegistrados.Size = New System.Drawing.Size(327, 513)
        Me.dgvEmpleadosRegistrados.StandardTab = True
        Me.dgvEmpleadosRegistrados.TabIndex = 182
        '
        'btnBusquedaPINF5
        '
        Me.btnBusquedaPINF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPINF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaPINF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPINF5.Location = New System.Drawing.Point(179, 551)
        Me.btnBusquedaPINF5.Name = "btnBusquedaPINF5"
        Me.btnBusquedaPINF5.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaPINF5.TabIndex = 199
        Me.btnBusquedaPINF5.Text = "PIN F5"
        Me.btnBusquedaPINF5.UseVisualStyleBackColor = False
        '
        'lblLeyenda
        '
        Me.lblLeyenda.Location = New System.Drawing.Point(6, 32)
        Me.lblLeyenda.Name = "lblLeyenda"
        Me.lblLeyenda.Size = New System.Drawing.Size(327, 516)
        Me.lblLeyenda.TabIndex = 200
        Me.lblLeyenda.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(339, 554)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 17)
        Me.Label1.TabIndex = 197
        Me.Label1.Text = "Proyección de eventos"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmProyeccionDeEventos_Preliminar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(929, 599)
        Me.Controls.Add(Me.btnBusquedaPINF5)
        Me.Controls.Add(Me.LblDomingo)
        Me.Controls.Add(Me.LblSabado)
        Me.Controls.Add(Me.LblViernes)
        Me.Controls.Add(Me.LblJueves)
        Me.Controls.Add(Me.LblMiercoles)
        Me.Controls.Add(Me.LblMartes)
        Me.Controls.Add(Me.LblTodos)
        Me.Controls.Add(Me.LblLunes)
        Me.Controls.Add(Me.dgvProyeccionDeEventos)
        Me.Controls.Add(Me.lblParcheToolStrip)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMensajeErroneas)
        Me.Controls.Add(Me.StatusStripDetalleDelDia)
        Me.Controls.Add(Me.dgvEmpleadosRegistrados)
        Me.Controls.Add(Me.btnBusquedaCodigoF3)
        Me.Controls.Add(Me.btnBusquedaNombreF4)
        Me.Controls.Add(Me.ToolStripDetalleDelDia)
        Me.Controls.Add(Me.LblBackDgvDetallePorDia)
        Me.Controls.Add(Me.lblLeyenda)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmProyeccionDeEventos_Preliminar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proyección de eventos del empleado"
        CType(Me.dgvProyeccionDeEventos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStripDetalleDelDia.ResumeLayout(False)
        Me.StatusStripDetalleDelDia.PerformLayout()
        Me.ToolStripDetalleDelDia.ResumeLayout(False)
        Me.ToolStripDetalleDelDia.PerformLayout()
        CType(Me.dgvEmpleadosRegistrados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblDomingo As System.Windows.Forms.Label
    Friend WithEvents LblSabado As System.Windows.Forms.Label
    Friend WithEvents LblViernes As System.Windows.Forms.Label
    Friend WithEvents LblJueves As System.Windows.Forms.Label
    Friend WithEvents LblMiercoles As System.Windows.Forms.Label
    Friend WithEvents LblMartes As System.Windows.Forms.Label
    Friend WithEvents LblTodos As System.Windows.Forms.Label
    Friend WithEvents LblLunes As System.Windows.Forms.Label
    Friend WithEvents dgvProyeccionDeEventos As System.Windows.Forms.DataGridView
    Friend WithEvents lblParcheToolStrip As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbInvertirSeleccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSeleccionIncremental As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblMensajeErroneas As System.Windows.Forms.Label
    Friend WithEvents StatusStripDetalleDelDia As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeProyecciones As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripDetalleDelDia As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents LblBackDgvDetallePorDia As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnBusquedaCodigoF3 As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaNombreF4 As System.Windows.Forms.Button
    Friend WithEvents dgvEmpleadosRegistrados As System.Windows.Forms.DataGridView
    Friend WithEvents btnBusquedaPINF5 As System.Windows.Forms.Button
    Friend WithEvents lblLeyenda As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tscbPerfilRotativo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents bPerfilRotativo As System.Windows.Forms.ToolStripButton
    Friend WithEvents sPerfilRotativo As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
