Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInterfaz_Datos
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
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.dgvInterfaz_Datos = New System.Windows.Forms.DataGridView()
    CType(Me.dgvInterfaz_Datos, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'dgvInterfaz_Datos
    '
    Me.dgvInterfaz_Datos.AllowUserToAddRows = False
    Me.dgvInterfaz_Datos.AllowUserToDeleteRows = False
    Me.dgvInterfaz_Datos.AllowUserToResizeRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
    Me.dgvInterfaz_Datos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.dgvInterfaz_Datos.BackgroundColor = System.Drawing.SystemColors.Window
    Me.dgvInterfaz_Datos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.dgvInterfaz_Datos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
    Me.dgvInterfaz_Datos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvInterfaz_Datos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.dgvInterfaz_Datos.ColumnHeadersHeight = 17
    Me.dgvInterfaz_Datos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgvInterfaz_Datos.DefaultCellStyle = DataGridViewCellStyle3
    Me.dgvInterfaz_Datos.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvInterfaz_Datos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.dgvInterfaz_Datos.EnableHeadersVisualStyles = False
    Me.dgvInterfaz_Datos.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.dgvInterfaz_Datos.Location = New System.Drawing.Point(0, 0)
    Me.dgvInterfaz_Datos.Name = "dgvInterfaz_Datos"
    Me.dgvInterfaz_Datos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
    DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
    DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
    DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvInterfaz_Datos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
    Me.dgvInterfaz_Datos.RowHeadersVisible = False
    Me.dgvInterfaz_Datos.RowHeadersWidth = 20
    Me.dgvInterfaz_Datos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
    DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
    DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
    Me.dgvInterfaz_Datos.RowsDefaultCellStyle = DataGridViewCellStyle5
    Me.dgvInterfaz_Datos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
    Me.dgvInterfaz_Datos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dgvInterfaz_Datos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
    Me.dgvInterfaz_Datos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
    Me.dgvInterfaz_Datos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
    Me.dgvInterfaz_Datos.RowTemplate.Height = 15
    Me.dgvInterfaz_Datos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.dgvInterfaz_Datos.Size = New System.Drawing.Size(1003, 600)
    Me.dgvInterfaz_Datos.StandardTab = True
    Me.dgvInterfaz_Datos.TabIndex = 10
    '
    'FrmInterfaz_Datos
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1003, 600)
    Me.Controls.Add(Me.dgvInterfaz_Datos)
    Me.MinimizeBox = False
    Me.Name = "FrmInterfaz_Datos"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Datos"
    CType(Me.dgvInterfaz_Datos, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents dgvInterfaz_Datos As System.Windows.Forms.DataGridView
End Class
End Namespace
