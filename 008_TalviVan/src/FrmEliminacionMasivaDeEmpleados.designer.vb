Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEliminacionMasivaDeEmpleados
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components Is Nothing = False Then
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
Me.ToolStripEliminaMasivo = New System.Windows.Forms.ToolStrip()
Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
Me.tsbSeleccionarTodos = New System.Windows.Forms.ToolStripButton()
Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
Me.Label1 = New System.Windows.Forms.Label()
Me.lblCabeceraInactivacionEmpleados = New System.Windows.Forms.Label()
Me.Label3 = New System.Windows.Forms.Label()
Me.Label4 = New System.Windows.Forms.Label()
Me.dgvEliminarEmpleados = New System.Windows.Forms.DataGridView()
Me.Label8 = New System.Windows.Forms.Label()
Me.lblCantidadEmpleadosLicencia = New System.Windows.Forms.Label()
Me.StatusEliminacionMasiva = New System.Windows.Forms.StatusStrip()
Me.tsslEtiquetaNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
Me.ToolStripEliminaMasivo.SuspendLayout()
CType(Me.dgvEliminarEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
Me.StatusEliminacionMasiva.SuspendLayout()
Me.SuspendLayout()
'
'ToolStripEliminaMasivo
'
Me.ToolStripEliminaMasivo.AllowMerge = False
Me.ToolStripEliminaMasivo.BackColor = System.Drawing.Color.LightSteelBlue
Me.ToolStripEliminaMasivo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
Me.ToolStripEliminaMasivo.CanOverflow = False
Me.ToolStripEliminaMasivo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
Me.ToolStripEliminaMasivo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEliminar, Me.ToolStripSeparator1, Me.tsbSeleccionarTodos, Me.ToolStripSeparator2, Me.tsbAyuda})
Me.ToolStripEliminaMasivo.Location = New System.Drawing.Point(0, 0)
Me.ToolStripEliminaMasivo.Name = "ToolStripEliminaMasivo"
Me.ToolStripEliminaMasivo.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
Me.ToolStripEliminaMasivo.Size = New System.Drawing.Size(841, 25)
Me.ToolStripEliminaMasivo.Stretch = True
Me.ToolStripEliminaMasivo.TabIndex = 0
'
'tsbEliminar
'
Me.tsbEliminar.Image = My.Resources.Resources.delete
Me.tsbEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Black
Me.tsbEliminar.Name = "tsbEliminar"
Me.tsbEliminar.Size = New System.Drawing.Size(70, 22)
Me.tsbEliminar.Text = "Eliminar"
Me.tsbEliminar.ToolTipText = "Elimina a los empleados seleccionados."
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
Me.tsbSeleccionarTodos.Text = "Seleccionar Todos"
Me.tsbSeleccionarTodos.ToolTipText = "Selecciona a todos los empleados."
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
Me.tsbAyuda.ToolTipText = "Mostrar la ayuda de la ventana."
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
Me.Label1.ForeColor = System.Drawing.Color.Black
Me.Label1.Location = New System.Drawing.Point(10, 34)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(249, 17)
Me.Label1.TabIndex = 2
Me.Label1.Text = "SELECCIONADOS"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'lblCabeceraInactivacionEmpleados
'
Me.lblCabeceraInactivacionEmpleados.BackColor = System.Drawing.Color.LightSteelBlue
Me.lblCabeceraInactivacionEmpleados.ForeColor = System.Drawing.Color.Black
Me.lblCabeceraInactivacionEmpleados.Location = New System.Drawing.Point(273, 34)
Me.lblCabeceraInactivacionEmpleados.Name = "lblCabeceraInactivacionEmpleados"
Me.lblCabeceraInactivacionEmpleados.Size = New System.Drawing.Size(558, 17)
Me.lblCabeceraInactivacionEmpleados.TabIndex = 3
Me.lblCabeceraInactivacionEmpleados.Text = "LISTADO DE EMPLEADOS ACTIVOS EN ESTE MOMENTO"
Me.lblCabeceraInactivacionEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'Label3
'
Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label3.ForeColor = System.Drawing.Color.Black
Me.Label3.Location = New System.Drawing.Point(10, 70)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(249, 46)
Me.Label3.TabIndex = 4
Me.Label3.Text = "Sólo se eliminarán los empleados que usted seleccione en la tabla ""Listado de empl" & _
    "eados""."
