Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMovilZonaEmpleado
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvEmpleadosNUBE = New System.Windows.Forms.DataGridView()
        Me.tsConfiguracion = New System.Windows.Forms.ToolStrip()
        Me.tsbAgregar = New System.Windows.Forms.ToolStripButton()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvZonaEmpresarial = New System.Windows.Forms.DataGridView()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        CType(Me.dgvEmpleadosNUBE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsConfiguracion.SuspendLayout()
        CType(Me.dgvZonaEmpresarial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvEmpleadosNUBE
        '
        Me.dgvEmpleadosNUBE.AllowUserToAddRows = False
        Me.dgvEmpleadosNUBE.AllowUserToDeleteRows = False
        Me.dgvEmpleadosNUBE.AllowUserToResizeColumns = False
        Me.dgvEmpleadosNUBE.AllowUserToResizeRows = False
        Me.dgvEmpleadosNUBE.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosNUBE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEmpleadosNUBE.ColumnHeadersVisible = False
        Me.dgvEmpleadosNUBE.GridColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosNUBE.Location = New System.Drawing.Point(12, 39)
        Me.dgvEmpleadosNUBE.Name = "dgvEmpleadosNUBE"
        Me.dgvEmpleadosNUBE.ReadOnly = True
        Me.dgvEmpleadosNUBE.RowHeadersVisible = False
        Me.dgvEmpleadosNUBE.RowHeadersWidth = 51
        Me.dgvEmpleadosNUBE.RowTemplate.Height = 24
        Me.dgvEmpleadosNUBE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosNUBE.Size = New System.Drawing.Size(335, 448)
        Me.dgvEmpleadosNUBE.TabIndex = 238
        '
        'tsConfiguracion
        '
        Me.tsConfiguracion.AllowMerge = False
        Me.tsConfiguracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsConfiguracion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsConfiguracion.CanOverflow = False
        Me.tsConfiguracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsConfiguracion.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAgregar, Me.tsbModificar, Me.tsbEliminar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.tsConfiguracion.Location = New System.Drawing.Point(0, 0)
        Me.tsConfiguracion.Name = "tsConfiguracion"
        Me.tsConfiguracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsConfiguracion.Size = New System.Drawing.Size(771, 27)
        Me.tsConfiguracion.Stretch = True
        Me.tsConfiguracion.TabIndex = 239
        '
        'tsbAgregar
        '
        Me.tsbAgregar.Image = My.Resources.Resources.add
        Me.tsbAgregar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAgregar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAgregar.Name = "tsbAgregar"
        Me.tsbAgregar.Size = New System.Drawing.Size(119, 24)
        Me.tsbAgregar.Text = "Agregar registro"
        Me.tsbAgregar.ToolTipText = "Editar zona empresarial del empleado"
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.Resources.pencil
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = "Modificar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Cerrar esta ventana"
        '
        'dgvZonaEmpresarial
        '
        Me.dgvZonaEmpresarial.AllowUserToAddRows = False
        Me.dgvZonaEmpresarial.AllowUserToDeleteRows = False
        Me.dgvZonaEmpresarial.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvZonaEmpresarial.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.dgvZonaEmpresarial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvZonaEmpresarial.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvZonaEmpresarial.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvZonaEmpresarial.EnableHeadersVisualStyles = False
        Me.dgvZonaEmpresarial.GridColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvZonaEmpresarial.Location = New System.Drawing.Point(376, 39)
        Me.dgvZonaEmpresarial.MultiSelect = False
        Me.dgvZonaEmpresarial.Name = "dgvZonaEmpresarial"
        Me.dgvZonaEmpresarial.ReadOnly = True
        Me.dgvZonaEmpresarial.RowHeadersVisible = False
        Me.dgvZonaEmpresarial.RowHeadersWidth = 51
        Me.dgvZonaEmpresarial.RowTemplate.Height = 24
        Me.dgvZonaEmpresarial.Size = New System.Drawing.Size(383, 448)
        Me.dgvZonaEmpresarial.TabIndex = 240
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.delete
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbEliminar.Text = "Eliminar"
        '
        'FrmMovilZonaEmpleado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(771, 499)
        Me.Controls.Add(Me.dgvZonaEmpresarial)
        Me.Controls.Add(Me.tsConfiguracion)
        Me.Controls.Add(Me.dgvEmpleadosNUBE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmMovilZonaEmpleado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Geozca Empleado"
        CType(Me.dgvEmpleadosNUBE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsConfiguracion.ResumeLayout(False)
        Me.tsConfiguracion.PerformLayout()
        CType(Me.dgvZonaEmpresarial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvEmpleadosNUBE As DataGridView
    Friend WithEvents tsConfiguracion As ToolStrip
    Friend WithEvents tsbAgregar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents dgvZonaEmpresarial As DataGridView
    Friend WithEvents tsbModificar As ToolStripButton
    Friend WithEvents tsbEliminar As ToolStripButton
End Class
End Namespace
