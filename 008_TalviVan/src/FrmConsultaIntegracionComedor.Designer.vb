Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConsultaIntegracionComedor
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
        Me.ToolStripConsulta = New System.Windows.Forms.ToolStrip()
        Me.tsbActualizar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvIntegracionComedor = New System.Windows.Forms.DataGridView()
        Me.StatusStripConsulta = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripConsulta.SuspendLayout()
        CType(Me.dgvIntegracionComedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStripConsulta.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripConsulta
        '
        Me.ToolStripConsulta.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripConsulta.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripConsulta.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbActualizar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripConsulta.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripConsulta.Name = "ToolStripConsulta"
        Me.ToolStripConsulta.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripConsulta.Size = New System.Drawing.Size(784, 25)
        Me.ToolStripConsulta.TabIndex = 0
        '
        'tsbActualizar
        '
        Me.tsbActualizar.Name = "tsbActualizar"
        Me.tsbActualizar.Size = New System.Drawing.Size(79, 22)
        Me.tsbActualizar.Text = "Actualizar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        '
        'dgvIntegracionComedor
        '
        Me.dgvIntegracionComedor.AllowUserToAddRows = False
        Me.dgvIntegracionComedor.AllowUserToDeleteRows = False
        Me.dgvIntegracionComedor.AllowUserToResizeRows = False
        Me.dgvIntegracionComedor.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvIntegracionComedor.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvIntegracionComedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIntegracionComedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvIntegracionComedor.Location = New System.Drawing.Point(0, 25)
        Me.dgvIntegracionComedor.Name = "dgvIntegracionComedor"
        Me.dgvIntegracionComedor.ReadOnly = True
        Me.dgvIntegracionComedor.RowHeadersVisible = False
        Me.dgvIntegracionComedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIntegracionComedor.Size = New System.Drawing.Size(784, 414)
        Me.dgvIntegracionComedor.TabIndex = 1
        '
        'StatusStripConsulta
        '
        Me.StatusStripConsulta.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripConsulta.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros})
        Me.StatusStripConsulta.Location = New System.Drawing.Point(0, 439)
        Me.StatusStripConsulta.Name = "StatusStripConsulta"
        Me.StatusStripConsulta.Size = New System.Drawing.Size(784, 22)
        Me.StatusStripConsulta.SizingGrip = False
        Me.StatusStripConsulta.TabIndex = 2
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(62, 17)
        Me.ToolStripStatusLabel1.Text = "Registros:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(13, 17)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'FrmConsultaIntegracionComedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.dgvIntegracionComedor)
        Me.Controls.Add(Me.StatusStripConsulta)
        Me.Controls.Add(Me.ToolStripConsulta)
        Me.MinimizeBox = False
        Me.Name = "FrmConsultaIntegracionComedor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Consulta de empleados integrados al comedor"
        Me.ToolStripConsulta.ResumeLayout(False)
        Me.ToolStripConsulta.PerformLayout()
        CType(Me.dgvIntegracionComedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStripConsulta.ResumeLayout(False)
        Me.StatusStripConsulta.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripConsulta As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbActualizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvIntegracionComedor As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStripConsulta As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