'
'Label4
'
Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label4.ForeColor = System.Drawing.Color.Black
Me.Label4.Location = New System.Drawing.Point(10, 116)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(249, 46)
Me.Label4.TabIndex = 5
Me.Label4.Text = "Seleccione los empleados que desea eliminar."
'
'dgvEliminarEmpleados
'
Me.dgvEliminarEmpleados.AllowUserToAddRows = False
Me.dgvEliminarEmpleados.AllowUserToDeleteRows = False
Me.dgvEliminarEmpleados.AllowUserToResizeRows = False
DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
Me.dgvEliminarEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
Me.dgvEliminarEmpleados.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
Me.dgvEliminarEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
Me.dgvEliminarEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.dgvEliminarEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
Me.dgvEliminarEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvEliminarEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
Me.dgvEliminarEmpleados.ColumnHeadersHeight = 17
Me.dgvEliminarEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.dgvEliminarEmpleados.DefaultCellStyle = DataGridViewCellStyle3
Me.dgvEliminarEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
Me.dgvEliminarEmpleados.EnableHeadersVisualStyles = False
Me.dgvEliminarEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
Me.dgvEliminarEmpleados.Location = New System.Drawing.Point(273, 52)
Me.dgvEliminarEmpleados.Name = "dgvEliminarEmpleados"
Me.dgvEliminarEmpleados.ReadOnly = True
Me.dgvEliminarEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvEliminarEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
Me.dgvEliminarEmpleados.RowHeadersVisible = False
Me.dgvEliminarEmpleados.RowHeadersWidth = 20
Me.dgvEliminarEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
DataGridViewCellStyle5.BackColor = System.Drawing.Color.Lavender
DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
Me.dgvEliminarEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle5
Me.dgvEliminarEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.dgvEliminarEmpleados.ShowCellToolTips = False
Me.dgvEliminarEmpleados.Size = New System.Drawing.Size(558, 431)
Me.dgvEliminarEmpleados.StandardTab = True
Me.dgvEliminarEmpleados.TabIndex = 6
'
'Label8
'
Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label8.ForeColor = System.Drawing.Color.Blue
Me.Label8.Location = New System.Drawing.Point(10, 363)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(259, 46)
Me.Label8.TabIndex = 10
Me.Label8.Text = "El total de empleados activos en TalviVan es:"
Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'lblCantidadEmpleadosLicencia
'
Me.lblCantidadEmpleadosLicencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblCantidadEmpleadosLicencia.ForeColor = System.Drawing.Color.Blue
Me.lblCantidadEmpleadosLicencia.Location = New System.Drawing.Point(10, 414)
Me.lblCantidadEmpleadosLicencia.Name = "lblCantidadEmpleadosLicencia"
Me.lblCantidadEmpleadosLicencia.Size = New System.Drawing.Size(249, 35)
Me.lblCantidadEmpleadosLicencia.TabIndex = 11
Me.lblCantidadEmpleadosLicencia.Text = "##"
Me.lblCantidadEmpleadosLicencia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'StatusEliminacionMasiva
'
Me.StatusEliminacionMasiva.BackColor = System.Drawing.Color.LightSteelBlue
Me.StatusEliminacionMasiva.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslEtiquetaNumeroDeRegistros, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel1, Me.tsslMensaje})
Me.StatusEliminacionMasiva.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
Me.StatusEliminacionMasiva.Location = New System.Drawing.Point(0, 493)
Me.StatusEliminacionMasiva.Name = "StatusEliminacionMasiva"
Me.StatusEliminacionMasiva.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
Me.StatusEliminacionMasiva.Size = New System.Drawing.Size(841, 20)
Me.StatusEliminacionMasiva.SizingGrip = False
Me.StatusEliminacionMasiva.TabIndex = 12
Me.StatusEliminacionMasiva.Text = "StatusEliminacionMasiva"
'
'tsslEtiquetaNumeroDeRegistros
'
Me.tsslEtiquetaNumeroDeRegistros.Name = "tsslEtiquetaNumeroDeRegistros"
Me.tsslEtiquetaNumeroDeRegistros.Size = New System.Drawing.Size(68, 15)
Me.tsslEtiquetaNumeroDeRegistros.Text = "Nro.Registros"
'
'tsslNumeroDeRegistros
'
Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(10, 15)
Me.tsslNumeroDeRegistros.Text = "#"
'
'ToolStripStatusLabel1
'
Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 15)
Me.ToolStripStatusLabel1.Text = "#"
'
'tsslMensaje
'
Me.tsslMensaje.Name = "tsslMensaje"
Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
Me.tsslMensaje.Text = "##"
'
'FrmEliminacionMasivaDeEmpleados
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.Color.White
Me.ClientSize = New System.Drawing.Size(841, 513)
Me.Controls.Add(Me.StatusEliminacionMasiva)
Me.Controls.Add(Me.lblCantidadEmpleadosLicencia)
Me.Controls.Add(Me.Label8)
Me.Controls.Add(Me.dgvEliminarEmpleados)
Me.Controls.Add(Me.Label4)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.lblCabeceraInactivacionEmpleados)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.ToolStripEliminaMasivo)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.KeyPreview = True
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "FrmEliminacionMasivaDeEmpleados"
Me.ShowIcon = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Eliminar Empleados."
Me.ToolStripEliminaMasivo.ResumeLayout(False)
Me.ToolStripEliminaMasivo.PerformLayout()
CType(Me.dgvEliminarEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
Me.StatusEliminacionMasiva.ResumeLayout(False)
Me.StatusEliminacionMasiva.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents ToolStripEliminaMasivo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSeleccionarTodos As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCabeceraInactivacionEmpleados As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvEliminarEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblCantidadEmpleadosLicencia As System.Windows.Forms.Label
    Friend WithEvents StatusEliminacionMasiva As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslEtiquetaNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
