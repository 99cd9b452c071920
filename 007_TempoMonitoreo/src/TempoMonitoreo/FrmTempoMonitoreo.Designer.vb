Namespace TempoMonitoreo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTempoMonitoreo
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTempoMonitoreo))
        Me.lblState = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgvMonitoreo = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvTerminales = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbLimpiarPantalla = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbConectar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tslRegistros = New System.Windows.Forms.ToolStripLabel()
        Me.tslRegistrosConteo = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslEstado = New System.Windows.Forms.ToolStripLabel()
        Me.tslEstadoCD = New System.Windows.Forms.ToolStripLabel()
        Me.tssTerminal = New System.Windows.Forms.ToolStripSeparator()
        Me.tslTerminalLeyenda = New System.Windows.Forms.ToolStripLabel()
        Me.tslTerminal = New System.Windows.Forms.ToolStripLabel()
        Me.chkPermanecerArriba = New System.Windows.Forms.CheckBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvMonitoreo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(438, 51)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(61, 13)
        Me.lblState.TabIndex = 6
        Me.lblState.Text = "Function Key"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 25)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(384, 462)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvMonitoreo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(376, 436)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Monitoreo"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgvMonitoreo
        '
        Me.dgvMonitoreo.AccessibleDescription = "Monitoreo"
        Me.dgvMonitoreo.AllowUserToAddRows = False
        Me.dgvMonitoreo.AllowUserToDeleteRows = False
        Me.dgvMonitoreo.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvMonitoreo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvMonitoreo.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvMonitoreo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvMonitoreo.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvMonitoreo.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMonitoreo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvMonitoreo.ColumnHeadersHeight = 17
        Me.dgvMonitoreo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMonitoreo.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgvMonitoreo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMonitoreo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvMonitoreo.EnableHeadersVisualStyles = False
        Me.dgvMonitoreo.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvMonitoreo.Location = New System.Drawing.Point(3, 3)
        Me.dgvMonitoreo.MultiSelect = False
        Me.dgvMonitoreo.Name = "dgvMonitoreo"
        Me.dgvMonitoreo.ReadOnly = True
        Me.dgvMonitoreo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvMonitoreo.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMonitoreo.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvMonitoreo.RowHeadersVisible = False
        Me.dgvMonitoreo.RowHeadersWidth = 20
        Me.dgvMonitoreo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvMonitoreo.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvMonitoreo.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvMonitoreo.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvMonitoreo.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvMonitoreo.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvMonitoreo.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvMonitoreo.RowTemplate.Height = 17
        Me.dgvMonitoreo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvMonitoreo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMonitoreo.ShowCellToolTips = False
        Me.dgvMonitoreo.Size = New System.Drawing.Size(370, 430)
        Me.dgvMonitoreo.StandardTab = True
        Me.dgvMonitoreo.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvTerminales)
        Me.TabPage2.Controls.Add(Me.lblState)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(376, 436)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Terminales"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvTerminales
        '
        Me.dgvTerminales.AccessibleDescription = "Monitoreo"
        Me.dgvTerminales.AllowUserToAddRows = False
        Me.dgvTerminales.AllowUserToDeleteRows = False
        Me.dgvTerminales.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvTerminales.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvTerminales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTerminales.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvTerminales.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvTerminales.ColumnHeadersHeight = 17
        Me.dgvTerminales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTerminales.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgvTerminales.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvTerminales.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTerminales.EnableHeadersVisualStyles = False
        Me.dgvTerminales.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvTerminales.Location = New System.Drawing.Point(3, 3)
        Me.dgvTerminales.MultiSelect = False
        Me.dgvTerminales.Name = "dgvTerminales"
        Me.dgvTerminales.ReadOnly = True
        Me.dgvTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvTerminales.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminales.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvTerminales.RowHeadersVisible = False
        Me.dgvTerminales.RowHeadersWidth = 20
        Me.dgvTerminales.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvTerminales.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.RowTemplate.Height = 17
        Me.dgvTerminales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTerminales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.ShowCellToolTips = False
        Me.dgvTerminales.Size = New System.Drawing.Size(370, 221)
        Me.dgvTerminales.StandardTab = True
        Me.dgvTerminales.TabIndex = 7
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbLimpiarPantalla, Me.ToolStripSeparator1, Me.tsbConectar, Me.ToolStripSeparator3, Me.tsbAyuda, Me.ToolStripSeparator4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(384, 25)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbLimpiarPantalla
        '
        Me.tsbLimpiarPantalla.Image = My.Resources.Resources.page_white
        Me.tsbLimpiarPantalla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLimpiarPantalla.Name = "tsbLimpiarPantalla"
        Me.tsbLimpiarPantalla.Size = New System.Drawing.Size(115, 22)
        Me.tsbLimpiarPantalla.Text = "Limpiar Pantalla"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbConectar
        '
        Me.tsbConectar.Image = My.Resources.Resources.connect
        Me.tsbConectar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbConectar.Name = "tsbConectar"
        Me.tsbConectar.Size = New System.Drawing.Size(75, 22)
        Me.tsbConectar.Text = "Conectar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = " Ayuda"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslRegistros, Me.tslRegistrosConteo, Me.ToolStripSeparator2, Me.tslEstado, Me.tslEstadoCD, Me.tssTerminal, Me.tslTerminalLeyenda, Me.tslTerminal})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 487)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(384, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tslRegistros
        '
        Me.tslRegistros.Name = "tslRegistros"
        Me.tslRegistros.Size = New System.Drawing.Size(58, 22)
        Me.tslRegistros.Text = "Registros"
        '
        'tslRegistrosConteo
        '
        Me.tslRegistrosConteo.Name = "tslRegistrosConteo"
        Me.tslRegistrosConteo.Size = New System.Drawing.Size(13, 22)
        Me.tslRegistrosConteo.Text = "0"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tslEstado
        '
        Me.tslEstado.Name = "tslEstado"
        Me.tslEstado.Size = New System.Drawing.Size(45, 22)
        Me.tslEstado.Text = "Estado"
        '
        'tslEstadoCD
        '
        Me.tslEstadoCD.Name = "tslEstadoCD"
        Me.tslEstadoCD.Size = New System.Drawing.Size(82, 22)
        Me.tslEstadoCD.Text = "Desconectado"
        '
        'tssTerminal
        '
        Me.tssTerminal.Name = "tssTerminal"
        Me.tssTerminal.Size = New System.Drawing.Size(6, 25)
        Me.tssTerminal.Visible = False
        '
        'tslTerminalLeyenda
        '
        Me.tslTerminalLeyenda.Name = "tslTerminalLeyenda"
        Me.tslTerminalLeyenda.Size = New System.Drawing.Size(57, 22)
        Me.tslTerminalLeyenda.Text = "Terminal"
        Me.tslTerminalLeyenda.Visible = False
        '
        'tslTerminal
        '
        Me.tslTerminal.Name = "tslTerminal"
        Me.tslTerminal.Size = New System.Drawing.Size(16, 22)
        Me.tslTerminal.Text = "01"
        Me.tslTerminal.Visible = False
        '
        'chkPermanecerArriba
        '
        Me.chkPermanecerArriba.AutoSize = True
        Me.chkPermanecerArriba.BackColor = System.Drawing.Color.LightSteelBlue
        Me.chkPermanecerArriba.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.chkPermanecerArriba.Location = New System.Drawing.Point(270, 4)
        Me.chkPermanecerArriba.Name = "chkPermanecerArriba"
        Me.chkPermanecerArriba.Size = New System.Drawing.Size(118, 19)
        Me.chkPermanecerArriba.TabIndex = 9
        Me.chkPermanecerArriba.Text = "Siempre en Frente"
        Me.chkPermanecerArriba.UseVisualStyleBackColor = False
        '
        'FrmTempoMonitoreo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(384, 512)
        Me.Controls.Add(Me.chkPermanecerArriba)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 550)
        Me.Name = "FrmTempoMonitoreo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tempo Monitoreo"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvMonitoreo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents tsbLimpiarPantalla As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tslRegistros As ToolStripLabel
    Friend WithEvents tslRegistrosConteo As ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tslEstado As ToolStripLabel
    Friend WithEvents tslEstadoCD As ToolStripLabel
    Friend WithEvents tsbConectar As ToolStripButton
    Friend WithEvents dgvTerminales As DataGridView
    Friend WithEvents dgvMonitoreo As DataGridView
    Friend WithEvents tssTerminal As ToolStripSeparator
    Friend WithEvents tslTerminalLeyenda As ToolStripLabel
    Friend WithEvents tslTerminal As ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents chkPermanecerArriba As CheckBox
    Friend WithEvents tsbAyuda As ToolStripButton
End Class
End Namespace
