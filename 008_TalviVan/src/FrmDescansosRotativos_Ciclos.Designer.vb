Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDescansosRotativos_Ciclos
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvCiclos = New System.Windows.Forms.DataGridView()
        Me.ssBarraDeEstado = New System.Windows.Forms.StatusStrip()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbAplicar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRangosFecha = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblLeyendaFechas = New System.Windows.Forms.Label()
        Me.dtpFechasIniciaTermina = New System.Windows.Forms.DateTimePicker()
        CType(Me.dgvCiclos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssBarraDeEstado.SuspendLayout()
        Me.tsMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvCiclos
        '
        Me.dgvCiclos.AccessibleDescription = "dgv.Empleados.Administrativos"
        Me.dgvCiclos.AllowUserToAddRows = False
        Me.dgvCiclos.AllowUserToDeleteRows = False
        Me.dgvCiclos.AllowUserToResizeColumns = False
        Me.dgvCiclos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvCiclos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCiclos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvCiclos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvCiclos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvCiclos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCiclos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCiclos.ColumnHeadersHeight = 17
        Me.dgvCiclos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCiclos.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvCiclos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvCiclos.EnableHeadersVisualStyles = False
        Me.dgvCiclos.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvCiclos.Location = New System.Drawing.Point(9, 73)
        Me.dgvCiclos.MultiSelect = False
        Me.dgvCiclos.Name = "dgvCiclos"
        Me.dgvCiclos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvCiclos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCiclos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvCiclos.RowHeadersVisible = False
        Me.dgvCiclos.RowHeadersWidth = 70
        Me.dgvCiclos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvCiclos.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvCiclos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvCiclos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvCiclos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvCiclos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvCiclos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvCiclos.RowTemplate.Height = 35
        Me.dgvCiclos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCiclos.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvCiclos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCiclos.ShowCellErrors = False
        Me.dgvCiclos.ShowCellToolTips = False
        Me.dgvCiclos.ShowEditingIcon = False
        Me.dgvCiclos.ShowRowErrors = False
        Me.dgvCiclos.Size = New System.Drawing.Size(358, 194)
        Me.dgvCiclos.StandardTab = True
        Me.dgvCiclos.TabIndex = 0
        '
        'ssBarraDeEstado
        '
        Me.ssBarraDeEstado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ssBarraDeEstado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        Me.ssBarraDeEstado.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ssBarraDeEstado.Location = New System.Drawing.Point(0, 276)
        Me.ssBarraDeEstado.Name = "ssBarraDeEstado"
        Me.ssBarraDeEstado.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ssBarraDeEstado.Size = New System.Drawing.Size(376, 20)
        Me.ssBarraDeEstado.SizingGrip = False
        Me.ssBarraDeEstado.TabIndex = 196
        Me.ssBarraDeEstado.Text = "Barra de estado"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(330, 15)
        Me.tsslMensaje.Text = "Ningún registro seleccionado para ver sus campos 'participa'"
        '
        'tsMenu
        '
        Me.tsMenu.AllowMerge = False
        Me.tsMenu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsMenu.CanOverflow = False
        Me.tsMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAplicar, Me.ToolStripSeparator1, Me.tsbRangosFecha, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.tsMenu.Location = New System.Drawing.Point(0, 0)
        Me.tsMenu.Name = "tsMenu"
        Me.tsMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMenu.Size = New System.Drawing.Size(376, 25)
        Me.tsMenu.Stretch = True
        Me.tsMenu.TabIndex = 195
        '
        'tsbAplicar
        '
        Me.tsbAplicar.Image = Global.My.Resources.Resources.bullet_tick
        Me.tsbAplicar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAplicar.Name = "tsbAplicar"
        Me.tsbAplicar.Size = New System.Drawing.Size(64, 22)
        Me.tsbAplicar.Text = "Aplicar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbRangosFecha
        '
        Me.tsbRangosFecha.Image = Global.My.Resources.Resources.calendar_select_week
        Me.tsbRangosFecha.Name = "tsbRangosFecha"
        Me.tsbRangosFecha.Size = New System.Drawing.Size(110, 22)
        Me.tsbRangosFecha.Text = "Rangos de Fecha"
        Me.tsbRangosFecha.ToolTipText = "Aquí puedecambiar "
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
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
        'lblLeyendaFechas
        '
        Me.lblLeyendaFechas.ForeColor = System.Drawing.Color.Blue
        Me.lblLeyendaFechas.Location = New System.Drawing.Point(9, 37)
        Me.lblLeyendaFechas.Name = "lblLeyendaFechas"
        Me.lblLeyendaFechas.Size = New System.Drawing.Size(358, 24)
        Me.lblLeyendaFechas.TabIndex = 197
        Me.lblLeyendaFechas.Text = "Leyenda de fechas iniciales y finales"
        Me.lblLeyendaFechas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpFechasIniciaTermina
        '
        Me.dtpFechasIniciaTermina.CustomFormat = "MMMM yyyy"
        Me.dtpFechasIniciaTermina.Enabled = False
        Me.dtpFechasIniciaTermina.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechasIniciaTermina.Location = New System.Drawing.Point(9, 52)
        Me.dtpFechasIniciaTermina.Name = "dtpFechasIniciaTermina"
        Me.dtpFechasIniciaTermina.Size = New System.Drawing.Size(81, 20)
        Me.dtpFechasIniciaTermina.TabIndex = 198
        Me.dtpFechasIniciaTermina.Visible = False
        '
        'FrmDescansosRotativos_Ciclos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(376, 296)
        Me.Controls.Add(Me.dtpFechasIniciaTermina)
        Me.Controls.Add(Me.lblLeyendaFechas)
        Me.Controls.Add(Me.ssBarraDeEstado)
        Me.Controls.Add(Me.tsMenu)
        Me.Controls.Add(Me.dgvCiclos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDescansosRotativos_Ciclos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Descansos Rotativos"
        CType(Me.dgvCiclos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssBarraDeEstado.ResumeLayout(False)
        Me.ssBarraDeEstado.PerformLayout()
        Me.tsMenu.ResumeLayout(False)
        Me.tsMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvCiclos As System.Windows.Forms.DataGridView
    Friend WithEvents ssBarraDeEstado As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAplicar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblLeyendaFechas As System.Windows.Forms.Label
    Friend WithEvents tsbRangosFecha As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtpFechasIniciaTermina As System.Windows.Forms.DateTimePicker
End Class
End Namespace
