Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmDescansosRotativos_Copiar
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusStripNotificaciones = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeEmpleados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvEmpleados = New System.Windows.Forms.DataGridView()
        Me.ToolStripDiasDescanso = New System.Windows.Forms.ToolStrip()
        Me.tsbAplicar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.btnBusquedaPinF5 = New System.Windows.Forms.Button()
        Me.btnBusquedaNumeroF3Empleados = New System.Windows.Forms.Button()
        Me.btnBusquedaDescripcionF4Empleados = New System.Windows.Forms.Button()
        Me.StatusStripNotificaciones.SuspendLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripDiasDescanso.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStripNotificaciones
        '
        Me.StatusStripNotificaciones.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripNotificaciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeEmpleados, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel2})
        Me.StatusStripNotificaciones.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripNotificaciones.Location = New System.Drawing.Point(0, 476)
        Me.StatusStripNotificaciones.Name = "StatusStripNotificaciones"
        Me.StatusStripNotificaciones.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStripNotificaciones.Size = New System.Drawing.Size(871, 20)
        Me.StatusStripNotificaciones.SizingGrip = False
        Me.StatusStripNotificaciones.TabIndex = 192
        Me.StatusStripNotificaciones.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(71, 15)
        Me.ToolStripStatusLabel1.Text = "Empleados: "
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
        Me.ToolStripStatusLabel5.Text = "|"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(142, 15)
        Me.ToolStripStatusLabel2.Text = "Comprobando Contraseña..."
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Location = New System.Drawing.Point(10, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(851, 17)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Lista de Empleados"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AccessibleDescription = "DataGridView"
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToOrderColumns = True
        Me.dgvEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleados.ColumnHeadersHeight = 17
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleados.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleados.EnableHeadersVisualStyles = False
        Me.dgvEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleados.Location = New System.Drawing.Point(10, 52)
        Me.dgvEmpleados.Name = "dgvEmpleados"
        Me.dgvEmpleados.ReadOnly = True
        Me.dgvEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.RowHeadersWidth = 20
        Me.dgvEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.Height = 17
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.Size = New System.Drawing.Size(851, 384)
        Me.dgvEmpleados.StandardTab = True
        Me.dgvEmpleados.TabIndex = 190
        '
        'ToolStripDiasDescanso
        '
        Me.ToolStripDiasDescanso.AllowMerge = False
        Me.ToolStripDiasDescanso.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripDiasDescanso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripDiasDescanso.CanOverflow = False
        Me.ToolStripDiasDescanso.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripDiasDescanso.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAplicar, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.ToolStripDiasDescanso.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripDiasDescanso.Name = "ToolStripDiasDescanso"
        Me.ToolStripDiasDescanso.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripDiasDescanso.Size = New System.Drawing.Size(871, 25)
        Me.ToolStripDiasDescanso.Stretch = True
        Me.ToolStripDiasDescanso.TabIndex = 191
        '
        'tsbAplicar
        '
        Me.tsbAplicar.Image = My.Resources.Resources.bullet_tick
        Me.tsbAplicar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAplicar.Name = "tsbAplicar"
        Me.tsbAplicar.Size = New System.Drawing.Size(64, 22)
        Me.tsbAplicar.Text = "Aplicar"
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
        Me.tsbSalir.ToolTipText = "Cerrar"
        '
        'btnBusquedaPinF5
        '
        Me.btnBusquedaPinF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPinF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaPinF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPinF5.Location = New System.Drawing.Point(195, 442)
        Me.btnBusquedaPinF5.Name = "btnBusquedaPinF5"
        Me.btnBusquedaPinF5.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaPinF5.TabIndex = 196
        Me.btnBusquedaPinF5.Text = "Buscar<F5>"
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
        Me.btnBusquedaNumeroF3Empleados.TabIndex = 194
        Me.btnBusquedaNumeroF3Empleados.Text = "Número<F3>"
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
        Me.btnBusquedaDescripcionF4Empleados.TabIndex = 195
        Me.btnBusquedaDescripcionF4Empleados.Text = "Apellido<F4>"
        Me.btnBusquedaDescripcionF4Empleados.UseVisualStyleBackColor = False
        '
        'FrmDescansosRotativos_Copiar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(871, 496)
        Me.Controls.Add(Me.btnBusquedaPinF5)
        Me.Controls.Add(Me.btnBusquedaNumeroF3Empleados)
        Me.Controls.Add(Me.btnBusquedaDescripcionF4Empleados)
        Me.Controls.Add(Me.StatusStripNotificaciones)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgvEmpleados)
        Me.Controls.Add(Me.ToolStripDiasDescanso)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDescansosRotativos_Copiar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignación Manual de Descansos [Rotativos] "
        Me.StatusStripNotificaciones.ResumeLayout(False)
        Me.StatusStripNotificaciones.PerformLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripDiasDescanso.ResumeLayout(False)
        Me.ToolStripDiasDescanso.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStripNotificaciones As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeEmpleados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripDiasDescanso As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAplicar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnBusquedaPinF5 As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaNumeroF3Empleados As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaDescripcionF4Empleados As System.Windows.Forms.Button

End Class
End Namespace
