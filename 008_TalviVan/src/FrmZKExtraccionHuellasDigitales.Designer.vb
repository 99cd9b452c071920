Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZKExtraccionHuellasDigitales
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
        Me.ToolStripExtraccion = New System.Windows.Forms.ToolStrip()
        Me.tsbExtraer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodas = New System.Windows.Forms.ToolStripButton()
        Me.tsbSeleccionarTodos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblTerminales = New System.Windows.Forms.Label()
        Me.dgvTerminales = New System.Windows.Forms.DataGridView()
        Me.lblEmpleados = New System.Windows.Forms.Label()
        Me.dgvEmpleados = New System.Windows.Forms.DataGridView()
        Me.StatusStripExtraccion = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeTerminales = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeEmpleados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripExtraccion.SuspendLayout()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStripExtraccion.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripExtraccion
        '
        Me.ToolStripExtraccion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripExtraccion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripExtraccion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbExtraer, Me.ToolStripSeparator1, Me.tsbSeleccionarTodas, Me.tsbSeleccionarTodos, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripExtraccion.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripExtraccion.Name = "ToolStripExtraccion"
        Me.ToolStripExtraccion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripExtraccion.Size = New System.Drawing.Size(784, 25)
        Me.ToolStripExtraccion.TabIndex = 0
        '
        'tsbExtraer
        '
        Me.tsbExtraer.Name = "tsbExtraer"
        Me.tsbExtraer.Size = New System.Drawing.Size(107, 22)
        Me.tsbExtraer.Text = "Extraer huellas"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSeleccionarTodas
        '
        Me.tsbSeleccionarTodas.Name = "tsbSeleccionarTodas"
        Me.tsbSeleccionarTodas.Size = New System.Drawing.Size(125, 22)
        Me.tsbSeleccionarTodas.Text = "Todas las terminales"
        '
        'tsbSeleccionarTodos
        '
        Me.tsbSeleccionarTodos.Name = "tsbSeleccionarTodos"
        Me.tsbSeleccionarTodos.Size = New System.Drawing.Size(130, 22)
        Me.tsbSeleccionarTodos.Text = "Todos los empleados"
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
        'lblTerminales
        '
        Me.lblTerminales.BackColor = System.Drawing.Color.Lavender
        Me.lblTerminales.Location = New System.Drawing.Point(0, 28)
        Me.lblTerminales.Name = "lblTerminales"
        Me.lblTerminales.Size = New System.Drawing.Size(784, 18)
        Me.lblTerminales.TabIndex = 1
        Me.lblTerminales.Text = "Terminales de las que se extraen las huellas"
        Me.lblTerminales.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvTerminales
        '
        Me.dgvTerminales.AllowUserToAddRows = False
        Me.dgvTerminales.AllowUserToDeleteRows = False
        Me.dgvTerminales.AllowUserToResizeRows = False
        Me.dgvTerminales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTerminales.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvTerminales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTerminales.Location = New System.Drawing.Point(0, 46)
        Me.dgvTerminales.Name = "dgvTerminales"
        Me.dgvTerminales.ReadOnly = True
        Me.dgvTerminales.RowHeadersVisible = False
        Me.dgvTerminales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.Size = New System.Drawing.Size(784, 150)
        Me.dgvTerminales.TabIndex = 2
        '
        'lblEmpleados
        '
        Me.lblEmpleados.BackColor = System.Drawing.Color.Lavender
        Me.lblEmpleados.Location = New System.Drawing.Point(0, 200)
        Me.lblEmpleados.Name = "lblEmpleados"
        Me.lblEmpleados.Size = New System.Drawing.Size(784, 18)
        Me.lblEmpleados.TabIndex = 3
        Me.lblEmpleados.Text = "Empleados cuyas huellas se extraen"
        Me.lblEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToResizeRows = False
        Me.dgvEmpleados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEmpleados.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEmpleados.Location = New System.Drawing.Point(0, 218)
        Me.dgvEmpleados.Name = "dgvEmpleados"
        Me.dgvEmpleados.ReadOnly = True
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.Size = New System.Drawing.Size(784, 321)
        Me.dgvEmpleados.TabIndex = 4
        '
        'StatusStripExtraccion
        '
        Me.StatusStripExtraccion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripExtraccion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeTerminales, Me.ToolStripStatusLabel2, Me.tsslNumeroDeEmpleados})
        Me.StatusStripExtraccion.Location = New System.Drawing.Point(0, 539)
        Me.StatusStripExtraccion.Name = "StatusStripExtraccion"
        Me.StatusStripExtraccion.Size = New System.Drawing.Size(784, 22)
        Me.StatusStripExtraccion.SizingGrip = False
        Me.StatusStripExtraccion.TabIndex = 5
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(66, 17)
        Me.ToolStripStatusLabel1.Text = "Terminales:"
        '
        'tsslNumeroDeTerminales
        '
        Me.tsslNumeroDeTerminales.Name = "tsslNumeroDeTerminales"
        Me.tsslNumeroDeTerminales.Size = New System.Drawing.Size(37, 17)
        Me.tsslNumeroDeTerminales.Text = "00000"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(69, 17)
        Me.ToolStripStatusLabel2.Text = "Empleados:"
        '
        'tsslNumeroDeEmpleados
        '
        Me.tsslNumeroDeEmpleados.Name = "tsslNumeroDeEmpleados"
        Me.tsslNumeroDeEmpleados.Size = New System.Drawing.Size(37, 17)
        Me.tsslNumeroDeEmpleados.Text = "00000"
        '
        'FrmZKExtraccionHuellasDigitales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.dgvEmpleados)
        Me.Controls.Add(Me.lblEmpleados)
        Me.Controls.Add(Me.dgvTerminales)
        Me.Controls.Add(Me.lblTerminales)
        Me.Controls.Add(Me.StatusStripExtraccion)
        Me.Controls.Add(Me.ToolStripExtraccion)
        Me.MinimizeBox = False
        Me.Name = "FrmZKExtraccionHuellasDigitales"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Extracción de huellas digitales"
        Me.ToolStripExtraccion.ResumeLayout(False)
        Me.ToolStripExtraccion.PerformLayout()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStripExtraccion.ResumeLayout(False)
        Me.StatusStripExtraccion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripExtraccion As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbExtraer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSeleccionarTodas As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSeleccionarTodos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTerminales As System.Windows.Forms.Label
    Friend WithEvents dgvTerminales As System.Windows.Forms.DataGridView
    Friend WithEvents lblEmpleados As System.Windows.Forms.Label
    Friend WithEvents dgvEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStripExtraccion As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeTerminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeEmpleados As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
