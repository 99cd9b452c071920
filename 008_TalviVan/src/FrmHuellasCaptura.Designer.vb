Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHuellasCaptura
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
        Me.ToolStripEmpresas = New System.Windows.Forms.ToolStrip()
        Me.tsbCapturarHuellas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.btnHuellaPredeterminada = New System.Windows.Forms.Button()
        Me.gbHamsterII = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StatusTerminales_ZK = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblNombreLargo = New System.Windows.Forms.Label()
        Me.ToolStripEmpresas.SuspendLayout()
        Me.gbHamsterII.SuspendLayout()
        Me.StatusTerminales_ZK.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripEmpresas
        '
        Me.ToolStripEmpresas.AllowMerge = False
        Me.ToolStripEmpresas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripEmpresas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripEmpresas.CanOverflow = False
        Me.ToolStripEmpresas.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEmpresas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCapturarHuellas, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripEmpresas.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEmpresas.Name = "ToolStripEmpresas"
        Me.ToolStripEmpresas.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripEmpresas.Size = New System.Drawing.Size(380, 25)
        Me.ToolStripEmpresas.Stretch = True
        Me.ToolStripEmpresas.TabIndex = 124
        '
        'tsbCapturarHuellas
        '
        Me.tsbCapturarHuellas.Image = My.Resources.Resources.PuntosColores
        Me.tsbCapturarHuellas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCapturarHuellas.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCapturarHuellas.Name = "tsbCapturarHuellas"
        Me.tsbCapturarHuellas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbCapturarHuellas.Size = New System.Drawing.Size(113, 22)
        Me.tsbCapturarHuellas.Text = "Capturar Huella"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "&Ayuda"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "&Salir"
        Me.tsbSalir.ToolTipText = "Salir del Modulo de Empleados"
        '
        'btnHuellaPredeterminada
        '
        Me.btnHuellaPredeterminada.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnHuellaPredeterminada.BackgroundImage = My.Resources.Resources.HamsterII
        Me.btnHuellaPredeterminada.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnHuellaPredeterminada.Enabled = False
        Me.btnHuellaPredeterminada.Location = New System.Drawing.Point(123, 87)
        Me.btnHuellaPredeterminada.Name = "btnHuellaPredeterminada"
        Me.btnHuellaPredeterminada.Size = New System.Drawing.Size(109, 87)
        Me.btnHuellaPredeterminada.TabIndex = 125
        Me.btnHuellaPredeterminada.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHuellaPredeterminada.UseVisualStyleBackColor = False
        '
        'gbHamsterII
        '
        Me.gbHamsterII.Controls.Add(Me.Label2)
        Me.gbHamsterII.Controls.Add(Me.btnHuellaPredeterminada)
        Me.gbHamsterII.Location = New System.Drawing.Point(13, 60)
        Me.gbHamsterII.Name = "gbHamsterII"
        Me.gbHamsterII.Size = New System.Drawing.Size(354, 198)
        Me.gbHamsterII.TabIndex = 0
        Me.gbHamsterII.TabStop = False
        Me.gbHamsterII.Text = "Enroll HAMSTERII"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(318, 46)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "En la parte inferior se muestran los dedos predeterminados y registrados en la si" &
    "guiente imagen. Puede presionar sobre la imagen para auto-detectar el dispositiv" &
    "o HAMSTERII y realizar la captura de huellas dactilares."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusTerminales_ZK
        '
        Me.StatusTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusTerminales_ZK.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusTerminales_ZK.Location = New System.Drawing.Point(0, 270)
        Me.StatusTerminales_ZK.Name = "StatusTerminales_ZK"
        Me.StatusTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusTerminales_ZK.Size = New System.Drawing.Size(380, 20)
        Me.StatusTerminales_ZK.SizingGrip = False
        Me.StatusTerminales_ZK.TabIndex = 148
        Me.StatusTerminales_ZK.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel1.Text = "..."
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(10, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 15)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Empleado:"
        '
        'lblNombreLargo
        '
        Me.lblNombreLargo.BackColor = System.Drawing.Color.White
        Me.lblNombreLargo.ForeColor = System.Drawing.Color.Blue
        Me.lblNombreLargo.Location = New System.Drawing.Point(73, 36)
        Me.lblNombreLargo.Name = "lblNombreLargo"
        Me.lblNombreLargo.Size = New System.Drawing.Size(294, 15)
        Me.lblNombreLargo.TabIndex = 128
        Me.lblNombreLargo.Text = "(Descripcion Empleado)"
        '
        'FrmHuellasCaptura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(380, 290)
        Me.Controls.Add(Me.lblNombreLargo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusTerminales_ZK)
        Me.Controls.Add(Me.gbHamsterII)
        Me.Controls.Add(Me.ToolStripEmpresas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHuellasCaptura"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GUIADOR: Capturar Huellas de un Empleado"
        Me.ToolStripEmpresas.ResumeLayout(False)
        Me.ToolStripEmpresas.PerformLayout()
        Me.gbHamsterII.ResumeLayout(False)
        Me.StatusTerminales_ZK.ResumeLayout(False)
        Me.StatusTerminales_ZK.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripEmpresas As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHuellaPredeterminada As System.Windows.Forms.Button
    Friend WithEvents gbHamsterII As System.Windows.Forms.GroupBox
    Friend WithEvents StatusTerminales_ZK As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNombreLargo As System.Windows.Forms.Label
    Friend WithEvents tsbCapturarHuellas As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
