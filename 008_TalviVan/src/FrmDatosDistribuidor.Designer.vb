Imports System.Windows.Forms
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDatosDistribuidor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDatosDistribuidor))
        Me.StatusStripAbrirEmpresa = New System.Windows.Forms.StatusStrip()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripEmpresas = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.rtbDatosDistribuidor = New System.Windows.Forms.RichTextBox()
        Me.StatusStripAbrirEmpresa.SuspendLayout()
        Me.ToolStripEmpresas.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStripAbrirEmpresa
        '
        Me.StatusStripAbrirEmpresa.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripAbrirEmpresa.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        Me.StatusStripAbrirEmpresa.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripAbrirEmpresa.Location = New System.Drawing.Point(0, 415)
        Me.StatusStripAbrirEmpresa.Name = "StatusStripAbrirEmpresa"
        Me.StatusStripAbrirEmpresa.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStripAbrirEmpresa.Size = New System.Drawing.Size(296, 20)
        Me.StatusStripAbrirEmpresa.SizingGrip = False
        Me.StatusStripAbrirEmpresa.TabIndex = 124
        Me.StatusStripAbrirEmpresa.Text = "StatusStrip2"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(236, 15)
        Me.tsslMensaje.Text = "Espere.  Abriendo Empresas..."
        '
        'ToolStripEmpresas
        '
        Me.ToolStripEmpresas.AllowMerge = False
        Me.ToolStripEmpresas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripEmpresas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripEmpresas.CanOverflow = False
        Me.ToolStripEmpresas.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEmpresas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator4, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripEmpresas.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEmpresas.Name = "ToolStripEmpresas"
        Me.ToolStripEmpresas.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripEmpresas.Size = New System.Drawing.Size(296, 25)
        Me.ToolStripEmpresas.Stretch = True
        Me.ToolStripEmpresas.TabIndex = 125
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = Global.My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = "Grabar"
        Me.tsbGrabar.ToolTipText = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = Global.My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 22)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        Me.tsbSalir.ToolTipText = "Salir (ESC)"
        '
        'rtbDatosDistribuidor
        '
        Me.rtbDatosDistribuidor.AcceptsTab = True
        Me.rtbDatosDistribuidor.BackColor = System.Drawing.SystemColors.Window
        Me.rtbDatosDistribuidor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbDatosDistribuidor.DetectUrls = False
        Me.rtbDatosDistribuidor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDatosDistribuidor.Location = New System.Drawing.Point(0, 25)
        Me.rtbDatosDistribuidor.Name = "rtbDatosDistribuidor"
        Me.rtbDatosDistribuidor.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbDatosDistribuidor.ShowSelectionMargin = True
        Me.rtbDatosDistribuidor.Size = New System.Drawing.Size(296, 390)
        Me.rtbDatosDistribuidor.TabIndex = 126
        Me.rtbDatosDistribuidor.Text = resources.GetString("rtbDatosDistribuidor.Text")
        '
        'FrmDatosDistribuidor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(296, 435)
        Me.Controls.Add(Me.rtbDatosDistribuidor)
        Me.Controls.Add(Me.StatusStripAbrirEmpresa)
        Me.Controls.Add(Me.ToolStripEmpresas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDatosDistribuidor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos del Distribuidor:"
        Me.StatusStripAbrirEmpresa.ResumeLayout(False)
        Me.StatusStripAbrirEmpresa.PerformLayout()
        Me.ToolStripEmpresas.ResumeLayout(False)
        Me.ToolStripEmpresas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStripAbrirEmpresa As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripEmpresas As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents rtbDatosDistribuidor As System.Windows.Forms.RichTextBox
End Class
End Namespace
