Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRecalcularEventos_VerTodosLosEventos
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
      Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Me.StatusStripDetalleDelDia = New System.Windows.Forms.StatusStrip
      Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
      Me.tsslNumeroDeEmpleados = New System.Windows.Forms.ToolStripStatusLabel
      Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
      Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
      Me.tsslNumeroDeEventos = New System.Windows.Forms.ToolStripStatusLabel
      Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel
      Me.ToolStripDetalleDelDia = New System.Windows.Forms.ToolStrip
      Me.tsbVerEmpleadosEventos = New System.Windows.Forms.ToolStripButton
      Me.sepVerEmpleadosSeleccionados = New System.Windows.Forms.ToolStripSeparator
      Me.tsbAyuda = New System.Windows.Forms.ToolStripButton
      Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
      Me.tsbSalir = New System.Windows.Forms.ToolStripButton
      Me.dgvEventosRegistrados = New System.Windows.Forms.DataGridView
      Me.lblEmpleados = New System.Windows.Forms.Label
      Me.lblEventos = New System.Windows.Forms.Label
      Me.dgvEmpleados = New System.Windows.Forms.DataGridView
      Me.StatusStripDetalleDelDia.SuspendLayout()
      Me.ToolStripDetalleDelDia.SuspendLayout()
      CType(Me.dgvEventosRegistrados, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'StatusStripDetalleDelDia
      '
      Me.StatusStripDetalleDelDia.BackColor = System.Drawing.Color.LightSteelBlue
      Me.StatusStripDetalleDelDia.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
      Me.StatusStripDetalleDelDia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumeroDeEmpleados, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel1, Me.tsslNumeroDeEventos, Me.ToolStripStatusLabel6})
      Me.StatusStripDetalleDelDia.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
      Me.StatusStripDetalleDelDia.Location = New System.Drawing.Point(0, 594)
      Me.StatusStripDetalleDelDia.Name = "StatusStripDetalleDelDia"
      Me.StatusStripDetalleDelDia.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
      Me.StatusStripDetalleDelDia.Size = New System.Drawing.Size(862, 20)
      Me.StatusStripDetalleDelDia.SizingGrip = False
      Me.StatusStripDetalleDelDia.TabIndex = 183
      Me.StatusStripDetalleDelDia.Text = "StatusStrip1"
      '
      'ToolStripStatusLabel2
      '
      Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
      Me.ToolStripStatusLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(71, 15)
      Me.ToolStripStatusLabel2.Text = "Empleados:"
      '
      'tsslNumeroDeEmpleados
      '
      Me.tsslNumeroDeEmpleados.Name = "tsslNumeroDeEmpleados"
      Me.tsslNumeroDeEmpleados.Size = New System.Drawing.Size(13, 15)
      Me.tsslNumeroDeEmpleados.Text = "0"
      '
      'ToolStripStatusLabel4
      '
      Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
      Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 15)
      Me.ToolStripStatusLabel4.Text = "|"
      '
      'ToolStripStatusLabel1
      '
      Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
      Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(54, 15)
      Me.ToolStripStatusLabel1.Text = "Eventos:"
      '
      'tsslNumeroDeEventos
      '
      Me.tsslNumeroDeEventos.Name = "tsslNumeroDeEventos"
      Me.tsslNumeroDeEventos.Size = New System.Drawing.Size(13, 15)
      Me.tsslNumeroDeEventos.Text = "0"
      '
      'ToolStripStatusLabel6
      '
      Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
      Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 15)
      Me.ToolStripStatusLabel6.Text = "|"
      '
      'ToolStripDetalleDelDia
      '
      Me.ToolStripDetalleDelDia.AllowMerge = False
      Me.ToolStripDetalleDelDia.BackColor = System.Drawing.Color.LightSteelBlue
      Me.ToolStripDetalleDelDia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.ToolStripDetalleDelDia.CanOverflow = False
      Me.ToolStripDetalleDelDia.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
      Me.ToolStripDetalleDelDia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbVerEmpleadosEventos, Me.sepVerEmpleadosSeleccionados, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
      Me.ToolStripDetalleDelDia.Location = New System.Drawing.Point(0, 0)
      Me.ToolStripDetalleDelDia.Name = "ToolStripDetalleDelDia"
      Me.ToolStripDetalleDelDia.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
      Me.ToolStripDetalleDelDia.Size = New System.Drawing.Size(862, 25)
      Me.ToolStripDetalleDelDia.Stretch = True
      Me.ToolStripDetalleDelDia.TabIndex = 182
      '
      'tsbVerEmpleadosEventos
      '
      Me.tsbVerEmpleadosEventos.Image = Global.My.Resources.Resources.eye
      Me.tsbVerEmpleadosEventos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
      Me.tsbVerEmpleadosEventos.ImageTransparentColor = System.Drawing.Color.Black
      Me.tsbVerEmpleadosEventos.Name = "tsbVerEmpleadosEventos"
      Me.tsbVerEmpleadosEventos.Size = New System.Drawing.Size(182, 22)
      Me.tsbVerEmpleadosEventos.Text = "&Ver sólo empleados con eventos"
      Me.tsbVerEmpleadosEventos.ToolTipText = "Ver sólo empleados con eventos"
      '
      'sepVerEmpleadosSeleccionados
      '
      Me.sepVerEmpleadosSeleccionados.Name = "sepVerEmpleadosSeleccionados"
      Me.sepVerEmpleadosSeleccionados.Size = New System.Drawing.Size(6, 25)
      '
      'tsbAyuda
      '
      Me.tsbAyuda.Image = Global.My.Resources.Resources.help
      Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
      Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
      Me.tsbAyuda.Name = "tsbAyuda"
      Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
      Me.tsbAyuda.Text = "Ayuda"
      '
      'ToolStripSeparator1
      '
      Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
      Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
      '
      'tsbSalir
      '
      Me.tsbSalir.Image = Global.My.Resources.Resources.door
      Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
      Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.tsbSalir.Name = "tsbSalir"
      Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
      Me.tsbSalir.Text = "&Salir"
      Me.tsbSalir.ToolTipText = "Salir"
      '
      'dgvEventosRegistrados
      '
      Me.dgvEventosRegistrados.AccessibleDescription = "Press Enter key to edit the current cell contents."
      Me.dgvEventosRegistrados.AllowUserToAddRows = False
      Me.dgvEventosRegistrados.AllowUserToDeleteRows = False
      Me.dgvEventosRegistrados.AllowUserToResizeColumns = False
      Me.dgvEventosRegistrados.AllowUserToResizeRows = False
      DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
      DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
      Me.dgvEventosRegistrados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
      Me.dgvEventosRegistrados.BackgroundColor = System.Drawing.SystemColors.Window
      Me.dgvEventosRegistrados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      Me.dgvEventosRegistrados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
      Me.dgvEventosRegistrados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
      DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
      DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
      DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgvEventosRegistrados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
      Me.dgvEventosRegistrados.ColumnHeadersHeight = 17
      Me.dgvEventosRegistrados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
      DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
      DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
      DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgvEventosRegistrados.DefaultCellStyle = DataGridViewCellStyle3
      Me.dgvEventosRegistrados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
      Me.dgvEventosRegistrados.EnableHeadersVisualStyles = False
      Me.dgvEventosRegistrados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
      Me.dgvEventosRegistrados.Location = New System.Drawing.Point(11, 335)
      Me.dgvEventosRegistrados.MultiSelect = False
      Me.dgvEventosRegistrados.Name = "dgvEventosRegistrados"
      Me.dgvEventosRegistrados.ReadOnly = True
      Me.dgvEventosRegistrados.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.dgvEventosRegistrados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
      DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
      DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
      DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
      DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
      DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgvEventosRegistrados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
      Me.dgvEventosRegistrados.RowHeadersVisible = False
      Me.dgvEventosRegistrados.RowHeadersWidth = 15
      Me.dgvEventosRegistrados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
      DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
      DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
      DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
      Me.dgvEventosRegistrados.RowsDefaultCellStyle = DataGridViewCellStyle5
      Me.dgvEventosRegistrados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
      Me.dgvEventosRegistrados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.dgvEventosRegistrados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
      Me.dgvEventosRegistrados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
      Me.dgvEventosRegistrados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
      Me.dgvEventosRegistrados.RowTemplate.Height = 15
      Me.dgvEventosRegistrados.RowTemplate.ReadOnly = True
      Me.dgvEventosRegistrados.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgvEventosRegistrados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
      Me.dgvEventosRegistrados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
      Me.dgvEventosRegistrados.Size = New System.Drawing.Size(839, 247)
      Me.dgvEventosRegistrados.StandardTab = True
      Me.dgvEventosRegistrados.TabIndex = 187
      '
      'lblEmpleados
      '
      Me.lblEmpleados.BackColor = System.Drawing.Color.LightSteelBlue
      Me.lblEmpleados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblEmpleados.Location = New System.Drawing.Point(11, 39)
      Me.lblEmpleados.Name = "lblEmpleados"
      Me.lblEmpleados.Size = New System.Drawing.Size(839, 17)
      Me.lblEmpleados.TabIndex = 188
      Me.lblEmpleados.Text = "Empleados"
      Me.lblEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'lblEventos
      '
      Me.lblEventos.BackColor = System.Drawing.Color.LightSteelBlue
      Me.lblEventos.Location = New System.Drawing.Point(11, 317)
      Me.lblEventos.Name = "lblEventos"
      Me.lblEventos.Size = New System.Drawing.Size(839, 17)
      Me.lblEventos.TabIndex = 188
      Me.lblEventos.Text = "Eventos de la Temporada"
      Me.lblEventos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'dgvEmpleados
      '
      Me.dgvEmpleados.AccessibleDescription = "Press Enter key to edit the current cell contents."
      Me.dgvEmpleados.AllowUserToAddRows = False
      Me.dgvEmpleados.AllowUserToDeleteRows = False
      Me.dgvEmpleados.AllowUserToResizeColumns = False
      Me.dgvEmpleados.AllowUserToResizeRows = False
      DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
      DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Yellow
      Me.dgvEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
      Me.dgvEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
      Me.dgvEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      Me.dgvEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
      Me.dgvEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
      DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
      DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
      DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
      Me.dgvEmpleados.ColumnHeadersHeight = 17
      Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
      DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
      DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
      DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgvEmpleados.DefaultCellStyle = DataGridViewCellStyle8
      Me.dgvEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
      Me.dgvEmpleados.EnableHeadersVisualStyles = False
      Me.dgvEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
      Me.dgvEmpleados.Location = New System.Drawing.Point(11, 57)
      Me.dgvEmpleados.MultiSelect = False
      Me.dgvEmpleados.Name = "dgvEmpleados"
      Me.dgvEmpleados.ReadOnly = True
      Me.dgvEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.dgvEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
      DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
      DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
      DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
      DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
      DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgvEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
      Me.dgvEmpleados.RowHeadersVisible = False
      Me.dgvEmpleados.RowHeadersWidth = 15
      Me.dgvEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
      DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
      DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
      DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
      Me.dgvEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle10
      Me.dgvEmpleados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
      Me.dgvEmpleados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.dgvEmpleados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
      Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
      Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
      Me.dgvEmpleados.RowTemplate.Height = 15
      Me.dgvEmpleados.RowTemplate.ReadOnly = True
      Me.dgvEmpleados.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgvEmpleados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
      Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
      Me.dgvEmpleados.Size = New System.Drawing.Size(839, 247)
      Me.dgvEmpleados.StandardTab = True
      Me.dgvEmpleados.TabIndex = 187
      '
      'FrmRecalcularEventos_VerTodosLosEventos
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.White
      Me.ClientSize = New System.Drawing.Size(862, 614)
      Me.Controls.Add(Me.lblEventos)
      Me.Controls.Add(Me.lblEmpleados)
      Me.Controls.Add(Me.dgvEmpleados)
      Me.Controls.Add(Me.dgvEventosRegistrados)
      Me.Controls.Add(Me.StatusStripDetalleDelDia)
      Me.Controls.Add(Me.ToolStripDetalleDelDia)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.KeyPreview = True
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "FrmRecalcularEventos_VerTodosLosEventos"
      Me.ShowIcon = False
      Me.ShowInTaskbar = False
      Me.Text = "Eventos Registrados de la Temporada"
      Me.StatusStripDetalleDelDia.ResumeLayout(False)
      Me.StatusStripDetalleDelDia.PerformLayout()
      Me.ToolStripDetalleDelDia.ResumeLayout(False)
      Me.ToolStripDetalleDelDia.PerformLayout()
      CType(Me.dgvEventosRegistrados, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStripDetalleDelDia As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeEventos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripDetalleDelDia As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvEventosRegistrados As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeEmpleados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblEmpleados As System.Windows.Forms.Label
    Friend WithEvents lblEventos As System.Windows.Forms.Label
    Friend WithEvents dgvEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents tsbVerEmpleadosEventos As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepVerEmpleadosSeleccionados As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
