Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNotificacionesMaestro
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
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNotificacionesMaestro))
        Me.dgvNotificacionesMaestro = New System.Windows.Forms.DataGridView()
        Me.tsHorarios = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbBusqueda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.StatusHorarios = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.dgvNotificacionesMaestro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsHorarios.SuspendLayout()
        Me.StatusHorarios.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvNotificacionesMaestro
        '
        Me.dgvNotificacionesMaestro.AllowUserToAddRows = False
        Me.dgvNotificacionesMaestro.AllowUserToDeleteRows = False
        Me.dgvNotificacionesMaestro.AllowUserToOrderColumns = True
        Me.dgvNotificacionesMaestro.AllowUserToResizeColumns = False
        Me.dgvNotificacionesMaestro.AllowUserToResizeRows = False
        DataGridViewCellStyle82.BackColor = System.Drawing.Color.Red
        Me.dgvNotificacionesMaestro.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle82
        Me.dgvNotificacionesMaestro.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvNotificacionesMaestro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvNotificacionesMaestro.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvNotificacionesMaestro.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle83.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle83.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle83.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle83.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle83.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle83.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvNotificacionesMaestro.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle83
        Me.dgvNotificacionesMaestro.ColumnHeadersHeight = 19
        Me.dgvNotificacionesMaestro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle84.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle84.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle84.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle84.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle84.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle84.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvNotificacionesMaestro.DefaultCellStyle = DataGridViewCellStyle84
        Me.dgvNotificacionesMaestro.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvNotificacionesMaestro.EnableHeadersVisualStyles = False
        Me.dgvNotificacionesMaestro.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvNotificacionesMaestro.Location = New System.Drawing.Point(5, 28)
        Me.dgvNotificacionesMaestro.MultiSelect = False
        Me.dgvNotificacionesMaestro.Name = "dgvNotificacionesMaestro"
        Me.dgvNotificacionesMaestro.ReadOnly = True
        Me.dgvNotificacionesMaestro.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle85.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle85.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle85.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle85.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle85.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle85.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvNotificacionesMaestro.RowHeadersDefaultCellStyle = DataGridViewCellStyle85
        Me.dgvNotificacionesMaestro.RowHeadersVisible = False
        Me.dgvNotificacionesMaestro.RowHeadersWidth = 20
        Me.dgvNotificacionesMaestro.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle86.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle86.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle86.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvNotificacionesMaestro.RowsDefaultCellStyle = DataGridViewCellStyle86
        Me.dgvNotificacionesMaestro.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvNotificacionesMaestro.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvNotificacionesMaestro.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvNotificacionesMaestro.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvNotificacionesMaestro.RowTemplate.Height = 17
        Me.dgvNotificacionesMaestro.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvNotificacionesMaestro.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvNotificacionesMaestro.Size = New System.Drawing.Size(530, 287)
        Me.dgvNotificacionesMaestro.StandardTab = True
        Me.dgvNotificacionesMaestro.TabIndex = 15
        '
        'tsHorarios
        '
        Me.tsHorarios.AllowMerge = False
        Me.tsHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsHorarios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsHorarios.CanOverflow = False
        Me.tsHorarios.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbEliminar, Me.ToolStripSeparator5, Me.tsbBusqueda, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator6, Me.tsbSalir})
        Me.tsHorarios.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tsHorarios.Location = New System.Drawing.Point(0, 0)
        Me.tsHorarios.Name = "tsHorarios"
        Me.tsHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsHorarios.Size = New System.Drawing.Size(540, 23)
        Me.tsHorarios.Stretch = True
        Me.tsHorarios.TabIndex = 16
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = Global.My.Resources.Resources.add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(62, 20)
        Me.tsbNuevo.Text = "Nuevo"
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = CType(resources.GetObject("tsbModificar.Image"), System.Drawing.Image)
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(78, 20)
        Me.tsbModificar.Text = "Modificar"
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = CType(resources.GetObject("tsbEliminar.Image"), System.Drawing.Image)
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(70, 20)
        Me.tsbEliminar.Text = "Eliminar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        '
        'tsbBusqueda
        '
        Me.tsbBusqueda.Image = Global.My.Resources.Resources.zoom
        Me.tsbBusqueda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBusqueda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbBusqueda.Name = "tsbBusqueda"
        Me.tsbBusqueda.Size = New System.Drawing.Size(79, 20)
        Me.tsbBusqueda.Text = "Búsqueda"
        Me.tsbBusqueda.ToolTipText = "Búsqueda"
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
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'StatusHorarios
        '
        Me.StatusHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel4})
        Me.StatusHorarios.Location = New System.Drawing.Point(0, 319)
        Me.StatusHorarios.Name = "StatusHorarios"
        Me.StatusHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusHorarios.Size = New System.Drawing.Size(540, 22)
        Me.StatusHorarios.SizingGrip = False
        Me.StatusHorarios.TabIndex = 17
        Me.StatusHorarios.Text = "StatusStrip4"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(86, 17)
        Me.ToolStripStatusLabel2.Text = "Número de filas:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(10, 17)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel4.Text = "0"
        '
        'FrmNotificacionesMaestro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(540, 341)
        Me.Controls.Add(Me.dgvNotificacionesMaestro)
        Me.Controls.Add(Me.tsHorarios)
        Me.Controls.Add(Me.StatusHorarios)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNotificacionesMaestro"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Notificaciones para los trabajadores"
        CType(Me.dgvNotificacionesMaestro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsHorarios.ResumeLayout(False)
        Me.tsHorarios.PerformLayout()
        Me.StatusHorarios.ResumeLayout(False)
        Me.StatusHorarios.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvNotificacionesMaestro As System.Windows.Forms.DataGridView
    Friend WithEvents tsHorarios As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbBusqueda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusHorarios As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
