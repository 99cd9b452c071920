Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDiasInhabiles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDiasInhabiles))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtSeConmemora = New System.Windows.Forms.TextBox()
        Me.dgvDiasInhabiles = New System.Windows.Forms.DataGridView()
        Me.StatusStripNotificaciones = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeElementos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripNotificaciones = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dtpDiaAplicacion = New System.Windows.Forms.DateTimePicker()
        Me.ReadOnlyBox8 = New System.Windows.Forms.TextBox()
        Me.cmbAplica = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ReadOnlyBox0 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtpDiaInhabil = New System.Windows.Forms.DateTimePicker()
        CType(Me.dgvDiasInhabiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStripNotificaciones.SuspendLayout()
        Me.ToolStripNotificaciones.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSeConmemora
        '
        Me.txtSeConmemora.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtSeConmemora, "txtSeConmemora")
        Me.txtSeConmemora.Name = "txtSeConmemora"
        '
        'dgvDiasInhabiles
        '
        resources.ApplyResources(Me.dgvDiasInhabiles, "dgvDiasInhabiles")
        Me.dgvDiasInhabiles.AllowUserToAddRows = False
        Me.dgvDiasInhabiles.AllowUserToDeleteRows = False
        Me.dgvDiasInhabiles.AllowUserToResizeColumns = False
        Me.dgvDiasInhabiles.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvDiasInhabiles.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDiasInhabiles.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvDiasInhabiles.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvDiasInhabiles.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvDiasInhabiles.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDiasInhabiles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDiasInhabiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDiasInhabiles.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDiasInhabiles.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDiasInhabiles.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDiasInhabiles.EnableHeadersVisualStyles = False
        Me.dgvDiasInhabiles.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvDiasInhabiles.MultiSelect = False
        Me.dgvDiasInhabiles.Name = "dgvDiasInhabiles"
        Me.dgvDiasInhabiles.ReadOnly = True
        Me.dgvDiasInhabiles.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDiasInhabiles.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDiasInhabiles.RowHeadersVisible = False
        Me.dgvDiasInhabiles.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvDiasInhabiles.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDiasInhabiles.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvDiasInhabiles.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvDiasInhabiles.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvDiasInhabiles.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvDiasInhabiles.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvDiasInhabiles.RowTemplate.Height = 17
        Me.dgvDiasInhabiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDiasInhabiles.ShowCellToolTips = False
        Me.dgvDiasInhabiles.StandardTab = True
        '
        'StatusStripNotificaciones
        '
        Me.StatusStripNotificaciones.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripNotificaciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumeroDeElementos, Me.ToolStripStatusLabel4})
        Me.StatusStripNotificaciones.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        resources.ApplyResources(Me.StatusStripNotificaciones, "StatusStripNotificaciones")
        Me.StatusStripNotificaciones.Name = "StatusStripNotificaciones"
        Me.StatusStripNotificaciones.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStripNotificaciones.SizingGrip = False
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        '
        'tsslNumeroDeElementos
        '
        Me.tsslNumeroDeElementos.Name = "tsslNumeroDeElementos"
        resources.ApplyResources(Me.tsslNumeroDeElementos, "tsslNumeroDeElementos")
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        resources.ApplyResources(Me.ToolStripStatusLabel4, "ToolStripStatusLabel4")
        '
        'ToolStripNotificaciones
        '
        Me.ToolStripNotificaciones.AllowMerge = False
        Me.ToolStripNotificaciones.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.ToolStripNotificaciones, "ToolStripNotificaciones")
        Me.ToolStripNotificaciones.CanOverflow = False
        Me.ToolStripNotificaciones.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripNotificaciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.ToolStripNotificaciones.Name = "ToolStripNotificaciones"
        Me.ToolStripNotificaciones.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripNotificaciones.Stretch = True
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        resources.ApplyResources(Me.tsbGrabar, "tsbGrabar")
        Me.tsbGrabar.Name = "tsbGrabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        resources.ApplyResources(Me.tsbCancelar, "tsbCancelar")
        Me.tsbCancelar.Name = "tsbCancelar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        resources.ApplyResources(Me.tsbAyuda, "tsbAyuda")
        Me.tsbAyuda.Name = "tsbAyuda"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        resources.ApplyResources(Me.tsbSalir, "tsbSalir")
        Me.tsbSalir.Name = "tsbSalir"
        '
        'dtpDiaAplicacion
        '
        resources.ApplyResources(Me.dtpDiaAplicacion, "dtpDiaAplicacion")
        Me.dtpDiaAplicacion.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDiaAplicacion.Name = "dtpDiaAplicacion"
        '
        'ReadOnlyBox8
        '
        Me.ReadOnlyBox8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ReadOnlyBox8.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.ReadOnlyBox8, "txt8")
        Me.ReadOnlyBox8.ForeColor = System.Drawing.Color.Black
        Me.ReadOnlyBox8.Name = "ReadOnlyBox8"
        Me.ReadOnlyBox8.ReadOnly = True
        Me.ReadOnlyBox8.TabStop = False
        '
        'cmbAplica
        '
        resources.ApplyResources(Me.cmbAplica, "cmbAplica")
        Me.cmbAplica.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAplica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAplica.FormattingEnabled = True
        Me.cmbAplica.Items.AddRange(New Object() {resources.GetString("cmbAplica.Items"), resources.GetString("cmbAplica.Items1")})
        Me.cmbAplica.Name = "cmbAplica"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.TabStop = False
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.TabStop = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox4.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'ReadOnlyBox0
        '
        Me.ReadOnlyBox0.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ReadOnlyBox0.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.ReadOnlyBox0, "txt0")
        Me.ReadOnlyBox0.ForeColor = System.Drawing.Color.Black
        Me.ReadOnlyBox0.Name = "ReadOnlyBox0"
        Me.ReadOnlyBox0.ReadOnly = True
        Me.ReadOnlyBox0.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpDiaInhabil)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'dtpDiaInhabil
        '
        resources.ApplyResources(Me.dtpDiaInhabil, "dtpDiaInhabil")
        Me.dtpDiaInhabil.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDiaInhabil.Name = "dtpDiaInhabil"
        Me.dtpDiaInhabil.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'FrmDiasInhabiles
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ReadOnlyBox0)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.ReadOnlyBox8)
        Me.Controls.Add(Me.cmbAplica)
        Me.Controls.Add(Me.StatusStripNotificaciones)
        Me.Controls.Add(Me.ToolStripNotificaciones)
        Me.Controls.Add(Me.dgvDiasInhabiles)
        Me.Controls.Add(Me.txtSeConmemora)
        Me.Controls.Add(Me.dtpDiaAplicacion)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDiasInhabiles"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.dgvDiasInhabiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStripNotificaciones.ResumeLayout(False)
        Me.StatusStripNotificaciones.PerformLayout()
        Me.ToolStripNotificaciones.ResumeLayout(False)
        Me.ToolStripNotificaciones.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtSeConmemora As TextBox
    Friend WithEvents dgvDiasInhabiles As DataGridView
    Friend WithEvents StatusStripNotificaciones As StatusStrip
    Friend WithEvents ToolStripNotificaciones As ToolStrip
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents tsbCancelar As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeElementos As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents dtpDiaAplicacion As DateTimePicker
    Friend WithEvents ReadOnlyBox8 As TextBox
    Friend WithEvents cmbAplica As ComboBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ReadOnlyBox0 As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents dtpDiaInhabil As DateTimePicker
End Class
End Namespace
