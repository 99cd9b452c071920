Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAcercaDe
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rtbDistribuidor = New System.Windows.Forms.RichTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tsConfiguracion = New System.Windows.Forms.ToolStrip()
        Me.tsbCreadoPor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDistribuidor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.LblNombreAplicacion = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsConfiguracion.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rtbDistribuidor)
        Me.GroupBox1.Location = New System.Drawing.Point(182, 31)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(301, 234)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos Del Distribuidor"
        '
        'rtbDistribuidor
        '
        Me.rtbDistribuidor.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDistribuidor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbDistribuidor.DetectUrls = False
        Me.rtbDistribuidor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDistribuidor.Location = New System.Drawing.Point(3, 16)
        Me.rtbDistribuidor.Name = "rtbDistribuidor"
        Me.rtbDistribuidor.ReadOnly = True
        Me.rtbDistribuidor.ShowSelectionMargin = True
        Me.rtbDistribuidor.Size = New System.Drawing.Size(295, 215)
        Me.rtbDistribuidor.TabIndex = 6
        Me.rtbDistribuidor.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.My.Resources.Resources.Icono_Tempo
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 29)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(180, 204)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'tsConfiguracion
        '
        Me.tsConfiguracion.AllowMerge = False
        Me.tsConfiguracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsConfiguracion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsConfiguracion.CanOverflow = False
        Me.tsConfiguracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCreadoPor, Me.ToolStripSeparator1, Me.tsbDistribuidor, Me.ToolStripSeparator3, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.tsConfiguracion.Location = New System.Drawing.Point(0, 0)
        Me.tsConfiguracion.Name = "tsConfiguracion"
        Me.tsConfiguracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsConfiguracion.Size = New System.Drawing.Size(495, 25)
        Me.tsConfiguracion.Stretch = True
        Me.tsConfiguracion.TabIndex = 149
        '
        'tsbCreadoPor
        '
        Me.tsbCreadoPor.Image = Global.My.Resources.Resources.wand
        Me.tsbCreadoPor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCreadoPor.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCreadoPor.Name = "tsbCreadoPor"
        Me.tsbCreadoPor.Size = New System.Drawing.Size(98, 22)
        Me.tsbCreadoPor.Text = "Creado Por"
        Me.tsbCreadoPor.ToolTipText = "Información De Creado Por"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDistribuidor
        '
        Me.tsbDistribuidor.Enabled = False
        Me.tsbDistribuidor.Image = Global.My.Resources.Resources.user1
        Me.tsbDistribuidor.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbDistribuidor.Name = "tsbDistribuidor"
        Me.tsbDistribuidor.Size = New System.Drawing.Size(148, 22)
        Me.tsbDistribuidor.Text = "Datos Del Distribuidor"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'LblNombreAplicacion
        '
        Me.LblNombreAplicacion.Location = New System.Drawing.Point(4, 236)
        Me.LblNombreAplicacion.Name = "LblNombreAplicacion"
        Me.LblNombreAplicacion.Size = New System.Drawing.Size(167, 14)
        Me.LblNombreAplicacion.TabIndex = 152
        Me.LblNombreAplicacion.Text = "TalviVan"
        Me.LblNombreAplicacion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblVersion
        '
        Me.LblVersion.Location = New System.Drawing.Point(4, 252)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(167, 14)
        Me.LblVersion.TabIndex = 151
        Me.LblVersion.Text = "VersionAplicativo"
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmAcercaDe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(495, 277)
        Me.Controls.Add(Me.LblNombreAplicacion)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsConfiguracion)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAcercaDe"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acerca de.."
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsConfiguracion.ResumeLayout(False)
        Me.tsConfiguracion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rtbDistribuidor As System.Windows.Forms.RichTextBox
    Friend WithEvents tsConfiguracion As ToolStrip
    Friend WithEvents tsbDistribuidor As ToolStripButton
    Friend WithEvents tsbCreadoPor As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents LblNombreAplicacion As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
End Class
End Namespace
