Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActivacionMasivaDeEmpleados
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
        Me.ToolStripActivaMasivo = New System.Windows.Forms.ToolStrip()
        Me.tsbActivar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCabeceraInactivacionEmpleados = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgvActivarEmpleados = New System.Windows.Forms.DataGridView()
        Me.StatusActivacionMasiva = New System.Windows.Forms.StatusStrip()
        Me.tsslEtiquetaNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblCantidadEmpleadosLicencia = New System.Windows.Forms.Label()
        Me.ToolStripActivaMasivo.SuspendLayout()
        CType(Me.dgvActivarEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusActivacionMasiva.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripActivaMasivo
        '
        Me.ToolStripActivaMasivo.AllowMerge = False
        Me.ToolStripActivaMasivo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripActivaMasivo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripActivaMasivo.CanOverflow = False
        Me.ToolStripActivaMasivo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripActivaMasivo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbActivar, Me.ToolStripSeparator1, Me.tsbSeleccionarTodos, Me.ToolStripSeparator2, Me.tsbAyuda})
        Me.ToolStripActivaMasivo.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripActivaMasivo.Name = "ToolStripActivaMasivo"
        Me.ToolStripActivaMasivo.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripActivaMasivo.Size = New System.Drawing.Size(841, 25)
        Me.ToolStripActivaMasivo.Stretch = True
        Me.ToolStripActivaMasivo.TabIndex = 0
        '
        'tsbActivar
        '
        Me.tsbActivar.Image = My.Resources.Resources.group_add
        Me.tsbActivar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbActivar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbActivar.Name = "tsbActivar"
        Me.tsbActivar.Size = New System.Drawing.Size(64, 22)
        Me.tsbActivar.Text = "Activar"
        Me.tsbActivar.ToolTipText = "Activa los empleados indicados"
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
        Me.tsbSeleccionarTodos.ToolTipText = "Selecciona todos los empleados"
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
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Criterios para activar empleados"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCabeceraInactivacionEmpleados
        '
        Me.lblCabeceraInactivacionEmpleados.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCabeceraInactivacionEmpleados.ForeColor = System.Drawing.Color.Black
        Me.lblCabeceraInactivacionEmpleados.Location = New System.Drawing.Point(273, 34)
        Me.lblCabeceraInactivacionEmpleados.Name = "lblCabeceraInactivacionEmpleados"
        Me.lblCabeceraInactivacionEmpleados.Size = New System.Drawing.Size(558, 17)
        Me.lblCabeceraInactivacionEmpleados.TabIndex = 4
        Me.lblCabeceraInactivacionEmpleados.Text = "Elenco de empleados inactivos"
        Me.lblCabeceraInactivacionEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(249, 46)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Se ejecuta el proceso si el empleado tiene invertida la casilla de activar en la " & _
            "pestaña de datos del empleado"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(10, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(249, 46)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "El proceso no tomará en cuenta empleados que se encuentren en estado inactivo, po" & _
            "r pendiente de asignar datos laborales, o incapacitados"
        '
        'dgvActivarEmpleados
        '
        Me.dgvActivarEmpleados.AllowUserToAddRows = False
        Me.dgvActivarEmpleados.AllowUserToDeleteRows = False
        Me.dgvActivarEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dgvActivarEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvActivarEmpleados.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvActivarEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvActivarEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvActivarEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvActivarEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvActivarEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvActivarEmpleados.ColumnHeadersHeight = 17
        Me.dgvActivarEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvActivarEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvActivarEmpleados.EnableHeadersVisualStyles = False
        Me.dgvActivarEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvActivarEmpleados.Location = New System.Drawing.Point(273, 52)
        Me.dgvActivarEmpleados.Name = "dgvActivarEmpleados"
        Me.dgvActivarEmpleados.ReadOnly = True
        Me.dgvActivarEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvActivarEmpleados.RowHeadersVisible = False
        Me.dgvActivarEmpleados.RowHeadersWidth = 20
        Me.dgvActivarEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        Me.dgvActivarEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvActivarEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvActivarEmpleados.ShowCellToolTips = False
        Me.dgvActivarEmpleados.Size = New System.Drawing.Size(558, 431)
        Me.dgvActivarEmpleados.StandardTab = True
        Me.dgvActivarEmpleados.TabIndex = 7
        '
        'StatusActivacionMasiva
        '
        Me.StatusActivacionMasiva.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusActivacionMasiva.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslEtiquetaNumeroDeRegistros, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel1, Me.tsslMensaje})
        Me.StatusActivacionMasiva.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusActivacionMasiva.Location = New System.Drawing.Point(0, 493)
        Me.StatusActivacionMasiva.Name = "StatusActivacionMasiva"
        Me.StatusActivacionMasiva.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusActivacionMasiva.Size = New System.Drawing.Size(841, 20)
        Me.StatusActivacionMasiva.SizingGrip = False
        Me.StatusActivacionMasiva.TabIndex = 8
        Me.StatusActivacionMasiva.Text = "StatusStrip1"
        '
        'tsslEtiquetaNumeroDeRegistros
        '
        Me.tsslEtiquetaNumeroDeRegistros.Name = "tsslEtiquetaNumeroDeRegistros"
        Me.tsslEtiquetaNumeroDeRegistros.Size = New System.Drawing.Size(68, 15)
        Me.tsslEtiquetaNumeroDeRegistros.Text = "Registros : "
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(10, 15)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel1.Text = "-"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = "..."
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(10, 363)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(259, 46)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Número máximo de empleados permitidos según la licencia de TEMPO"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCantidadEmpleadosLicencia
        '
        Me.lblCantidadEmpleadosLicencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidadEmpleadosLicencia.ForeColor = System.Drawing.Color.Blue
        Me.lblCantidadEmpleadosLicencia.Location = New System.Drawing.Point(10, 414)
        Me.lblCantidadEmpleadosLicencia.Name = "lblCantidadEmpleadosLicencia"
        Me.lblCantidadEmpleadosLicencia.Size = New System.Drawing.Size(249, 35)
        Me.lblCantidadEmpleadosLicencia.TabIndex = 12
        Me.lblCantidadEmpleadosLicencia.Text = "50"
        Me.lblCantidadEmpleadosLicencia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmActivacionMasivaDeEmpleados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(841, 513)
        Me.Controls.Add(Me.lblCantidadEmpleadosLicencia)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.StatusActivacionMasiva)
        Me.Controls.Add(Me.dgvActivarEmpleados)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblCabeceraInactivacionEmpleados)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStripActivaMasivo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmActivacionMasivaDeEmpleados"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activación Masiva de Empleados"
        Me.ToolStripActivaMasivo.ResumeLayout(False)
        Me.ToolStripActivaMasivo.PerformLayout()
        CType(Me.dgvActivarEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusActivacionMasiva.ResumeLayout(False)
        Me.StatusActivacionMasiva.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripActivaMasivo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbActivar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSeleccionarTodos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCabeceraInactivacionEmpleados As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvActivarEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents StatusActivacionMasiva As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslEtiquetaNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblCantidadEmpleadosLicencia As System.Windows.Forms.Label
End Class
End Namespace
