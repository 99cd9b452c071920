Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTiposIncidencias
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbgrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAumentar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTotalTiposIncidencias = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvTiposIncidencias = New System.Windows.Forms.DataGridView()
        Me.txtMnemonico = New System.Windows.Forms.MaskedTextBox()
        Me.txtNombre = New System.Windows.Forms.MaskedTextBox()
        Me.lblMnemonico = New System.Windows.Forms.Label()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cmbTipos = New System.Windows.Forms.ComboBox()
        Me.txtTipos = New System.Windows.Forms.MaskedTextBox()
        Me.lblAlias = New System.Windows.Forms.Label()
        Me.txtAlias = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMnemonic = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvTiposIncidencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbEliminar, Me.ToolStripSeparator1, Me.tsbgrabar, Me.tsbCancelar, Me.ToolStripSeparator2, Me.tsbAumentar, Me.tsbAyuda, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(612, 27)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.layout_add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(76, 24)
        Me.tsbNuevo.Text = "Nuevo"
        Me.tsbNuevo.Visible = False
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.Resources.layout_edit
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = "Modificar"
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.layout_delete
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbgrabar
        '
        Me.tsbgrabar.Image = My.Resources.Resources.disk
        Me.tsbgrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbgrabar.Name = "tsbgrabar"
        Me.tsbgrabar.Size = New System.Drawing.Size(78, 24)
        Me.tsbgrabar.Text = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(75, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAumentar
        '
        Me.tsbAumentar.Image = My.Resources.Resources.arrow_join
        Me.tsbAumentar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAumentar.Name = "tsbAumentar"
        Me.tsbAumentar.Size = New System.Drawing.Size(157, 24)
        Me.tsbAumentar.Text = "Actualizar periféricos"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tslTotalTiposIncidencias, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 368)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(612, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(146, 20)
        Me.ToolStripStatusLabel1.Text = "Total tipos incidencias: "
        '
        'tslTotalTiposIncidencias
        '
        Me.tslTotalTiposIncidencias.Name = "tslTotalTiposIncidencias"
        Me.tslTotalTiposIncidencias.Size = New System.Drawing.Size(17, 20)
        Me.tslTotalTiposIncidencias.Text = "10"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel2.Text = "0"
        '
        'dgvTiposIncidencias
        '
        Me.dgvTiposIncidencias.AccessibleDescription = "0"
        Me.dgvTiposIncidencias.AllowUserToAddRows = False
        Me.dgvTiposIncidencias.AllowUserToDeleteRows = False
        Me.dgvTiposIncidencias.AllowUserToOrderColumns = True
        Me.dgvTiposIncidencias.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.dgvTiposIncidencias.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTiposIncidencias.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvTiposIncidencias.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvTiposIncidencias.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTiposIncidencias.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvTiposIncidencias.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvTiposIncidencias.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTiposIncidencias.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvTiposIncidencias.ColumnHeadersHeight = 17
        Me.dgvTiposIncidencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTiposIncidencias.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvTiposIncidencias.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTiposIncidencias.EnableHeadersVisualStyles = False
        Me.dgvTiposIncidencias.Location = New System.Drawing.Point(16, 44)
        Me.dgvTiposIncidencias.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvTiposIncidencias.MultiSelect = False
        Me.dgvTiposIncidencias.Name = "dgvTiposIncidencias"
        Me.dgvTiposIncidencias.ReadOnly = True
        Me.dgvTiposIncidencias.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTiposIncidencias.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvTiposIncidencias.RowHeadersVisible = False
        Me.dgvTiposIncidencias.RowHeadersWidth = 20
        Me.dgvTiposIncidencias.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvTiposIncidencias.RowTemplate.Height = 17
        Me.dgvTiposIncidencias.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTiposIncidencias.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTiposIncidencias.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTiposIncidencias.ShowCellToolTips = False
        Me.dgvTiposIncidencias.Size = New System.Drawing.Size(300, 306)
        Me.dgvTiposIncidencias.StandardTab = True
        Me.dgvTiposIncidencias.TabIndex = 3
        '
        'txtMnemonico
        '
        Me.txtMnemonico.BackColor = System.Drawing.Color.White
        Me.txtMnemonico.Location = New System.Drawing.Point(324, 326)
        Me.txtMnemonico.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMnemonico.Mask = "999"
        Me.txtMnemonico.Name = "txtMnemonico"
        Me.txtMnemonico.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtMnemonico.ReadOnly = True
        Me.txtMnemonico.Size = New System.Drawing.Size(268, 22)
        Me.txtMnemonico.TabIndex = 1
        Me.txtMnemonico.Visible = False
        '
        'txtNombre
        '
        Me.txtNombre.BackColor = System.Drawing.Color.White
        Me.txtNombre.Location = New System.Drawing.Point(327, 193)
        Me.txtNombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNombre.Mask = ">?????????????????????????????????????????????????????"
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.Size = New System.Drawing.Size(268, 22)
        Me.txtNombre.TabIndex = 2
        '
        'lblMnemonico
        '
        Me.lblMnemonico.AutoSize = True
        Me.lblMnemonico.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblMnemonico.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblMnemonico.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblMnemonico.Location = New System.Drawing.Point(340, 330)
        Me.lblMnemonico.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMnemonico.Name = "lblMnemonico"
        Me.lblMnemonico.Size = New System.Drawing.Size(89, 17)
        Me.lblMnemonico.TabIndex = 19
        Me.lblMnemonico.Text = " Incidencia:"
        Me.lblMnemonico.Visible = False
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblNombre.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblNombre.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblNombre.Location = New System.Drawing.Point(343, 197)
        Me.lblNombre.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(67, 17)
        Me.lblNombre.TabIndex = 20
        Me.lblNombre.Text = " Nombre:"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(29, 55)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(275, 279)
        Me.lblStatus.TabIndex = 21
        Me.lblStatus.Text = "Cargando Tipos de incidencias..."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatus.Visible = False
        '
        'cmbTipos
        '
        Me.cmbTipos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipos.Enabled = False
        Me.cmbTipos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTipos.FormattingEnabled = True
        Me.cmbTipos.Items.AddRange(New Object() {"Descanso", "Tiempo dentro de la Jornada", "Permisos", "Efectividad"})
        Me.cmbTipos.Location = New System.Drawing.Point(408, 242)
        Me.cmbTipos.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipos.Name = "cmbTipos"
        Me.cmbTipos.Size = New System.Drawing.Size(187, 24)
        Me.cmbTipos.TabIndex = 22
        Me.cmbTipos.Visible = False
        '
        'txtTipos
        '
        Me.txtTipos.BackColor = System.Drawing.Color.White
        Me.txtTipos.Location = New System.Drawing.Point(408, 244)
        Me.txtTipos.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipos.Name = "txtTipos"
        Me.txtTipos.ReadOnly = True
        Me.txtTipos.Size = New System.Drawing.Size(184, 22)
        Me.txtTipos.TabIndex = 23
        '
        'lblAlias
        '
        Me.lblAlias.AutoSize = True
        Me.lblAlias.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblAlias.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblAlias.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblAlias.Location = New System.Drawing.Point(343, 129)
        Me.lblAlias.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAlias.Name = "lblAlias"
        Me.lblAlias.Size = New System.Drawing.Size(47, 17)
        Me.lblAlias.TabIndex = 25
        Me.lblAlias.Text = " Alias:"
        '
        'txtAlias
        '
        Me.txtAlias.BackColor = System.Drawing.Color.White
        Me.txtAlias.Location = New System.Drawing.Point(327, 126)
        Me.txtAlias.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAlias.Mask = ">??????????????????????????????????????????????????"
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtAlias.ReadOnly = True
        Me.txtAlias.Size = New System.Drawing.Size(268, 22)
        Me.txtAlias.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(345, 75)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Mnemónico:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(343, 106)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Alias:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(343, 172)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 16)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Nombre:"
        '
        'lblMnemonic
        '
        Me.lblMnemonic.AutoSize = True
        Me.lblMnemonic.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMnemonic.Location = New System.Drawing.Point(440, 75)
        Me.lblMnemonic.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMnemonic.Name = "lblMnemonic"
        Me.lblMnemonic.Size = New System.Drawing.Size(20, 17)
        Me.lblMnemonic.TabIndex = 29
        Me.lblMnemonic.Text = "01"
        '
        'FrmTiposIncidencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(612, 394)
        Me.Controls.Add(Me.lblMnemonic)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblAlias)
        Me.Controls.Add(Me.txtAlias)
        Me.Controls.Add(Me.txtTipos)
        Me.Controls.Add(Me.cmbTipos)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblNombre)
        Me.Controls.Add(Me.lblMnemonico)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtMnemonico)
        Me.Controls.Add(Me.dgvTiposIncidencias)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTiposIncidencias"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mantenimiento de Tipos de Incidencia"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvTiposIncidencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dgvTiposIncidencias As System.Windows.Forms.DataGridView
    Friend WithEvents txtMnemonico As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtNombre As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMnemonico As System.Windows.Forms.Label
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbgrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslTotalTiposIncidencias As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmbTipos As System.Windows.Forms.ComboBox
    Friend WithEvents txtTipos As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblAlias As System.Windows.Forms.Label
    Friend WithEvents txtAlias As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblMnemonic As System.Windows.Forms.Label
    Friend WithEvents tsbAumentar As ToolStripButton
End Class
End Namespace
