Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZKBitacoraEjecucionTerminales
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
        Me.tsBitacora = New System.Windows.Forms.ToolStrip()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.rtbBitacoraEjecucionTerminales = New System.Windows.Forms.RichTextBox()
        Me.tsBitacora.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsBitacora
        '
        Me.tsBitacora.AllowMerge = False
        Me.tsBitacora.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsBitacora.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsBitacora.CanOverflow = False
        Me.tsBitacora.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsBitacora.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.tsBitacora.Location = New System.Drawing.Point(0, 0)
        Me.tsBitacora.Name = "tsBitacora"
        Me.tsBitacora.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsBitacora.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsBitacora.Size = New System.Drawing.Size(601, 25)
        Me.tsBitacora.Stretch = True
        Me.tsBitacora.TabIndex = 164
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
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'rtbBitacoraEjecucionTerminales
        '
        Me.rtbBitacoraEjecucionTerminales.BackColor = System.Drawing.Color.White
        Me.rtbBitacoraEjecucionTerminales.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbBitacoraEjecucionTerminales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbBitacoraEjecucionTerminales.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbBitacoraEjecucionTerminales.Location = New System.Drawing.Point(0, 25)
        Me.rtbBitacoraEjecucionTerminales.Name = "rtbBitacoraEjecucionTerminales"
        Me.rtbBitacoraEjecucionTerminales.ReadOnly = True
        Me.rtbBitacoraEjecucionTerminales.Size = New System.Drawing.Size(601, 295)
        Me.rtbBitacoraEjecucionTerminales.TabIndex = 166
        Me.rtbBitacoraEjecucionTerminales.TabStop = False
        Me.rtbBitacoraEjecucionTerminales.Text = ""
        '
        'FrmZKBitacoraEjecucionTerminales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(601, 320)
        Me.Controls.Add(Me.rtbBitacoraEjecucionTerminales)
        Me.Controls.Add(Me.tsBitacora)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmZKBitacoraEjecucionTerminales"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bitacora de ejecución de Terminales, Tarjetas y recibos"
        Me.tsBitacora.ResumeLayout(False)
        Me.tsBitacora.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsBitacora As ToolStrip
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents rtbBitacoraEjecucionTerminales As RichTextBox
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
End Class
End Namespace
