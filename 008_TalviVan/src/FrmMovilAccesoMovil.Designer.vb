Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMovilAccesoMovil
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
        Me.components = New System.ComponentModel.Container()
        Me.DataGridView_EmpleadosIntegrados = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_DisponiblesTotales = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_PinEmpleado = New System.Windows.Forms.TextBox()
        Me.TextBox_NombreEmpleado = New System.Windows.Forms.TextBox()
        Me.TextBox_Correo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox_Contrasena = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox_Terminales = New System.Windows.Forms.ComboBox()
        Me.TextBox_ApellidoEmpleado = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox_EnviarCorreo = New System.Windows.Forms.CheckBox()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.tsbInactivarEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripHuella = New System.Windows.Forms.ToolStrip()
        Me.tsbActivar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_AdministradorDeCorreo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.IntegracionMasivaMovilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AjustarZonaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaciónDeZonaMovilEmpresarialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip_EnviarCorreo = New System.Windows.Forms.ToolTip(Me.components)
        Me.LblStatusEmpleadoPic = New System.Windows.Forms.Label()
        Me.lblACIN = New System.Windows.Forms.Label()
        Me.CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridView_EmpleadosIntegrados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripHuella.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView_EmpleadosIntegrados
        '
        Me.DataGridView_EmpleadosIntegrados.AccessibleDescription = "uno/dos/tres/crearempleado"
        Me.DataGridView_EmpleadosIntegrados.AllowUserToAddRows = False
        Me.DataGridView_EmpleadosIntegrados.AllowUserToDeleteRows = False
        Me.DataGridView_EmpleadosIntegrados.AllowUserToOrderColumns = True
        Me.DataGridView_EmpleadosIntegrados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView_EmpleadosIntegrados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_EmpleadosIntegrados.GridColor = System.Drawing.SystemColors.InactiveCaption
        Me.DataGridView_EmpleadosIntegrados.Location = New System.Drawing.Point(16, 44)
        Me.DataGridView_EmpleadosIntegrados.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView_EmpleadosIntegrados.MultiSelect = False
        Me.DataGridView_EmpleadosIntegrados.Name = "DataGridView_EmpleadosIntegrados"
        Me.DataGridView_EmpleadosIntegrados.ReadOnly = True
        Me.DataGridView_EmpleadosIntegrados.RowHeadersWidth = 51
        Me.DataGridView_EmpleadosIntegrados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_EmpleadosIntegrados.Size = New System.Drawing.Size(489, 473)
        Me.DataGridView_EmpleadosIntegrados.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(513, 44)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Accesos móviles disponibles:"
        '
        'Label_DisponiblesTotales
        '
        Me.Label_DisponiblesTotales.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_DisponiblesTotales.AutoSize = True
        Me.Label_DisponiblesTotales.Location = New System.Drawing.Point(764, 44)
        Me.Label_DisponiblesTotales.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_DisponiblesTotales.Name = "Label_DisponiblesTotales"
        Me.Label_DisponiblesTotales.Padding = New System.Windows.Forms.Padding(0, 0, 7, 0)
        Me.Label_DisponiblesTotales.Size = New System.Drawing.Size(23, 17)
        Me.Label_DisponiblesTotales.TabIndex = 2
        Me.Label_DisponiblesTotales.Text = "---"
        Me.Label_DisponiblesTotales.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(513, 73)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "PIN:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(513, 119)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 17)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Nombre:"
        '
        'TextBox_PinEmpleado
        '
        Me.TextBox_PinEmpleado.Location = New System.Drawing.Point(517, 91)
        Me.TextBox_PinEmpleado.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_PinEmpleado.Name = "TextBox_PinEmpleado"
        Me.TextBox_PinEmpleado.Size = New System.Drawing.Size(160, 22)
        Me.TextBox_PinEmpleado.TabIndex = 10
        '
        'TextBox_NombreEmpleado
        '
        Me.TextBox_NombreEmpleado.Location = New System.Drawing.Point(517, 139)
        Me.TextBox_NombreEmpleado.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_NombreEmpleado.Name = "TextBox_NombreEmpleado"
        Me.TextBox_NombreEmpleado.Size = New System.Drawing.Size(369, 22)
        Me.TextBox_NombreEmpleado.TabIndex = 11
        '
        'TextBox_Correo
        '
        Me.TextBox_Correo.Location = New System.Drawing.Point(517, 284)
        Me.TextBox_Correo.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Correo.Name = "TextBox_Correo"
        Me.TextBox_Correo.Size = New System.Drawing.Size(369, 22)
        Me.TextBox_Correo.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(513, 265)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Correo:"
        '
        'TextBox_Contrasena
        '
        Me.TextBox_Contrasena.Location = New System.Drawing.Point(517, 332)
        Me.TextBox_Contrasena.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Contrasena.Name = "TextBox_Contrasena"
        Me.TextBox_Contrasena.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox_Contrasena.Size = New System.Drawing.Size(369, 22)
        Me.TextBox_Contrasena.TabIndex = 19
        Me.TextBox_Contrasena.UseSystemPasswordChar = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(513, 313)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 17)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Contraseña:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(513, 215)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 17)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Serie del Clón:"
        '
        'ComboBox_Terminales
        '
        Me.ComboBox_Terminales.FormattingEnabled = True
        Me.ComboBox_Terminales.Location = New System.Drawing.Point(517, 235)
        Me.ComboBox_Terminales.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_Terminales.Name = "ComboBox_Terminales"
        Me.ComboBox_Terminales.Size = New System.Drawing.Size(369, 24)
        Me.ComboBox_Terminales.TabIndex = 21
        '
        'TextBox_ApellidoEmpleado
        '
        Me.TextBox_ApellidoEmpleado.Location = New System.Drawing.Point(517, 187)
        Me.TextBox_ApellidoEmpleado.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_ApellidoEmpleado.Name = "TextBox_ApellidoEmpleado"
        Me.TextBox_ApellidoEmpleado.Size = New System.Drawing.Size(369, 22)
        Me.TextBox_ApellidoEmpleado.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(513, 167)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 17)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Apellido:"
        '
        'CheckBox_EnviarCorreo
        '
        Me.CheckBox_EnviarCorreo.AutoSize = True
        Me.CheckBox_EnviarCorreo.Enabled = False
        Me.CheckBox_EnviarCorreo.Location = New System.Drawing.Point(768, 492)
        Me.CheckBox_EnviarCorreo.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_EnviarCorreo.Name = "CheckBox_EnviarCorreo"
        Me.CheckBox_EnviarCorreo.Size = New System.Drawing.Size(117, 21)
        Me.CheckBox_EnviarCorreo.TabIndex = 24
        Me.CheckBox_EnviarCorreo.Text = "Enviar correo"
        Me.CheckBox_EnviarCorreo.UseVisualStyleBackColor = True
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.user_add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(76, 24)
        Me.tsbNuevo.Text = "Nuevo"
        '
        'tsbModificar
        '
        Me.tsbModificar.Enabled = False
        Me.tsbModificar.Image = My.Resources.user_edit
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = "Modificar"
        '
        'tsbInactivarEliminar
        '
        Me.tsbInactivarEliminar.Enabled = False
        Me.tsbInactivarEliminar.Image = My.Resources.user_delete
        Me.tsbInactivarEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInactivarEliminar.Name = "tsbInactivarEliminar"
        Me.tsbInactivarEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbInactivarEliminar.Text = "Eliminar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Enabled = False
        Me.tsbGrabar.Image = My.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(74, 24)
        Me.tsbGrabar.Text = "Grabar"
        Me.tsbGrabar.ToolTipText = "Aceptar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripHuella
        '
        Me.ToolStripHuella.AllowMerge = False
        Me.ToolStripHuella.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripHuella.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripHuella.CanOverflow = False
        Me.ToolStripHuella.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStripHuella.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripHuella.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripHuella.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbActivar, Me.tsbInactivarEliminar, Me.ToolStripSeparator5, Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.ToolStripDropDownButton1, Me.ToolStripSeparator3, Me.tsbAyuda})
        Me.ToolStripHuella.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStripHuella.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripHuella.Name = "ToolStripHuella"
        Me.ToolStripHuella.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripHuella.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripHuella.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripHuella.Size = New System.Drawing.Size(908, 27)
        Me.ToolStripHuella.Stretch = True
        Me.ToolStripHuella.TabIndex = 3
        '
        'tsbActivar
        '
        Me.tsbActivar.Enabled = False
        Me.tsbActivar.Image = My.Resources.accept
        Me.tsbActivar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbActivar.Name = "tsbActivar"
        Me.tsbActivar.Size = New System.Drawing.Size(79, 24)
        Me.tsbActivar.Text = "Activar"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_AdministradorDeCorreo, Me.ToolStripSeparator2, Me.IntegracionMasivaMovilToolStripMenuItem, Me.ToolStripSeparator4, Me.AjustarZonaToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.lightbulb
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(102, 24)
        Me.ToolStripDropDownButton1.Text = "Opciones"
        '
        'ToolStripMenuItem_AdministradorDeCorreo
        '
        Me.ToolStripMenuItem_AdministradorDeCorreo.Image = My.Resources.cog
        Me.ToolStripMenuItem_AdministradorDeCorreo.Name = "ToolStripMenuItem_AdministradorDeCorreo"
        Me.ToolStripMenuItem_AdministradorDeCorreo.Size = New System.Drawing.Size(258, 26)
        Me.ToolStripMenuItem_AdministradorDeCorreo.Text = "Administrador de correo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(255, 6)
        '
        'IntegracionMasivaMovilToolStripMenuItem
        '
        Me.IntegracionMasivaMovilToolStripMenuItem.Image = My.Resources.icono_cel_16x16
        Me.IntegracionMasivaMovilToolStripMenuItem.Name = "IntegracionMasivaMovilToolStripMenuItem"
        Me.IntegracionMasivaMovilToolStripMenuItem.Size = New System.Drawing.Size(258, 26)
        Me.IntegracionMasivaMovilToolStripMenuItem.Text = "Integracion masiva movil"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(255, 6)
        '
        'AjustarZonaToolStripMenuItem
        '
        Me.AjustarZonaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreaciónDeZonaMovilEmpresarialToolStripMenuItem, Me.IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem, Me.CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem})
        Me.AjustarZonaToolStripMenuItem.Image = My.Resources.GPSIcon
        Me.AjustarZonaToolStripMenuItem.Name = "AjustarZonaToolStripMenuItem"
        Me.AjustarZonaToolStripMenuItem.Size = New System.Drawing.Size(258, 26)
        Me.AjustarZonaToolStripMenuItem.Text = "Ubicación GPS de Acceso Móvil"
        '
        'CreaciónDeZonaMovilEmpresarialToolStripMenuItem
        '
        Me.CreaciónDeZonaMovilEmpresarialToolStripMenuItem.Image = My.Resources.house
        Me.CreaciónDeZonaMovilEmpresarialToolStripMenuItem.Name = "CreaciónDeZonaMovilEmpresarialToolStripMenuItem"
        Me.CreaciónDeZonaMovilEmpresarialToolStripMenuItem.Size = New System.Drawing.Size(347, 26)
        Me.CreaciónDeZonaMovilEmpresarialToolStripMenuItem.Text = "Creación de zona movil empresarial"
        '
        'IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem
        '
        Me.IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem.Image = My.Resources.user1
        Me.IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem.Name = "IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem"
        Me.IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem.Size = New System.Drawing.Size(347, 26)
        Me.IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem.Text = "Integración de empleados a zona movil"
        '
        'LblStatusEmpleadoPic
        '
        Me.LblStatusEmpleadoPic.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusEmpleadoPic.Image = My.Resources.accept
        Me.LblStatusEmpleadoPic.Location = New System.Drawing.Point(717, 91)
        Me.LblStatusEmpleadoPic.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStatusEmpleadoPic.Name = "LblStatusEmpleadoPic"
        Me.LblStatusEmpleadoPic.Size = New System.Drawing.Size(27, 20)
        Me.LblStatusEmpleadoPic.TabIndex = 164
        Me.LblStatusEmpleadoPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblStatusEmpleadoPic.Visible = False
        '
        'lblACIN
        '
        Me.lblACIN.AutoSize = True
        Me.lblACIN.Location = New System.Drawing.Point(751, 93)
        Me.lblACIN.Name = "lblACIN"
        Me.lblACIN.Size = New System.Drawing.Size(46, 17)
        Me.lblACIN.TabIndex = 165
        Me.lblACIN.Text = "Activo"
        Me.lblACIN.Visible = False
        '
        'CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem
        '
        Me.CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem.Image = My.Resources.user
        Me.CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem.Name = "CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem"
        Me.CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem.Size = New System.Drawing.Size(347, 26)
        Me.CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem.Text = "Creación de zona movil por empleado"
        '
        'FrmMovilAccesoMovil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(908, 532)
        Me.Controls.Add(Me.lblACIN)
        Me.Controls.Add(Me.LblStatusEmpleadoPic)
        Me.Controls.Add(Me.CheckBox_EnviarCorreo)
        Me.Controls.Add(Me.TextBox_ApellidoEmpleado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox_Terminales)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox_Contrasena)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox_Correo)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBox_NombreEmpleado)
        Me.Controls.Add(Me.TextBox_PinEmpleado)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ToolStripHuella)
        Me.Controls.Add(Me.Label_DisponiblesTotales)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView_EmpleadosIntegrados)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMovilAccesoMovil"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accesos móviles disponibles"
        CType(Me.DataGridView_EmpleadosIntegrados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripHuella.ResumeLayout(False)
        Me.ToolStripHuella.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridView_EmpleadosIntegrados As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Label_DisponiblesTotales As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox_PinEmpleado As TextBox
    Friend WithEvents TextBox_NombreEmpleado As TextBox
    Friend WithEvents TextBox_Correo As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox_Contrasena As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents ComboBox_Terminales As ComboBox
    Friend WithEvents TextBox_ApellidoEmpleado As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CheckBox_EnviarCorreo As CheckBox
    Friend WithEvents tsbNuevo As ToolStripButton
    Friend WithEvents tsbModificar As ToolStripButton
    Friend WithEvents tsbInactivarEliminar As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents tsbCancelar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripHuella As ToolStrip
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_AdministradorDeCorreo As ToolStripMenuItem
    Friend WithEvents IntegracionMasivaMovilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolTip_EnviarCorreo As ToolTip
    Friend WithEvents tsbActivar As ToolStripButton
    Friend WithEvents LblStatusEmpleadoPic As Label
    Friend WithEvents lblACIN As Label
    Friend WithEvents AjustarZonaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents CreaciónDeZonaMovilEmpresarialToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem As ToolStripMenuItem
End Class
End Namespace
