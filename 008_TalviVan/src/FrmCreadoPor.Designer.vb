Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCreadoPor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCreadoPor))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rtbCreadoPor = New System.Windows.Forms.RichTextBox()
        Me.txtCursorDeEspera = New System.Windows.Forms.TextBox()
        Me.tsConfiguracion = New System.Windows.Forms.ToolStrip()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.tsConfiguracion.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rtbCreadoPor)
        Me.GroupBox1.Controls.Add(Me.txtCursorDeEspera)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(578, 531)
        Me.GroupBox1.TabIndex = 151
        Me.GroupBox1.TabStop = False
        '
        'rtbCreadoPor
        '
        Me.rtbCreadoPor.BackColor = System.Drawing.Color.White
        Me.rtbCreadoPor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbCreadoPor.DetectUrls = False
        Me.rtbCreadoPor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbCreadoPor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbCreadoPor.ForeColor = System.Drawing.Color.Black
        Me.rtbCreadoPor.Location = New System.Drawing.Point(3, 16)
        Me.rtbCreadoPor.Name = "rtbCreadoPor"
        Me.rtbCreadoPor.ReadOnly = True
        Me.rtbCreadoPor.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbCreadoPor.ShowSelectionMargin = True
        Me.rtbCreadoPor.Size = New System.Drawing.Size(572, 512)
        Me.rtbCreadoPor.TabIndex = 6
        Me.rtbCreadoPor.Text = resources.GetString("rtbCreadoPor.Text")
        '
        'txtCursorDeEspera
        '
        Me.txtCursorDeEspera.Location = New System.Drawing.Point(247, 211)
        Me.txtCursorDeEspera.Name = "txtCursorDeEspera"
        Me.txtCursorDeEspera.ReadOnly = True
        Me.txtCursorDeEspera.Size = New System.Drawing.Size(33, 20)
        Me.txtCursorDeEspera.TabIndex = 151
        '
        'tsConfiguracion
        '
        Me.tsConfiguracion.AllowMerge = False
        Me.tsConfiguracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsConfiguracion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsConfiguracion.CanOverflow = False
        Me.tsConfiguracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.tsConfiguracion.Location = New System.Drawing.Point(0, 0)
        Me.tsConfiguracion.Name = "tsConfiguracion"
        Me.tsConfiguracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsConfiguracion.Size = New System.Drawing.Size(586, 25)
        Me.tsConfiguracion.Stretch = True
        Me.tsConfiguracion.TabIndex = 152
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "&Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "&Salir"
        Me.tsbSalir.ToolTipText = "Cancelar y salir"
        '
        'FrmCreadoPor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(586, 559)
        Me.Controls.Add(Me.tsConfiguracion)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCreadoPor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Creado por:"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tsConfiguracion.ResumeLayout(False)
        Me.tsConfiguracion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rtbCreadoPor As System.Windows.Forms.RichTextBox
    Friend WithEvents txtCursorDeEspera As System.Windows.Forms.TextBox
    Friend WithEvents tsConfiguracion As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
