Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVisorDeErrores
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVisorDeErrores))
        Me.tsExcepciones = New System.Windows.Forms.ToolStrip()
        Me.tsbEnviarHaciaArchivo = New System.Windows.Forms.ToolStripSplitButton()
        Me.IndicarCarpetaTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEnviarProgramador = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCopiarPortapapeles = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.statExcepciones = New System.Windows.Forms.StatusStrip()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtComentario = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rtbExcepciones = New System.Windows.Forms.RichTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCorreo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tsExcepciones.SuspendLayout()
        Me.statExcepciones.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsExcepciones
        '
        Me.tsExcepciones.AllowMerge = False
        Me.tsExcepciones.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsExcepciones.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsExcepciones.CanOverflow = False
        Me.tsExcepciones.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsExcepciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEnviarHaciaArchivo, Me.ToolStripSeparator3, Me.tsbEnviarProgramador, Me.ToolStripSeparator4, Me.tsbCopiarPortapapeles, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.tsExcepciones.Location = New System.Drawing.Point(0, 0)
        Me.tsExcepciones.Name = "tsExcepciones"
        Me.tsExcepciones.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsExcepciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsExcepciones.Size = New System.Drawing.Size(524, 25)
        Me.tsExcepciones.Stretch = True
        Me.tsExcepciones.TabIndex = 162
        '
        'tsbEnviarHaciaArchivo
        '
        Me.tsbEnviarHaciaArchivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndicarCarpetaTSMI})
        Me.tsbEnviarHaciaArchivo.Image = My.Resources.Resources.drive_disk
        Me.tsbEnviarHaciaArchivo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEnviarHaciaArchivo.Name = "tsbEnviarHaciaArchivo"
        Me.tsbEnviarHaciaArchivo.Size = New System.Drawing.Size(122, 22)
        Me.tsbEnviarHaciaArchivo.Text = "Enviar a Archivo"
        Me.tsbEnviarHaciaArchivo.ToolTipText = ""
        '
        'IndicarCarpetaTSMI
        '
        Me.IndicarCarpetaTSMI.Image = My.Resources.Resources.folder_go
        Me.IndicarCarpetaTSMI.Name = "IndicarCarpetaTSMI"
        Me.IndicarCarpetaTSMI.Size = New System.Drawing.Size(196, 22)
        Me.IndicarCarpetaTSMI.Text = "Indicar carpeta a guardar"
        Me.IndicarCarpetaTSMI.ToolTipText = ""
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEnviarProgramador
        '
        Me.tsbEnviarProgramador.Image = My.Resources.Resources.mail_forward
        Me.tsbEnviarProgramador.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEnviarProgramador.Name = "tsbEnviarProgramador"
        Me.tsbEnviarProgramador.Size = New System.Drawing.Size(111, 22)
        Me.tsbEnviarProgramador.Text = "Enviar al SAC"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbCopiarPortapapeles
        '
        Me.tsbCopiarPortapapeles.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsbCopiarPortapapeles.Image = My.Resources.Resources.CopiaPortaPapeles
        Me.tsbCopiarPortapapeles.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCopiarPortapapeles.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCopiarPortapapeles.Name = "tsbCopiarPortapapeles"
        Me.tsbCopiarPortapapeles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbCopiarPortapapeles.Size = New System.Drawing.Size(62, 22)
        Me.tsbCopiarPortapapeles.Text = "Copiar"
        Me.tsbCopiarPortapapeles.ToolTipText = "Copiar la información al portapapeles de Windows"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        Me.tsbSalir.ToolTipText = "Salir de la opción"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = "...."
        '
        'statExcepciones
        '
        Me.statExcepciones.BackColor = System.Drawing.Color.LightSteelBlue
        Me.statExcepciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        Me.statExcepciones.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.statExcepciones.Location = New System.Drawing.Point(0, 301)
        Me.statExcepciones.Name = "statExcepciones"
        Me.statExcepciones.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.statExcepciones.Size = New System.Drawing.Size(524, 20)
        Me.statExcepciones.SizingGrip = False
        Me.statExcepciones.TabIndex = 163
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.ErrorSistema_2
        Me.PictureBox1.Location = New System.Drawing.Point(12, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(97, 97)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 166
        Me.PictureBox1.TabStop = False
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(119, 86)
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(393, 112)
        Me.txtDescripcion.TabIndex = 167
        Me.txtDescripcion.Text = "Digite el detalle de lo que NO estaba funcionando en pantalla o qué intentaba hac" & _
    "er."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 21)
        Me.Label2.TabIndex = 168
        Me.Label2.Text = "Comentarios"
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(116, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(396, 49)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "Encontramos un problema al realizar la operación del sistema, te pedimos que nos " & _
    "proporciones algunos datos con la intención de mejorar el uso de TEMPO® Control."
        '
        'txtComentario
        '
        Me.txtComentario.Location = New System.Drawing.Point(118, 188)
        Me.txtComentario.Multiline = True
        Me.txtComentario.Name = "txtComentario"
        Me.txtComentario.Size = New System.Drawing.Size(393, 43)
        Me.txtComentario.TabIndex = 169
        Me.txtComentario.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 191)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 170
        Me.Label3.Text = "Probelma:"
        Me.Label3.Visible = False
        '
        'rtbExcepciones
        '
        Me.rtbExcepciones.BackColor = System.Drawing.Color.White
        Me.rtbExcepciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbExcepciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbExcepciones.Location = New System.Drawing.Point(118, 275)
        Me.rtbExcepciones.Name = "rtbExcepciones"
        Me.rtbExcepciones.ReadOnly = True
        Me.rtbExcepciones.Size = New System.Drawing.Size(393, 84)
        Me.rtbExcepciones.TabIndex = 164
        Me.rtbExcepciones.TabStop = False
        Me.rtbExcepciones.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rtbExcepciones.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 256)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 171
        Me.Label4.Text = "Correo Electrónico"
        Me.Label4.Visible = False
        '
        'txtCorreo
        '
        Me.txtCorreo.Location = New System.Drawing.Point(118, 249)
        Me.txtCorreo.Name = "txtCorreo"
        Me.txtCorreo.Size = New System.Drawing.Size(393, 20)
        Me.txtCorreo.TabIndex = 172
        Me.txtCorreo.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(116, 210)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(396, 33)
        Me.Label5.TabIndex = 173
        Me.Label5.Text = "Descripción completa de la operación que intentaba hacer y que arrojó que el Orig" & _
    "en del departamento de Contabilidad estaba cerrado."
        '
        'FrmVisorDeErrores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(524, 321)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCorreo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtComentario)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.statExcepciones)
        Me.Controls.Add(Me.tsExcepciones)
        Me.Controls.Add(Me.rtbExcepciones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVisorDeErrores"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Error Fatal de Sistema"
        Me.tsExcepciones.ResumeLayout(False)
        Me.tsExcepciones.PerformLayout()
        Me.statExcepciones.ResumeLayout(False)
        Me.statExcepciones.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsExcepciones As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents statExcepciones As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCopiarPortapapeles As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEnviarHaciaArchivo As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents IndicarCarpetaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbEnviarProgramador As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtComentario As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rtbExcepciones As System.Windows.Forms.RichTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCorreo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
End Namespace
