Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMovilVisorEvidencias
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


    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView_Empleados = New System.Windows.Forms.DataGridView()
        Me.DataGridView_RegistrosAsistencias = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Seleccionar = New System.Windows.Forms.ToolStripButton()
        Me.tsbVerTodo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_buscar = New System.Windows.Forms.Button()
        Me.tsbDescargarEvidencias = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridView_Empleados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_RegistrosAsistencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView_Empleados
        '
        Me.DataGridView_Empleados.AllowUserToAddRows = False
        Me.DataGridView_Empleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Empleados.Location = New System.Drawing.Point(16, 47)
        Me.DataGridView_Empleados.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DataGridView_Empleados.Name = "DataGridView_Empleados"
        Me.DataGridView_Empleados.ReadOnly = True
        Me.DataGridView_Empleados.RowHeadersWidth = 51
        Me.DataGridView_Empleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Empleados.Size = New System.Drawing.Size(365, 447)
        Me.DataGridView_Empleados.TabIndex = 2
        '
        'DataGridView_RegistrosAsistencias
        '
        Me.DataGridView_RegistrosAsistencias.AllowUserToAddRows = False
        Me.DataGridView_RegistrosAsistencias.AllowUserToDeleteRows = False
        Me.DataGridView_RegistrosAsistencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_RegistrosAsistencias.Location = New System.Drawing.Point(404, 117)
        Me.DataGridView_RegistrosAsistencias.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DataGridView_RegistrosAsistencias.MultiSelect = False
        Me.DataGridView_RegistrosAsistencias.Name = "DataGridView_RegistrosAsistencias"
        Me.DataGridView_RegistrosAsistencias.ReadOnly = True
        Me.DataGridView_RegistrosAsistencias.RowHeadersVisible = False
        Me.DataGridView_RegistrosAsistencias.RowHeadersWidth = 51
        Me.DataGridView_RegistrosAsistencias.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_RegistrosAsistencias.Size = New System.Drawing.Size(689, 377)
        Me.DataGridView_RegistrosAsistencias.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(572, 55)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Rango de fecha:"
        '
        'dtpDesde
        '
        Me.dtpDesde.CustomFormat = "dd-MM-yyyy"
        Me.dtpDesde.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDesde.Location = New System.Drawing.Point(703, 47)
        Me.dtpDesde.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(133, 22)
        Me.dtpDesde.TabIndex = 7
        Me.dtpDesde.Value = New Date(2020, 11, 20, 0, 0, 0, 0)
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd-MM-yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(845, 47)
        Me.dtpHasta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(129, 22)
        Me.dtpHasta.TabIndex = 6
        Me.dtpHasta.Value = New Date(2020, 11, 20, 0, 0, 0, 0)
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Seleccionar, Me.tsbVerTodo, Me.tsbDescargarEvidencias, Me.ToolStripSeparator2, Me.tsbAyuda, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(1115, 27)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 191
        '
        'ToolStripButton_Seleccionar
        '
        Me.ToolStripButton_Seleccionar.Image = My.Resources.Resources.accept
        Me.ToolStripButton_Seleccionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Seleccionar.Name = "ToolStripButton_Seleccionar"
        Me.ToolStripButton_Seleccionar.Size = New System.Drawing.Size(151, 24)
        Me.ToolStripButton_Seleccionar.Text = "Lanzar evidencias"
        '
        'tsbVerTodo
        '
        Me.tsbVerTodo.Image = My.Resources.Resources.eye
        Me.tsbVerTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVerTodo.Name = "tsbVerTodo"
        Me.tsbVerTodo.Size = New System.Drawing.Size(202, 24)
        Me.tsbVerTodo.Text = "Visualizar Todo/Empleados"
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
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Sair"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Location = New System.Drawing.Point(404, 92)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(689, 21)
        Me.Label2.TabIndex = 193
        Me.Label2.Text = "Registros de entrada y salida"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_buscar
        '
        Me.Button_buscar.Location = New System.Drawing.Point(993, 47)
        Me.Button_buscar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button_buscar.Name = "Button_buscar"
        Me.Button_buscar.Size = New System.Drawing.Size(100, 28)
        Me.Button_buscar.TabIndex = 194
        Me.Button_buscar.Text = "Buscar"
        Me.Button_buscar.UseVisualStyleBackColor = True
        '
        'tsbDescargarEvidencias
        '
        Me.tsbDescargarEvidencias.Image = My.Resources.Resources.arrow_down
        Me.tsbDescargarEvidencias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDescargarEvidencias.Name = "tsbDescargarEvidencias"
        Me.tsbDescargarEvidencias.Size = New System.Drawing.Size(173, 24)
        Me.tsbDescargarEvidencias.Text = "Descargar evidencias"
        '
        'FrmMovilVisorEvidencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1115, 538)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button_buscar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView_RegistrosAsistencias)
        Me.Controls.Add(Me.DataGridView_Empleados)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMovilVisorEvidencias"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visor"
        CType(Me.DataGridView_Empleados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_RegistrosAsistencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView_Empleados As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_RegistrosAsistencias As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripTerminales_ZK As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Button_buscar As Button
    Friend WithEvents ToolStripButton_Seleccionar As ToolStripButton
    Friend WithEvents tsbVerTodo As ToolStripButton
    Friend WithEvents tsbDescargarEvidencias As ToolStripButton
End Class
End Namespace
