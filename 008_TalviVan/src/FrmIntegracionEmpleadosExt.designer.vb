Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIntegracionEmpleadosExt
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIntegracionEmpleadosExt))
        Me.ToolStripEmpresas = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionar = New System.Windows.Forms.ToolStripButton()
        Me.dgvIntegrarEmpleados = New System.Windows.Forms.DataGridView()
        Me.StatusMasivoEmpleados = New System.Windows.Forms.StatusStrip()
        Me.tsslEtiquetaNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblIntegracionRealizada = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbHorarioEmpleado = New System.Windows.Forms.ComboBox()
        Me.lblHorarioPredeterminado = New System.Windows.Forms.Label()
        Me.LblCantidadEmpleadosLicencia = New System.Windows.Forms.Label()
        Me.LblEtiquetaCantidadEmpleadosLicencia = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCabeceraEmpleados = New System.Windows.Forms.Label()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripEmpresas.SuspendLayout()
        CType(Me.dgvIntegrarEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusMasivoEmpleados.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripEmpresas
        '
        Me.ToolStripEmpresas.AllowMerge = False
        Me.ToolStripEmpresas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripEmpresas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripEmpresas.CanOverflow = False
        Me.ToolStripEmpresas.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEmpresas.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEmpresas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.tsbSeleccionarTodos, Me.ToolStripSeparator2, Me.tsbGrabar, Me.ToolStripSeparator3, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSeleccionar})
        Me.ToolStripEmpresas.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEmpresas.Name = "ToolStripEmpresas"
        Me.ToolStripEmpresas.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripEmpresas.Size = New System.Drawing.Size(1265, 27)
        Me.ToolStripEmpresas.Stretch = True
        Me.ToolStripEmpresas.TabIndex = 127
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = Global.My.Resources.Resources.arrow_refresh
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripButton1.Size = New System.Drawing.Size(165, 24)
        Me.ToolStripButton1.Text = "Restablecer Formulario"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSeleccionarTodos
        '
        Me.tsbSeleccionarTodos.Image = Global.My.Resources.Resources.application_side_boxes
        Me.tsbSeleccionarTodos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionarTodos.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionarTodos.Name = "tsbSeleccionarTodos"
        Me.tsbSeleccionarTodos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionarTodos.Size = New System.Drawing.Size(147, 24)
        Me.tsbSeleccionarTodos.Text = "Seleccionar Todos"
        Me.tsbSeleccionarTodos.ToolTipText = "Seleccionar todos los empleados para integrar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = Global.My.Resources.Resources.group
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(85, 24)
        Me.tsbGrabar.Text = "Integrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSeleccionar
        '
        Me.tsbSeleccionar.Image = Global.My.Resources.Resources.door
        Me.tsbSeleccionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSeleccionar.Name = "tsbSeleccionar"
        Me.tsbSeleccionar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionar.Size = New System.Drawing.Size(90, 24)
        Me.tsbSeleccionar.Text = "Volver"
        '
        'dgvIntegrarEmpleados
        '
        Me.dgvIntegrarEmpleados.AllowUserToAddRows = False
        Me.dgvIntegrarEmpleados.AllowUserToDeleteRows = False
        Me.dgvIntegrarEmpleados.AllowUserToOrderColumns = True
        Me.dgvIntegrarEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        Me.dgvIntegrarEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvIntegrarEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvIntegrarEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvIntegrarEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvIntegrarEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIntegrarEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvIntegrarEmpleados.ColumnHeadersHeight = 17
        Me.dgvIntegrarEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIntegrarEmpleados.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvIntegrarEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvIntegrarEmpleados.EnableHeadersVisualStyles = False
        Me.dgvIntegrarEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvIntegrarEmpleados.Location = New System.Drawing.Point(393, 70)
        Me.dgvIntegrarEmpleados.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvIntegrarEmpleados.Name = "dgvIntegrarEmpleados"
        Me.dgvIntegrarEmpleados.ReadOnly = True
        Me.dgvIntegrarEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIntegrarEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvIntegrarEmpleados.RowHeadersVisible = False
        Me.dgvIntegrarEmpleados.RowHeadersWidth = 20
        Me.dgvIntegrarEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvIntegrarEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvIntegrarEmpleados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvIntegrarEmpleados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvIntegrarEmpleados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvIntegrarEmpleados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvIntegrarEmpleados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvIntegrarEmpleados.RowTemplate.Height = 17
        Me.dgvIntegrarEmpleados.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIntegrarEmpleados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvIntegrarEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIntegrarEmpleados.ShowCellToolTips = False
        Me.dgvIntegrarEmpleados.Size = New System.Drawing.Size(777, 496)
        Me.dgvIntegrarEmpleados.StandardTab = True
        Me.dgvIntegrarEmpleados.TabIndex = 128
        '
        'StatusMasivoEmpleados
        '
        Me.StatusMasivoEmpleados.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusMasivoEmpleados.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusMasivoEmpleados.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslEtiquetaNumeroDeRegistros, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel3, Me.tsslMensaje})
        Me.StatusMasivoEmpleados.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusMasivoEmpleados.Location = New System.Drawing.Point(0, 612)
        Me.StatusMasivoEmpleados.Name = "StatusMasivoEmpleados"
        Me.StatusMasivoEmpleados.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusMasivoEmpleados.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusMasivoEmpleados.Size = New System.Drawing.Size(1265, 26)
        Me.StatusMasivoEmpleados.SizingGrip = False
        Me.StatusMasivoEmpleados.TabIndex = 146
        Me.StatusMasivoEmpleados.Text = "StatusStrip1"
        '
        'tsslEtiquetaNumeroDeRegistros
        '
        Me.tsslEtiquetaNumeroDeRegistros.Name = "tsslEtiquetaNumeroDeRegistros"
        Me.tsslEtiquetaNumeroDeRegistros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslEtiquetaNumeroDeRegistros.Size = New System.Drawing.Size(86, 20)
        Me.tsslEtiquetaNumeroDeRegistros.Text = "Num Registros:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(12, 20)
        Me.tsslNumeroDeRegistros.Text = " "
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel3.Text = "  "
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(18, 20)
        Me.tsslMensaje.Text = "  "
        '
        'lblIntegracionRealizada
        '
        Me.lblIntegracionRealizada.AutoSize = True
        Me.lblIntegracionRealizada.Location = New System.Drawing.Point(33, 550)
        Me.lblIntegracionRealizada.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIntegracionRealizada.Name = "lblIntegracionRealizada"
        Me.lblIntegracionRealizada.Size = New System.Drawing.Size(42, 17)
        Me.lblIntegracionRealizada.TabIndex = 185
        Me.lblIntegracionRealizada.Text = "Label7"
        Me.lblIntegracionRealizada.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(29, 284)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(332, 46)
        Me.Label5.TabIndex = 184
        Me.Label5.Text = "Integrar empleados registrados en TalviVan que aún no han sido asignados en " &
    "el software Checador 16."
        '
        'cmbHorarioEmpleado
        '
        Me.cmbHorarioEmpleado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHorarioEmpleado.FormattingEnabled = True
        Me.cmbHorarioEmpleado.ItemHeight = 16
        Me.cmbHorarioEmpleado.Location = New System.Drawing.Point(32, 240)
        Me.cmbHorarioEmpleado.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbHorarioEmpleado.MaxDropDownItems = 5
        Me.cmbHorarioEmpleado.MaxLength = 40
        Me.cmbHorarioEmpleado.Name = "cmbHorarioEmpleado"
        Me.cmbHorarioEmpleado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHorarioEmpleado.Size = New System.Drawing.Size(328, 24)
        Me.cmbHorarioEmpleado.Sorted = True
        Me.cmbHorarioEmpleado.TabIndex = 177
        '
        'lblHorarioPredeterminado
        '
        Me.lblHorarioPredeterminado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorarioPredeterminado.Location = New System.Drawing.Point(29, 188)
        Me.lblHorarioPredeterminado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHorarioPredeterminado.Name = "lblHorarioPredeterminado"
        Me.lblHorarioPredeterminado.Size = New System.Drawing.Size(332, 38)
        Me.lblHorarioPredeterminado.TabIndex = 183
        Me.lblHorarioPredeterminado.Text = "Indique el horario que se aplicará a los siguientes empleados"
        '
        'LblCantidadEmpleadosLicencia
        '
        Me.LblCantidadEmpleadosLicencia.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCantidadEmpleadosLicencia.ForeColor = System.Drawing.Color.Blue
        Me.LblCantidadEmpleadosLicencia.Location = New System.Drawing.Point(29, 518)
        Me.LblCantidadEmpleadosLicencia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblCantidadEmpleadosLicencia.Name = "LblCantidadEmpleadosLicencia"
        Me.LblCantidadEmpleadosLicencia.Size = New System.Drawing.Size(332, 43)
        Me.LblCantidadEmpleadosLicencia.TabIndex = 178
        Me.LblCantidadEmpleadosLicencia.Text = "99999"
        Me.LblCantidadEmpleadosLicencia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblEtiquetaCantidadEmpleadosLicencia
        '
        Me.LblEtiquetaCantidadEmpleadosLicencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEtiquetaCantidadEmpleadosLicencia.ForeColor = System.Drawing.Color.Blue
        Me.LblEtiquetaCantidadEmpleadosLicencia.Location = New System.Drawing.Point(28, 448)
        Me.LblEtiquetaCantidadEmpleadosLicencia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEtiquetaCantidadEmpleadosLicencia.Name = "LblEtiquetaCantidadEmpleadosLicencia"
        Me.LblEtiquetaCantidadEmpleadosLicencia.Size = New System.Drawing.Size(332, 57)
        Me.LblEtiquetaCantidadEmpleadosLicencia.TabIndex = 179
        Me.LblEtiquetaCantidadEmpleadosLicencia.Text = "Cantidad de empleados en licencia que puede asignar"
        Me.LblEtiquetaCantidadEmpleadosLicencia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(28, 354)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(332, 57)
        Me.Label4.TabIndex = 180
        Me.Label4.Text = "El horario se aplicará a los empleados integrados en TalviVan."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(29, 130)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(332, 57)
        Me.Label3.TabIndex = 181
        Me.Label3.Text = "Seleccione los empleados que desea integrar de la lista de la derecha.
