Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGafete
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGafete))
        Me.tsVariablesInternas = New System.Windows.Forms.ToolStrip()
        Me.tsbImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.tssActivaciones = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblFecha_Vencimiento = New System.Windows.Forms.Label()
        Me.lblEtiqueta_Vencimiento = New System.Windows.Forms.Label()
        Me.lblFecha_Expedicion = New System.Windows.Forms.Label()
        Me.lblEtiqueta_Expedicion = New System.Windows.Forms.Label()
        Me.lblEmpleado_Puesto = New System.Windows.Forms.Label()
        Me.lblEmpleado_Departamento = New System.Windows.Forms.Label()
        Me.lblEtiqueta_Puesto = New System.Windows.Forms.Label()
        Me.lblEtiqueta_Depto = New System.Windows.Forms.Label()
        Me.lblEmpleado_Nombre = New System.Windows.Forms.Label()
        Me.lblEtiqueta_Empleado = New System.Windows.Forms.Label()
        Me.lblEmpleado_PIN = New System.Windows.Forms.Label()
        Me.lblEtiqueta_PIN = New System.Windows.Forms.Label()
        Me.lblEmpresa_Nombre = New System.Windows.Forms.Label()
        Me.pbEmpresa = New System.Windows.Forms.PictureBox()
        Me.pbEmpleado = New System.Windows.Forms.PictureBox()
        Me.lblCodigoDeBarras = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.tsVariablesInternas.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbEmpresa, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbEmpleado, System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'tsVariablesInternas
        '
        Me.tsVariablesInternas.AllowMerge = false
        Me.tsVariablesInternas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsVariablesInternas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsVariablesInternas.CanOverflow = false
        Me.tsVariablesInternas.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsVariablesInternas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbImprimir, Me.ToolStripSeparator2, Me.tsbAyuda, Me.tssActivaciones, Me.tsbSalir})
        Me.tsVariablesInternas.Location = New System.Drawing.Point(0, 0)
        Me.tsVariablesInternas.Name = "tsVariablesInternas"
        Me.tsVariablesInternas.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsVariablesInternas.Size = New System.Drawing.Size(364, 25)
        Me.tsVariablesInternas.Stretch = true
        Me.tsVariablesInternas.TabIndex = 151
        '
        'tsbImprimir
        '
        Me.tsbImprimir.Image = Global.My.Resources.Resources.printer
        Me.tsbImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbImprimir.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbImprimir.Name = "tsbImprimir"
        Me.tsbImprimir.Size = New System.Drawing.Size(73, 22)
        Me.tsbImprimir.Text = "Imprimir"
        Me.tsbImprimir.ToolTipText = "Actualizar la informaión mostrada"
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
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'tssActivaciones
        '
        Me.tssActivaciones.Name = "tssActivaciones"
        Me.tssActivaciones.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir del sistema"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lblCodigo)
        Me.GroupBox1.Controls.Add(Me.label2)
        Me.GroupBox1.Controls.Add(Me.lblFecha_Vencimiento)
        Me.GroupBox1.Controls.Add(Me.lblEtiqueta_Vencimiento)
        Me.GroupBox1.Controls.Add(Me.lblFecha_Expedicion)
        Me.GroupBox1.Controls.Add(Me.lblEtiqueta_Expedicion)
        Me.GroupBox1.Controls.Add(Me.lblEmpleado_Puesto)
        Me.GroupBox1.Controls.Add(Me.lblEmpleado_Departamento)
        Me.GroupBox1.Controls.Add(Me.lblEtiqueta_Puesto)
        Me.GroupBox1.Controls.Add(Me.lblEtiqueta_Depto)
        Me.GroupBox1.Controls.Add(Me.lblEmpleado_Nombre)
        Me.GroupBox1.Controls.Add(Me.lblEtiqueta_Empleado)
        Me.GroupBox1.Controls.Add(Me.lblEmpleado_PIN)
        Me.GroupBox1.Controls.Add(Me.lblEtiqueta_PIN)
        Me.GroupBox1.Controls.Add(Me.lblEmpresa_Nombre)
        Me.GroupBox1.Controls.Add(Me.pbEmpresa)
        Me.GroupBox1.Controls.Add(Me.pbEmpleado)
        Me.GroupBox1.Controls.Add(Me.lblCodigoDeBarras)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(343, 391)
        Me.GroupBox1.TabIndex = 150
        Me.GroupBox1.TabStop = false
        '
        'lblFecha_Vencimiento
        '
        Me.lblFecha_Vencimiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFecha_Vencimiento.Location = New System.Drawing.Point(223, 357)
        Me.lblFecha_Vencimiento.Name = "lblFecha_Vencimiento"
        Me.lblFecha_Vencimiento.Size = New System.Drawing.Size(103, 18)
        Me.lblFecha_Vencimiento.TabIndex = 13
        Me.lblFecha_Vencimiento.Text = "0000-00-00"
        Me.lblFecha_Vencimiento.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEtiqueta_Vencimiento
        '
        Me.lblEtiqueta_Vencimiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEtiqueta_Vencimiento.Location = New System.Drawing.Point(223, 339)
        Me.lblEtiqueta_Vencimiento.Name = "lblEtiqueta_Vencimiento"
        Me.lblEtiqueta_Vencimiento.Size = New System.Drawing.Size(103, 18)
        Me.lblEtiqueta_Vencimiento.TabIndex = 13
        Me.lblEtiqueta_Vencimiento.Text = "Vence"
        Me.lblEtiqueta_Vencimiento.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFecha_Expedicion
        '
        Me.lblFecha_Expedicion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFecha_Expedicion.Location = New System.Drawing.Point(223, 319)
        Me.lblFecha_Expedicion.Name = "lblFecha_Expedicion"
        Me.lblFecha_Expedicion.Size = New System.Drawing.Size(103, 18)
        Me.lblFecha_Expedicion.TabIndex = 13
        Me.lblFecha_Expedicion.Text = "0000-00-00"
        Me.lblFecha_Expedicion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEtiqueta_Expedicion
        '
        Me.lblEtiqueta_Expedicion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEtiqueta_Expedicion.Location = New System.Drawing.Point(223, 301)
        Me.lblEtiqueta_Expedicion.Name = "lblEtiqueta_Expedicion"
        Me.lblEtiqueta_Expedicion.Size = New System.Drawing.Size(103, 18)
        Me.lblEtiqueta_Expedicion.TabIndex = 13
        Me.lblEtiqueta_Expedicion.Text = "Expedición"
        Me.lblEtiqueta_Expedicion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEmpleado_Puesto
        '
        Me.lblEmpleado_Puesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEmpleado_Puesto.Location = New System.Drawing.Point(15, 225)
        Me.lblEmpleado_Puesto.Name = "lblEmpleado_Puesto"
        Me.lblEmpleado_Puesto.Size = New System.Drawing.Size(311, 18)
        Me.lblEmpleado_Puesto.TabIndex = 13
        Me.lblEmpleado_Puesto.Text = "Puesto"
        '
        'lblEmpleado_Departamento
        '
        Me.lblEmpleado_Departamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEmpleado_Departamento.Location = New System.Drawing.Point(15, 271)
        Me.lblEmpleado_Departamento.Name = "lblEmpleado_Departamento"
        Me.lblEmpleado_Departamento.Size = New System.Drawing.Size(311, 18)
        Me.lblEmpleado_Departamento.TabIndex = 13
        Me.lblEmpleado_Departamento.Text = "Departamento"
        '
        'lblEtiqueta_Puesto
        '
        Me.lblEtiqueta_Puesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEtiqueta_Puesto.Location = New System.Drawing.Point(15, 207)
        Me.lblEtiqueta_Puesto.Name = "lblEtiqueta_Puesto"
        Me.lblEtiqueta_Puesto.Size = New System.Drawing.Size(103, 18)
        Me.lblEtiqueta_Puesto.TabIndex = 13
        Me.lblEtiqueta_Puesto.Text = "Puesto:"
        '
        'lblEtiqueta_Depto
        '
        Me.lblEtiqueta_Depto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEtiqueta_Depto.Location = New System.Drawing.Point(15, 253)
        Me.lblEtiqueta_Depto.Name = "lblEtiqueta_Depto"
        Me.lblEtiqueta_Depto.Size = New System.Drawing.Size(103, 18)
        Me.lblEtiqueta_Depto.TabIndex = 13
        Me.lblEtiqueta_Depto.Text = "Departamento:"
        '
        'lblEmpleado_Nombre
        '
        Me.lblEmpleado_Nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEmpleado_Nombre.Location = New System.Drawing.Point(15, 168)
        Me.lblEmpleado_Nombre.Name = "lblEmpleado_Nombre"
        Me.lblEmpleado_Nombre.Size = New System.Drawing.Size(193, 39)
        Me.lblEmpleado_Nombre.TabIndex = 13
        Me.lblEmpleado_Nombre.Text = "NombreEmpleado"
        '
        'lblEtiqueta_Empleado
        '
        Me.lblEtiqueta_Empleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEtiqueta_Empleado.Location = New System.Drawing.Point(15, 150)
        Me.lblEtiqueta_Empleado.Name = "lblEtiqueta_Empleado"
        Me.lblEtiqueta_Empleado.Size = New System.Drawing.Size(81, 18)
        Me.lblEtiqueta_Empleado.TabIndex = 13
        Me.lblEtiqueta_Empleado.Text = "Empleado:"
        '
        'lblEmpleado_PIN
        '
        Me.lblEmpleado_PIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEmpleado_PIN.Location = New System.Drawing.Point(142, 122)
        Me.lblEmpleado_PIN.Name = "lblEmpleado_PIN"
        Me.lblEmpleado_PIN.Size = New System.Drawing.Size(66, 18)
        Me.lblEmpleado_PIN.TabIndex = 11
        Me.lblEmpleado_PIN.Text = "0000000000"
        '
        'lblEtiqueta_PIN
        '
        Me.lblEtiqueta_PIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEtiqueta_PIN.Location = New System.Drawing.Point(142, 104)
        Me.lblEtiqueta_PIN.Name = "lblEtiqueta_PIN"
        Me.lblEtiqueta_PIN.Size = New System.Drawing.Size(37, 18)
        Me.lblEtiqueta_PIN.TabIndex = 13
        Me.lblEtiqueta_PIN.Text = "PIN:"
        '
        'lblEmpresa_Nombre
        '
        Me.lblEmpresa_Nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblEmpresa_Nombre.Location = New System.Drawing.Point(99, 19)
        Me.lblEmpresa_Nombre.Name = "lblEmpresa_Nombre"
        Me.lblEmpresa_Nombre.Size = New System.Drawing.Size(227, 75)
        Me.lblEmpresa_Nombre.TabIndex = 13
        Me.lblEmpresa_Nombre.Text = "NombreEmpresa"
        '
        'pbEmpresa
        '
        Me.pbEmpresa.Image = Global.My.Resources.Resources.InterrogacionAzul
        Me.pbEmpresa.Location = New System.Drawing.Point(18, 19)
        Me.pbEmpresa.Name = "pbEmpresa"
        Me.pbEmpresa.Size = New System.Drawing.Size(70, 75)
        Me.pbEmpresa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbEmpresa.TabIndex = 12
        Me.pbEmpresa.TabStop = false
        '
        'pbEmpleado
        '
        Me.pbEmpleado.Image = Global.My.Resources.Resources.InterrogacionAzul
        Me.pbEmpleado.Location = New System.Drawing.Point(237, 97)
        Me.pbEmpleado.Name = "pbEmpleado"
        Me.pbEmpleado.Size = New System.Drawing.Size(89, 101)
        Me.pbEmpleado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbEmpleado.TabIndex = 12
        Me.pbEmpleado.TabStop = false
        '
        'lblCodigoDeBarras
        '
        Me.lblCodigoDeBarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 14!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCodigoDeBarras.Location = New System.Drawing.Point(14, 301)
        Me.lblCodigoDeBarras.Name = "lblCodigoDeBarras"
        Me.lblCodigoDeBarras.Size = New System.Drawing.Size(164, 73)
        Me.lblCodigoDeBarras.TabIndex = 10
        Me.lblCodigoDeBarras.Text = "0000000"
        Me.lblCodigoDeBarras.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = true
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = true
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"),System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = false
        '
        'lblCodigo
        '
        Me.lblCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCodigo.Location = New System.Drawing.Point(15, 122)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(108, 18)
        Me.lblCodigo.TabIndex = 14
        Me.lblCodigo.Text = "0000000000"
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.label2.Location = New System.Drawing.Point(15, 104)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(66, 18)
        Me.label2.TabIndex = 15
        Me.label2.Text = "Código:"
        '
        'FrmGafete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(364, 428)
        Me.Controls.Add(Me.tsVariablesInternas)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "FrmGafete"
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gafete electrónico"
        Me.tsVariablesInternas.ResumeLayout(false)
        Me.tsVariablesInternas.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        CType(Me.pbEmpresa,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbEmpleado,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents tsVariablesInternas As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssActivaciones As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFecha_Vencimiento As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_Vencimiento As System.Windows.Forms.Label
    Friend WithEvents lblFecha_Expedicion As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_Expedicion As System.Windows.Forms.Label
    Friend WithEvents lblEmpleado_Departamento As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_Depto As System.Windows.Forms.Label
    Friend WithEvents lblEmpleado_Nombre As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_Empleado As System.Windows.Forms.Label
    Private WithEvents lblEmpleado_PIN As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_PIN As System.Windows.Forms.Label
    Friend WithEvents lblEmpresa_Nombre As System.Windows.Forms.Label
    Friend WithEvents pbEmpresa As System.Windows.Forms.PictureBox
    Friend WithEvents pbEmpleado As System.Windows.Forms.PictureBox
    Private WithEvents lblCodigoDeBarras As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents lblEmpleado_Puesto As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_Puesto As System.Windows.Forms.Label
    Private WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label

End Class
End Namespace
