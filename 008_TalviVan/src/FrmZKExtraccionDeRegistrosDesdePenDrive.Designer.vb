Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZKExtraccionDeRegistrosDesdePenDrive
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvRegistros = New System.Windows.Forms.DataGridView()
        Me.StatusTerminales_ZK = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumRegistrosNoSincronizados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.tsbExtraer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbVolver = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ofdPenDrive = New System.Windows.Forms.OpenFileDialog()
        Me.lblCantidadTerminalesHabilitadas = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbQueEmpresas = New System.Windows.Forms.ComboBox()
        CType(Me.dgvRegistros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusTerminales_ZK.SuspendLayout()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Location = New System.Drawing.Point(12, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(532, 17)
        Me.Label2.TabIndex = 177
        Me.Label2.Text = "EMPLEADOS PRESENTES EN EL PEN DRIVE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvRegistros
        '
        Me.dgvRegistros.AccessibleDescription = "dgvMovimientosDeReloj"
        Me.dgvRegistros.AllowUserToAddRows = False
        Me.dgvRegistros.AllowUserToDeleteRows = False
        Me.dgvRegistros.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvRegistros.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRegistros.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvRegistros.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgvRegistros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegistros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvRegistros.ColumnHeadersHeight = 17
        Me.dgvRegistros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegistros.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvRegistros.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvRegistros.EnableHeadersVisualStyles = False
        Me.dgvRegistros.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvRegistros.Location = New System.Drawing.Point(12, 92)
        Me.dgvRegistros.MultiSelect = False
        Me.dgvRegistros.Name = "dgvRegistros"
        Me.dgvRegistros.ReadOnly = True
        Me.dgvRegistros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvRegistros.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegistros.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvRegistros.RowHeadersVisible = False
        Me.dgvRegistros.RowHeadersWidth = 15
        Me.dgvRegistros.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvRegistros.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvRegistros.RowTemplate.Height = 17
        Me.dgvRegistros.RowTemplate.ReadOnly = True
        Me.dgvRegistros.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegistros.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRegistros.ShowCellToolTips = False
        Me.dgvRegistros.Size = New System.Drawing.Size(532, 360)
        Me.dgvRegistros.StandardTab = True
        Me.dgvRegistros.TabIndex = 0
        '
        'StatusTerminales_ZK
        '
        Me.StatusTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumRegistros, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.tsslNumRegistrosNoSincronizados})
        Me.StatusTerminales_ZK.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusTerminales_ZK.Location = New System.Drawing.Point(0, 464)
        Me.StatusTerminales_ZK.Name = "StatusTerminales_ZK"
        Me.StatusTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusTerminales_ZK.Size = New System.Drawing.Size(556, 20)
        Me.StatusTerminales_ZK.SizingGrip = False
        Me.StatusTerminales_ZK.TabIndex = 176
        Me.StatusTerminales_ZK.Text = "STATUSBAR"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(71, 15)
        Me.ToolStripStatusLabel1.Text = "Num Registros"
        '
        'tsslNumRegistros
        '
        Me.tsslNumRegistros.Name = "tsslNumRegistros"
        Me.tsslNumRegistros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumRegistros.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumRegistros.Text = "1"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel6.Text = "     "
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(162, 15)
        Me.ToolStripStatusLabel7.Text = "Num Registros No Sincronizados"
        '
        'tsslNumRegistrosNoSincronizados
        '
        Me.tsslNumRegistrosNoSincronizados.Name = "tsslNumRegistrosNoSincronizados"
        Me.tsslNumRegistrosNoSincronizados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumRegistrosNoSincronizados.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumRegistrosNoSincronizados.Text = "0"
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbExtraer, Me.ToolStripSeparator3, Me.tsbGrabar, Me.ToolStripSeparator1, Me.tsbVolver, Me.ToolStripSeparator6, Me.tsbEliminar, Me.ToolStripSeparator5, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(556, 25)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 175
        '
        'tsbExtraer
        '
        Me.tsbExtraer.Image = My.Resources.Resources.application_get
        Me.tsbExtraer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbExtraer.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbExtraer.Name = "tsbExtraer"
        Me.tsbExtraer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbExtraer.Size = New System.Drawing.Size(62, 22)
        Me.tsbExtraer.Text = "&Extraer"
        Me.tsbExtraer.ToolTipText = "Extraer Marcaciones"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk_multiple
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(158, 22)
        Me.tsbGrabar.Text = "&GRABAR TERMINALES"
        Me.tsbGrabar.ToolTipText = "Grabar Marcaciones TERMINALES"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbVolver
        '
        Me.tsbVolver.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbVolver.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbVolver.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbVolver.Name = "tsbVolver"
        Me.tsbVolver.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbVolver.Size = New System.Drawing.Size(60, 22)
        Me.tsbVolver.Text = "V&olver"
        Me.tsbVolver.ToolTipText = "Reiniciar captura de marcaciones"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.delete
        Me.tsbEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbEliminar.Size = New System.Drawing.Size(70, 22)
        Me.tsbEliminar.Text = "&Eliminar"
        Me.tsbEliminar.ToolTipText = "Eliminar Marcaciones"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "&Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "S&alir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'ofdPenDrive
        '
        Me.ofdPenDrive.FileName = "TERMINAL_DE_RELOJ_CONTROL.txt"
        '
        'lblCantidadTerminalesHabilitadas
        '
        Me.lblCantidadTerminalesHabilitadas.AutoSize = True
        Me.lblCantidadTerminalesHabilitadas.ForeColor = System.Drawing.Color.Black
        Me.lblCantidadTerminalesHabilitadas.Location = New System.Drawing.Point(10, 58)
        Me.lblCantidadTerminalesHabilitadas.Name = "lblCantidadTerminalesHabilitadas"
        Me.lblCantidadTerminalesHabilitadas.Size = New System.Drawing.Size(13, 13)
        Me.lblCantidadTerminalesHabilitadas.TabIndex = 213
        Me.lblCantidadTerminalesHabilitadas.Text = "0"
        Me.lblCantidadTerminalesHabilitadas.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 215
        Me.Label1.Text = "Empresa:"
        '
        'cmbQueEmpresas
        '
        Me.cmbQueEmpresas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQueEmpresas.Enabled = False
        Me.cmbQueEmpresas.FormattingEnabled = True
        Me.cmbQueEmpresas.Items.AddRange(New Object() {"Empresa Seleccionada", "Todas"})
        Me.cmbQueEmpresas.Location = New System.Drawing.Point(66, 39)
        Me.cmbQueEmpresas.Name = "cmbQueEmpresas"
        Me.cmbQueEmpresas.Size = New System.Drawing.Size(56, 21)
        Me.cmbQueEmpresas.TabIndex = 214
        '
        'FrmZKExtraccionDeRegistrosDesdePenDrive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(556, 484)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbQueEmpresas)
        Me.Controls.Add(Me.lblCantidadTerminalesHabilitadas)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvRegistros)
        Me.Controls.Add(Me.StatusTerminales_ZK)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmZKExtraccionDeRegistrosDesdePenDrive"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EXTRACCION DE REGISTROS DESDE EL PEN DRIVE"
        CType(Me.dgvRegistros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusTerminales_ZK.ResumeLayout(False)
        Me.StatusTerminales_ZK.PerformLayout()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvRegistros As System.Windows.Forms.DataGridView
    Friend WithEvents StatusTerminales_ZK As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumRegistrosNoSincronizados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripTerminales_ZK As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbExtraer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ofdPenDrive As OpenFileDialog
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbVolver As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCantidadTerminalesHabilitadas As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbQueEmpresas As ComboBox
End Class
End Namespace
