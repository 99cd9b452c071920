Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPaginaWeb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPaginaWeb))
        Me.wbPaginaWeb = New System.Windows.Forms.WebBrowser()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.scPaginaWeb = New System.Windows.Forms.SplitContainer()
        Me.tsPaginaWeb = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabarEnArchivo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbVistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.scPaginaWeb.Panel1.SuspendLayout()
        Me.scPaginaWeb.Panel2.SuspendLayout()
        Me.scPaginaWeb.SuspendLayout()
        Me.tsPaginaWeb.SuspendLayout()
        Me.SuspendLayout()
        '
        'wbPaginaWeb
        '
        Me.wbPaginaWeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbPaginaWeb.Location = New System.Drawing.Point(0, 0)
        Me.wbPaginaWeb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbPaginaWeb.Name = "wbPaginaWeb"
        Me.wbPaginaWeb.Size = New System.Drawing.Size(1028, 721)
        Me.wbPaginaWeb.TabIndex = 2
        Me.wbPaginaWeb.Url = New System.Uri("http://www.google.com", System.UriKind.Absolute)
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
        Me.tsbSalir.ToolTipText = "Salir de la carta."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbImprimir
        '
        Me.tsbImprimir.Image = Global.My.Resources.Resources.printer
        Me.tsbImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbImprimir.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbImprimir.Name = "tsbImprimir"
        Me.tsbImprimir.Size = New System.Drawing.Size(73, 22)
        Me.tsbImprimir.Text = "Imprimir"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'scPaginaWeb
        '
        Me.scPaginaWeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scPaginaWeb.IsSplitterFixed = True
        Me.scPaginaWeb.Location = New System.Drawing.Point(0, 0)
        Me.scPaginaWeb.Name = "scPaginaWeb"
        Me.scPaginaWeb.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scPaginaWeb.Panel1
        '
        Me.scPaginaWeb.Panel1.Controls.Add(Me.tsPaginaWeb)
        Me.scPaginaWeb.Panel1MinSize = 24
        '
        'scPaginaWeb.Panel2
        '
        Me.scPaginaWeb.Panel2.Controls.Add(Me.wbPaginaWeb)
        Me.scPaginaWeb.Size = New System.Drawing.Size(1028, 746)
        Me.scPaginaWeb.SplitterDistance = 24
        Me.scPaginaWeb.SplitterWidth = 1
        Me.scPaginaWeb.TabIndex = 173
        '
        'tsPaginaWeb
        '
        Me.tsPaginaWeb.AllowMerge = False
        Me.tsPaginaWeb.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsPaginaWeb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsPaginaWeb.CanOverflow = False
        Me.tsPaginaWeb.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsPaginaWeb.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabarEnArchivo, Me.ToolStripSeparator1, Me.tsbVistaPrevia, Me.ToolStripSeparator4, Me.tsbImprimir, Me.ToolStripSeparator3, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.tsPaginaWeb.Location = New System.Drawing.Point(0, 0)
        Me.tsPaginaWeb.Name = "tsPaginaWeb"
        Me.tsPaginaWeb.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsPaginaWeb.Size = New System.Drawing.Size(1028, 25)
        Me.tsPaginaWeb.Stretch = True
        Me.tsPaginaWeb.TabIndex = 172
        '
        'tsbGrabarEnArchivo
        '
        Me.tsbGrabarEnArchivo.Image = Global.My.Resources.Resources.disk
        Me.tsbGrabarEnArchivo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabarEnArchivo.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabarEnArchivo.Name = "tsbGrabarEnArchivo"
        Me.tsbGrabarEnArchivo.Size = New System.Drawing.Size(120, 22)
        Me.tsbGrabarEnArchivo.Text = "Grabar en archivo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbVistaPrevia
        '
        Me.tsbVistaPrevia.Image = Global.My.Resources.Resources.eye
        Me.tsbVistaPrevia.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbVistaPrevia.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbVistaPrevia.Name = "tsbVistaPrevia"
        Me.tsbVistaPrevia.Size = New System.Drawing.Size(87, 22)
        Me.tsbVistaPrevia.Text = "Vista Previa"
        '
        'FrmPaginaWeb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.scPaginaWeb)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmPaginaWeb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Página Web"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.scPaginaWeb.Panel1.ResumeLayout(False)
        Me.scPaginaWeb.Panel1.PerformLayout()
        Me.scPaginaWeb.Panel2.ResumeLayout(False)
        Me.scPaginaWeb.ResumeLayout(False)
        Me.tsPaginaWeb.ResumeLayout(False)
        Me.tsPaginaWeb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents wbPaginaWeb As System.Windows.Forms.WebBrowser
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents scPaginaWeb As System.Windows.Forms.SplitContainer
    Friend WithEvents tsPaginaWeb As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbGrabarEnArchivo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbVistaPrevia As System.Windows.Forms.ToolStripButton
End Class
End Namespace
