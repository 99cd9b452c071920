Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmComedorSeleccionEmpleados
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
        Me.DataGridView_Empleados = New System.Windows.Forms.DataGridView
        Me.idEmpleadoRegistrado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreLargo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripEmpleados_ZK = New System.Windows.Forms.ToolStrip
        Me.tlsb_Procesar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tlsb_Seleccionar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton
        CType(Me.DataGridView_Empleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripEmpleados_ZK.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView_Empleados
        '
        Me.DataGridView_Empleados.AllowUserToAddRows = False
        Me.DataGridView_Empleados.AllowUserToDeleteRows = False
        Me.DataGridView_Empleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView_Empleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Empleados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idEmpleadoRegistrado, Me.NombreLargo})
        Me.DataGridView_Empleados.Location = New System.Drawing.Point(0, 31)
        Me.DataGridView_Empleados.Name = "DataGridView_Empleados"
        Me.DataGridView_Empleados.ReadOnly = True
        Me.DataGridView_Empleados.RowHeadersWidth = 51
        Me.DataGridView_Empleados.RowTemplate.Height = 24
        Me.DataGridView_Empleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Empleados.Size = New System.Drawing.Size(529, 522)
        Me.DataGridView_Empleados.TabIndex = 181
        '
        'idEmpleadoRegistrado
        '
        Me.idEmpleadoRegistrado.HeaderText = "idEmpleadoRegistrado"
        Me.idEmpleadoRegistrado.MinimumWidth = 6
        Me.idEmpleadoRegistrado.Name = "idEmpleadoRegistrado"
        Me.idEmpleadoRegistrado.ReadOnly = True
        Me.idEmpleadoRegistrado.Width = 125
        '
        'NombreLargo
        '
        Me.NombreLargo.HeaderText = "NombreLargo"
        Me.NombreLargo.MinimumWidth = 6
        Me.NombreLargo.Name = "NombreLargo"
        Me.NombreLargo.ReadOnly = True
        Me.NombreLargo.Width = 350
        '
        'ToolStripEmpleados_ZK
        '
        Me.ToolStripEmpleados_ZK.AllowMerge = False
        Me.ToolStripEmpleados_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripEmpleados_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripEmpleados_ZK.CanOverflow = False
        Me.ToolStripEmpleados_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEmpleados_ZK.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEmpleados_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlsb_Procesar, Me.ToolStripSeparator1, Me.tlsb_Seleccionar, Me.ToolStripSeparator4, Me.ToolStripButton1, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator3, Me.tsbSalir})
        Me.ToolStripEmpleados_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEmpleados_ZK.Name = "ToolStripEmpleados_ZK"
        Me.ToolStripEmpleados_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripEmpleados_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripEmpleados_ZK.Size = New System.Drawing.Size(534, 27)
        Me.ToolStripEmpleados_ZK.Stretch = True
        Me.ToolStripEmpleados_ZK.TabIndex = 180
        '
        'tlsb_Procesar
        '
        Me.tlsb_Procesar.Image = My.Resources.Resources.add
        Me.tlsb_Procesar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsb_Procesar.Name = "tlsb_Procesar"
        Me.tlsb_Procesar.Size = New System.Drawing.Size(89, 24)
        Me.tlsb_Procesar.Text = "Filtrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tlsb_Seleccionar
        '
        Me.tlsb_Seleccionar.Image = My.Resources.Resources.accept
        Me.tlsb_Seleccionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsb_Seleccionar.Name = "tlsb_Seleccionar"
        Me.tlsb_Seleccionar.Size = New System.Drawing.Size(153, 24)
        Me.tlsb_Seleccionar.Text = "Agregar Todos"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.FiltroGris
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(67, 24)
        Me.ToolStripButton1.Text = "Filtrar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "v4.2.2090A"
        '
        'FrmComedorSeleccionEmpleados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 554)
        Me.Controls.Add(Me.DataGridView_Empleados)
        Me.Controls.Add(Me.ToolStripEmpleados_ZK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmComedorSeleccionEmpleados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mantenimiento de Empleados"
        CType(Me.DataGridView_Empleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripEmpleados_ZK.ResumeLayout(False)
        Me.ToolStripEmpleados_ZK.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView_Empleados As System.Windows.Forms.DataGridView
    Friend WithEvents idEmpleadoRegistrado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreLargo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripEmpleados_ZK As System.Windows.Forms.ToolStrip
    Friend WithEvents tlsb_Procesar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlsb_Seleccionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
End Class
End Namespace
