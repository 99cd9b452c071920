Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHorarioAbierto_HEAvanzado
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nupMinutosHE3ApartirDeDia = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasHE3ApartirDeDia = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nupMinutosHE3ApartirDeSemana = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasApartirDeSemana = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nupMultiplosDe = New System.Windows.Forms.NumericUpDown()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.llbOpcionesAvanzadas = New System.Windows.Forms.LinkLabel()
        Me.cmbIncidenciaHEE = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.nupMinutosHE3ApartirDeDia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasHE3ApartirDeDia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosHE3ApartirDeSemana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasApartirDeSemana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMultiplosDe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Horas extra tipo 3 apartir:"
        '
        'nupMinutosHE3ApartirDeDia
        '
        Me.nupMinutosHE3ApartirDeDia.Location = New System.Drawing.Point(230, 69)
        Me.nupMinutosHE3ApartirDeDia.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosHE3ApartirDeDia.Name = "nupMinutosHE3ApartirDeDia"
        Me.nupMinutosHE3ApartirDeDia.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosHE3ApartirDeDia.TabIndex = 59
        Me.nupMinutosHE3ApartirDeDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupHorasHE3ApartirDeDia
        '
        Me.nupHorasHE3ApartirDeDia.Location = New System.Drawing.Point(159, 69)
        Me.nupHorasHE3ApartirDeDia.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasHE3ApartirDeDia.Name = "nupHorasHE3ApartirDeDia"
        Me.nupHorasHE3ApartirDeDia.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasHE3ApartirDeDia.TabIndex = 58
        Me.nupHorasHE3ApartirDeDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(227, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 15)
        Me.Label22.TabIndex = 57
        Me.Label22.Text = "Minutos"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(159, 45)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(49, 13)
        Me.Label25.TabIndex = 56
        Me.Label25.Text = "Horas"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(285, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 13)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "De dia(s) completos(as)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(285, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(148, 13)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "De semana(s) completas(os)"
        '
        'nupMinutosHE3ApartirDeSemana
        '
        Me.nupMinutosHE3ApartirDeSemana.Location = New System.Drawing.Point(230, 95)
        Me.nupMinutosHE3ApartirDeSemana.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosHE3ApartirDeSemana.Name = "nupMinutosHE3ApartirDeSemana"
        Me.nupMinutosHE3ApartirDeSemana.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosHE3ApartirDeSemana.TabIndex = 63
        Me.nupMinutosHE3ApartirDeSemana.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupHorasApartirDeSemana
        '
        Me.nupHorasApartirDeSemana.Location = New System.Drawing.Point(159, 95)
        Me.nupHorasApartirDeSemana.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasApartirDeSemana.Name = "nupHorasApartirDeSemana"
        Me.nupHorasApartirDeSemana.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasApartirDeSemana.TabIndex = 62
        Me.nupHorasApartirDeSemana.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 13)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Horas extra tipo 3 apartir:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 13)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Solo pagar en múltiplos de:"
        '
        'nupMultiplosDe
        '
        Me.nupMultiplosDe.Location = New System.Drawing.Point(230, 132)
        Me.nupMultiplosDe.Maximum = New Decimal(New Integer() {480, 0, 0, 0})
        Me.nupMultiplosDe.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupMultiplosDe.Name = "nupMultiplosDe"
        Me.nupMultiplosDe.Size = New System.Drawing.Size(49, 20)
        Me.nupMultiplosDe.TabIndex = 66
        Me.nupMultiplosDe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nupMultiplosDe.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 210)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(452, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 67
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(16, 17)
        Me.ToolStripStatusLabel1.Text = "..."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(452, 25)
        Me.ToolStrip1.TabIndex = 68
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 22)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'llbOpcionesAvanzadas
        '
        Me.llbOpcionesAvanzadas.AutoSize = True
        Me.llbOpcionesAvanzadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbOpcionesAvanzadas.Location = New System.Drawing.Point(359, 45)
        Me.llbOpcionesAvanzadas.Name = "llbOpcionesAvanzadas"
        Me.llbOpcionesAvanzadas.Size = New System.Drawing.Size(74, 12)
        Me.llbOpcionesAvanzadas.TabIndex = 69
        Me.llbOpcionesAvanzadas.TabStop = True
        Me.llbOpcionesAvanzadas.Text = "Opciones avanzadas"
        '
        'cmbIncidenciaHEE
        '
        Me.cmbIncidenciaHEE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncidenciaHEE.FormattingEnabled = True
        Me.cmbIncidenciaHEE.Location = New System.Drawing.Point(240, 169)
        Me.cmbIncidenciaHEE.Name = "cmbIncidenciaHEE"
        Me.cmbIncidenciaHEE.Size = New System.Drawing.Size(172, 21)
        Me.cmbIncidenciaHEE.TabIndex = 70
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 13)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "Incidencia para solicitar la hora extra"
        '
        'FrmHorarioAbierto_HEAvanzado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(452, 232)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbIncidenciaHEE)
        Me.Controls.Add(Me.llbOpcionesAvanzadas)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.nupMultiplosDe)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nupMinutosHE3ApartirDeSemana)
        Me.Controls.Add(Me.nupHorasApartirDeSemana)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nupMinutosHE3ApartirDeDia)
        Me.Controls.Add(Me.nupHorasHE3ApartirDeDia)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHorarioAbierto_HEAvanzado"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurar horas extras"
        CType(Me.nupMinutosHE3ApartirDeDia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasHE3ApartirDeDia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosHE3ApartirDeSemana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasApartirDeSemana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMultiplosDe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nupMinutosHE3ApartirDeDia As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupHorasHE3ApartirDeDia As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nupMinutosHE3ApartirDeSemana As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupHorasApartirDeSemana As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nupMultiplosDe As System.Windows.Forms.NumericUpDown
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents llbOpcionesAvanzadas As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbIncidenciaHEE As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
End Namespace
