Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAdministradorCorreo_Cliente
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
        Me.Button_Actualizar = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_Contrasena = New System.Windows.Forms.TextBox()
        Me.TextBox_Correo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_Nombre = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox_SMTPPort = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_SMTPServer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_CorreoPrueba = New System.Windows.Forms.Button()
        Me.ToolStripMasivoEmpleados = New System.Windows.Forms.ToolStrip()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMasivoEmpleados.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_Actualizar
        '
        Me.Button_Actualizar.Location = New System.Drawing.Point(202, 233)
        Me.Button_Actualizar.Name = "Button_Actualizar"
        Me.Button_Actualizar.Size = New System.Drawing.Size(108, 36)
        Me.Button_Actualizar.TabIndex = 21
        Me.Button_Actualizar.Text = "Actualizar"
        Me.Button_Actualizar.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Contraseña"
        '
        'TextBox_Contrasena
        '
        Me.TextBox_Contrasena.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Contrasena.Location = New System.Drawing.Point(104, 182)
        Me.TextBox_Contrasena.Name = "TextBox_Contrasena"
        Me.TextBox_Contrasena.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox_Contrasena.Size = New System.Drawing.Size(238, 20)
        Me.TextBox_Contrasena.TabIndex = 19
        '
        'TextBox_Correo
        '
        Me.TextBox_Correo.Location = New System.Drawing.Point(104, 147)
        Me.TextBox_Correo.Name = "TextBox_Correo"
        Me.TextBox_Correo.Size = New System.Drawing.Size(238, 20)
        Me.TextBox_Correo.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 154)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Correo"
        '
        'TextBox_Nombre
        '
        Me.TextBox_Nombre.Location = New System.Drawing.Point(104, 113)
        Me.TextBox_Nombre.Name = "TextBox_Nombre"
        Me.TextBox_Nombre.Size = New System.Drawing.Size(136, 20)
        Me.TextBox_Nombre.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Nombre"
        '
        'TextBox_SMTPPort
        '
        Me.TextBox_SMTPPort.Location = New System.Drawing.Point(104, 77)
        Me.TextBox_SMTPPort.Name = "TextBox_SMTPPort"
        Me.TextBox_SMTPPort.Size = New System.Drawing.Size(136, 20)
        Me.TextBox_SMTPPort.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Puerto SMTP"
        '
        'TextBox_SMTPServer
        '
        Me.TextBox_SMTPServer.Location = New System.Drawing.Point(104, 43)
        Me.TextBox_SMTPServer.Name = "TextBox_SMTPServer"
        Me.TextBox_SMTPServer.Size = New System.Drawing.Size(369, 20)
        Me.TextBox_SMTPServer.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Servidor SMTP"
        '
        'Button_CorreoPrueba
        '
        Me.Button_CorreoPrueba.Location = New System.Drawing.Point(388, 233)
        Me.Button_CorreoPrueba.Name = "Button_CorreoPrueba"
        Me.Button_CorreoPrueba.Size = New System.Drawing.Size(108, 36)
        Me.Button_CorreoPrueba.TabIndex = 22
        Me.Button_CorreoPrueba.Text = "Prueba"
        Me.Button_CorreoPrueba.UseVisualStyleBackColor = True
        '
        'ToolStripMasivoEmpleados
        '
        Me.ToolStripMasivoEmpleados.AllowMerge = False
        Me.ToolStripMasivoEmpleados.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripMasivoEmpleados.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripMasivoEmpleados.CanOverflow = False
        Me.ToolStripMasivoEmpleados.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMasivoEmpleados.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripMasivoEmpleados.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripMasivoEmpleados.Name = "ToolStripMasivoEmpleados"
        Me.ToolStripMasivoEmpleados.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripMasivoEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripMasivoEmpleados.Size = New System.Drawing.Size(508, 25)
        Me.ToolStripMasivoEmpleados.Stretch = True
        Me.ToolStripMasivoEmpleados.TabIndex = 23
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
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
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Haga click para obtener ayuda sobre el módulo"
        '
        'FrmAdministradorCorreo_Cliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 287)
        Me.Controls.Add(Me.ToolStripMasivoEmpleados)
        Me.Controls.Add(Me.Button_CorreoPrueba)
        Me.Controls.Add(Me.Button_Actualizar)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox_Contrasena)
        Me.Controls.Add(Me.TextBox_Correo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox_Nombre)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox_SMTPPort)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_SMTPServer)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAdministradorCorreo_Cliente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administrador de correo"
        Me.ToolStripMasivoEmpleados.ResumeLayout(False)
        Me.ToolStripMasivoEmpleados.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_Actualizar As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox_Contrasena As TextBox
    Friend WithEvents TextBox_Correo As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox_Nombre As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox_SMTPPort As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox_SMTPServer As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button_CorreoPrueba As Button
    Friend WithEvents ToolStripMasivoEmpleados As ToolStrip
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
End Class
End Namespace
