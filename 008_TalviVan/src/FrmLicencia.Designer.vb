Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLicencia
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
        Me.tsLicencia = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvDatos = New System.Windows.Forms.DataGridView()
        Me.colDato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ssLicencia = New System.Windows.Forms.StatusStrip()
        Me.tsslModo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLicencia.SuspendLayout()
        CType(Me.dgvDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssLicencia.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsLicencia
        '
        Me.tsLicencia.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLicencia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.tsLicencia.Location = New System.Drawing.Point(0, 0)
        Me.tsLicencia.Name = "tsLicencia"
        Me.tsLicencia.Size = New System.Drawing.Size(484, 25)
        Me.tsLicencia.TabIndex = 0
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(46, 22)
        Me.tsbGrabar.Text = "Grabar"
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
        'dgvDatos
        '
        Me.dgvDatos.AllowUserToAddRows = False
        Me.dgvDatos.AllowUserToDeleteRows = False
        Me.dgvDatos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvDatos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDato, Me.colValor})
        Me.dgvDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDatos.Location = New System.Drawing.Point(0, 25)
        Me.dgvDatos.Name = "dgvDatos"
        Me.dgvDatos.RowHeadersVisible = False
        Me.dgvDatos.Size = New System.Drawing.Size(484, 414)
        Me.dgvDatos.TabIndex = 1
        '
        'colDato
        '
        Me.colDato.HeaderText = "Dato"
        Me.colDato.Name = "colDato"
        Me.colDato.ReadOnly = True
        Me.colDato.Width = 170
        '
        'colValor
        '
        Me.colValor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colValor.HeaderText = "Valor"
        Me.colValor.Name = "colValor"
        '
        'ssLicencia
        '
        Me.ssLicencia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslModo})
        Me.ssLicencia.Location = New System.Drawing.Point(0, 439)
        Me.ssLicencia.Name = "ssLicencia"
        Me.ssLicencia.Size = New System.Drawing.Size(484, 22)
        Me.ssLicencia.TabIndex = 2
        '
        'tsslModo
        '
        Me.tsslModo.Name = "tsslModo"
        Me.tsslModo.Size = New System.Drawing.Size(0, 17)
        '
        'FrmLicencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(484, 461)
        Me.Controls.Add(Me.dgvDatos)
        Me.Controls.Add(Me.ssLicencia)
        Me.Controls.Add(Me.tsLicencia)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLicencia"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "REGISTRO DE LA LICENCIA"
        Me.tsLicencia.ResumeLayout(False)
        Me.tsLicencia.PerformLayout()
        CType(Me.dgvDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssLicencia.ResumeLayout(False)
        Me.ssLicencia.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsLicencia As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvDatos As System.Windows.Forms.DataGridView
    Friend WithEvents colDato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ssLicencia As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslModo As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
