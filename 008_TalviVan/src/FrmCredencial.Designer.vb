Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCredencial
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCredencial))
        Me.lblEmpleado_PIN = New System.Windows.Forms.Label()
        Me.lblCodigoDeBarras = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.pbEmpleado = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblEmpleado_Puesto = New System.Windows.Forms.Label()
        Me.lblEtiqueta_Puesto = New System.Windows.Forms.Label()
        Me.lblFecha_Vencimiento = New System.Windows.Forms.Label()
        Me.lblEtiqueta_Vencimiento = New System.Windows.Forms.Label()
        Me.lblFecha_Expedicion = New System.Windows.Forms.Label()
        Me.lblEtiqueta_Expedicion = New System.Windows.Forms.Label()
        Me.lblEmpleado_Departamento = New System.Windows.Forms.Label()
        Me.lblEtiqueta_Depto = New System.Windows.Forms.Label()
        Me.lblEmpleado_Nombre = New System.Windows.Forms.Label()
        Me.lblEtiqueta_Empleado = New System.Windows.Forms.Label()
        Me.lblEtiqueta_PIN = New System.Windows.Forms.Label()
        Me.lblEmpresa_Nombre = New System.Windows.Forms.Label()
        Me.pbEmpresa = New System.Windows.Forms.PictureBox()
        Me.tsVariablesInternas = New System.Windows.Forms.ToolStrip()
        Me.tsbImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.tssActivaciones = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.pbEmpleado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsVariablesInternas.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEmpleado_PIN
        '
        Me.lblEmpleado_PIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpleado_PIN.Location = New System.Drawing.Point(154, 68)
        Me.lblEmpleado_PIN.Name = "lblEmpleado_PIN"
        Me.lblEmpleado_PIN.Size = New System.Drawing.Size(81, 18)
        Me.lblEmpleado_PIN.TabIndex = 11
        Me.lblEmpleado_PIN.Text = "CREDENCIAL2"
        '
        'lblCodigoDeBarras
        '
        Me.lblCodigoDeBarras.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigoDeBarras.Location = New System.Drawing.Point(99, 159)
        Me.lblCodigoDeBarras.Name = "lblCodigoDeBarras"
        Me.lblCodigoDeBarras.Size = New System.Drawing.Size(126, 53)
        Me.lblCodigoDeBarras.TabIndex = 10
        Me.lblCodigoDeBarras.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'pbEmpleado
        '
        Me.pbEmpleado.Image = Global.My.Resources.Resources.InterrogacionAzul
        Me.pbEmpleado.Location = New System.Drawing.Point(4, 50)
        Me.pbEmpleado.Name = "pbEmpleado"
        Me.pbEmpleado.Size = New System.Drawing.Size(89, 101)
        Me.pbEmpleado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbEmpleado.TabIndex = 12
        Me.pbEmpleado.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lblCodigo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblEmpleado_Puesto)
        Me.GroupBox1.Controls.Add(Me.lblEtiqueta_Puesto)
        Me.GroupBox1.Controls.Add(Me.lblFecha_Vencimiento)
        Me.GroupBox1.Controls.Add(Me.lblEtiqueta_Vencimiento)
        Me.GroupBox1.Controls.Add(Me.lblFecha_Expedicion)
        Me.GroupBox1.Controls.Add(Me.lblEtiqueta_Expedicion)
        Me.GroupBox1.Controls.Add(Me.lblEmpleado_Departamento)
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
        Me.GroupBox1.Size = New System.Drawing.Size(319, 221)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'lblEmpleado_Puesto
        '
        Me.lblEmpleado_Puesto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpleado_Puesto.Location = New System.Drawing.Point(154, 122)
        Me.lblEmpleado_Puesto.Name = "lblEmpleado_Puesto"
        Me.lblEmpleado_Puesto.Size = New System.Drawing.Size(155, 18)
        Me.lblEmpleado_Puesto.TabIndex = 15
        Me.lblEmpleado_Puesto.Text = "SUBGERENTE GENERAL DE OPERACION"
        '
        'lblEtiqueta_Puesto
        '
        Me.lblEtiqueta_Puesto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtiqueta_Puesto.Location = New System.Drawing.Point(97, 122)
        Me.lblEtiqueta_Puesto.Name = "lblEtiqueta_Puesto"
        Me.lblEtiqueta_Puesto.Size = New System.Drawing.Size(60, 18)
        Me.lblEtiqueta_Puesto.TabIndex = 14
        Me.lblEtiqueta_Puesto.Text = "PUESTO:"
        '
        'lblFecha_Vencimiento
        '
        Me.lblFecha_Vencimiento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha_Vencimiento.Location = New System.Drawing.Point(231, 185)
        Me.lblFecha_Vencimiento.Name = "lblFecha_Vencimiento"
        Me.lblFecha_Vencimiento.Size = New System.Drawing.Size(87, 18)
        Me.lblFecha_Vencimiento.TabIndex = 13
        Me.lblFecha_Vencimiento.Text = "26/12/2016"
        Me.lblFecha_Vencimiento.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEtiqueta_Vencimiento
        '
        Me.lblEtiqueta_Vencimiento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtiqueta_Vencimiento.Location = New System.Drawing.Point(231, 170)
        Me.lblEtiqueta_Vencimiento.Name = "lblEtiqueta_Vencimiento"
        Me.lblEtiqueta_Vencimiento.Size = New System.Drawing.Size(87, 18)
        Me.lblEtiqueta_Vencimiento.TabIndex = 13
        Me.lblEtiqueta_Vencimiento.Text = "VENCE EL:"
        Me.lblEtiqueta_Vencimiento.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFecha_Expedicion
        '
        Me.lblFecha_Expedicion.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha_Expedicion.Location = New System.Drawing.Point(4, 185)
        Me.lblFecha_Expedicion.Name = "lblFecha_Expedicion"
        Me.lblFecha_Expedicion.Size = New System.Drawing.Size(91, 18)
        Me.lblFecha_Expedicion.TabIndex = 13
        Me.lblFecha_Expedicion.Text = "26/12/2015"
        Me.lblFecha_Expedicion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEtiqueta_Expedicion
        '
        Me.lblEtiqueta_Expedicion.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtiqueta_Expedicion.Location = New System.Drawing.Point(3, 170)
        Me.lblEtiqueta_Expedicion.Name = "lblEtiqueta_Expedicion"
        Me.lblEtiqueta_Expedicion.Size = New System.Drawing.Size(90, 18)
        Me.lblEtiqueta_Expedicion.TabIndex = 13
        Me.lblEtiqueta_Expedicion.Text = "EXPEDIDO EL:"
        Me.lblEtiqueta_Expedicion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEmpleado_Departamento
        '
        Me.lblEmpleado_Departamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpleado_Departamento.Location = New System.Drawing.Point(154, 140)
        Me.lblEmpleado_Departamento.Name = "lblEmpleado_Departamento"
        Me.lblEmpleado_Departamento.Size = New System.Drawing.Size(155, 18)
        Me.lblEmpleado_Departamento.TabIndex = 13
        Me.lblEmpleado_Departamento.Text = "SUBGERENTE GENERAL DE OPERACION"
        '
        'lblEtiqueta_Depto
        '
        Me.lblEtiqueta_Depto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtiqueta_Depto.Location = New System.Drawing.Point(97, 141)
        Me.lblEtiqueta_Depto.Name = "lblEtiqueta_Depto"
        Me.lblEtiqueta_Depto.Size = New System.Drawing.Size(57, 18)
        Me.lblEtiqueta_Depto.TabIndex = 13
        Me.lblEtiqueta_Depto.Text = "DEPTO:"
        '
        'lblEmpleado_Nombre
        '
        Me.lblEmpleado_Nombre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpleado_Nombre.Location = New System.Drawing.Point(99, 104)
        Me.lblEmpleado_Nombre.Name = "lblEmpleado_Nombre"
        Me.lblEmpleado_Nombre.Size = New System.Drawing.Size(210, 18)
        Me.lblEmpleado_Nombre.TabIndex = 13
        Me.lblEmpleado_Nombre.Text = "TRINIDAD SILVA DEL TOCATLAN"
        '
        'lblEtiqueta_Empleado
        '
        Me.lblEtiqueta_Empleado.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtiqueta_Empleado.Location = New System.Drawing.Point(97, 86)
        Me.lblEtiqueta_Empleado.Name = "lblEtiqueta_Empleado"
        Me.lblEtiqueta_Empleado.Size = New System.Drawing.Size(68, 18)
        Me.lblEtiqueta_Empleado.TabIndex = 13
        Me.lblEtiqueta_Empleado.Text = "EMPLEADO"
        '
        'lblEtiqueta_PIN
        '
        Me.lblEtiqueta_PIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtiqueta_PIN.Location = New System.Drawing.Point(97, 68)
        Me.lblEtiqueta_PIN.Name = "lblEtiqueta_PIN"
        Me.lblEtiqueta_PIN.Size = New System.Drawing.Size(37, 18)
        Me.lblEtiqueta_PIN.TabIndex = 13
        Me.lblEtiqueta_PIN.Text = "PIN:"
        '
        'lblEmpresa_Nombre
        '
        Me.lblEmpresa_Nombre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpresa_Nombre.Location = New System.Drawing.Point(1, 9)
        Me.lblEmpresa_Nombre.Name = "lblEmpresa_Nombre"
        Me.lblEmpresa_Nombre.Size = New System.Drawing.Size(234, 38)
        Me.lblEmpresa_Nombre.TabIndex = 13
        Me.lblEmpresa_Nombre.Text = "NOMBRE DE LA EMPRESA"
        '
        'pbEmpresa
        '
        Me.pbEmpresa.Image = Global.My.Resources.Resources.InterrogacionAzul
        Me.pbEmpresa.Location = New System.Drawing.Point(241, 9)
        Me.pbEmpresa.Name = "pbEmpresa"
        Me.pbEmpresa.Size = New System.Drawing.Size(70, 75)
        Me.pbEmpresa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbEmpresa.TabIndex = 12
        Me.pbEmpresa.TabStop = False
        '
        'tsVariablesInternas
        '
        Me.tsVariablesInternas.AllowMerge = False
        Me.tsVariablesInternas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsVariablesInternas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsVariablesInternas.CanOverflow = False
        Me.tsVariablesInternas.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsVariablesInternas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbImprimir, Me.ToolStripSeparator2, Me.tsbAyuda, Me.tssActivaciones, Me.tsbSalir})
        Me.tsVariablesInternas.Location = New System.Drawing.Point(0, 0)
        Me.tsVariablesInternas.Name = "tsVariablesInternas"
        Me.tsVariablesInternas.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsVariablesInternas.Size = New System.Drawing.Size(340, 25)
        Me.tsVariablesInternas.Stretch = True
        Me.tsVariablesInternas.TabIndex = 149
        '
        'tsbImprimir
        '
        Me.tsbImprimir.Image = Global.My.Resources.Resources.printer
        Me.tsbImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbImprimir.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbImprimir.Name = "tsbImprimir"
        Me.tsbImprimir.Size = New System.Drawing.Size(73, 22)
        Me.tsbImprimir.Text = "Imprimir"
        Me.tsbImprimir.ToolTipText = "Crea nuevas unidades de negocio"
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
        Me.tsbSalir.ToolTipText = "Salir de la forma y descargar los datos"
        '
        'lblCodigo
        '
        Me.lblCodigo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodigo.Location = New System.Drawing.Point(154, 50)
        Me.lblCodigo.Name = "lblCodigo"
        Me.lblCodigo.Size = New System.Drawing.Size(81, 18)
        Me.lblCodigo.TabIndex = 16
        Me.lblCodigo.Text = "CREDENCIAL2"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(99, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 18)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "CODIGO:"
        '
        'FrmCredencial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(340, 259)
        Me.Controls.Add(Me.tsVariablesInternas)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCredencial"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vista Previa de Credencial"
        CType(Me.pbEmpleado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.pbEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsVariablesInternas.ResumeLayout(False)
        Me.tsVariablesInternas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lblEmpleado_PIN As System.Windows.Forms.Label
    Private WithEvents lblCodigoDeBarras As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pbEmpleado As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblEmpresa_Nombre As System.Windows.Forms.Label
    Friend WithEvents pbEmpresa As System.Windows.Forms.PictureBox
    Friend WithEvents lblEtiqueta_PIN As System.Windows.Forms.Label
    Friend WithEvents lblEmpleado_Nombre As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_Empleado As System.Windows.Forms.Label
    Friend WithEvents lblEmpleado_Departamento As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_Depto As System.Windows.Forms.Label
    Friend WithEvents lblFecha_Vencimiento As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_Vencimiento As System.Windows.Forms.Label
    Friend WithEvents lblFecha_Expedicion As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_Expedicion As System.Windows.Forms.Label
    Friend WithEvents tsVariablesInternas As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssActivaciones As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblEmpleado_Puesto As System.Windows.Forms.Label
    Friend WithEvents lblEtiqueta_Puesto As System.Windows.Forms.Label
    Private WithEvents lblCodigo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
End Namespace
