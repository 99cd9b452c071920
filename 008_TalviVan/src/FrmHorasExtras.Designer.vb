Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHorasExtras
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
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.dgvHorasExtras = New System.Windows.Forms.DataGridView()
        Me.StatusStripHorasExtras = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.dgvHorasExtras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStripHorasExtras.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPeriodo
        '
        Me.lblPeriodo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblPeriodo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.Location = New System.Drawing.Point(0, 0)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(1003, 24)
        Me.lblPeriodo.TabIndex = 0
        Me.lblPeriodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvHorasExtras
        '
        Me.dgvHorasExtras.AllowUserToAddRows = False
        Me.dgvHorasExtras.AllowUserToDeleteRows = False
        Me.dgvHorasExtras.AllowUserToResizeRows = False
        Me.dgvHorasExtras.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvHorasExtras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHorasExtras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvHorasExtras.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvHorasExtras.Location = New System.Drawing.Point(0, 24)
        Me.dgvHorasExtras.Name = "dgvHorasExtras"
        Me.dgvHorasExtras.ReadOnly = True
        Me.dgvHorasExtras.RowHeadersVisible = False
        Me.dgvHorasExtras.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHorasExtras.Size = New System.Drawing.Size(1003, 554)
        Me.dgvHorasExtras.TabIndex = 1
        '
        'StatusStripHorasExtras
        '
        Me.StatusStripHorasExtras.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripHorasExtras.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros})
        Me.StatusStripHorasExtras.Location = New System.Drawing.Point(0, 578)
        Me.StatusStripHorasExtras.Name = "StatusStripHorasExtras"
        Me.StatusStripHorasExtras.Size = New System.Drawing.Size(1003, 22)
        Me.StatusStripHorasExtras.SizingGrip = False
        Me.StatusStripHorasExtras.TabIndex = 2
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
        'FrmHorasExtras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 600)
        Me.Controls.Add(Me.dgvHorasExtras)
        Me.Controls.Add(Me.lblPeriodo)
        Me.Controls.Add(Me.StatusStripHorasExtras)
        Me.MinimizeBox = False
        Me.Name = "FrmHorasExtras"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Origen de las horas extras"
        CType(Me.dgvHorasExtras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStripHorasExtras.ResumeLayout(False)
        Me.StatusStripHorasExtras.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents dgvHorasExtras As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStripHorasExtras As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
