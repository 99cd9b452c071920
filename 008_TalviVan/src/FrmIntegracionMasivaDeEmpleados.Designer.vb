Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIntegracionMasivaDeEmpleados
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
        Me.ToolStripIntegracion = New System.Windows.Forms.ToolStrip()
        Me.tsbIntegrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlDatos = New System.Windows.Forms.Panel()
        Me.lblHorario = New System.Windows.Forms.Label()
        Me.cmbHorarioEmpleado = New System.Windows.Forms.ComboBox()
        Me.lblLicencias = New System.Windows.Forms.Label()
        Me.LblCantidadEmpleadosLicencia = New System.Windows.Forms.Label()
        Me.lblIntegracionRealizada = New System.Windows.Forms.Label()
        Me.dgvIntegrarEmpleados = New System.Windows.Forms.DataGridView()
        Me.StatusStripIntegracion = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripIntegracion.SuspendLayout()
        Me.pnlDatos.SuspendLayout()
        CType(Me.dgvIntegrarEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStripIntegracion.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripIntegracion
        '
        Me.ToolStripIntegracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripIntegracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripIntegracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbIntegrar, Me.ToolStripSeparator1, Me.tsbSeleccionarTodos, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripIntegracion.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripIntegracion.Name = "ToolStripIntegracion"
        Me.ToolStripIntegracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripIntegracion.Size = New System.Drawing.Size(984, 25)
        Me.ToolStripIntegracion.TabIndex = 0
        '
        'tsbIntegrar
        '
        Me.tsbIntegrar.Name = "tsbIntegrar"
        Me.tsbIntegrar.Size = New System.Drawing.Size(68, 22)
        Me.tsbIntegrar.Text = "Integrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSeleccionarTodos
        '
        Me.tsbSeleccionarTodos.Name = "tsbSeleccionarTodos"
        Me.tsbSeleccionarTodos.Size = New System.Drawing.Size(115, 22)
        Me.tsbSeleccionarTodos.Text = "Seleccionar todos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        '
        'pnlDatos
        '
        Me.pnlDatos.Controls.Add(Me.lblHorario)
        Me.pnlDatos.Controls.Add(Me.cmbHorarioEmpleado)
        Me.pnlDatos.Controls.Add(Me.lblLicencias)
        Me.pnlDatos.Controls.Add(Me.LblCantidadEmpleadosLicencia)
        Me.pnlDatos.Controls.Add(Me.lblIntegracionRealizada)
        Me.pnlDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDatos.Location = New System.Drawing.Point(0, 25)
        Me.pnlDatos.Name = "pnlDatos"
        Me.pnlDatos.Size = New System.Drawing.Size(984, 36)
        Me.pnlDatos.TabIndex = 1
        '
        'lblHorario
        '
        Me.lblHorario.AutoSize = True
        Me.lblHorario.Location = New System.Drawing.Point(12, 11)
        Me.lblHorario.Name = "lblHorario"
        Me.lblHorario.Size = New System.Drawing.Size(99, 13)
        Me.lblHorario.TabIndex = 0
        Me.lblHorario.Text = "Horario a asignar:"
        '
        'cmbHorarioEmpleado
        '
        Me.cmbHorarioEmpleado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHorarioEmpleado.Location = New System.Drawing.Point(117, 7)
        Me.cmbHorarioEmpleado.Name = "cmbHorarioEmpleado"
        Me.cmbHorarioEmpleado.Size = New System.Drawing.Size(280, 21)
        Me.cmbHorarioEmpleado.Sorted = True
        Me.cmbHorarioEmpleado.TabIndex = 1
        '
        'lblLicencias
        '
        Me.lblLicencias.AutoSize = True
        Me.lblLicencias.Location = New System.Drawing.Point(415, 11)
        Me.lblLicencias.Name = "lblLicencias"
        Me.lblLicencias.Size = New System.Drawing.Size(116, 13)
        Me.lblLicencias.TabIndex = 2
        Me.lblLicencias.Text = "Licencias disponibles:"
        '
        'LblCantidadEmpleadosLicencia
        '
        Me.LblCantidadEmpleadosLicencia.AutoSize = True
        Me.LblCantidadEmpleadosLicencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCantidadEmpleadosLicencia.Location = New System.Drawing.Point(537, 11)
        Me.LblCantidadEmpleadosLicencia.Name = "LblCantidadEmpleadosLicencia"
        Me.LblCantidadEmpleadosLicencia.Size = New System.Drawing.Size(14, 13)
        Me.LblCantidadEmpleadosLicencia.TabIndex = 3
        Me.LblCantidadEmpleadosLicencia.Text = "0"
        '
        'lblIntegracionRealizada
        '
        Me.lblIntegracionRealizada.AutoSize = True
        Me.lblIntegracionRealizada.ForeColor = System.Drawing.Color.Blue
        Me.lblIntegracionRealizada.Location = New System.Drawing.Point(620, 11)
        Me.lblIntegracionRealizada.Name = "lblIntegracionRealizada"
        Me.lblIntegracionRealizada.Size = New System.Drawing.Size(0, 13)
        Me.lblIntegracionRealizada.TabIndex = 4
        '
        'dgvIntegrarEmpleados
        '
        Me.dgvIntegrarEmpleados.AllowUserToAddRows = False
        Me.dgvIntegrarEmpleados.AllowUserToDeleteRows = False
        Me.dgvIntegrarEmpleados.AllowUserToResizeRows = False
        Me.dgvIntegrarEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvIntegrarEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIntegrarEmpleados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvIntegrarEmpleados.Location = New System.Drawing.Point(0, 61)
        Me.dgvIntegrarEmpleados.Name = "dgvIntegrarEmpleados"
        Me.dgvIntegrarEmpleados.ReadOnly = True
        Me.dgvIntegrarEmpleados.RowHeadersVisible = False
        Me.dgvIntegrarEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIntegrarEmpleados.Size = New System.Drawing.Size(984, 478)
        Me.dgvIntegrarEmpleados.TabIndex = 2
        '
        'StatusStripIntegracion
        '
        Me.StatusStripIntegracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripIntegracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros})
        Me.StatusStripIntegracion.Location = New System.Drawing.Point(0, 539)
        Me.StatusStripIntegracion.Name = "StatusStripIntegracion"
        Me.StatusStripIntegracion.Size = New System.Drawing.Size(984, 22)
        Me.StatusStripIntegracion.SizingGrip = False
        Me.StatusStripIntegracion.TabIndex = 3
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(133, 17)
        Me.ToolStripStatusLabel1.Text = "Empleados por integrar:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(13, 17)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'FrmIntegracionMasivaDeEmpleados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.dgvIntegrarEmpleados)
        Me.Controls.Add(Me.pnlDatos)
        Me.Controls.Add(Me.StatusStripIntegracion)
        Me.Controls.Add(Me.ToolStripIntegracion)
        Me.MinimizeBox = False
        Me.Name = "FrmIntegracionMasivaDeEmpleados"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Integración masiva de empleados"
        Me.ToolStripIntegracion.ResumeLayout(False)
        Me.ToolStripIntegracion.PerformLayout()
        Me.pnlDatos.ResumeLayout(False)
        Me.pnlDatos.PerformLayout()
        CType(Me.dgvIntegrarEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStripIntegracion.ResumeLayout(False)
        Me.StatusStripIntegracion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripIntegracion As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbIntegrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSeleccionarTodos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlDatos As System.Windows.Forms.Panel
    Friend WithEvents lblHorario As System.Windows.Forms.Label
    Friend WithEvents cmbHorarioEmpleado As System.Windows.Forms.ComboBox
    Friend WithEvents lblLicencias As System.Windows.Forms.Label
    Friend WithEvents LblCantidadEmpleadosLicencia As System.Windows.Forms.Label
    Friend WithEvents lblIntegracionRealizada As System.Windows.Forms.Label
    Friend WithEvents dgvIntegrarEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStripIntegracion As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
