Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSetting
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
        Me.tsSetting = New System.Windows.Forms.ToolStrip()
        Me.tsbProbar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblModo = New System.Windows.Forms.Label()
        Me.dgvServidores = New System.Windows.Forms.DataGridView()
        Me.colServidor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPuerto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEstado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tsSetting.SuspendLayout()
        CType(Me.dgvServidores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsSetting
        '
        Me.tsSetting.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSetting.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbProbar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.tsSetting.Location = New System.Drawing.Point(0, 0)
        Me.tsSetting.Name = "tsSetting"
        Me.tsSetting.Size = New System.Drawing.Size(484, 25)
        Me.tsSetting.TabIndex = 0
        '
        'tsbProbar
        '
        Me.tsbProbar.Name = "tsbProbar"
        Me.tsbProbar.Size = New System.Drawing.Size(104, 22)
        Me.tsbProbar.Text = "Probar conexión"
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
        'lblModo
        '
        Me.lblModo.Location = New System.Drawing.Point(12, 32)
        Me.lblModo.Name = "lblModo"
        Me.lblModo.Size = New System.Drawing.Size(460, 18)
        Me.lblModo.TabIndex = 1
        '
        'dgvServidores
        '
        Me.dgvServidores.AllowUserToAddRows = False
        Me.dgvServidores.AllowUserToDeleteRows = False
        Me.dgvServidores.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvServidores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvServidores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colServidor, Me.colPuerto, Me.colEstado})
        Me.dgvServidores.Location = New System.Drawing.Point(12, 55)
        Me.dgvServidores.Name = "dgvServidores"
        Me.dgvServidores.ReadOnly = True
        Me.dgvServidores.RowHeadersVisible = False
        Me.dgvServidores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvServidores.Size = New System.Drawing.Size(460, 125)
        Me.dgvServidores.TabIndex = 2
        '
        'colServidor
        '
        Me.colServidor.HeaderText = "Servidor"
        Me.colServidor.Name = "colServidor"
        Me.colServidor.Width = 240
        '
        'colPuerto
        '
        Me.colPuerto.HeaderText = "Puerto"
        Me.colPuerto.Name = "colPuerto"
        Me.colPuerto.Width = 80
        '
        'colEstado
        '
        Me.colEstado.HeaderText = "Estado"
        Me.colEstado.Name = "colEstado"
        Me.colEstado.Width = 120
        '
        'FrmSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(484, 192)
        Me.Controls.Add(Me.dgvServidores)
        Me.Controls.Add(Me.lblModo)
        Me.Controls.Add(Me.tsSetting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSetting"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONFIGURACIÓN DE CONEXIÓN"
        Me.tsSetting.ResumeLayout(False)
        Me.tsSetting.PerformLayout()
        CType(Me.dgvServidores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsSetting As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbProbar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblModo As System.Windows.Forms.Label
    Friend WithEvents dgvServidores As System.Windows.Forms.DataGridView
    Friend WithEvents colServidor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPuerto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEstado As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
