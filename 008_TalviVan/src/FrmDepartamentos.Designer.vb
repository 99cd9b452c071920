Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDepartamentos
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTotalDepartamentos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvDepartamentos = New System.Windows.Forms.DataGridView()
        Me.txtNumeroDepto = New System.Windows.Forms.MaskedTextBox()
        Me.txtDepartamento = New System.Windows.Forms.MaskedTextBox()
        Me.lblNumeroDepto = New System.Windows.Forms.Label()
        Me.lblDepartamento = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.tsbAumentar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvDepartamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbEliminar, Me.ToolStripSeparator1, Me.tsbgrabar, Me.tsbCancelar, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator3, Me.tsbAumentar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(612, 27)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "Control de Departamentos"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = Global.My.Resources.Resources.group_add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(76, 24)
        Me.tsbNuevo.Text = "Nuevo"
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = Global.My.Resources.Resources.group_edit
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = "Modificar"
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = Global.My.Resources.Resources.group_delete
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbEliminar.Text = "Eliminar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbgrabar
        '
        Me.tsbgrabar.Image = Global.My.Resources.Resources.disk
        Me.tsbgrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbgrabar.Name = "tsbgrabar"
        Me.tsbgrabar.Size = New System.Drawing.Size(78, 24)
        Me.tsbgrabar.Text = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = Global.My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = "Deshacer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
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
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tslTotalDepartamentos, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 349)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(612, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "Status"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(115, 20)
        Me.ToolStripStatusLabel1.Text = "Total de Depas"
        '
        'tslTotalDepartamentos
        '
        Me.tslTotalDepartamentos.Name = "tslTotalDepartamentos"
        Me.tslTotalDepartamentos.Size = New System.Drawing.Size(17, 20)
        Me.tslTotalDepartamentos.Text = "="
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'dgvDepartamentos
        '
        Me.dgvDepartamentos.AccessibleDescription = "I"
        Me.dgvDepartamentos.AllowUserToAddRows = False
        Me.dgvDepartamentos.AllowUserToDeleteRows = False
        Me.dgvDepartamentos.AllowUserToOrderColumns = True
        Me.dgvDepartamentos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.dgvDepartamentos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDepartamentos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDepartamentos.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvDepartamentos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvDepartamentos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvDepartamentos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvDepartamentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDepartamentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDepartamentos.ColumnHeadersHeight = 17
        Me.dgvDepartamentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDepartamentos.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDepartamentos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDepartamentos.EnableHeadersVisualStyles = False
        Me.dgvDepartamentos.Location = New System.Drawing.Point(16, 44)
        Me.dgvDepartamentos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvDepartamentos.MultiSelect = False
        Me.dgvDepartamentos.Name = "dgvDepartamentos"
        Me.dgvDepartamentos.ReadOnly = True
        Me.dgvDepartamentos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDepartamentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDepartamentos.RowHeadersVisible = False
        Me.dgvDepartamentos.RowHeadersWidth = 20
        Me.dgvDepartamentos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvDepartamentos.RowTemplate.Height = 17
        Me.dgvDepartamentos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDepartamentos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDepartamentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDepartamentos.ShowCellToolTips = False
        Me.dgvDepartamentos.Size = New System.Drawing.Size(300, 288)
        Me.dgvDepartamentos.StandardTab = True
        Me.dgvDepartamentos.TabIndex = 3
        '
        'txtNumeroDepto
        '
        Me.txtNumeroDepto.BackColor = System.Drawing.Color.White
        Me.txtNumeroDepto.Location = New System.Drawing.Point(329, 95)
        Me.txtNumeroDepto.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNumeroDepto.Mask = "000000"
        Me.txtNumeroDepto.Name = "txtNumeroDepto"
        Me.txtNumeroDepto.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNumeroDepto.ReadOnly = True
        Me.txtNumeroDepto.Size = New System.Drawing.Size(268, 22)
        Me.txtNumeroDepto.TabIndex = 1
        Me.txtNumeroDepto.ValidatingType = GetType(Integer)
        '
        'txtDepartamento
        '
        Me.txtDepartamento.BackColor = System.Drawing.Color.White
        Me.txtDepartamento.Location = New System.Drawing.Point(329, 150)
        Me.txtDepartamento.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtDepartamento.Name = "txtDepartamento"
        Me.txtDepartamento.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtDepartamento.ReadOnly = True
        Me.txtDepartamento.Size = New System.Drawing.Size(268, 22)
        Me.txtDepartamento.TabIndex = 2
        '
        'lblNumeroDepto
        '
        Me.lblNumeroDepto.AutoSize = True
        Me.lblNumeroDepto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblNumeroDepto.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblNumeroDepto.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblNumeroDepto.Location = New System.Drawing.Point(343, 98)
        Me.lblNumeroDepto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNumeroDepto.Name = "lblNumeroDepto"
        Me.lblNumeroDepto.Size = New System.Drawing.Size(179, 17)
        Me.lblNumeroDepto.TabIndex = 19
        Me.lblNumeroDepto.Text = "Puede asignar más de un número por depto, separándolos por comas (143,145,146)"
        '
        'lblDepartamento
        '
        Me.lblDepartamento.AutoSize = True
        Me.lblDepartamento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblDepartamento.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblDepartamento.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblDepartamento.Location = New System.Drawing.Point(343, 154)
        Me.lblDepartamento.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDepartamento.Name = "lblDepartamento"
        Me.lblDepartamento.Size = New System.Drawing.Size(182, 17)
        Me.lblDepartamento.TabIndex = 20
        Me.lblDepartamento.Text = "Nombre o descripción del departamento"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(28, 57)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(275, 258)
        Me.lblStatus.TabIndex = 21
        Me.lblStatus.Text = "EN MODO EDICION/NUEVO"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatus.Visible = False
        '
        'tsbAumentar
        '
        Me.tsbAumentar.Image = Global.My.Resources.Resources.arrow_join
        Me.tsbAumentar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAumentar.Name = "tsbAumentar"
        Me.tsbAumentar.Size = New System.Drawing.Size(157, 24)
        Me.tsbAumentar.Text = "Actualizar Depas"
        '
        'FrmDepartamentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(612, 375)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblDepartamento)
        Me.Controls.Add(Me.lblNumeroDepto)
        Me.Controls.Add(Me.txtDepartamento)
        Me.Controls.Add(Me.txtNumeroDepto)
        Me.Controls.Add(Me.dgvDepartamentos)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDepartamentos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Control de Departamentos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvDepartamentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dgvDepartamentos As System.Windows.Forms.DataGridView
    Friend WithEvents txtNumeroDepto As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDepartamento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblNumeroDepto As System.Windows.Forms.Label
    Friend WithEvents lblDepartamento As System.Windows.Forms.Label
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
    Friend WithEvents tslTotalDepartamentos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents tsbAumentar As System.Windows.Forms.ToolStripButton
End Class
End Namespace
