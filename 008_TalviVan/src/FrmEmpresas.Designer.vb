Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEmpresas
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
        Me.tsEmpresas = New System.Windows.Forms.ToolStrip()
        Me.tsbSeleccionar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvEmpresas = New System.Windows.Forms.DataGridView()
        Me.colIdEmpresaRegistrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNombreDeLaEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ssEmpresas = New System.Windows.Forms.StatusStrip()
        Me.tsslNumeroDeEmpresas = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsEmpresas.SuspendLayout()
        CType(Me.dgvEmpresas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssEmpresas.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsEmpresas
        '
        Me.tsEmpresas.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsEmpresas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSeleccionar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.tsEmpresas.Location = New System.Drawing.Point(0, 0)
        Me.tsEmpresas.Name = "tsEmpresas"
        Me.tsEmpresas.Size = New System.Drawing.Size(434, 25)
        Me.tsEmpresas.TabIndex = 0
        '
        'tsbSeleccionar
        '
        Me.tsbSeleccionar.Name = "tsbSeleccionar"
        Me.tsbSeleccionar.Size = New System.Drawing.Size(71, 22)
        Me.tsbSeleccionar.Text = "Seleccionar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(33, 22)
        Me.tsbSalir.Text = "Salir"
        '
        'dgvEmpresas
        '
        Me.dgvEmpresas.AllowUserToAddRows = False
        Me.dgvEmpresas.AllowUserToDeleteRows = False
        Me.dgvEmpresas.AutoGenerateColumns = False
        Me.dgvEmpresas.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpresas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEmpresas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIdEmpresaRegistrada, Me.colNombreDeLaEmpresa})
        Me.dgvEmpresas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEmpresas.Location = New System.Drawing.Point(0, 25)
        Me.dgvEmpresas.MultiSelect = False
        Me.dgvEmpresas.Name = "dgvEmpresas"
        Me.dgvEmpresas.ReadOnly = True
        Me.dgvEmpresas.RowHeadersVisible = False
        Me.dgvEmpresas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpresas.Size = New System.Drawing.Size(434, 264)
        Me.dgvEmpresas.TabIndex = 1
        '
        'colIdEmpresaRegistrada
        '
        Me.colIdEmpresaRegistrada.DataPropertyName = "IdEmpresaRegistrada"
        Me.colIdEmpresaRegistrada.HeaderText = "No."
        Me.colIdEmpresaRegistrada.Name = "colIdEmpresaRegistrada"
        Me.colIdEmpresaRegistrada.Width = 60
        '
        'colNombreDeLaEmpresa
        '
        Me.colNombreDeLaEmpresa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colNombreDeLaEmpresa.DataPropertyName = "NombreDeLaEmpresa"
        Me.colNombreDeLaEmpresa.HeaderText = "Empresa"
        Me.colNombreDeLaEmpresa.Name = "colNombreDeLaEmpresa"
        '
        'ssEmpresas
        '
        Me.ssEmpresas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslNumeroDeEmpresas})
        Me.ssEmpresas.Location = New System.Drawing.Point(0, 289)
        Me.ssEmpresas.Name = "ssEmpresas"
        Me.ssEmpresas.Size = New System.Drawing.Size(434, 22)
        Me.ssEmpresas.TabIndex = 2
        '
        'tsslNumeroDeEmpresas
        '
        Me.tsslNumeroDeEmpresas.Name = "tsslNumeroDeEmpresas"
        Me.tsslNumeroDeEmpresas.Size = New System.Drawing.Size(0, 17)
        '
        'FrmEmpresas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(434, 311)
        Me.Controls.Add(Me.dgvEmpresas)
        Me.Controls.Add(Me.ssEmpresas)
        Me.Controls.Add(Me.tsEmpresas)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEmpresas"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SELECCIONAR EMPRESA"
        Me.tsEmpresas.ResumeLayout(False)
        Me.tsEmpresas.PerformLayout()
        CType(Me.dgvEmpresas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssEmpresas.ResumeLayout(False)
        Me.ssEmpresas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsEmpresas As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSeleccionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvEmpresas As System.Windows.Forms.DataGridView
    Friend WithEvents colIdEmpresaRegistrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNombreDeLaEmpresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ssEmpresas As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslNumeroDeEmpresas As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
