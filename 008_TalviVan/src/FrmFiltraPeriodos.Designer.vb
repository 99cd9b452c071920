Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFiltraPeriodos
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFiltraPeriodos))
        Me.tvwInterfaz = New System.Windows.Forms.TreeView()
        Me.imgFiltroInterfaz = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripFiltroInterfaz = New System.Windows.Forms.ToolStrip()
        Me.tsbSeleccionar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbVigente = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.StatusStripFiltroInterfaz = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslTipoPeriodo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslEjercicio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslPeriodo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripFiltroInterfaz.SuspendLayout()
        Me.StatusStripFiltroInterfaz.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvwInterfaz
        '
        Me.tvwInterfaz.BackColor = System.Drawing.SystemColors.Window
        Me.tvwInterfaz.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvwInterfaz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvwInterfaz.ImageIndex = 2
        Me.tvwInterfaz.ImageList = Me.imgFiltroInterfaz
        Me.tvwInterfaz.ItemHeight = 16
        Me.tvwInterfaz.Location = New System.Drawing.Point(25, 25)
        Me.tvwInterfaz.Name = "tvwInterfaz"
        Me.tvwInterfaz.SelectedImageIndex = 0
        Me.tvwInterfaz.Size = New System.Drawing.Size(471, 241)
        Me.tvwInterfaz.StateImageList = Me.imgFiltroInterfaz
        Me.tvwInterfaz.TabIndex = 0
        '
        'imgFiltroInterfaz
        '
        Me.imgFiltroInterfaz.ImageStream = CType(resources.GetObject("imgFiltroInterfaz.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFiltroInterfaz.TransparentColor = System.Drawing.Color.Transparent
        Me.imgFiltroInterfaz.Images.SetKeyName(0, "FolderClosed.bmp")
        Me.imgFiltroInterfaz.Images.SetKeyName(1, "FolderOpened.bmp")
        Me.imgFiltroInterfaz.Images.SetKeyName(2, "Document03.ICO")
        Me.imgFiltroInterfaz.Images.SetKeyName(3, "Document05.ICO")
        Me.imgFiltroInterfaz.Images.SetKeyName(4, "Document01.ICO")
        Me.imgFiltroInterfaz.Images.SetKeyName(5, "Window01.ICO")
        Me.imgFiltroInterfaz.Images.SetKeyName(6, "Lamp.bmp")
        '
        'ToolStripFiltroInterfaz
        '
        Me.ToolStripFiltroInterfaz.AllowMerge = False
        Me.ToolStripFiltroInterfaz.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripFiltroInterfaz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripFiltroInterfaz.CanOverflow = False
        Me.ToolStripFiltroInterfaz.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripFiltroInterfaz.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSeleccionar, Me.ToolStripSeparator2, Me.tsbVigente, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.ToolStripFiltroInterfaz.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripFiltroInterfaz.Name = "ToolStripFiltroInterfaz"
        Me.ToolStripFiltroInterfaz.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripFiltroInterfaz.Size = New System.Drawing.Size(496, 25)
        Me.ToolStripFiltroInterfaz.Stretch = True
        Me.ToolStripFiltroInterfaz.TabIndex = 126
        '
        'tsbSeleccionar
        '
        Me.tsbSeleccionar.Image = My.Resources.Resources.date_go
        Me.tsbSeleccionar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionar.Name = "tsbSeleccionar"
        Me.tsbSeleccionar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionar.Size = New System.Drawing.Size(87, 22)
        Me.tsbSeleccionar.Text = "&SELECC."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbVigente
        '
        Me.tsbVigente.Image = My.Resources.Resources.bullet_tick
        Me.tsbVigente.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbVigente.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbVigente.Name = "tsbVigente"
        Me.tsbVigente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbVigente.Size = New System.Drawing.Size(85, 22)
        Me.tsbVigente.Text = "&Vigente"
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
        Me.tsbAyuda.Text = "A&yuda"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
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
        Me.tsbSalir.ToolTipText = "Cancelar la operación o cerrar el menú sin salvar cambios."
        '
        'StatusStripFiltroInterfaz
        '
        Me.StatusStripFiltroInterfaz.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripFiltroInterfaz.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel6, Me.tsslTipoPeriodo, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel3, Me.tsslEjercicio, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel1, Me.tsslPeriodo})
        Me.StatusStripFiltroInterfaz.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripFiltroInterfaz.Location = New System.Drawing.Point(0, 264)
        Me.StatusStripFiltroInterfaz.Name = "StatusStripFiltroInterfaz"
        Me.StatusStripFiltroInterfaz.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStripFiltroInterfaz.Size = New System.Drawing.Size(496, 20)
        Me.StatusStripFiltroInterfaz.SizingGrip = False
        Me.StatusStripFiltroInterfaz.TabIndex = 127
        Me.StatusStripFiltroInterfaz.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(94, 15)
        Me.ToolStripStatusLabel6.Text = "Tipo del periodo:"
        '
        'tsslTipoPeriodo
        '
        Me.tsslTipoPeriodo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsslTipoPeriodo.Name = "tsslTipoPeriodo"
        Me.tsslTipoPeriodo.Size = New System.Drawing.Size(16, 13)
        Me.tsslTipoPeriodo.Text = "tp"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(54, 15)
        Me.ToolStripStatusLabel3.Text = "Ejercicio:"
        '
        'tsslEjercicio
        '
        Me.tsslEjercicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsslEjercicio.Name = "tsslEjercicio"
        Me.tsslEjercicio.Size = New System.Drawing.Size(16, 13)
        Me.tsslEjercicio.Text = "ej"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel8.Text = "|"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(51, 15)
        Me.ToolStripStatusLabel1.Text = "Periodo:"
        '
        'tsslPeriodo
        '
        Me.tsslPeriodo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsslPeriodo.Name = "tsslPeriodo"
        Me.tsslPeriodo.Size = New System.Drawing.Size(16, 13)
        Me.tsslPeriodo.Text = "pe"
        '
        'FrmFiltraPeriodos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(496, 284)
        Me.Controls.Add(Me.StatusStripFiltroInterfaz)
        Me.Controls.Add(Me.ToolStripFiltroInterfaz)
        Me.Controls.Add(Me.tvwInterfaz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFiltraPeriodos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SELECCIONAR PERIODO DEL CALENDARIO DE NÓMINAS"
        Me.ToolStripFiltroInterfaz.ResumeLayout(False)
        Me.ToolStripFiltroInterfaz.PerformLayout()
        Me.StatusStripFiltroInterfaz.ResumeLayout(False)
        Me.StatusStripFiltroInterfaz.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tvwInterfaz As System.Windows.Forms.TreeView
    Friend WithEvents imgFiltroInterfaz As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripFiltroInterfaz As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStripFiltroInterfaz As System.Windows.Forms.StatusStrip
    Friend WithEvents tsbVigente As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslTipoPeriodo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslEjercicio As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslPeriodo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbSeleccionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
