Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmArbolDeHorarios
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
        Me.tsMenuBar = New System.Windows.Forms.ToolStrip()
        Me.tsbConsultarHorario = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tvArbol = New System.Windows.Forms.TreeView()
        Me.tsMenuBar.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMenuBar
        '
        Me.tsMenuBar.AllowMerge = False
        Me.tsMenuBar.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsMenuBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsMenuBar.CanOverflow = False
        Me.tsMenuBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMenuBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbConsultarHorario, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator6, Me.tsbSalir})
        Me.tsMenuBar.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tsMenuBar.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuBar.Name = "tsMenuBar"
        Me.tsMenuBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMenuBar.Size = New System.Drawing.Size(943, 23)
        Me.tsMenuBar.Stretch = True
        Me.tsMenuBar.TabIndex = 15
        '
        'tsbConsultarHorario
        '
        Me.tsbConsultarHorario.Image = Global.My.Resources.Resources.clock_go
        Me.tsbConsultarHorario.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbConsultarHorario.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbConsultarHorario.Name = "tsbConsultarHorario"
        Me.tsbConsultarHorario.Size = New System.Drawing.Size(119, 20)
        Me.tsbConsultarHorario.Text = "Consultar horario"
        Me.tsbConsultarHorario.ToolTipText = "Consulta el horario de cada día de trabajo en primera instancia y nuevamente el h" &
    "orario con los últimos cambios ya guardados."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 20)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 23)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 20)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir de la pantalla del árbol de los horarios."
        '
        'StatusBar
        '
        Me.StatusBar.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslMensaje})
        Me.StatusBar.Location = New System.Drawing.Point(0, 582)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusBar.Size = New System.Drawing.Size(943, 22)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 16
        Me.StatusBar.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(129, 17)
        Me.ToolStripStatusLabel1.Text = "Línea seleccionada:"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(28, 17)
        Me.tsslMensaje.Text = "Vacío"
        '
        'tvArbol
        '
        Me.tvArbol.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvArbol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvArbol.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvArbol.Location = New System.Drawing.Point(0, 23)
        Me.tvArbol.Name = "tvArbol"
        Me.tvArbol.Size = New System.Drawing.Size(943, 559)
        Me.tvArbol.TabIndex = 17
        '
        'FrmArbolDeHorarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(943, 604)
        Me.Controls.Add(Me.tvArbol)
        Me.Controls.Add(Me.tsMenuBar)
        Me.Controls.Add(Me.StatusBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmArbolDeHorarios"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Árbol de horarios permitidos de trabajo"
        Me.tsMenuBar.ResumeLayout(False)
        Me.tsMenuBar.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMenuBar As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tvArbol As System.Windows.Forms.TreeView
    Friend WithEvents tsbConsultarHorario As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents DataGridView1 As DataGridView
End Class
End Namespace