"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(29, 70)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(332, 57)
        Me.Label2.TabIndex = 182
        Me.Label2.Text = "TalviVan tiene " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "empleados activos licenciados. "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(33, 42)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(332, 21)
        Me.Label1.TabIndex = 176
        Me.Label1.Text = "Instrucciones"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCabeceraEmpleados
        '
        Me.lblCabeceraEmpleados.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCabeceraEmpleados.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCabeceraEmpleados.ForeColor = System.Drawing.Color.Black
        Me.lblCabeceraEmpleados.Location = New System.Drawing.Point(389, 42)
        Me.lblCabeceraEmpleados.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCabeceraEmpleados.Name = "lblCabeceraEmpleados"
        Me.lblCabeceraEmpleados.Size = New System.Drawing.Size(780, 21)
        Me.lblCabeceraEmpleados.TabIndex = 186
        Me.lblCabeceraEmpleados.Text = "Elige los empleados que deseas agregar a TalviVan."
        Me.lblCabeceraEmpleados.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'FrmIntegracionEmpleadosExt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1265, 638)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCabeceraEmpleados)
        Me.Controls.Add(Me.lblIntegracionRealizada)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbHorarioEmpleado)
        Me.Controls.Add(Me.lblHorarioPredeterminado)
        Me.Controls.Add(Me.LblCantidadEmpleadosLicencia)
        Me.Controls.Add(Me.LblEtiquetaCantidadEmpleadosLicencia)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusMasivoEmpleados)
        Me.Controls.Add(Me.dgvIntegrarEmpleados)
        Me.Controls.Add(Me.ToolStripEmpresas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "FrmIntegracionEmpleadosExt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Integrar Empleados"
        Me.ToolStripEmpresas.ResumeLayout(False)
        Me.ToolStripEmpresas.PerformLayout()
        CType(Me.dgvIntegrarEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusMasivoEmpleados.ResumeLayout(False)
        Me.StatusMasivoEmpleados.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStripEmpresas As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSeleccionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvIntegrarEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSeleccionarTodos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusMasivoEmpleados As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslEtiquetaNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblIntegracionRealizada As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbHorarioEmpleado As ComboBox
    Friend WithEvents lblHorarioPredeterminado As Label
    Friend WithEvents LblCantidadEmpleadosLicencia As Label
    Friend WithEvents LblEtiquetaCantidadEmpleadosLicencia As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblCabeceraEmpleados As Label
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
End Class
End Namespace
