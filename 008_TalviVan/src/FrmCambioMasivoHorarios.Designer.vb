Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCambioMasivoHorarios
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusMasivoHorarios = New System.Windows.Forms.StatusStrip()
        Me.tsslEtiquetaNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripMasivoHorarios = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblCambioMasivoRealizado = New System.Windows.Forms.Label()
        Me.lblCabeceraEmpleados = New System.Windows.Forms.Label()
        Me.cmbHorarios = New System.Windows.Forms.ComboBox()
        Me.lblHorarioPredeterminado = New System.Windows.Forms.Label()
        Me.dgvEmpleadosActivos = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusMasivoHorarios.SuspendLayout()
        Me.ToolStripMasivoHorarios.SuspendLayout()
        CType(Me.dgvEmpleadosActivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusMasivoHorarios
        '
        Me.StatusMasivoHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusMasivoHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslEtiquetaNumeroDeRegistros, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel3, Me.tsslMensaje})
        Me.StatusMasivoHorarios.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusMasivoHorarios.Location = New System.Drawing.Point(0, 493)
        Me.StatusMasivoHorarios.Name = "StatusMasivoHorarios"
        Me.StatusMasivoHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusMasivoHorarios.Size = New System.Drawing.Size(841, 20)
        Me.StatusMasivoHorarios.SizingGrip = False
        Me.StatusMasivoHorarios.TabIndex = 147
        Me.StatusMasivoHorarios.Text = "StatusStrip2"
        '
        'tsslEtiquetaNumeroDeRegistros
        '
        Me.tsslEtiquetaNumeroDeRegistros.Name = "tsslEtiquetaNumeroDeRegistros"
        Me.tsslEtiquetaNumeroDeRegistros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslEtiquetaNumeroDeRegistros.Size = New System.Drawing.Size(68, 15)
        Me.tsslEtiquetaNumeroDeRegistros.Text = "Empleados:"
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
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = "   "
        '
        'ToolStripMasivoHorarios
        '
        Me.ToolStripMasivoHorarios.AllowMerge = False
        Me.ToolStripMasivoHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripMasivoHorarios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripMasivoHorarios.CanOverflow = False
        Me.ToolStripMasivoHorarios.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMasivoHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.ToolStripSeparator3, Me.tsbSeleccionarTodos, Me.ToolStripSeparator4, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripMasivoHorarios.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripMasivoHorarios.Name = "ToolStripMasivoHorarios"
        Me.ToolStripMasivoHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripMasivoHorarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripMasivoHorarios.Size = New System.Drawing.Size(841, 25)
        Me.ToolStripMasivoHorarios.Stretch = True
        Me.ToolStripMasivoHorarios.TabIndex = 146
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.table_multiple
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(72, 22)
        Me.tsbGrabar.Text = "&Aplicar"
        Me.tsbGrabar.ToolTipText = "Ayuda"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSeleccionarTodos
        '
        Me.tsbSeleccionarTodos.Image = My.Resources.Resources.application_side_boxes
        Me.tsbSeleccionarTodos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionarTodos.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionarTodos.Name = "tsbSeleccionarTodos"
        Me.tsbSeleccionarTodos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionarTodos.Size = New System.Drawing.Size(120, 22)
        Me.tsbSeleccionarTodos.Text = "Seleccionar Todos"
        Me.tsbSeleccionarTodos.ToolTipText = "Seleccionar Todos"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "&Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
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
        Me.tsbSalir.ToolTipText = "Ayuda"
        '
        'lblCambioMasivoRealizado
        '
        Me.lblCambioMasivoRealizado.AutoSize = True
        Me.lblCambioMasivoRealizado.Location = New System.Drawing.Point(579, 469)
        Me.lblCambioMasivoRealizado.Name = "lblCambioMasivoRealizado"
        Me.lblCambioMasivoRealizado.Size = New System.Drawing.Size(32, 13)
        Me.lblCambioMasivoRealizado.TabIndex = 188
        Me.lblCambioMasivoRealizado.Text = "Mov:"
        Me.lblCambioMasivoRealizado.Visible = False
        '
        'lblCabeceraEmpleados
        '
        Me.lblCabeceraEmpleados.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCabeceraEmpleados.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCabeceraEmpleados.ForeColor = System.Drawing.Color.Black
        Me.lblCabeceraEmpleados.Location = New System.Drawing.Point(11, 35)
        Me.lblCabeceraEmpleados.Name = "lblCabeceraEmpleados"
        Me.lblCabeceraEmpleados.Size = New System.Drawing.Size(558, 17)
        Me.lblCabeceraEmpleados.TabIndex = 187
        Me.lblCabeceraEmpleados.Text = "Lista de empleados activos"
        Me.lblCabeceraEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbHorarios
        '
        Me.cmbHorarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHorarios.FormattingEnabled = True
        Me.cmbHorarios.ItemHeight = 13
        Me.cmbHorarios.Location = New System.Drawing.Point(584, 151)
        Me.cmbHorarios.MaxDropDownItems = 5
        Me.cmbHorarios.MaxLength = 40
        Me.cmbHorarios.Name = "cmbHorarios"
        Me.cmbHorarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHorarios.Size = New System.Drawing.Size(246, 21)
        Me.cmbHorarios.Sorted = True
        Me.cmbHorarios.TabIndex = 1
        '
        'lblHorarioPredeterminado
        '
        Me.lblHorarioPredeterminado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorarioPredeterminado.Location = New System.Drawing.Point(581, 117)
        Me.lblHorarioPredeterminado.Name = "lblHorarioPredeterminado"
        Me.lblHorarioPredeterminado.Size = New System.Drawing.Size(249, 31)
        Me.lblHorarioPredeterminado.TabIndex = 184
        Me.lblHorarioPredeterminado.Text = "Escoja el horario que desea aplicar a cada uno de los empleados que previamente s" &
    "elecciono"
        '
        'dgvEmpleadosActivos
        '
        Me.dgvEmpleadosActivos.AllowUserToAddRows = False
        Me.dgvEmpleadosActivos.AllowUserToDeleteRows = False
        Me.dgvEmpleadosActivos.AllowUserToOrderColumns = True
        Me.dgvEmpleadosActivos.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleadosActivos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEmpleadosActivos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosActivos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleadosActivos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleadosActivos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosActivos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvEmpleadosActivos.ColumnHeadersHeight = 17
        Me.dgvEmpleadosActivos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleadosActivos.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvEmpleadosActivos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleadosActivos.EnableHeadersVisualStyles = False
        Me.dgvEmpleadosActivos.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleadosActivos.Location = New System.Drawing.Point(11, 53)
        Me.dgvEmpleadosActivos.Name = "dgvEmpleadosActivos"
        Me.dgvEmpleadosActivos.ReadOnly = True
        Me.dgvEmpleadosActivos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosActivos.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvEmpleadosActivos.RowHeadersVisible = False
        Me.dgvEmpleadosActivos.RowHeadersWidth = 17
        Me.dgvEmpleadosActivos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleadosActivos.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvEmpleadosActivos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosActivos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleadosActivos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleadosActivos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosActivos.RowTemplate.Height = 17
        Me.dgvEmpleadosActivos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosActivos.Size = New System.Drawing.Size(558, 429)
        Me.dgvEmpleadosActivos.StandardTab = True
        Me.dgvEmpleadosActivos.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(581, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(249, 46)
        Me.Label2.TabIndex = 183
        Me.Label2.Text = "Asignar horario de manera masiva, seleccione horario y se asignara de forma auto" &
    "mática, favor de seleccionar empleados" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(581, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(249, 17)
        Me.Label1.TabIndex = 176
        Me.Label1.Text = "Cambiar Horarios Masivo"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmCambioMasivoHorarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(841, 513)
        Me.Controls.Add(Me.lblCambioMasivoRealizado)
        Me.Controls.Add(Me.lblCabeceraEmpleados)
        Me.Controls.Add(Me.cmbHorarios)
        Me.Controls.Add(Me.lblHorarioPredeterminado)
        Me.Controls.Add(Me.dgvEmpleadosActivos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusMasivoHorarios)
        Me.Controls.Add(Me.ToolStripMasivoHorarios)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCambioMasivoHorarios"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cambio de Horario Servicios"
        Me.StatusMasivoHorarios.ResumeLayout(False)
        Me.StatusMasivoHorarios.PerformLayout()
        Me.ToolStripMasivoHorarios.ResumeLayout(False)
        Me.ToolStripMasivoHorarios.PerformLayout()
        CType(Me.dgvEmpleadosActivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusMasivoHorarios As StatusStrip
    Friend WithEvents tsslEtiquetaNumeroDeRegistros As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents tsslMensaje As ToolStripStatusLabel
    Friend WithEvents ToolStripMasivoHorarios As ToolStrip
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbSeleccionarTodos As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents lblCambioMasivoRealizado As Label
    Friend WithEvents lblCabeceraEmpleados As Label
    Friend WithEvents cmbHorarios As ComboBox
    Friend WithEvents lblHorarioPredeterminado As Label
    Friend WithEvents dgvEmpleadosActivos As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
End Class
End Namespace
