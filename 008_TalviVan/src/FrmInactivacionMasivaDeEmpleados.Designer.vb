Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInactivacionMasivaDeEmpleados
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
        Me.ToolStripActivaMasivo = New System.Windows.Forms.ToolStrip()
        Me.tsbInactivar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCabeceraInactivacionEmpleados = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbInactivacionEmpleado = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblCantidadEmpleadosLicencia = New System.Windows.Forms.Label()
        Me.dgvInactivarEmpleados = New System.Windows.Forms.DataGridView()
        Me.StatusInactivacionMasiva = New System.Windows.Forms.StatusStrip()
        Me.tsslEtiquetaNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripActivaMasivo.SuspendLayout()
        CType(Me.dgvInactivarEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusInactivacionMasiva.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripActivaMasivo
        '
        Me.ToolStripActivaMasivo.AllowMerge = False
        Me.ToolStripActivaMasivo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripActivaMasivo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripActivaMasivo.CanOverflow = False
        Me.ToolStripActivaMasivo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripActivaMasivo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbInactivar, Me.ToolStripSeparator1, Me.tsbSeleccionarTodos, Me.ToolStripSeparator2, Me.tsbAyuda})
        Me.ToolStripActivaMasivo.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripActivaMasivo.Name = "ToolStripActivaMasivo"
        Me.ToolStripActivaMasivo.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripActivaMasivo.Size = New System.Drawing.Size(841, 25)
        Me.ToolStripActivaMasivo.Stretch = True
        Me.ToolStripActivaMasivo.TabIndex = 0
        '
        'tsbInactivar
        '
        Me.tsbInactivar.Image = My.Resources.Resources.group_delete
        Me.tsbInactivar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbInactivar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbInactivar.Name = "tsbInactivar"
        Me.tsbInactivar.Size = New System.Drawing.Size(72, 22)
        Me.tsbInactivar.Text = "Inactivar"
        Me.tsbInactivar.ToolTipText = "Inactiva al empleado seleccionado"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSeleccionarTodos
        '
        Me.tsbSeleccionarTodos.Image = My.Resources.Resources.application_side_boxes
        Me.tsbSeleccionarTodos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionarTodos.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionarTodos.Name = "tsbSeleccionarTodos"
        Me.tsbSeleccionarTodos.Size = New System.Drawing.Size(120, 22)
        Me.tsbSeleccionarTodos.Text = "Selecionar Todos"
        Me.tsbSeleccionarTodos.ToolTipText = "Se seleccionan todos los empleados"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(249, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Instrucciones"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCabeceraInactivacionEmpleados
        '
        Me.lblCabeceraInactivacionEmpleados.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCabeceraInactivacionEmpleados.ForeColor = System.Drawing.Color.Black
        Me.lblCabeceraInactivacionEmpleados.Location = New System.Drawing.Point(273, 34)
        Me.lblCabeceraInactivacionEmpleados.Name = "lblCabeceraInactivacionEmpleados"
        Me.lblCabeceraInactivacionEmpleados.Size = New System.Drawing.Size(558, 17)
        Me.lblCabeceraInactivacionEmpleados.TabIndex = 2
        Me.lblCabeceraInactivacionEmpleados.Text = "Inactivacion Masiva de Empleados"
        Me.lblCabeceraInactivacionEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(249, 46)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Selecciona los empleados a Inactivar en el dispostivo"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(10, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(249, 46)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Utiliza la ctrol + click para seleccionar a varios empleados"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(10, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(249, 31)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Selecciona el estado que se le asignara a los empleados"
        '
        'cmbInactivacionEmpleado
        '
        Me.cmbInactivacionEmpleado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInactivacionEmpleado.DropDownWidth = 247
        Me.cmbInactivacionEmpleado.ForeColor = System.Drawing.Color.Black
        Me.cmbInactivacionEmpleado.FormattingEnabled = True
        Me.cmbInactivacionEmpleado.Items.AddRange(New Object() {"Inactivo", "Baja"})
        Me.cmbInactivacionEmpleado.Location = New System.Drawing.Point(12, 199)
        Me.cmbInactivacionEmpleado.Name = "cmbInactivacionEmpleado"
        Me.cmbInactivacionEmpleado.Size = New System.Drawing.Size(247, 21)
        Me.cmbInactivacionEmpleado.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(10, 226)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(260, 37)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Un clic en el botón Inactivar"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(10, 272)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(238, 30)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Cantidad de Empleados disponibles en la Licencia"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(10, 363)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(259, 46)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "-El Estado Baja es definitivo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-El Estado Inactivo permite " & _
    "reactivar al empleado más adelante."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCantidadEmpleadosLicencia
        '
        Me.lblCantidadEmpleadosLicencia.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidadEmpleadosLicencia.ForeColor = System.Drawing.Color.Blue
        Me.lblCantidadEmpleadosLicencia.Location = New System.Drawing.Point(10, 414)
        Me.lblCantidadEmpleadosLicencia.Name = "lblCantidadEmpleadosLicencia"
        Me.lblCantidadEmpleadosLicencia.Size = New System.Drawing.Size(249, 35)
        Me.lblCantidadEmpleadosLicencia.TabIndex = 10
        Me.lblCantidadEmpleadosLicencia.Text = "200"
        Me.lblCantidadEmpleadosLicencia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvInactivarEmpleados
        '
        Me.dgvInactivarEmpleados.AllowUserToAddRows = False
        Me.dgvInactivarEmpleados.AllowUserToDeleteRows = False
        Me.dgvInactivarEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dgvInactivarEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvInactivarEmpleados.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvInactivarEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvInactivarEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvInactivarEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvInactivarEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInactivarEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvInactivarEmpleados.ColumnHeadersHeight = 17
        Me.dgvInactivarEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvInactivarEmpleados.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvInactivarEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvInactivarEmpleados.EnableHeadersVisualStyles = False
        Me.dgvInactivarEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvInactivarEmpleados.Location = New System.Drawing.Point(273, 52)
        Me.dgvInactivarEmpleados.Name = "dgvInactivarEmpleados"
        Me.dgvInactivarEmpleados.ReadOnly = True
        Me.dgvInactivarEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInactivarEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvInactivarEmpleados.RowHeadersVisible = False
        Me.dgvInactivarEmpleados.RowHeadersWidth = 20
        Me.dgvInactivarEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        Me.dgvInactivarEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvInactivarEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvInactivarEmpleados.ShowCellToolTips = False
        Me.dgvInactivarEmpleados.Size = New System.Drawing.Size(558, 431)
        Me.dgvInactivarEmpleados.StandardTab = True
        Me.dgvInactivarEmpleados.TabIndex = 11
        '
        'StatusInactivacionMasiva
        '
        Me.StatusInactivacionMasiva.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusInactivacionMasiva.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslEtiquetaNumeroDeRegistros, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel1, Me.tsslMensaje})
        Me.StatusInactivacionMasiva.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusInactivacionMasiva.Location = New System.Drawing.Point(0, 493)
        Me.StatusInactivacionMasiva.Name = "StatusInactivacionMasiva"
        Me.StatusInactivacionMasiva.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusInactivacionMasiva.Size = New System.Drawing.Size(841, 20)
        Me.StatusInactivacionMasiva.SizingGrip = False
        Me.StatusInactivacionMasiva.TabIndex = 12
        Me.StatusInactivacionMasiva.Text = "StatusStrip1"
        '
        'tsslEtiquetaNumeroDeRegistros
        '
        Me.tsslEtiquetaNumeroDeRegistros.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsslEtiquetaNumeroDeRegistros.Name = "tsslEtiquetaNumeroDeRegistros"
        Me.tsslEtiquetaNumeroDeRegistros.Size = New System.Drawing.Size(68, 15)
        Me.tsslEtiquetaNumeroDeRegistros.Text = "PorInactivar:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(10, 15)
        Me.tsslNumeroDeRegistros.Text = " "
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = "...."
        '
        'FrmInactivacionMasivaDeEmpleados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(841, 513)
        Me.Controls.Add(Me.StatusInactivacionMasiva)
        Me.Controls.Add(Me.dgvInactivarEmpleados)
        Me.Controls.Add(Me.lblCantidadEmpleadosLicencia)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbInactivacionEmpleado)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblCabeceraInactivacionEmpleados)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStripActivaMasivo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInactivacionMasivaDeEmpleados"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inactivación Masiva de Empleados"
        Me.ToolStripActivaMasivo.ResumeLayout(False)
        Me.ToolStripActivaMasivo.PerformLayout()
        CType(Me.dgvInactivarEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusInactivacionMasiva.ResumeLayout(False)
        Me.StatusInactivacionMasiva.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripActivaMasivo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbInactivar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSeleccionarTodos As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCabeceraInactivacionEmpleados As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbInactivacionEmpleado As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblCantidadEmpleadosLicencia As System.Windows.Forms.Label
    Friend WithEvents dgvInactivarEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents StatusInactivacionMasiva As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslEtiquetaNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
