Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFiltraEmpleados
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
        Me.tsCampos = New System.Windows.Forms.ToolStrip()
        Me.tsbTipoPeriodo = New System.Windows.Forms.ToolStripButton()
        Me.tsbArea = New System.Windows.Forms.ToolStripButton()
        Me.tsbCentroCosto = New System.Windows.Forms.ToolStripButton()
        Me.tsbDepartamento = New System.Windows.Forms.ToolStripButton()
        Me.tsbPuesto = New System.Windows.Forms.ToolStripButton()
        Me.tsbTipoEmpleado = New System.Windows.Forms.ToolStripButton()
        Me.tsbTiposDeHorario = New System.Windows.Forms.ToolStripButton()
        Me.tsbHorario = New System.Windows.Forms.ToolStripButton()
        Me.tsbEstado = New System.Windows.Forms.ToolStripButton()
        Me.lstValores = New System.Windows.Forms.ListBox()
        Me.tsAcciones = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSinFiltro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ssFiltro = New System.Windows.Forms.StatusStrip()
        Me.tsslFiltro = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsCampos.SuspendLayout()
        Me.tsAcciones.SuspendLayout()
        Me.ssFiltro.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsCampos
        '
        Me.tsCampos.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCampos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbTipoPeriodo, Me.tsbArea, Me.tsbCentroCosto, Me.tsbDepartamento, Me.tsbPuesto, Me.tsbTipoEmpleado, Me.tsbTiposDeHorario, Me.tsbHorario, Me.tsbEstado})
        Me.tsCampos.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tsCampos.Location = New System.Drawing.Point(0, 0)
        Me.tsCampos.Name = "tsCampos"
        Me.tsCampos.Size = New System.Drawing.Size(564, 50)
        Me.tsCampos.TabIndex = 0
        '
        'tsbTipoPeriodo
        '
        Me.tsbTipoPeriodo.Name = "tsbTipoPeriodo"
        Me.tsbTipoPeriodo.Size = New System.Drawing.Size(115, 22)
        Me.tsbTipoPeriodo.Tag = "TipoPeriodo"
        Me.tsbTipoPeriodo.Text = "Tipo de periodo"
        '
        'tsbArea
        '
        Me.tsbArea.Name = "tsbArea"
        Me.tsbArea.Size = New System.Drawing.Size(38, 22)
        Me.tsbArea.Tag = "Area"
        Me.tsbArea.Text = "Área"
        '
        'tsbCentroCosto
        '
        Me.tsbCentroCosto.Name = "tsbCentroCosto"
        Me.tsbCentroCosto.Size = New System.Drawing.Size(115, 22)
        Me.tsbCentroCosto.Tag = "CentroCosto"
        Me.tsbCentroCosto.Text = "Centro de costo"
        '
        'tsbDepartamento
        '
        Me.tsbDepartamento.Name = "tsbDepartamento"
        Me.tsbDepartamento.Size = New System.Drawing.Size(94, 22)
        Me.tsbDepartamento.Tag = "Departamento"
        Me.tsbDepartamento.Text = "Departamento"
        '
        'tsbPuesto
        '
        Me.tsbPuesto.Name = "tsbPuesto"
        Me.tsbPuesto.Size = New System.Drawing.Size(52, 22)
        Me.tsbPuesto.Tag = "Puesto"
        Me.tsbPuesto.Text = "Puesto"
        '
        'tsbTipoEmpleado
        '
        Me.tsbTipoEmpleado.Name = "tsbTipoEmpleado"
        Me.tsbTipoEmpleado.Size = New System.Drawing.Size(122, 22)
        Me.tsbTipoEmpleado.Tag = "TipoEmpleado"
        Me.tsbTipoEmpleado.Text = "Tipo de empleado"
        '
        'tsbTiposDeHorario
        '
        Me.tsbTiposDeHorario.Name = "tsbTiposDeHorario"
        Me.tsbTiposDeHorario.Size = New System.Drawing.Size(122, 22)
        Me.tsbTiposDeHorario.Tag = "TipoHorario"
        Me.tsbTiposDeHorario.Text = "Tipos de horario"
        '
        'tsbHorario
        '
        Me.tsbHorario.Name = "tsbHorario"
        Me.tsbHorario.Size = New System.Drawing.Size(59, 22)
        Me.tsbHorario.Tag = "Horario"
        Me.tsbHorario.Text = "Horario"
        '
        'tsbEstado
        '
        Me.tsbEstado.Name = "tsbEstado"
        Me.tsbEstado.Size = New System.Drawing.Size(52, 22)
        Me.tsbEstado.Tag = "Estado"
        Me.tsbEstado.Text = "Estado"
        '
        'lstValores
        '
        Me.lstValores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstValores.IntegralHeight = False
        Me.lstValores.Location = New System.Drawing.Point(0, 50)
        Me.lstValores.Name = "lstValores"
        Me.lstValores.Size = New System.Drawing.Size(564, 239)
        Me.lstValores.TabIndex = 1
        '
        'tsAcciones
        '
        Me.tsAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tsAcciones.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsAcciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptar, Me.ToolStripSeparator1, Me.tsbSinFiltro, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.tsAcciones.Location = New System.Drawing.Point(0, 289)
        Me.tsAcciones.Name = "tsAcciones"
        Me.tsAcciones.Size = New System.Drawing.Size(564, 25)
        Me.tsAcciones.TabIndex = 2
        '
        'tsbAceptar
        '
        Me.tsbAceptar.Name = "tsbAceptar"
        Me.tsbAceptar.Size = New System.Drawing.Size(52, 22)
        Me.tsbAceptar.Text = "Aceptar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSinFiltro
        '
        Me.tsbSinFiltro.Name = "tsbSinFiltro"
        Me.tsbSinFiltro.Size = New System.Drawing.Size(58, 22)
        Me.tsbSinFiltro.Text = "Sin filtro"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(33, 22)
        Me.tsbSalir.Text = "Salir"
        '
        'ssFiltro
        '
        Me.ssFiltro.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslFiltro})
        Me.ssFiltro.Location = New System.Drawing.Point(0, 314)
        Me.ssFiltro.Name = "ssFiltro"
        Me.ssFiltro.Size = New System.Drawing.Size(564, 22)
        Me.ssFiltro.TabIndex = 3
        '
        'tsslFiltro
        '
        Me.tsslFiltro.Name = "tsslFiltro"
        Me.tsslFiltro.Size = New System.Drawing.Size(549, 17)
        Me.tsslFiltro.Spring = True
        Me.tsslFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmFiltraEmpleados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(564, 336)
        Me.Controls.Add(Me.lstValores)
        Me.Controls.Add(Me.tsAcciones)
        Me.Controls.Add(Me.ssFiltro)
        Me.Controls.Add(Me.tsCampos)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFiltraEmpleados"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FILTRO DE EMPLEADOS"
        Me.tsCampos.ResumeLayout(False)
        Me.tsCampos.PerformLayout()
        Me.tsAcciones.ResumeLayout(False)
        Me.tsAcciones.PerformLayout()
        Me.ssFiltro.ResumeLayout(False)
        Me.ssFiltro.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsCampos As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbTipoPeriodo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbArea As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCentroCosto As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDepartamento As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPuesto As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTipoEmpleado As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTiposDeHorario As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbHorario As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEstado As System.Windows.Forms.ToolStripButton
    Friend WithEvents lstValores As System.Windows.Forms.ListBox
    Friend WithEvents tsAcciones As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSinFiltro As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ssFiltro As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslFiltro As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
