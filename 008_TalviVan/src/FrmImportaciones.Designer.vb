Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportaciones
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbImportar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslPorcentaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tspbProgreso = New System.Windows.Forms.ToolStripProgressBar()
        Me.gbCatalogos = New System.Windows.Forms.GroupBox()
        Me.cmbHorarios = New System.Windows.Forms.ComboBox()
        Me.rbPeriodos = New System.Windows.Forms.RadioButton()
        Me.rbTiposPeriodos = New System.Windows.Forms.RadioButton()
        Me.rbPuestos = New System.Windows.Forms.RadioButton()
        Me.rbDepartamentos = New System.Windows.Forms.RadioButton()
        Me.rbCentroCostos = New System.Windows.Forms.RadioButton()
        Me.rbAreas = New System.Windows.Forms.RadioButton()
        Me.rbEmpleados = New System.Windows.Forms.RadioButton()
        Me.openFile = New System.Windows.Forms.OpenFileDialog()
        Me.txtRutaArchivo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSeleccionar = New System.Windows.Forms.Button()
        Me.bgwProceso = New System.ComponentModel.BackgroundWorker()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.gbCatalogos.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbImportar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(358, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbImportar
        '
        Me.tsbImportar.Image = Global.My.Resources.Resources.page_white_go
        Me.tsbImportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImportar.Name = "tsbImportar"
        Me.tsbImportar.Size = New System.Drawing.Size(73, 22)
        Me.tsbImportar.Text = "Importar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Enabled = False
        Me.tsbCancelar.Image = Global.My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 22)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslPorcentaje, Me.ToolStripStatusLabel3, Me.tspbProgreso})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 224)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(358, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(66, 17)
        Me.ToolStripStatusLabel1.Text = "Avance: "
        '
        'tsslPorcentaje
        '
        Me.tsslPorcentaje.Name = "tsslPorcentaje"
        Me.tsslPorcentaje.Size = New System.Drawing.Size(23, 17)
        Me.tsslPorcentaje.Text = "0 %"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'tspbProgreso
        '
        Me.tspbProgreso.MarqueeAnimationSpeed = 0
        Me.tspbProgreso.Name = "tspbProgreso"
        Me.tspbProgreso.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tspbProgreso.Size = New System.Drawing.Size(150, 16)
        '
        'gbCatalogos
        '
        Me.gbCatalogos.Controls.Add(Me.cmbHorarios)
        Me.gbCatalogos.Controls.Add(Me.rbPeriodos)
        Me.gbCatalogos.Controls.Add(Me.rbTiposPeriodos)
        Me.gbCatalogos.Controls.Add(Me.rbPuestos)
        Me.gbCatalogos.Controls.Add(Me.rbDepartamentos)
        Me.gbCatalogos.Controls.Add(Me.rbCentroCostos)
        Me.gbCatalogos.Controls.Add(Me.rbAreas)
        Me.gbCatalogos.Controls.Add(Me.rbEmpleados)
        Me.gbCatalogos.Location = New System.Drawing.Point(12, 87)
        Me.gbCatalogos.Name = "gbCatalogos"
        Me.gbCatalogos.Size = New System.Drawing.Size(334, 124)
        Me.gbCatalogos.TabIndex = 2
        Me.gbCatalogos.TabStop = False
        Me.gbCatalogos.Text = "Catalogos"
        '
        'cmbHorarios
        '
        Me.cmbHorarios.AccessibleDescription = "1"
        Me.cmbHorarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHorarios.FormattingEnabled = True
        Me.cmbHorarios.Location = New System.Drawing.Point(113, 18)
        Me.cmbHorarios.Name = "cmbHorarios"
        Me.cmbHorarios.Size = New System.Drawing.Size(204, 21)
        Me.cmbHorarios.TabIndex = 10
        '
        'rbPeriodos
        '
        Me.rbPeriodos.AutoSize = True
        Me.rbPeriodos.Location = New System.Drawing.Point(190, 88)
        Me.rbPeriodos.Name = "rbPeriodos"
        Me.rbPeriodos.Size = New System.Drawing.Size(66, 17)
        Me.rbPeriodos.TabIndex = 9
        Me.rbPeriodos.Text = "Periodos"
        Me.rbPeriodos.UseVisualStyleBackColor = True
        '
        'rbTiposPeriodos
        '
        Me.rbTiposPeriodos.AutoSize = True
        Me.rbTiposPeriodos.Location = New System.Drawing.Point(190, 65)
        Me.rbTiposPeriodos.Name = "rbTiposPeriodos"
        Me.rbTiposPeriodos.Size = New System.Drawing.Size(109, 17)
        Me.rbTiposPeriodos.TabIndex = 8
        Me.rbTiposPeriodos.Text = "Tipos de Periodos"
        Me.rbTiposPeriodos.UseVisualStyleBackColor = True
        '
        'rbPuestos
        '
        Me.rbPuestos.AutoSize = True
        Me.rbPuestos.Location = New System.Drawing.Point(190, 42)
        Me.rbPuestos.Name = "rbPuestos"
        Me.rbPuestos.Size = New System.Drawing.Size(63, 17)
        Me.rbPuestos.TabIndex = 7
        Me.rbPuestos.Text = "Puestos"
        Me.rbPuestos.UseVisualStyleBackColor = True
        '
        'rbDepartamentos
        '
        Me.rbDepartamentos.AutoSize = True
        Me.rbDepartamentos.Location = New System.Drawing.Point(30, 88)
        Me.rbDepartamentos.Name = "rbDepartamentos"
        Me.rbDepartamentos.Size = New System.Drawing.Size(97, 17)
        Me.rbDepartamentos.TabIndex = 6
        Me.rbDepartamentos.Text = "Departamentos"
        Me.rbDepartamentos.UseVisualStyleBackColor = True
        '
        'rbCentroCostos
        '
        Me.rbCentroCostos.AutoSize = True
        Me.rbCentroCostos.Location = New System.Drawing.Point(30, 65)
        Me.rbCentroCostos.Name = "rbCentroCostos"
        Me.rbCentroCostos.Size = New System.Drawing.Size(110, 17)
        Me.rbCentroCostos.TabIndex = 5
        Me.rbCentroCostos.Text = "Centro de Costos"
        Me.rbCentroCostos.UseVisualStyleBackColor = True
        '
        'rbAreas
        '
        Me.rbAreas.AutoSize = True
        Me.rbAreas.Location = New System.Drawing.Point(30, 42)
        Me.rbAreas.Name = "rbAreas"
        Me.rbAreas.Size = New System.Drawing.Size(52, 17)
        Me.rbAreas.TabIndex = 4
        Me.rbAreas.Text = "Áreas"
        Me.rbAreas.UseVisualStyleBackColor = True
        '
        'rbEmpleados
        '
        Me.rbEmpleados.AutoSize = True
        Me.rbEmpleados.Checked = True
        Me.rbEmpleados.Location = New System.Drawing.Point(30, 19)
        Me.rbEmpleados.Name = "rbEmpleados"
        Me.rbEmpleados.Size = New System.Drawing.Size(77, 17)
        Me.rbEmpleados.TabIndex = 3
        Me.rbEmpleados.TabStop = True
        Me.rbEmpleados.Text = "Empleados"
        Me.rbEmpleados.UseVisualStyleBackColor = True
        '
        'txtRutaArchivo
        '
        Me.txtRutaArchivo.BackColor = System.Drawing.Color.White
        Me.txtRutaArchivo.Location = New System.Drawing.Point(96, 60)
        Me.txtRutaArchivo.Name = "txtRutaArchivo"
        Me.txtRutaArchivo.ReadOnly = True
        Me.txtRutaArchivo.Size = New System.Drawing.Size(250, 20)
        Me.txtRutaArchivo.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Seleccionar un archivo:"
        '
        'btnSeleccionar
        '
        Me.btnSeleccionar.Location = New System.Drawing.Point(15, 58)
        Me.btnSeleccionar.Name = "btnSeleccionar"
        Me.btnSeleccionar.Size = New System.Drawing.Size(75, 23)
        Me.btnSeleccionar.TabIndex = 5
        Me.btnSeleccionar.Text = "..."
        Me.btnSeleccionar.UseVisualStyleBackColor = True
        '
        'bgwProceso
        '
        Me.bgwProceso.WorkerReportsProgress = True
        Me.bgwProceso.WorkerSupportsCancellation = True
        '
        'FrmImportaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(358, 246)
        Me.Controls.Add(Me.btnSeleccionar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRutaArchivo)
        Me.Controls.Add(Me.gbCatalogos)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmImportaciones"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importaciones"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.gbCatalogos.ResumeLayout(False)
        Me.gbCatalogos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents gbCatalogos As System.Windows.Forms.GroupBox
    Friend WithEvents rbDepartamentos As System.Windows.Forms.RadioButton
    Friend WithEvents rbCentroCostos As System.Windows.Forms.RadioButton
    Friend WithEvents rbAreas As System.Windows.Forms.RadioButton
    Friend WithEvents rbEmpleados As System.Windows.Forms.RadioButton
    Friend WithEvents rbPuestos As System.Windows.Forms.RadioButton
    Friend WithEvents rbPeriodos As System.Windows.Forms.RadioButton
    Friend WithEvents rbTiposPeriodos As System.Windows.Forms.RadioButton
    Friend WithEvents openFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtRutaArchivo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSeleccionar As System.Windows.Forms.Button
    Friend WithEvents tsbImportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslPorcentaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tspbProgreso As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents bgwProceso As System.ComponentModel.BackgroundWorker
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbHorarios As System.Windows.Forms.ComboBox
End Class
End Namespace
