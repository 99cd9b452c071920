Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTestMail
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
        Me.ToolStripTestMail = New System.Windows.Forms.ToolStrip()
        Me.tsbEnviar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblServidor = New System.Windows.Forms.Label()
        Me.lblRemitente = New System.Windows.Forms.Label()
        Me.lblDestinatario = New System.Windows.Forms.Label()
        Me.txtDestinatario = New System.Windows.Forms.TextBox()
        Me.ToolStripTestMail.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripTestMail
        '
        Me.ToolStripTestMail.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTestMail.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTestMail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEnviar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripTestMail.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTestMail.Name = "ToolStripTestMail"
        Me.ToolStripTestMail.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTestMail.Size = New System.Drawing.Size(424, 25)
        Me.ToolStripTestMail.TabIndex = 0
        '
        'tsbEnviar
        '
        Me.tsbEnviar.Name = "tsbEnviar"
        Me.tsbEnviar.Size = New System.Drawing.Size(134, 22)
        Me.tsbEnviar.Text = "Enviar correo de prueba"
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
        'lblServidor
        '
        Me.lblServidor.AutoSize = True
        Me.lblServidor.Location = New System.Drawing.Point(12, 36)
        Me.lblServidor.Name = "lblServidor"
        Me.lblServidor.Size = New System.Drawing.Size(80, 13)
        Me.lblServidor.TabIndex = 1
        Me.lblServidor.Text = "Servidor SMTP:"
        '
        'lblRemitente
        '
        Me.lblRemitente.AutoSize = True
        Me.lblRemitente.Location = New System.Drawing.Point(12, 58)
        Me.lblRemitente.Name = "lblRemitente"
        Me.lblRemitente.Size = New System.Drawing.Size(58, 13)
        Me.lblRemitente.TabIndex = 2
        Me.lblRemitente.Text = "Remitente:"
        '
        'lblDestinatario
        '
        Me.lblDestinatario.AutoSize = True
        Me.lblDestinatario.Location = New System.Drawing.Point(12, 86)
        Me.lblDestinatario.Name = "lblDestinatario"
        Me.lblDestinatario.Size = New System.Drawing.Size(120, 13)
        Me.lblDestinatario.TabIndex = 3
        Me.lblDestinatario.Text = "Enviar la prueba a:"
        '
        'txtDestinatario
        '
        Me.txtDestinatario.Location = New System.Drawing.Point(138, 83)
        Me.txtDestinatario.MaxLength = 150
        Me.txtDestinatario.Name = "txtDestinatario"
        Me.txtDestinatario.Size = New System.Drawing.Size(274, 20)
        Me.txtDestinatario.TabIndex = 4
        '
        'FrmTestMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 116)
        Me.Controls.Add(Me.txtDestinatario)
        Me.Controls.Add(Me.lblDestinatario)
        Me.Controls.Add(Me.lblRemitente)
        Me.Controls.Add(Me.lblServidor)
        Me.Controls.Add(Me.ToolStripTestMail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTestMail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Correo de prueba"
        Me.ToolStripTestMail.ResumeLayout(False)
        Me.ToolStripTestMail.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripTestMail As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbEnviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblServidor As System.Windows.Forms.Label
    Friend WithEvents lblRemitente As System.Windows.Forms.Label
    Friend WithEvents lblDestinatario As System.Windows.Forms.Label
    Friend WithEvents txtDestinatario As System.Windows.Forms.TextBox
End Class
End Namespace
