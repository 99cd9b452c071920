Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSolicitud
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
        Me.ToolStripSolicitud = New System.Windows.Forms.ToolStrip()
        Me.tsbEnviar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.gbTerminal = New System.Windows.Forms.GroupBox()
        Me.lblNumeroSerie = New System.Windows.Forms.Label()
        Me.txtNumeroSerie = New System.Windows.Forms.TextBox()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.lblModelo = New System.Windows.Forms.Label()
        Me.txtModelo = New System.Windows.Forms.TextBox()
        Me.lblNumeroDispositivo = New System.Windows.Forms.Label()
        Me.txtNumeroDispositivo = New System.Windows.Forms.TextBox()
        Me.gbContacto = New System.Windows.Forms.GroupBox()
        Me.lblContacto = New System.Windows.Forms.Label()
        Me.txtContacto = New System.Windows.Forms.TextBox()
        Me.lblCorreo = New System.Windows.Forms.Label()
        Me.txtCorreo = New System.Windows.Forms.TextBox()
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.lblComentario = New System.Windows.Forms.Label()
        Me.txtComentario = New System.Windows.Forms.TextBox()
        Me.StatusStripSolicitud = New System.Windows.Forms.StatusStrip()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSolicitud.SuspendLayout()
        Me.gbTerminal.SuspendLayout()
        Me.gbContacto.SuspendLayout()
        Me.StatusStripSolicitud.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripSolicitud
        '
        Me.ToolStripSolicitud.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripSolicitud.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripSolicitud.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEnviar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripSolicitud.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripSolicitud.Name = "ToolStripSolicitud"
        Me.ToolStripSolicitud.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripSolicitud.Size = New System.Drawing.Size(464, 25)
        Me.ToolStripSolicitud.TabIndex = 0
        '
        'tsbEnviar
        '
        Me.tsbEnviar.Name = "tsbEnviar"
        Me.tsbEnviar.Size = New System.Drawing.Size(111, 22)
        Me.tsbEnviar.Text = "Enviar solicitud"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        '
        'gbTerminal
        '
        Me.gbTerminal.Controls.Add(Me.lblNumeroSerie)
        Me.gbTerminal.Controls.Add(Me.txtNumeroSerie)
        Me.gbTerminal.Controls.Add(Me.lblIP)
        Me.gbTerminal.Controls.Add(Me.txtIP)
        Me.gbTerminal.Controls.Add(Me.lblModelo)
        Me.gbTerminal.Controls.Add(Me.txtModelo)
        Me.gbTerminal.Controls.Add(Me.lblNumeroDispositivo)
        Me.gbTerminal.Controls.Add(Me.txtNumeroDispositivo)
        Me.gbTerminal.Location = New System.Drawing.Point(8, 32)
        Me.gbTerminal.Name = "gbTerminal"
        Me.gbTerminal.Size = New System.Drawing.Size(448, 128)
        Me.gbTerminal.TabIndex = 1
        Me.gbTerminal.TabStop = False
        Me.gbTerminal.Text = "Terminal"
        '
        'lblNumeroSerie
        '
        Me.lblNumeroSerie.AutoSize = True
        Me.lblNumeroSerie.Location = New System.Drawing.Point(12, 24)
        Me.lblNumeroSerie.Name = "lblNumeroSerie"
        Me.lblNumeroSerie.Size = New System.Drawing.Size(87, 13)
        Me.lblNumeroSerie.Text = "Número de serie:"
        '
        'txtNumeroSerie
        '
        Me.txtNumeroSerie.Location = New System.Drawing.Point(140, 21)
        Me.txtNumeroSerie.Name = "txtNumeroSerie"
        Me.txtNumeroSerie.ReadOnly = True
        Me.txtNumeroSerie.Size = New System.Drawing.Size(292, 20)
        Me.txtNumeroSerie.TabIndex = 0
        '
        'lblIP
        '
        Me.lblIP.AutoSize = True
        Me.lblIP.Location = New System.Drawing.Point(12, 50)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(20, 13)
        Me.lblIP.Text = "IP:"
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(140, 47)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.ReadOnly = True
        Me.txtIP.Size = New System.Drawing.Size(292, 20)
        Me.txtIP.TabIndex = 1
        '
        'lblModelo
        '
        Me.lblModelo.AutoSize = True
        Me.lblModelo.Location = New System.Drawing.Point(12, 76)
        Me.lblModelo.Name = "lblModelo"
        Me.lblModelo.Size = New System.Drawing.Size(45, 13)
        Me.lblModelo.Text = "Modelo:"
        '
        'txtModelo
        '
        Me.txtModelo.Location = New System.Drawing.Point(140, 73)
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.ReadOnly = True
        Me.txtModelo.Size = New System.Drawing.Size(292, 20)
        Me.txtModelo.TabIndex = 2
        '
        'lblNumeroDispositivo
        '
        Me.lblNumeroDispositivo.AutoSize = True
        Me.lblNumeroDispositivo.Location = New System.Drawing.Point(12, 102)
        Me.lblNumeroDispositivo.Name = "lblNumeroDispositivo"
        Me.lblNumeroDispositivo.Size = New System.Drawing.Size(118, 13)
        Me.lblNumeroDispositivo.Text = "Número de dispositivo:"
        '
        'txtNumeroDispositivo
        '
        Me.txtNumeroDispositivo.Location = New System.Drawing.Point(140, 99)
        Me.txtNumeroDispositivo.Name = "txtNumeroDispositivo"
        Me.txtNumeroDispositivo.ReadOnly = True
        Me.txtNumeroDispositivo.Size = New System.Drawing.Size(292, 20)
        Me.txtNumeroDispositivo.TabIndex = 3
        '
        'gbContacto
        '
        Me.gbContacto.Controls.Add(Me.lblContacto)
        Me.gbContacto.Controls.Add(Me.txtContacto)
        Me.gbContacto.Controls.Add(Me.lblCorreo)
        Me.gbContacto.Controls.Add(Me.txtCorreo)
        Me.gbContacto.Controls.Add(Me.lblTelefono)
        Me.gbContacto.Controls.Add(Me.txtTelefono)
        Me.gbContacto.Controls.Add(Me.lblComentario)
        Me.gbContacto.Controls.Add(Me.txtComentario)
        Me.gbContacto.Location = New System.Drawing.Point(8, 166)
        Me.gbContacto.Name = "gbContacto"
        Me.gbContacto.Size = New System.Drawing.Size(448, 184)
        Me.gbContacto.TabIndex = 2
        Me.gbContacto.TabStop = False
        Me.gbContacto.Text = "Contacto"
        '
        'lblContacto
        '
        Me.lblContacto.AutoSize = True
        Me.lblContacto.Location = New System.Drawing.Point(12, 24)
        Me.lblContacto.Name = "lblContacto"
        Me.lblContacto.Size = New System.Drawing.Size(47, 13)
        Me.lblContacto.Text = "Nombre:"
        '
        'txtContacto
        '
        Me.txtContacto.Location = New System.Drawing.Point(140, 21)
        Me.txtContacto.MaxLength = 100
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Size = New System.Drawing.Size(292, 20)
        Me.txtContacto.TabIndex = 0
        '
        'lblCorreo
        '
        Me.lblCorreo.AutoSize = True
        Me.lblCorreo.Location = New System.Drawing.Point(12, 50)
        Me.lblCorreo.Name = "lblCorreo"
        Me.lblCorreo.Size = New System.Drawing.Size(97, 13)
        Me.lblCorreo.Text = "Correo electrónico:"
        '
        'txtCorreo
        '
        Me.txtCorreo.Location = New System.Drawing.Point(140, 47)
        Me.txtCorreo.MaxLength = 150
        Me.txtCorreo.Name = "txtCorreo"
        Me.txtCorreo.Size = New System.Drawing.Size(292, 20)
        Me.txtCorreo.TabIndex = 1
        '
        'lblTelefono
        '
        Me.lblTelefono.AutoSize = True
        Me.lblTelefono.Location = New System.Drawing.Point(12, 76)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(52, 13)
        Me.lblTelefono.Text = "Teléfono:"
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(140, 73)
        Me.txtTelefono.MaxLength = 30
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(292, 20)
        Me.txtTelefono.TabIndex = 2
        '
        'lblComentario
        '
        Me.lblComentario.AutoSize = True
        Me.lblComentario.Location = New System.Drawing.Point(12, 102)
        Me.lblComentario.Name = "lblComentario"
        Me.lblComentario.Size = New System.Drawing.Size(63, 13)
        Me.lblComentario.Text = "Comentario:"
        '
        'txtComentario
        '
        Me.txtComentario.Location = New System.Drawing.Point(140, 99)
        Me.txtComentario.MaxLength = 500
        Me.txtComentario.Multiline = True
        Me.txtComentario.Name = "txtComentario"
        Me.txtComentario.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComentario.Size = New System.Drawing.Size(292, 74)
        Me.txtComentario.TabIndex = 3
        '
        'StatusStripSolicitud
        '
        Me.StatusStripSolicitud.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripSolicitud.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        Me.StatusStripSolicitud.Location = New System.Drawing.Point(0, 358)
        Me.StatusStripSolicitud.Name = "StatusStripSolicitud"
        Me.StatusStripSolicitud.Size = New System.Drawing.Size(464, 22)
        Me.StatusStripSolicitud.SizingGrip = False
        Me.StatusStripSolicitud.TabIndex = 3
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(0, 17)
        '
        'FrmSolicitud
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 380)
        Me.Controls.Add(Me.gbContacto)
        Me.Controls.Add(Me.gbTerminal)
        Me.Controls.Add(Me.StatusStripSolicitud)
        Me.Controls.Add(Me.ToolStripSolicitud)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSolicitud"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Solicitud del código de habilitación"
        Me.ToolStripSolicitud.ResumeLayout(False)
        Me.ToolStripSolicitud.PerformLayout()
        Me.gbTerminal.ResumeLayout(False)
        Me.gbTerminal.PerformLayout()
        Me.gbContacto.ResumeLayout(False)
        Me.gbContacto.PerformLayout()
        Me.StatusStripSolicitud.ResumeLayout(False)
        Me.StatusStripSolicitud.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripSolicitud As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbEnviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbTerminal As System.Windows.Forms.GroupBox
    Friend WithEvents lblNumeroSerie As System.Windows.Forms.Label
    Friend WithEvents txtNumeroSerie As System.Windows.Forms.TextBox
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents lblModelo As System.Windows.Forms.Label
    Friend WithEvents txtModelo As System.Windows.Forms.TextBox
    Friend WithEvents lblNumeroDispositivo As System.Windows.Forms.Label
    Friend WithEvents txtNumeroDispositivo As System.Windows.Forms.TextBox
    Friend WithEvents gbContacto As System.Windows.Forms.GroupBox
    Friend WithEvents lblContacto As System.Windows.Forms.Label
    Friend WithEvents txtContacto As System.Windows.Forms.TextBox
    Friend WithEvents lblCorreo As System.Windows.Forms.Label
    Friend WithEvents txtCorreo As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefono As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents lblComentario As System.Windows.Forms.Label
    Friend WithEvents txtComentario As System.Windows.Forms.TextBox
    Friend WithEvents StatusStripSolicitud As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
