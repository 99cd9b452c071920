Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInicioSesion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInicioSesion))
        Me.StatusStripInicioSesion = New System.Windows.Forms.StatusStrip()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripInicioSesion = New System.Windows.Forms.ToolStrip()
        Me.tsbEjecutar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNombreUsuario = New System.Windows.Forms.TextBox()
        Me.txtPasswordUsuario = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblIdUsuario = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblModo = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.btnTempoMantenimiento = New System.Windows.Forms.Button()
        Me.StatusStripInicioSesion.SuspendLayout()
        Me.ToolStripInicioSesion.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStripInicioSesion
        '
        Me.StatusStripInicioSesion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripInicioSesion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        Me.StatusStripInicioSesion.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripInicioSesion.Location = New System.Drawing.Point(0, 145)
        Me.StatusStripInicioSesion.Name = "StatusStripInicioSesion"
        Me.StatusStripInicioSesion.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStripInicioSesion.Size = New System.Drawing.Size(329, 20)
        Me.StatusStripInicioSesion.SizingGrip = False
        Me.StatusStripInicioSesion.TabIndex = 124
        Me.StatusStripInicioSesion.Text = ""
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = ""
        '
        'ToolStripInicioSesion
        '
        Me.ToolStripInicioSesion.AllowMerge = False
        Me.ToolStripInicioSesion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripInicioSesion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripInicioSesion.CanOverflow = False
        Me.ToolStripInicioSesion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripInicioSesion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEjecutar, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripInicioSesion.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripInicioSesion.Name = "ToolStripInicioSesion"
        Me.ToolStripInicioSesion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripInicioSesion.Size = New System.Drawing.Size(329, 25)
        Me.ToolStripInicioSesion.Stretch = True
        Me.ToolStripInicioSesion.TabIndex = 125
        '
        'tsbEjecutar
        '
        Me.tsbEjecutar.Image = My.Resources.door_in
        Me.tsbEjecutar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEjecutar.Name = "tsbEjecutar"
        Me.tsbEjecutar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbEjecutar.Size = New System.Drawing.Size(125, 22)
        Me.tsbEjecutar.Text = ""
        Me.tsbEjecutar.ToolTipText = ""
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = ""
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.arrow_rotate_clockwise
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(73, 22)
        Me.tsbSalir.Text = ""
        Me.tsbSalir.ToolTipText = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 127
        Me.Label1.Text = ""
        '
        'txtNombreUsuario
        '
        Me.txtNombreUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreUsuario.Location = New System.Drawing.Point(22, 62)
        Me.txtNombreUsuario.MaxLength = 20
        Me.txtNombreUsuario.Name = "txtNombreUsuario"
        Me.txtNombreUsuario.Size = New System.Drawing.Size(156, 20)
        Me.txtNombreUsuario.TabIndex = 0
        '
        'txtPasswordUsuario
        '
        Me.txtPasswordUsuario.Location = New System.Drawing.Point(22, 106)
        Me.txtPasswordUsuario.MaxLength = 15
        Me.txtPasswordUsuario.Name = "txtPasswordUsuario"
        Me.txtPasswordUsuario.Size = New System.Drawing.Size(156, 20)
        Me.txtPasswordUsuario.TabIndex = 1
        Me.txtPasswordUsuario.UseSystemPasswordChar = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = ""
        '
        'LblIdUsuario
        '
        Me.LblIdUsuario.AutoSize = True
        Me.LblIdUsuario.Location = New System.Drawing.Point(19, 133)
        Me.LblIdUsuario.Name = "LblIdUsuario"
        Me.LblIdUsuario.Size = New System.Drawing.Size(16, 13)
        Me.LblIdUsuario.TabIndex = 128
        Me.LblIdUsuario.Text = ""
        Me.LblIdUsuario.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.toolbar_login_48
        Me.PictureBox1.Location = New System.Drawing.Point(225, 57)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 63)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 126
        Me.PictureBox1.TabStop = False
        '
        'LblModo
        '
        Me.LblModo.AutoSize = True
        Me.LblModo.Location = New System.Drawing.Point(41, 133)
        Me.LblModo.Name = "LblModo"
        Me.LblModo.Size = New System.Drawing.Size(58, 13)
        Me.LblModo.TabIndex = 129
        Me.LblModo.Text = ""
        Me.LblModo.Visible = False
        '
        'LblVersion
        '
        Me.LblVersion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblVersion.Location = New System.Drawing.Point(225, 147)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(103, 18)
        Me.LblVersion.TabIndex = 132
        Me.LblVersion.Text = ""
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnTempoMantenimiento
        '
        Me.btnTempoMantenimiento.BackColor = System.Drawing.Color.White
        Me.btnTempoMantenimiento.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnTempoMantenimiento.FlatAppearance.BorderSize = 0
        Me.btnTempoMantenimiento.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnTempoMantenimiento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTempoMantenimiento.ForeColor = System.Drawing.Color.Black
        Me.btnTempoMantenimiento.Image = My.Resources.database_connect
        Me.btnTempoMantenimiento.Location = New System.Drawing.Point(299, 116)
        Me.btnTempoMantenimiento.Name = "btnTempoMantenimiento"
        Me.btnTempoMantenimiento.Size = New System.Drawing.Size(30, 30)
        Me.btnTempoMantenimiento.TabIndex = 2
        Me.btnTempoMantenimiento.TabStop = False
        Me.btnTempoMantenimiento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTempoMantenimiento.UseVisualStyleBackColor = False
        '
        'FrmInicioSesion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(329, 165)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnTempoMantenimiento)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.LblModo)
        Me.Controls.Add(Me.LblIdUsuario)
        Me.Controls.Add(Me.txtPasswordUsuario)
        Me.Controls.Add(Me.txtNombreUsuario)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.StatusStripInicioSesion)
        Me.Controls.Add(Me.ToolStripInicioSesion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInicioSesion"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.StatusStripInicioSesion.ResumeLayout(False)
        Me.StatusStripInicioSesion.PerformLayout()
        Me.ToolStripInicioSesion.ResumeLayout(False)
        Me.ToolStripInicioSesion.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStripInicioSesion As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripInicioSesion As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEjecutar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNombreUsuario As System.Windows.Forms.TextBox
    Friend WithEvents txtPasswordUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents LblIdUsuario As System.Windows.Forms.Label
    Public WithEvents LblModo As System.Windows.Forms.Label
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents btnTempoMantenimiento As System.Windows.Forms.Button
End Class
End Namespace
