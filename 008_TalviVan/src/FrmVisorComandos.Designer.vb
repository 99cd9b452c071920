Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVisorComandos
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
        Me.ToolStripComandos = New System.Windows.Forms.ToolStrip()
        Me.tslTerminal = New System.Windows.Forms.ToolStripLabel()
        Me.tscbTerminales = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbActualizar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvComandos = New System.Windows.Forms.DataGridView()
        Me.StatusStripComandos = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeComandos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDePendientes = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripComandos.SuspendLayout()
        CType(Me.dgvComandos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStripComandos.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripComandos
        '
        Me.ToolStripComandos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripComandos.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripComandos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslTerminal, Me.tscbTerminales, Me.ToolStripSeparator1, Me.tsbActualizar, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripComandos.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripComandos.Name = "ToolStripComandos"
        Me.ToolStripComandos.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripComandos.Size = New System.Drawing.Size(884, 25)
        Me.ToolStripComandos.TabIndex = 0
        '
        'tslTerminal
        '
        Me.tslTerminal.Name = "tslTerminal"
        Me.tslTerminal.Size = New System.Drawing.Size(53, 22)
        Me.tslTerminal.Text = "Terminal:"
        '
        'tscbTerminales
        '
        Me.tscbTerminales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscbTerminales.Name = "tscbTerminales"
        Me.tscbTerminales.Size = New System.Drawing.Size(300, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbActualizar
        '
        Me.tsbActualizar.Name = "tsbActualizar"
        Me.tsbActualizar.Size = New System.Drawing.Size(79, 22)
        Me.tsbActualizar.Text = "Actualizar"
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
        'dgvComandos
        '
        Me.dgvComandos.AllowUserToAddRows = False
        Me.dgvComandos.AllowUserToDeleteRows = False
        Me.dgvComandos.AllowUserToResizeRows = False
        Me.dgvComandos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvComandos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvComandos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComandos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvComandos.Location = New System.Drawing.Point(0, 25)
        Me.dgvComandos.MultiSelect = False
        Me.dgvComandos.Name = "dgvComandos"
        Me.dgvComandos.ReadOnly = True
        Me.dgvComandos.RowHeadersVisible = False
        Me.dgvComandos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComandos.Size = New System.Drawing.Size(884, 414)
        Me.dgvComandos.TabIndex = 1
        '
        'StatusStripComandos
        '
        Me.StatusStripComandos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripComandos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeComandos, Me.ToolStripStatusLabel2, Me.tsslNumeroDePendientes})
        Me.StatusStripComandos.Location = New System.Drawing.Point(0, 439)
        Me.StatusStripComandos.Name = "StatusStripComandos"
        Me.StatusStripComandos.Size = New System.Drawing.Size(884, 22)
        Me.StatusStripComandos.SizingGrip = False
        Me.StatusStripComandos.TabIndex = 2
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(65, 17)
        Me.ToolStripStatusLabel1.Text = "Comandos:"
        '
        'tsslNumeroDeComandos
        '
        Me.tsslNumeroDeComandos.Name = "tsslNumeroDeComandos"
        Me.tsslNumeroDeComandos.Size = New System.Drawing.Size(13, 17)
        Me.tsslNumeroDeComandos.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(68, 17)
        Me.ToolStripStatusLabel2.Text = "Pendientes:"
        '
        'tsslNumeroDePendientes
        '
        Me.tsslNumeroDePendientes.Name = "tsslNumeroDePendientes"
        Me.tsslNumeroDePendientes.Size = New System.Drawing.Size(13, 17)
        Me.tsslNumeroDePendientes.Text = "0"
        '
        'FrmVisorComandos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 461)
        Me.Controls.Add(Me.dgvComandos)
        Me.Controls.Add(Me.StatusStripComandos)
        Me.Controls.Add(Me.ToolStripComandos)
        Me.MinimizeBox = False
        Me.Name = "FrmVisorComandos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comandos enviados a las terminales"
        Me.ToolStripComandos.ResumeLayout(False)
        Me.ToolStripComandos.PerformLayout()
        CType(Me.dgvComandos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStripComandos.ResumeLayout(False)
        Me.StatusStripComandos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripComandos As System.Windows.Forms.ToolStrip
    Friend WithEvents tslTerminal As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbTerminales As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbActualizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvComandos As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStripComandos As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeComandos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDePendientes As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
