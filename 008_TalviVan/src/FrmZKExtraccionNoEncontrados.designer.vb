Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZKExtraccionNoEncontrados
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvRegistrosUsuariosNoEncontrados = New System.Windows.Forms.DataGridView()
        Me.StatusTerminales_ZK = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumUsuarios = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblMensajeUsuariosNoEncontrados = New System.Windows.Forms.Label()
        CType(Me.dgvRegistrosUsuariosNoEncontrados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusTerminales_ZK.SuspendLayout()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvRegistrosUsuariosNoEncontrados
        '
        Me.dgvRegistrosUsuariosNoEncontrados.AccessibleDescription = "None"
        Me.dgvRegistrosUsuariosNoEncontrados.AllowUserToAddRows = False
        Me.dgvRegistrosUsuariosNoEncontrados.AllowUserToDeleteRows = False
        Me.dgvRegistrosUsuariosNoEncontrados.AllowUserToResizeColumns = False
        Me.dgvRegistrosUsuariosNoEncontrados.AllowUserToResizeRows = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvRegistrosUsuariosNoEncontrados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvRegistrosUsuariosNoEncontrados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvRegistrosUsuariosNoEncontrados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvRegistrosUsuariosNoEncontrados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgvRegistrosUsuariosNoEncontrados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegistrosUsuariosNoEncontrados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvRegistrosUsuariosNoEncontrados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegistrosUsuariosNoEncontrados.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgvRegistrosUsuariosNoEncontrados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvRegistrosUsuariosNoEncontrados.EnableHeadersVisualStyles = False
        Me.dgvRegistrosUsuariosNoEncontrados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvRegistrosUsuariosNoEncontrados.Location = New System.Drawing.Point(8, 33)
        Me.dgvRegistrosUsuariosNoEncontrados.MultiSelect = False
        Me.dgvRegistrosUsuariosNoEncontrados.Name = "dgvRegistrosUsuariosNoEncontrados"
        Me.dgvRegistrosUsuariosNoEncontrados.ReadOnly = True
        Me.dgvRegistrosUsuariosNoEncontrados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvRegistrosUsuariosNoEncontrados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegistrosUsuariosNoEncontrados.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvRegistrosUsuariosNoEncontrados.RowHeadersVisible = False
        Me.dgvRegistrosUsuariosNoEncontrados.RowHeadersWidth = 15
        Me.dgvRegistrosUsuariosNoEncontrados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvRegistrosUsuariosNoEncontrados.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvRegistrosUsuariosNoEncontrados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvRegistrosUsuariosNoEncontrados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvRegistrosUsuariosNoEncontrados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvRegistrosUsuariosNoEncontrados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvRegistrosUsuariosNoEncontrados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvRegistrosUsuariosNoEncontrados.RowTemplate.Height = 17
        Me.dgvRegistrosUsuariosNoEncontrados.RowTemplate.ReadOnly = True
        Me.dgvRegistrosUsuariosNoEncontrados.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegistrosUsuariosNoEncontrados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvRegistrosUsuariosNoEncontrados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRegistrosUsuariosNoEncontrados.ShowCellToolTips = False
        Me.dgvRegistrosUsuariosNoEncontrados.Size = New System.Drawing.Size(359, 229)
        Me.dgvRegistrosUsuariosNoEncontrados.StandardTab = True
        Me.dgvRegistrosUsuariosNoEncontrados.TabIndex = 168
        '
        'StatusTerminales_ZK
        '
        Me.StatusTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumRegistros, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel2, Me.tsslNumUsuarios})
        Me.StatusTerminales_ZK.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusTerminales_ZK.Location = New System.Drawing.Point(0, 311)
        Me.StatusTerminales_ZK.Name = "StatusTerminales_ZK"
        Me.StatusTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusTerminales_ZK.Size = New System.Drawing.Size(376, 20)
        Me.StatusTerminales_ZK.SizingGrip = False
        Me.StatusTerminales_ZK.TabIndex = 170
        Me.StatusTerminales_ZK.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(71, 15)
        Me.ToolStripStatusLabel1.Text = "Registros:   "
        '
        'tsslNumRegistros
        '
        Me.tsslNumRegistros.Name = "tsslNumRegistros"
        Me.tsslNumRegistros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumRegistros.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumRegistros.Text = "0"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel6.Text = "  "
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(58, 15)
        Me.ToolStripStatusLabel2.Text = "Usuarios:   "
        '
        'tsslNumUsuarios
        '
        Me.tsslNumUsuarios.Name = "tsslNumUsuarios"
        Me.tsslNumUsuarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumUsuarios.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumUsuarios.Text = "0"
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
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(376, 25)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 169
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
        'lblMensajeUsuariosNoEncontrados
        '
        Me.lblMensajeUsuariosNoEncontrados.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMensajeUsuariosNoEncontrados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajeUsuariosNoEncontrados.ForeColor = System.Drawing.Color.Black
        Me.lblMensajeUsuariosNoEncontrados.Location = New System.Drawing.Point(8, 272)
        Me.lblMensajeUsuariosNoEncontrados.Name = "lblMensajeUsuariosNoEncontrados"
        Me.lblMensajeUsuariosNoEncontrados.Size = New System.Drawing.Size(359, 30)
        Me.lblMensajeUsuariosNoEncontrados.TabIndex = 173
        Me.lblMensajeUsuariosNoEncontrados.Text = "<< MENSAJE DE USUARIOS NO ENCONTRADOS >>"
        Me.lblMensajeUsuariosNoEncontrados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmZKExtraccionNoEncontrados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(376, 331)
        Me.Controls.Add(Me.lblMensajeUsuariosNoEncontrados)
        Me.Controls.Add(Me.dgvRegistrosUsuariosNoEncontrados)
        Me.Controls.Add(Me.StatusTerminales_ZK)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmZKExtraccionNoEncontrados"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Usuarios No Encontrados"
        CType(Me.dgvRegistrosUsuariosNoEncontrados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusTerminales_ZK.ResumeLayout(False)
        Me.StatusTerminales_ZK.PerformLayout()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvRegistrosUsuariosNoEncontrados As System.Windows.Forms.DataGridView
    Friend WithEvents StatusTerminales_ZK As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripTerminales_ZK As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumUsuarios As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblMensajeUsuariosNoEncontrados As System.Windows.Forms.Label
End Class
End Namespace
