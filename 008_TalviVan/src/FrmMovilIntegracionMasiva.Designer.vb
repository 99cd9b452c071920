Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMovilIntegracionMasiva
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
        Me.ComboBox_TerminalesMovil = New System.Windows.Forms.ComboBox()
        Me.ToolStripMasivoEmpleados = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblCabeceraEmpleados = New System.Windows.Forms.Label()
        Me.dgvIntegrarEmpleados = New System.Windows.Forms.DataGridView()
        Me.LblCantidadEmpleadosLicencia = New System.Windows.Forms.Label()
        Me.LblEtiquetaCantidadEmpleadosLicencia = New System.Windows.Forms.Label()
        Me.lblHorarioPredeterminado = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStripMasivoEmpleados.SuspendLayout()
        CType(Me.dgvIntegrarEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox_TerminalesMovil
        '
        Me.ComboBox_TerminalesMovil.FormattingEnabled = True
        Me.ComboBox_TerminalesMovil.Location = New System.Drawing.Point(9, 251)
        Me.ComboBox_TerminalesMovil.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ComboBox_TerminalesMovil.Name = "ComboBox_TerminalesMovil"
        Me.ComboBox_TerminalesMovil.Size = New System.Drawing.Size(321, 24)
        Me.ComboBox_TerminalesMovil.TabIndex = 0
        '
        'ToolStripMasivoEmpleados
        '
        Me.ToolStripMasivoEmpleados.AllowMerge = False
        Me.ToolStripMasivoEmpleados.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripMasivoEmpleados.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripMasivoEmpleados.CanOverflow = False
        Me.ToolStripMasivoEmpleados.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMasivoEmpleados.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripMasivoEmpleados.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.ToolStripSeparator3, Me.tsbSeleccionarTodos, Me.ToolStripSeparator4, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripMasivoEmpleados.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripMasivoEmpleados.Name = "ToolStripMasivoEmpleados"
        Me.ToolStripMasivoEmpleados.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripMasivoEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripMasivoEmpleados.Size = New System.Drawing.Size(1311, 27)
        Me.ToolStripMasivoEmpleados.Stretch = True
        Me.ToolStripMasivoEmpleados.TabIndex = 1
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.group
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(81, 24)
        Me.tsbGrabar.Text = "Grabar"
        Me.tsbGrabar.ToolTipText = "Registra/Actualiza empleados en la terminal seleccionada."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSeleccionarTodos
        '
        Me.tsbSeleccionarTodos.Image = My.Resources.Resources.application_side_boxes
        Me.tsbSeleccionarTodos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionarTodos.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionarTodos.Name = "tsbSeleccionarTodos"
        Me.tsbSeleccionarTodos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionarTodos.Size = New System.Drawing.Size(147, 24)
        Me.tsbSeleccionarTodos.Text = "Seleccionar todos"
        Me.tsbSeleccionarTodos.ToolTipText = "Selecciona a todos los empleados que se muestran"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'lblCabeceraEmpleados
        '
        Me.lblCabeceraEmpleados.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCabeceraEmpleados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCabeceraEmpleados.ForeColor = System.Drawing.Color.Black
        Me.lblCabeceraEmpleados.Location = New System.Drawing.Point(341, 43)
        Me.lblCabeceraEmpleados.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCabeceraEmpleados.Name = "lblCabeceraEmpleados"
        Me.lblCabeceraEmpleados.Size = New System.Drawing.Size(953, 21)
        Me.lblCabeceraEmpleados.TabIndex = 176
        Me.lblCabeceraEmpleados.Text = "Relación de empleados dados de alta en el sistema TalviVan"
        Me.lblCabeceraEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvIntegrarEmpleados
        '
        Me.dgvIntegrarEmpleados.AllowUserToAddRows = False
        Me.dgvIntegrarEmpleados.AllowUserToDeleteRows = False
        Me.dgvIntegrarEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvIntegrarEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvIntegrarEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvIntegrarEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvIntegrarEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvIntegrarEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIntegrarEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvIntegrarEmpleados.ColumnHeadersHeight = 17
        Me.dgvIntegrarEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIntegrarEmpleados.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvIntegrarEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvIntegrarEmpleados.EnableHeadersVisualStyles = False
        Me.dgvIntegrarEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvIntegrarEmpleados.Location = New System.Drawing.Point(340, 80)
        Me.dgvIntegrarEmpleados.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvIntegrarEmpleados.Name = "dgvIntegrarEmpleados"
        Me.dgvIntegrarEmpleados.ReadOnly = True
        Me.dgvIntegrarEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIntegrarEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvIntegrarEmpleados.RowHeadersVisible = False
        Me.dgvIntegrarEmpleados.RowHeadersWidth = 20
        Me.dgvIntegrarEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvIntegrarEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvIntegrarEmpleados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvIntegrarEmpleados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvIntegrarEmpleados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvIntegrarEmpleados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvIntegrarEmpleados.RowTemplate.Height = 17
        Me.dgvIntegrarEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIntegrarEmpleados.Size = New System.Drawing.Size(955, 516)
        Me.dgvIntegrarEmpleados.StandardTab = True
        Me.dgvIntegrarEmpleados.TabIndex = 175
        '
        'LblCantidadEmpleadosLicencia
        '
        Me.LblCantidadEmpleadosLicencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCantidadEmpleadosLicencia.ForeColor = System.Drawing.Color.Blue
        Me.LblCantidadEmpleadosLicencia.Location = New System.Drawing.Point(5, 496)
        Me.LblCantidadEmpleadosLicencia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblCantidadEmpleadosLicencia.Name = "LblCantidadEmpleadosLicencia"
        Me.LblCantidadEmpleadosLicencia.Size = New System.Drawing.Size(327, 43)
        Me.LblCantidadEmpleadosLicencia.TabIndex = 177
        Me.LblCantidadEmpleadosLicencia.Text = "-"
        Me.LblCantidadEmpleadosLicencia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblEtiquetaCantidadEmpleadosLicencia
        '
        Me.LblEtiquetaCantidadEmpleadosLicencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEtiquetaCantidadEmpleadosLicencia.ForeColor = System.Drawing.Color.Blue
        Me.LblEtiquetaCantidadEmpleadosLicencia.Location = New System.Drawing.Point(5, 426)
        Me.LblEtiquetaCantidadEmpleadosLicencia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaCantidadEmpleadosLicencia.Name = "LblEtiquetaCantidadEmpleadosLicencia"
        Me.LblEtiquetaCantidadEmpleadosLicencia.Size = New System.Drawing.Size(327, 57)
        Me.LblEtiquetaCantidadEmpleadosLicencia.TabIndex = 178
        Me.LblEtiquetaCantidadEmpleadosLicencia.Text = "NOTA: Para el cálculo de los empleados disponibles en licencia, el sistema se basa" & _
    " en la información que se obtiene al ser validada la licencia en sitio (por lo qu" & _
    "e podría existir una inconsistencia)."
        Me.LblEtiquetaCantidadEmpleadosLicencia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHorarioPredeterminado
        '
        Me.lblHorarioPredeterminado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorarioPredeterminado.Location = New System.Drawing.Point(5, 198)
        Me.lblHorarioPredeterminado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHorarioPredeterminado.Name = "lblHorarioPredeterminado"
        Me.lblHorarioPredeterminado.Size = New System.Drawing.Size(323, 38)
        Me.lblHorarioPredeterminado.TabIndex = 182
        Me.lblHorarioPredeterminado.Text = "1. Seleccionar la terminal donde será dado de alta el empleado/colaborador."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 140)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(323, 57)
        Me.Label3.TabIndex = 180
        Me.Label3.Text = "3. Registrar/Actualizar la información de los empleados en la terminal."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 80)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(323, 57)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "2. Seleccionar el empleado que se desea registrar en la terminal (para seleccionar" & _
    " varios empleados precione la tecla CTRL) y proceda a presionar el botón ""Grabar" & _
    """."
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(4, 43)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(323, 21)
        Me.Label1.TabIndex = 179
        Me.Label1.Text = "INSTRUCCIONES DE USO:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 281)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(327, 46)
        Me.Label5.TabIndex = 184
        Me.Label5.Text = "Seleccionar el Número de terminal donde se registraran los empleados."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 351)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(327, 57)
        Me.Label4.TabIndex = 183
        Me.Label4.Text = "NOTA: Los usuarios de tipo ""SUPERVISOR"" que cuenten con un registro en la plantil" & _
    "la de empleados, serán dados de alta en la terminal movil con el perfil de admini" & _
    "strador."
        '
        'FrmMovilIntegracionMasiva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1311, 610)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblHorarioPredeterminado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblCantidadEmpleadosLicencia)
        Me.Controls.Add(Me.LblEtiquetaCantidadEmpleadosLicencia)
        Me.Controls.Add(Me.lblCabeceraEmpleados)
        Me.Controls.Add(Me.dgvIntegrarEmpleados)
        Me.Controls.Add(Me.ToolStripMasivoEmpleados)
        Me.Controls.Add(Me.ComboBox_TerminalesMovil)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmMovilIntegracionMasiva"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Integración de empleados a la terminal móvil."
        Me.ToolStripMasivoEmpleados.ResumeLayout(False)
        Me.ToolStripMasivoEmpleados.PerformLayout()
        CType(Me.dgvIntegrarEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox_TerminalesMovil As ComboBox
    Friend WithEvents ToolStripMasivoEmpleados As ToolStrip
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbSeleccionarTodos As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents lblCabeceraEmpleados As Label
    Friend WithEvents dgvIntegrarEmpleados As DataGridView
    Friend WithEvents LblCantidadEmpleadosLicencia As Label
    Friend WithEvents LblEtiquetaCantidadEmpleadosLicencia As Label
    Friend WithEvents lblHorarioPredeterminado As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
End Class
End Namespace
