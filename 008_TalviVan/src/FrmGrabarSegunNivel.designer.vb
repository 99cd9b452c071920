Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGrabarSegunNivel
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lblEmpleado = New System.Windows.Forms.Label()
        Me.rbTodosLosEmpleados = New System.Windows.Forms.RadioButton()
        Me.rbEmpleadoActual = New System.Windows.Forms.RadioButton()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.ssBarraDeEstado = New System.Windows.Forms.StatusStrip()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvSeleccionarTurnos = New System.Windows.Forms.DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnVerProyeccionAntesGrabar = New System.Windows.Forms.Button()
        Me.Button_SeleccionarTodo = New System.Windows.Forms.Button()
        Me.GroupBox7.SuspendLayout()
        Me.ssBarraDeEstado.SuspendLayout()
        CType(Me.dgvSeleccionarTurnos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lblEmpleado)
        Me.GroupBox7.Controls.Add(Me.rbTodosLosEmpleados)
        Me.GroupBox7.Controls.Add(Me.rbEmpleadoActual)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(12, 17)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(437, 113)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Tipo de Grabación"
        '
        'lblEmpleado
        '
        Me.lblEmpleado.Location = New System.Drawing.Point(48, 54)
        Me.lblEmpleado.Name = "lblEmpleado"
        Me.lblEmpleado.Size = New System.Drawing.Size(372, 13)
        Me.lblEmpleado.TabIndex = 3
        Me.lblEmpleado.Text = "Empleado: Luis Ramírez Ortega"
        '
        'rbTodosLosEmpleados
        '
        Me.rbTodosLosEmpleados.AutoSize = True
        Me.rbTodosLosEmpleados.ForeColor = System.Drawing.Color.Blue
        Me.rbTodosLosEmpleados.Location = New System.Drawing.Point(16, 76)
        Me.rbTodosLosEmpleados.Name = "rbTodosLosEmpleados"
        Me.rbTodosLosEmpleados.Size = New System.Drawing.Size(125, 17)
        Me.rbTodosLosEmpleados.TabIndex = 2
        Me.rbTodosLosEmpleados.TabStop = True
        Me.rbTodosLosEmpleados.Text = "Todos los Empleados"
        Me.rbTodosLosEmpleados.UseVisualStyleBackColor = True
        '
        'rbEmpleadoActual
        '
        Me.rbEmpleadoActual.AutoSize = True
        Me.rbEmpleadoActual.ForeColor = System.Drawing.Color.Blue
        Me.rbEmpleadoActual.Location = New System.Drawing.Point(16, 29)
        Me.rbEmpleadoActual.Name = "rbEmpleadoActual"
        Me.rbEmpleadoActual.Size = New System.Drawing.Size(141, 17)
        Me.rbEmpleadoActual.TabIndex = 0
        Me.rbEmpleadoActual.TabStop = True
        Me.rbEmpleadoActual.Text = "Solo el empleado actual"
        Me.rbEmpleadoActual.UseVisualStyleBackColor = True
        '
        'btnGrabar
        '
        Me.btnGrabar.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnGrabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabar.Image = My.Resources.Resources.disk
        Me.btnGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGrabar.Location = New System.Drawing.Point(369, 422)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(77, 23)
        Me.btnGrabar.TabIndex = 3
        Me.btnGrabar.Text = "     &Grabar"
        Me.btnGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGrabar.UseVisualStyleBackColor = False
        '
        'btnCancelar
        '
        Me.btnCancelar.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(276, 422)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(77, 23)
        Me.btnCancelar.TabIndex = 4
        Me.btnCancelar.Text = "     &Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'ssBarraDeEstado
        '
        Me.ssBarraDeEstado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ssBarraDeEstado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        Me.ssBarraDeEstado.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ssBarraDeEstado.Location = New System.Drawing.Point(0, 448)
        Me.ssBarraDeEstado.Name = "ssBarraDeEstado"
        Me.ssBarraDeEstado.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ssBarraDeEstado.Size = New System.Drawing.Size(461, 20)
        Me.ssBarraDeEstado.SizingGrip = False
        Me.ssBarraDeEstado.TabIndex = 8
        Me.ssBarraDeEstado.Text = "StatusStrip1"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(209, 15)
        Me.tsslMensaje.Text = "©TEMPO  ® 1995-2009 Derechos Reservados."
        '
        'dgvSeleccionarTurnos
        '
        Me.dgvSeleccionarTurnos.AccessibleDescription = "import"
        Me.dgvSeleccionarTurnos.AllowUserToAddRows = False
        Me.dgvSeleccionarTurnos.AllowUserToDeleteRows = False
        Me.dgvSeleccionarTurnos.AllowUserToOrderColumns = True
        Me.dgvSeleccionarTurnos.AllowUserToResizeColumns = False
        Me.dgvSeleccionarTurnos.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
        Me.dgvSeleccionarTurnos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvSeleccionarTurnos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvSeleccionarTurnos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvSeleccionarTurnos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvSeleccionarTurnos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSeleccionarTurnos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSeleccionarTurnos.ColumnHeadersHeight = 19
        Me.dgvSeleccionarTurnos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSeleccionarTurnos.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSeleccionarTurnos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSeleccionarTurnos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvSeleccionarTurnos.EnableHeadersVisualStyles = False
        Me.dgvSeleccionarTurnos.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvSeleccionarTurnos.Location = New System.Drawing.Point(16, 42)
        Me.dgvSeleccionarTurnos.Name = "dgvSeleccionarTurnos"
        Me.dgvSeleccionarTurnos.ReadOnly = True
        Me.dgvSeleccionarTurnos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSeleccionarTurnos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSeleccionarTurnos.RowHeadersVisible = False
        Me.dgvSeleccionarTurnos.RowHeadersWidth = 20
        Me.dgvSeleccionarTurnos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvSeleccionarTurnos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvSeleccionarTurnos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvSeleccionarTurnos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvSeleccionarTurnos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvSeleccionarTurnos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvSeleccionarTurnos.RowTemplate.Height = 20
        Me.dgvSeleccionarTurnos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvSeleccionarTurnos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSeleccionarTurnos.Size = New System.Drawing.Size(404, 185)
        Me.dgvSeleccionarTurnos.StandardTab = True
        Me.dgvSeleccionarTurnos.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 14)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Fecha"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(78, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 14)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Nombre"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(238, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(182, 14)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Día de Descanso"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_SeleccionarTodo)
        Me.GroupBox1.Controls.Add(Me.dgvSeleccionarTurnos)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 136)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(437, 267)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "A partir del día seleccionado"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(9, 406)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(404, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Sólo se actualizará la información del (los) empleados(s) seleccionado(s)."
        '
        'btnVerProyeccionAntesGrabar
        '
        Me.btnVerProyeccionAntesGrabar.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnVerProyeccionAntesGrabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnVerProyeccionAntesGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerProyeccionAntesGrabar.Image = My.Resources.Resources.eye
        Me.btnVerProyeccionAntesGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVerProyeccionAntesGrabar.Location = New System.Drawing.Point(9, 422)
        Me.btnVerProyeccionAntesGrabar.Name = "btnVerProyeccionAntesGrabar"
        Me.btnVerProyeccionAntesGrabar.Size = New System.Drawing.Size(157, 23)
        Me.btnVerProyeccionAntesGrabar.TabIndex = 5
        Me.btnVerProyeccionAntesGrabar.Text = "     &Ver proyección"
        Me.btnVerProyeccionAntesGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVerProyeccionAntesGrabar.UseVisualStyleBackColor = False
        '
        'Button_SeleccionarTodo
        '
        Me.Button_SeleccionarTodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_SeleccionarTodo.Image = My.Resources.Resources.lightning
        Me.Button_SeleccionarTodo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_SeleccionarTodo.Location = New System.Drawing.Point(284, 233)
        Me.Button_SeleccionarTodo.Name = "Button_SeleccionarTodo"
        Me.Button_SeleccionarTodo.Size = New System.Drawing.Size(136, 23)
        Me.Button_SeleccionarTodo.TabIndex = 20
        Me.Button_SeleccionarTodo.Text = "Seleccionar todo"
        Me.Button_SeleccionarTodo.UseVisualStyleBackColor = True
        '
        'FrmGrabarSegunNivel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(461, 468)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnVerProyeccionAntesGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ssBarraDeEstado)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.GroupBox7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGrabarSegunNivel"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Grabar según Nivel de Tiempo Extra"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ssBarraDeEstado.ResumeLayout(False)
        Me.ssBarraDeEstado.PerformLayout()
        CType(Me.dgvSeleccionarTurnos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents ssBarraDeEstado As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgvSeleccionarTurnos As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTodosLosEmpleados As System.Windows.Forms.RadioButton
    Friend WithEvents rbEmpleadoActual As System.Windows.Forms.RadioButton
    Friend WithEvents lblEmpleado As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnVerProyeccionAntesGrabar As System.Windows.Forms.Button
    Friend WithEvents Button_SeleccionarTodo As System.Windows.Forms.Button
End Class
End Namespace
