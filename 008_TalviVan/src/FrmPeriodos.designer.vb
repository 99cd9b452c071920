Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPeriodos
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPeriodos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAumentar = New System.Windows.Forms.ToolStripButton()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTotalTiposPeriodos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTotalPeriodos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tvTiposPeriodos = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.dgvPeriodos = New System.Windows.Forms.DataGridView()
        Me.dtpFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaFinal = New System.Windows.Forms.DateTimePicker()
        Me.nudEjercicio = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.chkAjustar = New System.Windows.Forms.CheckBox()
        Me.chkCalcular = New System.Windows.Forms.CheckBox()
        Me.tsbEliminarTodos = New System.Windows.Forms.ToolStripButton()
        Me.tsbEiminarTodos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvPeriodos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbEliminar, Me.tsbEiminarTodos, Me.ToolStripSeparator1, Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator2, Me.tsbAumentar, Me.tsbAyuda, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(721, 27)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.calendar_add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(76, 24)
        Me.tsbNuevo.Text = "Nuevo"
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.Resources.calendar_edit
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = "Modificar"
        Me.tsbModificar.Visible = False
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.calendar_delete
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbEliminar.Text = "Eliminar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Enabled = False
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(78, 24)
        Me.tsbGrabar.Text = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Enabled = False
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAumentar
        '
        Me.tsbAumentar.Image = My.Resources.Resources.arrow_join
        Me.tsbAumentar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAumentar.Name = "tsbAumentar"
        Me.tsbAumentar.Size = New System.Drawing.Size(157, 24)
        Me.tsbAumentar.Text = "Copiar Periodos"
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(75, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tslTotalTiposPeriodos, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.tslTotalPeriodos, Me.ToolStripStatusLabel4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 476)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(721, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(132, 20)
        Me.ToolStripStatusLabel1.Text = "Tipos de Periodos:"
        '
        'tslTotalTiposPeriodos
        '
        Me.tslTotalTiposPeriodos.Name = "tslTotalTiposPeriodos"
        Me.tslTotalTiposPeriodos.Size = New System.Drawing.Size(17, 20)
        Me.tslTotalTiposPeriodos.Text = "-1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel2.Text = "/"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(129, 20)
        Me.ToolStripStatusLabel3.Text = "Total de Periodos:"
        '
        'tslTotalPeriodos
        '
        Me.tslTotalPeriodos.Name = "tslTotalPeriodos"
        Me.tslTotalPeriodos.Size = New System.Drawing.Size(17, 20)
        Me.tslTotalPeriodos.Text = "-1"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel4.Text = "/"
        '
        'tvTiposPeriodos
        '
        Me.tvTiposPeriodos.ImageIndex = 0
        Me.tvTiposPeriodos.ImageList = Me.ImageList1
        Me.tvTiposPeriodos.Location = New System.Drawing.Point(16, 48)
        Me.tvTiposPeriodos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tvTiposPeriodos.Name = "tvTiposPeriodos"
        Me.tvTiposPeriodos.SelectedImageIndex = 3
        Me.tvTiposPeriodos.Size = New System.Drawing.Size(248, 411)
        Me.tvTiposPeriodos.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "calendar_link.png")
        Me.ImageList1.Images.SetKeyName(1, "calendar_go.png")
        Me.ImageList1.Images.SetKeyName(2, "calendar.png")
        Me.ImageList1.Images.SetKeyName(3, "calendar_edit.png")
        Me.ImageList1.Images.SetKeyName(4, "calendar_add.png")
        '
        'dgvPeriodos
        '
        Me.dgvPeriodos.AllowUserToAddRows = False
        Me.dgvPeriodos.AllowUserToDeleteRows = False
        Me.dgvPeriodos.AllowUserToResizeRows = False
        Me.dgvPeriodos.BackgroundColor = System.Drawing.Color.White
        Me.dgvPeriodos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPeriodos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvPeriodos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPeriodos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPeriodos.ColumnHeadersHeight = 17
        Me.dgvPeriodos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPeriodos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvPeriodos.EnableHeadersVisualStyles = False
        Me.dgvPeriodos.GridColor = System.Drawing.Color.White
        Me.dgvPeriodos.Location = New System.Drawing.Point(287, 48)
        Me.dgvPeriodos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvPeriodos.MultiSelect = False
        Me.dgvPeriodos.Name = "dgvPeriodos"
        Me.dgvPeriodos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvPeriodos.RowHeadersVisible = False
        Me.dgvPeriodos.RowHeadersWidth = 20
        Me.dgvPeriodos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvPeriodos.RowTemplate.Height = 17
        Me.dgvPeriodos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvPeriodos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPeriodos.ShowCellErrors = False
        Me.dgvPeriodos.ShowCellToolTips = False
        Me.dgvPeriodos.ShowEditingIcon = False
        Me.dgvPeriodos.ShowRowErrors = False
        Me.dgvPeriodos.Size = New System.Drawing.Size(419, 261)
        Me.dgvPeriodos.TabIndex = 3
        '
        'dtpFechaInicio
        '
        Me.dtpFechaInicio.CustomFormat = "dd/MM/yy"
        Me.dtpFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaInicio.Location = New System.Drawing.Point(392, 442)
        Me.dtpFechaInicio.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpFechaInicio.Name = "dtpFechaInicio"
        Me.dtpFechaInicio.Size = New System.Drawing.Size(132, 22)
        Me.dtpFechaInicio.TabIndex = 4
        '
        'dtpFechaFinal
        '
        Me.dtpFechaFinal.CustomFormat = "dd/MM/yy"
        Me.dtpFechaFinal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaFinal.Location = New System.Drawing.Point(556, 442)
        Me.dtpFechaFinal.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpFechaFinal.Name = "dtpFechaFinal"
        Me.dtpFechaFinal.Size = New System.Drawing.Size(132, 22)
        Me.dtpFechaFinal.TabIndex = 5
        '
        'nudEjercicio
        '
        Me.nudEjercicio.Location = New System.Drawing.Point(605, 377)
        Me.nudEjercicio.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.nudEjercicio.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.nudEjercicio.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.nudEjercicio.Name = "nudEjercicio"
        Me.nudEjercicio.Size = New System.Drawing.Size(79, 22)
        Me.nudEjercicio.TabIndex = 6
        Me.nudEjercicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudEjercicio.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(601, 357)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Ejercicio:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(388, 418)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Fecha inicial:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(552, 418)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Fecha final:"
        '
        'btnAgregar
        '
        Me.btnAgregar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAgregar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAgregar.Image = My.Resources.Resources.add
        Me.btnAgregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAgregar.Location = New System.Drawing.Point(517, 316)
        Me.btnAgregar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(95, 28)
        Me.btnAgregar.TabIndex = 10
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'btnEliminar
        '
        Me.btnEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminar.Image = My.Resources.Resources.delete
        Me.btnEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminar.Location = New System.Drawing.Point(611, 316)
        Me.btnEliminar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(95, 28)
        Me.btnEliminar.TabIndex = 11
        Me.btnEliminar.Text = "Borrar"
        Me.btnEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(35, 66)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(213, 374)
        Me.lblStatus.TabIndex = 12
        Me.lblStatus.Text = "Con de ejemplo este texto para que el usuario pueda leer y entienda que debe de " & _
    "presionar el boton modificar, es lo que se me ocurrio, pero aun puede que tenga " & _
    "mas letras de las que se ve en la mente al momento despues" & _
    " de examinar"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkAjustar
        '
        Me.chkAjustar.AutoSize = True
        Me.chkAjustar.Checked = True
        Me.chkAjustar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAjustar.Location = New System.Drawing.Point(392, 352)
        Me.chkAjustar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkAjustar.Name = "chkAjustar"
        Me.chkAjustar.Size = New System.Drawing.Size(159, 21)
        Me.chkAjustar.TabIndex = 13
        Me.chkAjustar.Text = "Ajustar Fechas Finales"
        Me.chkAjustar.UseVisualStyleBackColor = True
        '
        'chkCalcular
        '
        Me.chkCalcular.AutoSize = True
        Me.chkCalcular.Checked = True
        Me.chkCalcular.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCalcular.Location = New System.Drawing.Point(392, 382)
        Me.chkCalcular.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkCalcular.Name = "chkCalcular"
        Me.chkCalcular.Size = New System.Drawing.Size(127, 21)
        Me.chkCalcular.TabIndex = 14
        Me.chkCalcular.Text = "Calcular Almanaque"
        Me.chkCalcular.UseVisualStyleBackColor = True
        '
        'tsbEliminarTodos
        '
        Me.tsbEliminarTodos.Image = My.Resources.Resources.calendar_delete
        Me.tsbEliminarTodos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminarTodos.Name = "tsbEliminarTodos"
        Me.tsbEliminarTodos.Size = New System.Drawing.Size(131, 24)
        Me.tsbEliminarTodos.Text = "Eliminar Todos"
        '
        'tsbEiminarTodos
        '
        Me.tsbEiminarTodos.Image = My.Resources.Resources.date_delete
        Me.tsbEiminarTodos.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbEiminarTodos.Name = "tsbEiminarTodos"
        Me.tsbEiminarTodos.Size = New System.Drawing.Size(125, 24)
        Me.tsbEiminarTodos.Text = "Eliminar Todos"
        '
        'FrmPeriodos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(721, 502)
        Me.Controls.Add(Me.chkCalcular)
        Me.Controls.Add(Me.chkAjustar)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnEliminar)
        Me.Controls.Add(Me.btnAgregar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudEjercicio)
        Me.Controls.Add(Me.dtpFechaFinal)
        Me.Controls.Add(Me.dtpFechaInicio)
        Me.Controls.Add(Me.dgvPeriodos)
        Me.Controls.Add(Me.tvTiposPeriodos)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPeriodos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Periodos de Nómina"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvPeriodos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tvTiposPeriodos As System.Windows.Forms.TreeView
    Friend WithEvents dgvPeriodos As System.Windows.Forms.DataGridView
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslTotalTiposPeriodos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslTotalPeriodos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dtpFechaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents nudEjercicio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents btnEliminar As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents chkAjustar As System.Windows.Forms.CheckBox
    Friend WithEvents chkCalcular As System.Windows.Forms.CheckBox
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminarTodos As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAumentar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEiminarTodos As System.Windows.Forms.ToolStripButton
End Class
End Namespace
