Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmObservacionDeIncidencia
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
        Me.StatusObs = New System.Windows.Forms.StatusStrip()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripObs = New System.Windows.Forms.ToolStrip()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.rtbObservacionDeIncidencia = New System.Windows.Forms.RichTextBox()
        Me.StatusObs.SuspendLayout()
        Me.ToolStripObs.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusObs
        '
        Me.StatusObs.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusObs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        Me.StatusObs.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusObs.Location = New System.Drawing.Point(0, 246)
        Me.StatusObs.Name = "StatusObs"
        Me.StatusObs.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusObs.Size = New System.Drawing.Size(430, 20)
        Me.StatusObs.SizingGrip = False
        Me.StatusObs.TabIndex = 145
        Me.StatusObs.Text = "StatusStrip1"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(264, 15)
        Me.tsslMensaje.Text = "Empresa Ejemplo, SA de CV."
        '
        'ToolStripObs
        '
        Me.ToolStripObs.AllowMerge = False
        Me.ToolStripObs.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripObs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripObs.CanOverflow = False
        Me.ToolStripObs.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripObs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripObs.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripObs.Name = "ToolStripObs"
        Me.ToolStripObs.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripObs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripObs.Size = New System.Drawing.Size(430, 25)
        Me.ToolStripObs.Stretch = True
        Me.ToolStripObs.TabIndex = 144
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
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
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir del día que se tiene abierto"
        '
        'rtbObservacionDeIncidencia
        '
        Me.rtbObservacionDeIncidencia.BackColor = System.Drawing.Color.White
        Me.rtbObservacionDeIncidencia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbObservacionDeIncidencia.DetectUrls = False
        Me.rtbObservacionDeIncidencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbObservacionDeIncidencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbObservacionDeIncidencia.ForeColor = System.Drawing.Color.Black
        Me.rtbObservacionDeIncidencia.Location = New System.Drawing.Point(0, 25)
        Me.rtbObservacionDeIncidencia.Name = "rtbObservacionDeIncidencia"
        Me.rtbObservacionDeIncidencia.ReadOnly = True
        Me.rtbObservacionDeIncidencia.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbObservacionDeIncidencia.ShowSelectionMargin = True
        Me.rtbObservacionDeIncidencia.Size = New System.Drawing.Size(430, 221)
        Me.rtbObservacionDeIncidencia.TabIndex = 146
        Me.rtbObservacionDeIncidencia.Text = ""
        '
        'FrmObservacionDeIncidencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(430, 266)
        Me.Controls.Add(Me.rtbObservacionDeIncidencia)
        Me.Controls.Add(Me.StatusObs)
        Me.Controls.Add(Me.ToolStripObs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmObservacionDeIncidencia"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Observaciones"
        Me.StatusObs.ResumeLayout(False)
        Me.StatusObs.PerformLayout()
        Me.ToolStripObs.ResumeLayout(False)
        Me.ToolStripObs.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusObs As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripObs As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents rtbObservacionDeIncidencia As System.Windows.Forms.RichTextBox
End Class
End Namespace
