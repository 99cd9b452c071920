Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNubeSeleccionTerminales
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
        Me.DataGridView_Terminales_Inactivas = New System.Windows.Forms.DataGridView()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Seleccionar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbActualizarLista = New System.Windows.Forms.ToolStripButton()
        Me.tsbVerTodo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridView_Terminales_Inactivas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_No_Extraccion
        '
        Me.Label_No_Extraccion.AutoSize = True
        Me.Label_No_Extraccion.BackColor = System.Drawing.Color.White
        Me.Label_No_Extraccion.Location = New System.Drawing.Point(133, 210)
        Me.Label_No_Extraccion.Name = "Label_No_Extraccion"
        Me.Label_No_Extraccion.Size = New System.Drawing.Size(132, 13)
        Me.Label_No_Extraccion.TabIndex = 40
        Me.Label_No_Extraccion.Text = "No existe extracción nueva"
        Me.Label_No_Extraccion.Visible = False
        '
        'DataGridView_Terminales_Inactivas
        '
        Me.DataGridView_Terminales_Inactivas.AllowUserToAddRows = False
        Me.DataGridView_Terminales_Inactivas.AllowUserToDeleteRows = False
        Me.DataGridView_Terminales_Inactivas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_Terminales_Inactivas.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView_Terminales_Inactivas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView_Terminales_Inactivas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView_Terminales_Inactivas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Terminales_Inactivas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_Terminales_Inactivas.Location = New System.Drawing.Point(0, 25)
        Me.DataGridView_Terminales_Inactivas.MultiSelect = False
        Me.DataGridView_Terminales_Inactivas.Name = "DataGridView_Terminales_Inactivas"
        Me.DataGridView_Terminales_Inactivas.ReadOnly = True
        Me.DataGridView_Terminales_Inactivas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Terminales_Inactivas.Size = New System.Drawing.Size(402, 425)
        Me.DataGridView_Terminales_Inactivas.TabIndex = 30
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Seleccionar, Me.ToolStripSeparator3, Me.tsbActualizarLista, Me.tsbVerTodo, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(402, 25)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 174
        '
        'ToolStripButton_Seleccionar
        '
        Me.ToolStripButton_Seleccionar.Image = My.Resources.Resources.accept
        Me.ToolStripButton_Seleccionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Seleccionar.Name = "ToolStripButton_Seleccionar"
        Me.ToolStripButton_Seleccionar.Size = New System.Drawing.Size(87, 22)
        Me.ToolStripButton_Seleccionar.Text = "&Seleccionar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbActualizarLista
        '
        Me.tsbActualizarLista.Image = My.Resources.Resources.arrow_refresh
        Me.tsbActualizarLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbActualizarLista.Name = "tsbActualizarLista"
        Me.tsbActualizarLista.Size = New System.Drawing.Size(106, 22)
        Me.tsbActualizarLista.Text = "Actualizar Lista"
        '
        'tsbVerTodo
        '
        Me.tsbVerTodo.Image = My.Resources.Resources.eye
        Me.tsbVerTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVerTodo.Name = "tsbVerTodo"
        Me.tsbVerTodo.Size = New System.Drawing.Size(72, 22)
        Me.tsbVerTodo.Text = "Ver todo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "A&yuda"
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
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'FrmNubeSeleccionTerminales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 450)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label_No_Extraccion)
        Me.Controls.Add(Me.DataGridView_Terminales_Inactivas)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNubeSeleccionTerminales"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccionar Terminal"
        CType(Me.DataGridView_Terminales_Inactivas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_No_Extraccion As Label
    Friend WithEvents DataGridView_Terminales_Inactivas As DataGridView
    Friend WithEvents ToolStripTerminales_ZK As ToolStrip
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents tsbActualizarLista As ToolStripButton
    Friend WithEvents ToolStripButton_Seleccionar As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbVerTodo As ToolStripButton
End Class
End Namespace
