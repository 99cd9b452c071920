Namespace TalviVan
Partial Class FrmNubeAdmonTerminales
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvTerminales = New System.Windows.Forms.DataGridView()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvTerminales
        '
        Me.dgvTerminales.AllowUserToAddRows = False
        Me.dgvTerminales.AllowUserToDeleteRows = False
        Me.dgvTerminales.AllowUserToResizeRows = False
        Me.dgvTerminales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTerminales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTerminales.Location = New System.Drawing.Point(0, 0)
        Me.dgvTerminales.Name = "dgvTerminales"
        Me.dgvTerminales.ReadOnly = True
        Me.dgvTerminales.RowHeadersVisible = False
        Me.dgvTerminales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.Size = New System.Drawing.Size(784, 461)
        Me.dgvTerminales.TabIndex = 0
        '
        'FrmNubeAdmonTerminales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.dgvTerminales)
        Me.MinimizeBox = False
        Me.Name = "FrmNubeAdmonTerminales"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Administración de Terminales"
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvTerminales As System.Windows.Forms.DataGridView
End Class
End Namespace
