Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIntegracionEmpleadosZonaMóvil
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
        Me.tsConfiguracion = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvEmpleadosNUBE = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dgvUbicaNube = New System.Windows.Forms.DataGridView()
        Me.btnDerecha = New System.Windows.Forms.Button()
        Me.btnIzquierda = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.tsConfiguracion.SuspendLayout()
        CType(Me.dgvEmpleadosNUBE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvUbicaNube, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'tsConfiguracion
        '
        Me.tsConfiguracion.AllowMerge = false
        Me.tsConfiguracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsConfiguracion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsConfiguracion.CanOverflow = false
        Me.tsConfiguracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsConfiguracion.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.tsConfiguracion.Location = New System.Drawing.Point(0, 0)
        Me.tsConfiguracion.Name = "tsConfiguracion"
        Me.tsConfiguracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsConfiguracion.Size = New System.Drawing.Size(780, 31)
        Me.tsConfiguracion.Stretch = true
        Me.tsConfiguracion.TabIndex = 236
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = Global.My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(74, 28)
        Me.tsbGrabar.Text = "Grabar"
        Me.tsbGrabar.ToolTipText = "Guardar registro"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'dgvEmpleadosNUBE
        '
        Me.dgvEmpleadosNUBE.AllowUserToAddRows = false
        Me.dgvEmpleadosNUBE.AllowUserToDeleteRows = false
        Me.dgvEmpleadosNUBE.AllowUserToResizeColumns = false
        Me.dgvEmpleadosNUBE.AllowUserToResizeRows = false
        Me.dgvEmpleadosNUBE.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosNUBE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEmpleadosNUBE.ColumnHeadersVisible = false
        Me.dgvEmpleadosNUBE.GridColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosNUBE.Location = New System.Drawing.Point(12, 73)
        Me.dgvEmpleadosNUBE.Name = "dgvEmpleadosNUBE"
        Me.dgvEmpleadosNUBE.ReadOnly = true
        Me.dgvEmpleadosNUBE.RowHeadersVisible = false
        Me.dgvEmpleadosNUBE.RowHeadersWidth = 51
        Me.dgvEmpleadosNUBE.RowTemplate.Height = 24
        Me.dgvEmpleadosNUBE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosNUBE.Size = New System.Drawing.Size(335, 448)
        Me.dgvEmpleadosNUBE.TabIndex = 237
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(201, 527)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(146, 31)
        Me.Button1.TabIndex = 238
        Me.Button1.Text = "Seleccionar todos"
        Me.Button1.UseVisualStyleBackColor = true
        '
        'dgvUbicaNube
        '
        Me.dgvUbicaNube.AllowUserToAddRows = false
        Me.dgvUbicaNube.AllowUserToDeleteRows = false
        Me.dgvUbicaNube.AllowUserToResizeColumns = false
        Me.dgvUbicaNube.AllowUserToResizeRows = false
        Me.dgvUbicaNube.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvUbicaNube.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUbicaNube.ColumnHeadersVisible = false
        Me.dgvUbicaNube.GridColor = System.Drawing.SystemColors.Window
        Me.dgvUbicaNube.Location = New System.Drawing.Point(434, 73)
        Me.dgvUbicaNube.Name = "dgvUbicaNube"
        Me.dgvUbicaNube.ReadOnly = true
        Me.dgvUbicaNube.RowHeadersVisible = false
        Me.dgvUbicaNube.RowHeadersWidth = 51
        Me.dgvUbicaNube.RowTemplate.Height = 24
        Me.dgvUbicaNube.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUbicaNube.Size = New System.Drawing.Size(335, 448)
        Me.dgvUbicaNube.TabIndex = 239
        '
        'btnDerecha
        '
        Me.btnDerecha.Font = New System.Drawing.Font("Century Gothic", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnDerecha.Location = New System.Drawing.Point(353, 157)
        Me.btnDerecha.Name = "btnDerecha"
        Me.btnDerecha.Size = New System.Drawing.Size(75, 53)
        Me.btnDerecha.TabIndex = 240
        Me.btnDerecha.Text = "→"
        Me.btnDerecha.UseVisualStyleBackColor = true
        '
        'btnIzquierda
        '
        Me.btnIzquierda.Font = New System.Drawing.Font("Century Gothic", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnIzquierda.Location = New System.Drawing.Point(353, 226)
        Me.btnIzquierda.Name = "btnIzquierda"
        Me.btnIzquierda.Size = New System.Drawing.Size(75, 53)
        Me.btnIzquierda.TabIndex = 241
        Me.btnIzquierda.Text = "←"
        Me.btnIzquierda.UseVisualStyleBackColor = true
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(431, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 20)
        Me.Label1.TabIndex = 242
        Me.Label1.Text = "Zona Servidor WEB"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 20)
        Me.Label2.TabIndex = 243
        Me.Label2.Text = "Zona Aplicación Móvil"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(623, 527)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(146, 31)
        Me.Button2.TabIndex = 244
        Me.Button2.Text = "Seleccionar todos"
        Me.Button2.UseVisualStyleBackColor = true
        '
        'FrmIntegracionEmpleadosZonaMóvil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(780, 565)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnIzquierda)
        Me.Controls.Add(Me.btnDerecha)
        Me.Controls.Add(Me.dgvUbicaNube)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.dgvEmpleadosNUBE)
        Me.Controls.Add(Me.tsConfiguracion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmIntegracionEmpleadosZonaMóvil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Integración de Empleados de Aplicación Móvil"
        Me.tsConfiguracion.ResumeLayout(false)
        Me.tsConfiguracion.PerformLayout
        CType(Me.dgvEmpleadosNUBE, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dgvUbicaNube, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents tsConfiguracion As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvEmpleadosNUBE As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dgvUbicaNube As System.Windows.Forms.DataGridView
    Friend WithEvents btnDerecha As System.Windows.Forms.Button
    Friend WithEvents btnIzquierda As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As Button
End Class
End Namespace
