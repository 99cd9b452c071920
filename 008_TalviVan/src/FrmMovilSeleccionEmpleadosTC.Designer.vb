Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMovilSeleccionEmpleadosTC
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
        Me.Label_No_Extraccion = New System.Windows.Forms.Label()
        Me.DataGridView_EmpleadosTC = New System.Windows.Forms.DataGridView()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Seleccionar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbActualizarLista = New System.Windows.Forms.ToolStripButton()
        Me.tsbVerTodo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridView_EmpleadosTC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_No_Extraccion
        '
        Me.Label_No_Extraccion.AutoSize = True
        Me.Label_No_Extraccion.BackColor = System.Drawing.Color.White
        Me.Label_No_Extraccion.Location = New System.Drawing.Point(257, 278)
        Me.Label_No_Extraccion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_No_Extraccion.Name = "Label_No_Extraccion"
        Me.Label_No_Extraccion.Size = New System.Drawing.Size(176, 17)
        Me.Label_No_Extraccion.TabIndex = 176
        Me.Label_No_Extraccion.Text = "No hay extracciones hoy"
        Me.Label_No_Extraccion.Visible = False
        '
        'DataGridView_EmpleadosTC
        '
        Me.DataGridView_EmpleadosTC.AllowUserToAddRows = False
        Me.DataGridView_EmpleadosTC.AllowUserToDeleteRows = False
        Me.DataGridView_EmpleadosTC.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_EmpleadosTC.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView_EmpleadosTC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView_EmpleadosTC.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView_EmpleadosTC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_EmpleadosTC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_EmpleadosTC.Location = New System.Drawing.Point(0, 27)
        Me.DataGridView_EmpleadosTC.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView_EmpleadosTC.MultiSelect = False
        Me.DataGridView_EmpleadosTC.Name = "DataGridView_EmpleadosTC"
        Me.DataGridView_EmpleadosTC.ReadOnly = True
        Me.DataGridView_EmpleadosTC.RowHeadersWidth = 51
        Me.DataGridView_EmpleadosTC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_EmpleadosTC.Size = New System.Drawing.Size(668, 527)
        Me.DataGridView_EmpleadosTC.TabIndex = 175
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Seleccionar, Me.ToolStripSeparator3, Me.tsbActualizarLista, Me.tsbVerTodo, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(668, 27)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 177
        '
        'ToolStripButton_Seleccionar
        '
        Me.ToolStripButton_Seleccionar.Image = My.Resources.Resources.accept
        Me.ToolStripButton_Seleccionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Seleccionar.Name = "ToolStripButton_Seleccionar"
        Me.ToolStripButton_Seleccionar.Size = New System.Drawing.Size(109, 28)
        Me.ToolStripButton_Seleccionar.Text = "Seleccionar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'tsbActualizarLista
        '
        Me.tsbActualizarLista.Image = My.Resources.Resources.arrow_refresh
        Me.tsbActualizarLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbActualizarLista.Name = "tsbActualizarLista"
        Me.tsbActualizarLista.Size = New System.Drawing.Size(133, 28)
        Me.tsbActualizarLista.Text = "Actualizar Lista"
        '
        'tsbVerTodo
        '
        Me.tsbVerTodo.Image = My.Resources.Resources.eye
        Me.tsbVerTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVerTodo.Name = "tsbVerTodo"
        Me.tsbVerTodo.Size = New System.Drawing.Size(92, 28)
        Me.tsbVerTodo.Text = "Ver todo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 28)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(58, 28)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Regresar"
        '
        'FrmMovilSeleccionEmpleadosTC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 554)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label_No_Extraccion)
        Me.Controls.Add(Me.DataGridView_EmpleadosTC)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMovilSeleccionEmpleadosTC"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccionar un Colaborador"
        CType(Me.DataGridView_EmpleadosTC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_No_Extraccion As Label
    Friend WithEvents DataGridView_EmpleadosTC As DataGridView
    Friend WithEvents ToolStripTerminales_ZK As ToolStrip
    Friend WithEvents ToolStripButton_Seleccionar As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbActualizarLista As ToolStripButton
    Friend WithEvents tsbVerTodo As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
End Class
End Namespace
