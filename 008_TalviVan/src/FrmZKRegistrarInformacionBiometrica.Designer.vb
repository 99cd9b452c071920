Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZKRegistrarInformacionBiometrica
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
        Dim DataGridViewCellStyle12 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Me.ToolStrip1 = New ToolStrip()
        Me.ToolStripLabel1 = New ToolStripLabel()
        Me.tsbIniciar = New ToolStripButton()
        Me.tsbCancelar = New ToolStripButton()
        Me.ToolStripSeparator1 = New ToolStripSeparator()
        Me.tsbAyuda = New ToolStripButton()
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.StatusStrip1 = New StatusStrip()
        Me.ToolStripStatusLabel1 = New ToolStripStatusLabel()
        Me.tslEmpleadosConteo = New ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New ToolStripStatusLabel()
        Me.tslTerminal = New ToolStripStatusLabel()
        Me.pbCaptura1 = New PictureBox()
        Me.pbCaptura2 = New PictureBox()
        Me.pbCaptura3 = New PictureBox()
        Me.dgvEmpleados = New DataGridView()
        Me.GroupBox1 = New GroupBox()
        Me.Label2 = New Label()
        Me.Label1 = New Label()
        Me.chkManoDer = New CheckedListBox()
        Me.chkManoIzq = New CheckedListBox()
        Me.GroupBox2 = New GroupBox()
        Me.Label3 = New Label()
        Me.Label4 = New Label()
        Me.chkManoDerCaptuar = New CheckedListBox()
        Me.chkManoIzqCaptuar = New CheckedListBox()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.pbCaptura1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCaptura2, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCaptura3, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEmpleados, ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New ToolStripItem() {Me.ToolStripLabel1, Me.tsbIniciar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New Size(353, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New Size(52, 22)
        Me.ToolStripLabel1.Text = "Registros"
        '
        'tsbIniciar
        '
        Me.tsbIniciar.Enabled = False
        Me.tsbIniciar.Image = My.Resources.Resources.accept
        Me.tsbIniciar.ImageTransparentColor = Color.Magenta
        Me.tsbIniciar.Name = "tsbIniciar"
        Me.tsbIniciar.Size = New Size(59, 22)
        Me.tsbIniciar.Text = "Iniciar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Enabled = False
        Me.tsbCancelar.Image = My.Resources.Resources.cancel
        Me.tsbCancelar.ImageTransparentColor = Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New Size(73, 22)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = Color.Magenta
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New Size(6, 25)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New ToolStripItem() {Me.ToolStripStatusLabel1, Me.tslEmpleadosConteo, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.tslTerminal})
        Me.StatusStrip1.Location = New Point(0, 459)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New Size(353, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New Size(68, 17)
        Me.ToolStripStatusLabel1.Text = "Empleados:"
        '
        'tslEmpleadosConteo
        '
        Me.tslEmpleadosConteo.Name = "tslEmpleadosConteo"
        Me.tslEmpleadosConteo.Size = New Size(13, 17)
        Me.tslEmpleadosConteo.Text = "00"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New Size(10, 17)
        Me.ToolStripStatusLabel2.Text = "#"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New Size(136, 17)
        Me.ToolStripStatusLabel3.Text = "Terminal de registros:"
        '
        'tslTerminal
        '
        Me.tslTerminal.Name = "tslTerminal"
        Me.tslTerminal.Size = New Size(64, 17)
        Me.tslTerminal.Text = "Sin terminal"
        '
        'pbCaptura1
        '
        Me.pbCaptura1.BorderStyle = BorderStyle.FixedSingle
        Me.pbCaptura1.Image = My.Resources.Resources.Captura1
        Me.pbCaptura1.Location = New Point(12, 348)
        Me.pbCaptura1.Name = "pbCaptura1"
        Me.pbCaptura1.Size = New Size(100, 100)
        Me.pbCaptura1.SizeMode = PictureBoxSizeMode.StretchImage
        Me.pbCaptura1.TabIndex = 2
        Me.pbCaptura1.TabStop = False
        '
        'pbCaptura2
        '
        Me.pbCaptura2.BorderStyle = BorderStyle.FixedSingle
        Me.pbCaptura2.Image = My.Resources.Resources.Captura2
        Me.pbCaptura2.Location = New Point(126, 348)
        Me.pbCaptura2.Name = "pbCaptura2"
        Me.pbCaptura2.Size = New Size(100, 100)
        Me.pbCaptura2.SizeMode = PictureBoxSizeMode.StretchImage
        Me.pbCaptura2.TabIndex = 3
        Me.pbCaptura2.TabStop = False
        '
        'pbCaptura3
        '
        Me.pbCaptura3.BorderStyle = BorderStyle.FixedSingle
        Me.pbCaptura3.Image = My.Resources.Resources.Captura3
        Me.pbCaptura3.Location = New Point(240, 348)
        Me.pbCaptura3.Name = "pbCaptura3"
        Me.pbCaptura3.Size = New Size(100, 100)
        Me.pbCaptura3.SizeMode = PictureBoxSizeMode.StretchImage
        Me.pbCaptura3.TabIndex = 4
        Me.pbCaptura3.TabStop = False
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AccessibleDescription = "Informacion Dactilar"
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToOrderColumns = True
        Me.dgvEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = Color.Red
        DataGridViewCellStyle12.SelectionBackColor = Color.Yellow
        Me.dgvEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvEmpleados.BackgroundColor = SystemColors.Window
        Me.dgvEmpleados.BorderStyle = BorderStyle.Fixed3D
        Me.dgvEmpleados.ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleados.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = Color.LightSteelBlue
        DataGridViewCellStyle13.Font = New Font("Lucida Sans Typewriter", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = Color.Yellow
        DataGridViewCellStyle13.WrapMode = DataGridViewTriState.[True]
        Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvEmpleados.ColumnHeadersHeight = 17
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle14.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = Color.Olive
        DataGridViewCellStyle14.Font = New Font("Lucida Sans Typewriter", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = DataGridViewTriState.[False]
        Me.dgvEmpleados.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvEmpleados.EditMode = DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleados.EnableHeadersVisualStyles = False
        Me.dgvEmpleados.GridColor = SystemColors.GradientInactiveCaption
        Me.dgvEmpleados.Location = New Point(12, 28)
        Me.dgvEmpleados.MultiSelect = False
        Me.dgvEmpleados.Name = "dgvEmpleados"
        Me.dgvEmpleados.ReadOnly = True
        Me.dgvEmpleados.RightToLeft = RightToLeft.No
        Me.dgvEmpleados.RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = Color.LightSteelBlue
        DataGridViewCellStyle15.Font = New Font("Lucida Sans Typewriter", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = Color.Black
        DataGridViewCellStyle15.SelectionBackColor = SystemColors.MenuHighlight
        DataGridViewCellStyle15.SelectionForeColor = Color.White
        DataGridViewCellStyle15.WrapMode = DataGridViewTriState.[True]
        Me.dgvEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.RowHeadersWidth = 20
        Me.dgvEmpleados.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle16.BackColor = Color.Teal
        DataGridViewCellStyle16.SelectionBackColor = Color.Lavender
        DataGridViewCellStyle16.SelectionForeColor = Color.Black
        Me.dgvEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.BackColor = SystemColors.Window
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.Font = New Font("Lucida Sans Typewriter", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.ForeColor = SystemColors.ControlText
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionBackColor = SystemColors.Highlight
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionForeColor = SystemColors.Window
        Me.dgvEmpleados.RowTemplate.Height = 17
        Me.dgvEmpleados.ScrollBars = ScrollBars.Vertical
        Me.dgvEmpleados.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.Size = New Size(328, 178)
        Me.dgvEmpleados.StandardTab = True
        Me.dgvEmpleados.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkManoDer)
        Me.GroupBox1.Controls.Add(Me.chkManoIzq)
        Me.GroupBox1.Location = New Point(12, 212)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New Size(160, 130)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dedos de registro deseados"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(83, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Size(48, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Derecha"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(3, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Size(50, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Izquierda"
        '
        'chkManoDer
        '
        Me.chkManoDer.BorderStyle = BorderStyle.None
        Me.chkManoDer.CheckOnClick = True
        Me.chkManoDer.FormattingEnabled = True
        Me.chkManoDer.Items.AddRange(New Object() {"Meñique", "Anular", "Medio", "Indice", "Pulgar"})
        Me.chkManoDer.Location = New Point(86, 42)
        Me.chkManoDer.Name = "chkManoDer"
        Me.chkManoDer.SelectionMode = SelectionMode.None
        Me.chkManoDer.Size = New Size(68, 75)
        Me.chkManoDer.TabIndex = 1
        '
        'chkManoIzq
        '
        Me.chkManoIzq.BorderStyle = BorderStyle.None
        Me.chkManoIzq.CheckOnClick = True
        Me.chkManoIzq.FormattingEnabled = True
        Me.chkManoIzq.Items.AddRange(New Object() {"Meñique", "Anular", "Medio", "Indice", "Pulgar"})
        Me.chkManoIzq.Location = New Point(6, 42)
        Me.chkManoIzq.Name = "chkManoIzq"
        Me.chkManoIzq.SelectionMode = SelectionMode.None
        Me.chkManoIzq.Size = New Size(71, 75)
        Me.chkManoIzq.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.chkManoDerCaptuar)
        Me.GroupBox2.Controls.Add(Me.chkManoIzqCaptuar)
        Me.GroupBox2.Location = New Point(181, 212)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New Size(160, 130)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dedo actual a registrar"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New Point(84, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New Size(48, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Derecha"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New Point(3, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New Size(50, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Izquierda"
        '
        'chkManoDerCaptuar
        '
        Me.chkManoDerCaptuar.AccessibleName = "A"
        Me.chkManoDerCaptuar.BorderStyle = BorderStyle.None
        Me.chkManoDerCaptuar.FormattingEnabled = True
        Me.chkManoDerCaptuar.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.chkManoDerCaptuar.Location = New Point(87, 42)
        Me.chkManoDerCaptuar.Name = "chkManoDerCaptuar"
        Me.chkManoDerCaptuar.Size = New Size(67, 75)
        Me.chkManoDerCaptuar.TabIndex = 5
        '
        'chkManoIzqCaptuar
        '
        Me.chkManoIzqCaptuar.AccessibleName = "A"
        Me.chkManoIzqCaptuar.BorderStyle = BorderStyle.None
        Me.chkManoIzqCaptuar.CheckOnClick = True
        Me.chkManoIzqCaptuar.FormattingEnabled = True
        Me.chkManoIzqCaptuar.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.chkManoIzqCaptuar.Location = New Point(6, 42)
        Me.chkManoIzqCaptuar.Name = "chkManoIzqCaptuar"
        Me.chkManoIzqCaptuar.Size = New Size(71, 75)
        Me.chkManoIzqCaptuar.TabIndex = 4
        '
        'FrmZKRegistrarInformacionBiometrica
        '
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = SystemColors.Window
        Me.ClientSize = New Size(353, 481)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgvEmpleados)
        Me.Controls.Add(Me.pbCaptura3)
        Me.Controls.Add(Me.pbCaptura2)
        Me.Controls.Add(Me.pbCaptura1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmZKRegistrarInformacionBiometrica"
        Me.ShowIcon = False
        Me.SizeGripStyle = SizeGripStyle.Hide
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Tempo ZK Registrar Informacion Biometrica"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.pbCaptura1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCaptura2, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCaptura3, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEmpleados, ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents pbCaptura1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbCaptura2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbCaptura3 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents tsbIniciar As ToolStripButton
    Friend WithEvents tsbCancelar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents tslEmpleadosConteo As ToolStripStatusLabel
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents dgvEmpleados As DataGridView
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents tslTerminal As ToolStripStatusLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkManoIzq As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkManoDer As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkManoDerCaptuar As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkManoIzqCaptuar As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
End Namespace
