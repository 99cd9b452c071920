Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZKEventosGenerados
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvEventosGenerados = New System.Windows.Forms.DataGridView()
        Me.StatusTerminales_ZK = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumEventosGenerados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        CType(Me.dgvEventosGenerados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusTerminales_ZK.SuspendLayout()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvEventosGenerados
        '
        Me.dgvEventosGenerados.AccessibleDescription = "Grid: dgvEventosGeneradosZk"
        Me.dgvEventosGenerados.AllowUserToAddRows = False
        Me.dgvEventosGenerados.AllowUserToDeleteRows = False
        Me.dgvEventosGenerados.AllowUserToResizeColumns = False
        Me.dgvEventosGenerados.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEventosGenerados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEventosGenerados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEventosGenerados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEventosGenerados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgvEventosGenerados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEventosGenerados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEventosGenerados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEventosGenerados.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEventosGenerados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEventosGenerados.EnableHeadersVisualStyles = False
        Me.dgvEventosGenerados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEventosGenerados.Location = New System.Drawing.Point(10, 35)
        Me.dgvEventosGenerados.MultiSelect = False
        Me.dgvEventosGenerados.Name = "dgvEventosGenerados"
        Me.dgvEventosGenerados.ReadOnly = True
        Me.dgvEventosGenerados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEventosGenerados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEventosGenerados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEventosGenerados.RowHeadersVisible = False
        Me.dgvEventosGenerados.RowHeadersWidth = 15
        Me.dgvEventosGenerados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEventosGenerados.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEventosGenerados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEventosGenerados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEventosGenerados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEventosGenerados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEventosGenerados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEventosGenerados.RowTemplate.Height = 17
        Me.dgvEventosGenerados.RowTemplate.ReadOnly = True
        Me.dgvEventosGenerados.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEventosGenerados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEventosGenerados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEventosGenerados.ShowCellToolTips = False
        Me.dgvEventosGenerados.Size = New System.Drawing.Size(736, 347)
        Me.dgvEventosGenerados.StandardTab = True
        Me.dgvEventosGenerados.TabIndex = 173
        '
        'StatusTerminales_ZK
        '
        Me.StatusTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumEventosGenerados})
        Me.StatusTerminales_ZK.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusTerminales_ZK.Location = New System.Drawing.Point(0, 391)
        Me.StatusTerminales_ZK.Name = "StatusTerminales_ZK"
        Me.StatusTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusTerminales_ZK.Size = New System.Drawing.Size(757, 20)
        Me.StatusTerminales_ZK.SizingGrip = False
        Me.StatusTerminales_ZK.TabIndex = 175
        Me.StatusTerminales_ZK.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(112, 15)
        Me.ToolStripStatusLabel1.Text = "# de registros:"
        '
        'tsslNumEventosGenerados
        '
        Me.tsslNumEventosGenerados.Name = "tsslNumEventosGenerados"
        Me.tsslNumEventosGenerados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumEventosGenerados.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumEventosGenerados.Text = "0"
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(757, 25)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 174
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'FrmZKEventosGenerados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(757, 411)
        Me.Controls.Add(Me.dgvEventosGenerados)
        Me.Controls.Add(Me.StatusTerminales_ZK)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmZKEventosGenerados"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Eventos Generados"
        CType(Me.dgvEventosGenerados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusTerminales_ZK.ResumeLayout(False)
        Me.StatusTerminales_ZK.PerformLayout()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvEventosGenerados As DataGridView
    Friend WithEvents StatusTerminales_ZK As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents tsslNumEventosGenerados As ToolStripStatusLabel
    Friend WithEvents ToolStripTerminales_ZK As ToolStrip
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
End Class
End Namespace
