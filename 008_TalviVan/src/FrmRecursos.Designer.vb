Imports ERP_Security_Audit.ADC_Security_Audit
Imports TempoMantenimiento.modFunciones
Imports TalviVan.modCSFunciones
Imports TalviVan.modCSVariables
Imports TalviVan.modVariables

Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRecursos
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
        Me.tsVariablesInternas = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbObtenerNSDD = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ssVariablesInternas = New System.Windows.Forms.StatusStrip()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFechaMaximaSinLicenciaANSI = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPrimeraFechaDeOperacionANSI = New System.Windows.Forms.TextBox()
        Me.txtUltimoMinuto = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtUltimaFechaANSI = New System.Windows.Forms.TextBox()
        Me.txtUltimoSegundo = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUltimaHora = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDiasDePermiso = New System.Windows.Forms.TextBox()
        Me.txtDiasRestantes = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtLicNS_DiscoDuro = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtNombreDelSistemaDeNominas = New System.Windows.Forms.TextBox()
        Me.txtNombreDelSistemaChecador = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tsVariablesInternas.SuspendLayout()
        Me.ssVariablesInternas.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsVariablesInternas
        '
        Me.tsVariablesInternas.AllowMerge = False
        Me.tsVariablesInternas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsVariablesInternas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsVariablesInternas.CanOverflow = False
        Me.tsVariablesInternas.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsVariablesInternas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.ToolStripSeparator1, Me.tsbObtenerNSDD, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.tsVariablesInternas.Location = New System.Drawing.Point(0, 0)
        Me.tsVariablesInternas.Name = "tsVariablesInternas"
        Me.tsVariablesInternas.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsVariablesInternas.Size = New System.Drawing.Size(495, 25)
        Me.tsVariablesInternas.Stretch = True
        Me.tsVariablesInternas.TabIndex = 1
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = Global.My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = "Grabar"
        Me.tsbGrabar.ToolTipText = "Grabar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbObtenerNSDD
        '
        Me.tsbObtenerNSDD.Image = Global.My.Resources.Resources.disk_download
        Me.tsbObtenerNSDD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbObtenerNSDD.Name = "tsbObtenerNSDD"
        Me.tsbObtenerNSDD.Size = New System.Drawing.Size(104, 22)
        Me.tsbObtenerNSDD.Text = "Obtener NSDD"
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
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'ssVariablesInternas
        '
        Me.ssVariablesInternas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ssVariablesInternas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        Me.ssVariablesInternas.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ssVariablesInternas.Location = New System.Drawing.Point(0, 334)
        Me.ssVariablesInternas.Name = "ssVariablesInternas"
        Me.ssVariablesInternas.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ssVariablesInternas.Size = New System.Drawing.Size(495, 20)
        Me.ssVariablesInternas.SizingGrip = False
        Me.ssVariablesInternas.TabIndex = 148
        Me.ssVariablesInternas.Text = "StatusStrip1"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = "..."
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.txtFechaMaximaSinLicenciaANSI)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.txtPrimeraFechaDeOperacionANSI)
        Me.GroupBox6.Controls.Add(Me.txtUltimoMinuto)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.txtUltimaFechaANSI)
        Me.GroupBox6.Controls.Add(Me.txtUltimoSegundo)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.txtUltimaHora)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.txtDiasDePermiso)
        Me.GroupBox6.Controls.Add(Me.txtDiasRestantes)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 185)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(483, 144)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Cuenta regresiva"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(441, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 172
        Me.Label5.Text = "(ANSI)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(166, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 172
        Me.Label6.Text = "(ANSI)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(441, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 172
        Me.Label4.Text = "(ANSI)"
        '
        'txtFechaMaximaSinLicenciaANSI
        '
        Me.txtFechaMaximaSinLicenciaANSI.BackColor = System.Drawing.SystemColors.Window
        Me.txtFechaMaximaSinLicenciaANSI.Enabled = False
        Me.txtFechaMaximaSinLicenciaANSI.Location = New System.Drawing.Point(365, 110)
        Me.txtFechaMaximaSinLicenciaANSI.Name = "txtFechaMaximaSinLicenciaANSI"
        Me.txtFechaMaximaSinLicenciaANSI.Size = New System.Drawing.Size(75, 20)
        Me.txtFechaMaximaSinLicenciaANSI.TabIndex = 170
        Me.txtFechaMaximaSinLicenciaANSI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(229, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 13)
        Me.Label3.TabIndex = 171
        Me.Label3.Text = "Fecha máxima sin licencia"
        '
        'txtPrimeraFechaDeOperacionANSI
        '
        Me.txtPrimeraFechaDeOperacionANSI.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrimeraFechaDeOperacionANSI.Enabled = False
        Me.txtPrimeraFechaDeOperacionANSI.Location = New System.Drawing.Point(365, 81)
        Me.txtPrimeraFechaDeOperacionANSI.Name = "txtPrimeraFechaDeOperacionANSI"
        Me.txtPrimeraFechaDeOperacionANSI.Size = New System.Drawing.Size(75, 20)
        Me.txtPrimeraFechaDeOperacionANSI.TabIndex = 6
        Me.txtPrimeraFechaDeOperacionANSI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUltimoMinuto
        '
        Me.txtUltimoMinuto.BackColor = System.Drawing.SystemColors.Window
        Me.txtUltimoMinuto.Location = New System.Drawing.Point(90, 81)
        Me.txtUltimoMinuto.Name = "txtUltimoMinuto"
        Me.txtUltimoMinuto.Size = New System.Drawing.Size(75, 20)
        Me.txtUltimoMinuto.TabIndex = 2
        Me.txtUltimoMinuto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 84)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 13)
        Me.Label12.TabIndex = 169
        Me.Label12.Text = "Último minuto"
        '
        'txtUltimaFechaANSI
        '
        Me.txtUltimaFechaANSI.BackColor = System.Drawing.SystemColors.Window
        Me.txtUltimaFechaANSI.Location = New System.Drawing.Point(90, 27)
        Me.txtUltimaFechaANSI.Name = "txtUltimaFechaANSI"
        Me.txtUltimaFechaANSI.Size = New System.Drawing.Size(75, 20)
        Me.txtUltimaFechaANSI.TabIndex = 0
        Me.txtUltimaFechaANSI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUltimoSegundo
        '
        Me.txtUltimoSegundo.BackColor = System.Drawing.SystemColors.Window
        Me.txtUltimoSegundo.Location = New System.Drawing.Point(90, 110)
        Me.txtUltimoSegundo.Name = "txtUltimoSegundo"
        Me.txtUltimoSegundo.Size = New System.Drawing.Size(75, 20)
        Me.txtUltimoSegundo.TabIndex = 3
        Me.txtUltimoSegundo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(229, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(123, 13)
        Me.Label29.TabIndex = 168
        Me.Label29.Text = "Primera fecha de operación"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 168
        Me.Label2.Text = "Última fecha"
        '
        'txtUltimaHora
        '
        Me.txtUltimaHora.BackColor = System.Drawing.SystemColors.Window
        Me.txtUltimaHora.Location = New System.Drawing.Point(90, 54)
        Me.txtUltimaHora.Name = "txtUltimaHora"
        Me.txtUltimaHora.Size = New System.Drawing.Size(75, 20)
        Me.txtUltimaHora.TabIndex = 1
        Me.txtUltimaHora.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 113)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(79, 13)
        Me.Label13.TabIndex = 167
        Me.Label13.Text = "Último segundo"
        '
        'txtDiasDePermiso
        '
        Me.txtDiasDePermiso.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiasDePermiso.Location = New System.Drawing.Point(365, 27)
        Me.txtDiasDePermiso.Name = "txtDiasDePermiso"
        Me.txtDiasDePermiso.Size = New System.Drawing.Size(75, 20)
        Me.txtDiasDePermiso.TabIndex = 4
        Me.txtDiasDePermiso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDiasRestantes
        '
        Me.txtDiasRestantes.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiasRestantes.Enabled = False
        Me.txtDiasRestantes.Location = New System.Drawing.Point(365, 54)
        Me.txtDiasRestantes.Name = "txtDiasRestantes"
        Me.txtDiasRestantes.Size = New System.Drawing.Size(75, 20)
        Me.txtDiasRestantes.TabIndex = 5
        Me.txtDiasRestantes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(229, 30)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(84, 13)
        Me.Label33.TabIndex = 165
        Me.Label33.Text = "Días de permiso"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Última hora"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(229, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "Días restantes"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtLicNS_DiscoDuro)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(483, 61)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Disco duro"
        '
        'txtLicNS_DiscoDuro
        '
        Me.txtLicNS_DiscoDuro.BackColor = System.Drawing.SystemColors.Window
        Me.txtLicNS_DiscoDuro.Location = New System.Drawing.Point(138, 24)
        Me.txtLicNS_DiscoDuro.Name = "txtLicNS_DiscoDuro"
        Me.txtLicNS_DiscoDuro.ReadOnly = True
        Me.txtLicNS_DiscoDuro.Size = New System.Drawing.Size(336, 20)
        Me.txtLicNS_DiscoDuro.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 27)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(82, 13)
        Me.Label31.TabIndex = 142
        Me.Label31.Text = "Número de serie"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtNombreDelSistemaDeNominas)
        Me.GroupBox4.Controls.Add(Me.txtNombreDelSistemaChecador)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 28)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(483, 84)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Nombre de los sistemas"
        '
        'txtNombreDelSistemaDeNominas
        '
        Me.txtNombreDelSistemaDeNominas.BackColor = System.Drawing.SystemColors.Window
        Me.txtNombreDelSistemaDeNominas.Location = New System.Drawing.Point(138, 50)
        Me.txtNombreDelSistemaDeNominas.Name = "txtNombreDelSistemaDeNominas"
        Me.txtNombreDelSistemaDeNominas.ReadOnly = True
        Me.txtNombreDelSistemaDeNominas.Size = New System.Drawing.Size(336, 20)
        Me.txtNombreDelSistemaDeNominas.TabIndex = 2
        '
        'txtNombreDelSistemaChecador
        '
        Me.txtNombreDelSistemaChecador.BackColor = System.Drawing.SystemColors.Window
        Me.txtNombreDelSistemaChecador.Location = New System.Drawing.Point(138, 24)
        Me.txtNombreDelSistemaChecador.Name = "txtNombreDelSistemaChecador"
        Me.txtNombreDelSistemaChecador.ReadOnly = True
        Me.txtNombreDelSistemaChecador.Size = New System.Drawing.Size(336, 20)
        Me.txtNombreDelSistemaChecador.TabIndex = 0
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 53)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(101, 13)
        Me.Label27.TabIndex = 143
        Me.Label27.Text = "Módulo de nóminas"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 144
        Me.Label14.Text = "Módulo de control"
        '
        'FrmRecursos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(495, 354)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ssVariablesInternas)
        Me.Controls.Add(Me.tsVariablesInternas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRecursos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recursos"
        Me.tsVariablesInternas.ResumeLayout(False)
        Me.tsVariablesInternas.PerformLayout()
        Me.ssVariablesInternas.ResumeLayout(False)
        Me.ssVariablesInternas.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsVariablesInternas As ToolStrip
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents ssVariablesInternas As StatusStrip
    Friend WithEvents tsslMensaje As ToolStripStatusLabel
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents txtFechaMaximaSinLicenciaANSI As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtPrimeraFechaDeOperacionANSI As TextBox
    Friend WithEvents txtUltimoMinuto As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtUltimaFechaANSI As TextBox
    Friend WithEvents txtUltimoSegundo As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtUltimaHora As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtDiasDePermiso As TextBox
    Friend WithEvents txtDiasRestantes As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtLicNS_DiscoDuro As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtNombreDelSistemaDeNominas As TextBox
    Friend WithEvents txtNombreDelSistemaChecador As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbObtenerNSDD As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
End Class
End Namespace
