Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNotificacionesDetalle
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
        Me.ToolStripNotificacion = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.chkActivo = New System.Windows.Forms.CheckBox()
        Me.dgvEmpleados = New System.Windows.Forms.DataGridView()
        Me.colSeleccionar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colIdEmpleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStripNotificacion = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumRegsEmpleadosSegunFiltro = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeSeleccionados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripNotificacion.SuspendLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStripNotificacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripNotificacion
        '
        Me.ToolStripNotificacion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripNotificacion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripNotificacion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.ToolStripSeparator1, Me.tsbSeleccionarTodos, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripNotificacion.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripNotificacion.Name = "ToolStripNotificacion"
        Me.ToolStripNotificacion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripNotificacion.Size = New System.Drawing.Size(584, 25)
        Me.ToolStripNotificacion.TabIndex = 0
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = "Grabar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSeleccionarTodos
        '
        Me.tsbSeleccionarTodos.Name = "tsbSeleccionarTodos"
        Me.tsbSeleccionarTodos.Size = New System.Drawing.Size(115, 22)
        Me.tsbSeleccionarTodos.Text = "Seleccionar todos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Location = New System.Drawing.Point(12, 36)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(69, 13)
        Me.lblNombre.TabIndex = 1
        Me.lblNombre.Text = "Notificación:"
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(90, 33)
        Me.txtNombre.MaxLength = 200
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(390, 20)
        Me.txtNombre.TabIndex = 2
        '
        'chkActivo
        '
        Me.chkActivo.AutoSize = True
        Me.chkActivo.Checked = True
        Me.chkActivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActivo.Location = New System.Drawing.Point(496, 35)
        Me.chkActivo.Name = "chkActivo"
        Me.chkActivo.Size = New System.Drawing.Size(56, 17)
        Me.chkActivo.TabIndex = 3
        Me.chkActivo.Text = "Activa"
        Me.chkActivo.UseVisualStyleBackColor = True
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToResizeRows = False
        Me.dgvEmpleados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEmpleados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSeleccionar, Me.colIdEmpleado, Me.colNombre})
        Me.dgvEmpleados.Location = New System.Drawing.Point(0, 62)
        Me.dgvEmpleados.MultiSelect = False
        Me.dgvEmpleados.Name = "dgvEmpleados"
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.Size = New System.Drawing.Size(584, 377)
        Me.dgvEmpleados.TabIndex = 4
        '
        'colSeleccionar
        '
        Me.colSeleccionar.HeaderText = "Notificar"
        Me.colSeleccionar.Name = "colSeleccionar"
        Me.colSeleccionar.Width = 60
        '
        'colIdEmpleado
        '
        Me.colIdEmpleado.HeaderText = "Id"
        Me.colIdEmpleado.Name = "colIdEmpleado"
        Me.colIdEmpleado.ReadOnly = True
        Me.colIdEmpleado.Width = 70
        '
        'colNombre
        '
        Me.colNombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colNombre.HeaderText = "Empleado"
        Me.colNombre.Name = "colNombre"
        Me.colNombre.ReadOnly = True
        '
        'StatusStripNotificacion
        '
        Me.StatusStripNotificacion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripNotificacion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumRegsEmpleadosSegunFiltro, Me.ToolStripStatusLabel2, Me.tsslNumeroDeSeleccionados})
        Me.StatusStripNotificacion.Location = New System.Drawing.Point(0, 439)
        Me.StatusStripNotificacion.Name = "StatusStripNotificacion"
        Me.StatusStripNotificacion.Size = New System.Drawing.Size(584, 22)
        Me.StatusStripNotificacion.SizingGrip = False
        Me.StatusStripNotificacion.TabIndex = 5
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(69, 17)
        Me.ToolStripStatusLabel1.Text = "Empleados:"
        '
        'tsslNumRegsEmpleadosSegunFiltro
        '
        Me.tsslNumRegsEmpleadosSegunFiltro.Name = "tsslNumRegsEmpleadosSegunFiltro"
        Me.tsslNumRegsEmpleadosSegunFiltro.Size = New System.Drawing.Size(13, 17)
        Me.tsslNumRegsEmpleadosSegunFiltro.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(80, 17)
        Me.ToolStripStatusLabel2.Text = "Seleccionados:"
        '
        'tsslNumeroDeSeleccionados
        '
        Me.tsslNumeroDeSeleccionados.Name = "tsslNumeroDeSeleccionados"
        Me.tsslNumeroDeSeleccionados.Size = New System.Drawing.Size(13, 17)
        Me.tsslNumeroDeSeleccionados.Text = "0"
        '
        'FrmNotificacionesDetalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 461)
        Me.Controls.Add(Me.dgvEmpleados)
        Me.Controls.Add(Me.chkActivo)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.lblNombre)
        Me.Controls.Add(Me.StatusStripNotificacion)
        Me.Controls.Add(Me.ToolStripNotificacion)
        Me.MinimizeBox = False
        Me.Name = "FrmNotificacionesDetalle"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notificación para los trabajadores"
        Me.ToolStripNotificacion.ResumeLayout(False)
        Me.ToolStripNotificacion.PerformLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStripNotificacion.ResumeLayout(False)
        Me.StatusStripNotificacion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripNotificacion As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSeleccionarTodos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents chkActivo As System.Windows.Forms.CheckBox
    Friend WithEvents dgvEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents colSeleccionar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colIdEmpleado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusStripNotificacion As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumRegsEmpleadosSegunFiltro As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeSeleccionados As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
