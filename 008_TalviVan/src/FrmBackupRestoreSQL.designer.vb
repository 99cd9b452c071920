Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBackupRestoreSQL
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUbicacion = New System.Windows.Forms.TextBox()
        Me.LblTipoCopiaDeSeguridad = New System.Windows.Forms.Label()
        Me.txtNombreDelArchivo = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbCopiasDeSeguridad = New System.Windows.Forms.ComboBox()
        Me.lblNombreArchivo = New System.Windows.Forms.Label()
        Me.lblFormato = New System.Windows.Forms.Label()
        Me.ToolStripChecador = New System.Windows.Forms.ToolStrip()
        Me.tsbEjecutar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.StatusHuella = New System.Windows.Forms.StatusStrip()
        Me.tsslMensajes = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStripChecador.SuspendLayout()
        Me.StatusHuella.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 31)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = ResourceStringPool.GetDecodedText(962013186, 619182416, 569265865)
        Me.Label3.Size = New System.Drawing.Size(70, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = ResourceStringPool.GetDecodedText(174854337, 619182438, 569265879)
        '
        'txtUbicacion
        '
        Me.txtUbicacion.BackColor = System.Drawing.SystemColors.Window
        Me.txtUbicacion.Location = New System.Drawing.Point(23, 50)
        Me.txtUbicacion.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtUbicacion.Name = ResourceStringPool.GetDecodedText(740642736, 619182462, 569265885)
        Me.txtUbicacion.ReadOnly = True
        Me.txtUbicacion.Size = New System.Drawing.Size(496, 22)
        Me.txtUbicacion.TabIndex = 0
        Me.txtUbicacion.TabStop = False
        '
        'LblTipoCopiaDeSeguridad
        '
        Me.LblTipoCopiaDeSeguridad.AutoSize = True
        Me.LblTipoCopiaDeSeguridad.Location = New System.Drawing.Point(19, 90)
        Me.LblTipoCopiaDeSeguridad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTipoCopiaDeSeguridad.Name = ResourceStringPool.GetDecodedText(2116878970, 619182376, 569265899)
        Me.LblTipoCopiaDeSeguridad.Size = New System.Drawing.Size(181, 17)
        Me.LblTipoCopiaDeSeguridad.TabIndex = 0
        Me.LblTipoCopiaDeSeguridad.Text = ResourceStringPool.GetDecodedText(445008392, 619182556, 569265905)
        '
        'txtNombreDelArchivo
        '
        Me.txtNombreDelArchivo.BackColor = System.Drawing.SystemColors.Window
        Me.txtNombreDelArchivo.Location = New System.Drawing.Point(272, 111)
        Me.txtNombreDelArchivo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNombreDelArchivo.Name = ResourceStringPool.GetDecodedText(731038604, 619182470, 569265891)
        Me.txtNombreDelArchivo.Size = New System.Drawing.Size(201, 22)
        Me.txtNombreDelArchivo.TabIndex = 2
        Me.txtNombreDelArchivo.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbCopiasDeSeguridad)
        Me.GroupBox1.Controls.Add(Me.lblNombreArchivo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtUbicacion)
        Me.GroupBox1.Controls.Add(Me.LblTipoCopiaDeSeguridad)
        Me.GroupBox1.Controls.Add(Me.txtNombreDelArchivo)
        Me.GroupBox1.Controls.Add(Me.lblFormato)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 43)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = ResourceStringPool.GetDecodedText(603650596, 619182484, 569265879)
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(541, 160)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ResourceStringPool.GetDecodedText(127090005, 619182500, 569265877)
        '
        'cmbCopiasDeSeguridad
        '
        Me.cmbCopiasDeSeguridad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCopiasDeSeguridad.FormattingEnabled = True
        Me.cmbCopiasDeSeguridad.Location = New System.Drawing.Point(23, 111)
        Me.cmbCopiasDeSeguridad.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbCopiasDeSeguridad.MaxDropDownItems = 5
        Me.cmbCopiasDeSeguridad.Name = ResourceStringPool.GetDecodedText(1097154629, 619182668, 569265901)
        Me.cmbCopiasDeSeguridad.Size = New System.Drawing.Size(496, 24)
        Me.cmbCopiasDeSeguridad.TabIndex = 5
        '
        'lblNombreArchivo
        '
        Me.lblNombreArchivo.AutoSize = True
        Me.lblNombreArchivo.Location = New System.Drawing.Point(19, 114)
        Me.lblNombreArchivo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNombreArchivo.Name = ResourceStringPool.GetDecodedText(1938466062, 619182700, 569265893)
        Me.lblNombreArchivo.Size = New System.Drawing.Size(249, 17)
        Me.lblNombreArchivo.TabIndex = 3
        Me.lblNombreArchivo.Text = ResourceStringPool.GetDecodedText(1876287510, 619182638, 569265915)
        '
        'lblFormato
        '
        Me.lblFormato.AutoSize = True
        Me.lblFormato.Location = New System.Drawing.Point(483, 114)
        Me.lblFormato.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormato.Name = ResourceStringPool.GetDecodedText(1336892908, 619182786, 569265873)
        Me.lblFormato.Size = New System.Drawing.Size(35, 17)
        Me.lblFormato.TabIndex = 6
        Me.lblFormato.Text = ResourceStringPool.GetDecodedText(1840667421, 619182794, 569265869)
        '
        'ToolStripChecador
        '
        Me.ToolStripChecador.AllowMerge = False
        Me.ToolStripChecador.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripChecador.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripChecador.CanOverflow = False
        Me.ToolStripChecador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripChecador.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripChecador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEjecutar, Me.ToolStripSeparator4, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripChecador.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripChecador.Name = ResourceStringPool.GetDecodedText(1935495607, 619182824, 569265895)
        Me.ToolStripChecador.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripChecador.Size = New System.Drawing.Size(568, 27)
        Me.ToolStripChecador.Stretch = True
        Me.ToolStripChecador.TabIndex = 0
        '
        'tsbEjecutar
        '
        Me.tsbEjecutar.Image = My.Resources.lightning
        Me.tsbEjecutar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEjecutar.Name = ResourceStringPool.GetDecodedText(144832963, 619182722, 569265875)
        Me.tsbEjecutar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbEjecutar.Size = New System.Drawing.Size(86, 24)
        Me.tsbEjecutar.Text = ResourceStringPool.GetDecodedText(1231462352, 619182736, 569265879)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = ResourceStringPool.GetDecodedText(103216429, 619182778, 569265891)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = ResourceStringPool.GetDecodedText(381341455, 619182922, 569265877)
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = ResourceStringPool.GetDecodedText(2017869561, 619182934, 569265865)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = ResourceStringPool.GetDecodedText(45713930, 619182968, 569265891)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = ResourceStringPool.GetDecodedText(1938343049, 619182856, 569265877)
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = ResourceStringPool.GetDecodedText(1837701604, 619182868, 569265865)
        '
        'StatusHuella
        '
        Me.StatusHuella.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusHuella.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusHuella.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensajes})
        Me.StatusHuella.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusHuella.Location = New System.Drawing.Point(0, 215)
        Me.StatusHuella.Name = ResourceStringPool.GetDecodedText(555216602, 619182892, 569265885)
        Me.StatusHuella.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusHuella.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusHuella.Size = New System.Drawing.Size(568, 26)
        Me.StatusHuella.SizingGrip = False
        Me.StatusHuella.TabIndex = 2
        Me.StatusHuella.Text = ResourceStringPool.GetDecodedText(867346980, 619183044, 569265885)
        '
        'tsslMensajes
        '
        Me.tsslMensajes.Name = ResourceStringPool.GetDecodedText(1428863775, 619183068, 569265885)
        Me.tsslMensajes.Size = New System.Drawing.Size(70, 20)
        Me.tsslMensajes.Text = ResourceStringPool.GetDecodedText(80368119, 619183084, 569265877)
        '
        'FrmBackupRestoreSQL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(568, 241)
        Me.Controls.Add(Me.StatusHuella)
        Me.Controls.Add(Me.ToolStripChecador)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStringPool.GetDecodedText(1107575055, 619182998, 569265891)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStringPool.GetDecodedText(1010005419, 619183036, 569265903)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStripChecador.ResumeLayout(False)
        Me.ToolStripChecador.PerformLayout()
        Me.StatusHuella.ResumeLayout(False)
        Me.StatusHuella.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUbicacion As System.Windows.Forms.TextBox
    Friend WithEvents LblTipoCopiaDeSeguridad As System.Windows.Forms.Label
    Friend WithEvents txtNombreDelArchivo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripChecador As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusHuella As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensajes As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmbCopiasDeSeguridad As System.Windows.Forms.ComboBox
    Friend WithEvents tsbEjecutar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblNombreArchivo As Label
    Friend WithEvents lblFormato As Label
End Class
End Namespace
