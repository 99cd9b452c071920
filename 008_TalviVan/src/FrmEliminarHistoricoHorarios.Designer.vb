Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEliminarHistoricoHorarios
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
        Me.StatusStripAbrirEmpresa = New System.Windows.Forms.StatusStrip()
        Me.tsslEliminarHorariosHist = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripEmpresas = New System.Windows.Forms.ToolStrip()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.rbUna = New System.Windows.Forms.RadioButton()
        Me.rbTodas = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl_Suma = New System.Windows.Forms.Label()
        Me.lbl_HP = New System.Windows.Forms.Label()
        Me.lbl_HT = New System.Windows.Forms.Label()
        Me.lbl_HE = New System.Windows.Forms.Label()
        Me.lbl_HA = New System.Windows.Forms.Label()
        Me.lbl_HD = New System.Windows.Forms.Label()
        Me.lbl_HH = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_Rot = New System.Windows.Forms.Label()
        Me.StatusStripAbrirEmpresa.SuspendLayout()
        Me.ToolStripEmpresas.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStripAbrirEmpresa
        '
        Me.StatusStripAbrirEmpresa.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripAbrirEmpresa.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslEliminarHorariosHist, Me.ToolStripStatusLabel2})
        Me.StatusStripAbrirEmpresa.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripAbrirEmpresa.Location = New System.Drawing.Point(0, 426)
        Me.StatusStripAbrirEmpresa.Name = "StatusStripAbrirEmpresa"
        Me.StatusStripAbrirEmpresa.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStripAbrirEmpresa.Size = New System.Drawing.Size(392, 20)
        Me.StatusStripAbrirEmpresa.SizingGrip = False
        Me.StatusStripAbrirEmpresa.TabIndex = 127
        Me.StatusStripAbrirEmpresa.Text = "StatusStrip1"
        '
        'tsslEliminarHorariosHist
        '
        Me.tsslEliminarHorariosHist.Name = "tsslEliminarHorariosHist"
        Me.tsslEliminarHorariosHist.Size = New System.Drawing.Size(385, 15)
        Me.tsslEliminarHorariosHist.Text = "Evento de eliminación de horarios históricos"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 0)
        '
        'ToolStripEmpresas
        '
        Me.ToolStripEmpresas.AllowMerge = False
        Me.ToolStripEmpresas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripEmpresas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripEmpresas.CanOverflow = False
        Me.ToolStripEmpresas.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEmpresas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEliminar, Me.ToolStripSeparator4, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripEmpresas.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEmpresas.Name = "ToolStripEmpresas"
        Me.ToolStripEmpresas.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripEmpresas.Size = New System.Drawing.Size(392, 25)
        Me.ToolStripEmpresas.Stretch = True
        Me.ToolStripEmpresas.TabIndex = 128
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.clock_red
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbEliminar.Size = New System.Drawing.Size(70, 22)
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.ToolTipText = "Eliminar horarios históricos del sistema"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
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
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'rbUna
        '
        Me.rbUna.AccessibleDescription = "Desde"
        Me.rbUna.AutoSize = True
        Me.rbUna.Checked = True
        Me.rbUna.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbUna.ForeColor = System.Drawing.Color.RoyalBlue
        Me.rbUna.Location = New System.Drawing.Point(37, 47)
        Me.rbUna.Name = "rbUna"
        Me.rbUna.Size = New System.Drawing.Size(186, 28)
        Me.rbUna.TabIndex = 130
        Me.rbUna.TabStop = True
        Me.rbUna.Text = "Para el rango de fechas"
        Me.rbUna.UseVisualStyleBackColor = True
        '
        'rbTodas
        '
        Me.rbTodas.AccessibleDescription = "Todas"
        Me.rbTodas.AutoSize = True
        Me.rbTodas.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTodas.ForeColor = System.Drawing.Color.RoyalBlue
        Me.rbTodas.Location = New System.Drawing.Point(37, 88)
        Me.rbTodas.Name = "rbTodas"
        Me.rbTodas.Size = New System.Drawing.Size(202, 28)
        Me.rbTodas.TabIndex = 130
        Me.rbTodas.Text = "Horarios históricos"
        Me.rbTodas.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lbl_Rot)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lbl_Suma)
        Me.GroupBox1.Controls.Add(Me.lbl_HP)
        Me.GroupBox1.Controls.Add(Me.lbl_HT)
        Me.GroupBox1.Controls.Add(Me.lbl_HE)
        Me.GroupBox1.Controls.Add(Me.lbl_HA)
        Me.GroupBox1.Controls.Add(Me.lbl_HD)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 193)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(366, 219)
        Me.GroupBox1.TabIndex = 132
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Registros a eliminar"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(19, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(181, 18)
        Me.Label5.TabIndex = 130
        Me.Label5.Text = "Horas trabajadas:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(19, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(181, 18)
        Me.Label4.TabIndex = 130
        Me.Label4.Text = "Horas extra:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(19, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 18)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "Horas tardanzas:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(19, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 18)
        Me.Label2.TabIndex = 130
        Me.Label2.Text = "Horas adicionales:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label7.Location = New System.Drawing.Point(19, 179)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(231, 18)
        Me.Label7.TabIndex = 130
        Me.Label7.Text = "Total horarios a eliminar:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(19, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(181, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Horas permiso:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Suma
        '
        Me.lbl_Suma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Suma.ForeColor = System.Drawing.Color.Black
        Me.lbl_Suma.Location = New System.Drawing.Point(256, 179)
        Me.lbl_Suma.Name = "lbl_Suma"
        Me.lbl_Suma.Size = New System.Drawing.Size(86, 18)
        Me.lbl_Suma.TabIndex = 130
        Me.lbl_Suma.Text = "10,000"
        Me.lbl_Suma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_HP
        '
        Me.lbl_HP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HP.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_HP.Location = New System.Drawing.Point(256, 131)
        Me.lbl_HP.Name = "lbl_HP"
        Me.lbl_HP.Size = New System.Drawing.Size(86, 18)
        Me.lbl_HP.TabIndex = 130
        Me.lbl_HP.Text = "7,567"
        Me.lbl_HP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_HT
        '
        Me.lbl_HT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HT.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_HT.Location = New System.Drawing.Point(256, 77)
        Me.lbl_HT.Name = "lbl_HT"
        Me.lbl_HT.Size = New System.Drawing.Size(86, 18)
        Me.lbl_HT.TabIndex = 130
        Me.lbl_HT.Text = "8,876"
        Me.lbl_HT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_HE
        '
        Me.lbl_HE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HE.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_HE.Location = New System.Drawing.Point(256, 95)
        Me.lbl_HE.Name = "lbl_HE"
        Me.lbl_HE.Size = New System.Drawing.Size(86, 18)
        Me.lbl_HE.TabIndex = 130
        Me.lbl_HE.Text = "7,566"
        Me.lbl_HE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_HA
        '
        Me.lbl_HA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HA.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_HA.Location = New System.Drawing.Point(256, 59)
        Me.lbl_HA.Name = "lbl_HA"
        Me.lbl_HA.Size = New System.Drawing.Size(86, 18)
        Me.lbl_HA.TabIndex = 130
        Me.lbl_HA.Text = "2,345"
        Me.lbl_HA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_HD
        '
        Me.lbl_HD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HD.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_HD.Location = New System.Drawing.Point(253, 41)
        Me.lbl_HD.Name = "lbl_HD"
        Me.lbl_HD.Size = New System.Drawing.Size(89, 18)
        Me.lbl_HD.TabIndex = 130
        Me.lbl_HD.Text = "2,344"
        Me.lbl_HD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_HH
        '
        Me.lbl_HH.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HH.ForeColor = System.Drawing.Color.Black
        Me.lbl_HH.Location = New System.Drawing.Point(266, 66)
        Me.lbl_HH.Name = "lbl_HH"
        Me.lbl_HH.Size = New System.Drawing.Size(74, 36)
        Me.lbl_HH.TabIndex = 130
        Me.lbl_HH.Text = "87,321"
        Me.lbl_HH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbTodas)
        Me.GroupBox2.Controls.Add(Me.rbUna)
        Me.GroupBox2.Controls.Add(Me.lbl_HH)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(16, 34)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(366, 153)
        Me.GroupBox2.TabIndex = 132
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Seleccionar una opción para la eliminación"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(19, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(181, 18)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "Rotativas:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Rot
        '
        Me.lbl_Rot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Rot.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_Rot.Location = New System.Drawing.Point(256, 113)
        Me.lbl_Rot.Name = "lbl_Rot"
        Me.lbl_Rot.Size = New System.Drawing.Size(86, 18)
        Me.lbl_Rot.TabIndex = 133
        Me.lbl_Rot.Text = "9,876"
        Me.lbl_Rot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmEliminarHistoricoHorarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(392, 446)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStripAbrirEmpresa)
        Me.Controls.Add(Me.ToolStripEmpresas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEliminarHistoricoHorarios"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Búsqueda de horarios históricos para eliminar"
        Me.StatusStripAbrirEmpresa.ResumeLayout(False)
        Me.StatusStripAbrirEmpresa.PerformLayout()
        Me.ToolStripEmpresas.ResumeLayout(False)
        Me.ToolStripEmpresas.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStripAbrirEmpresa As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslEliminarHorariosHist As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripEmpresas As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents rbUna As System.Windows.Forms.RadioButton
    Friend WithEvents rbTodas As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_HH As System.Windows.Forms.Label
    Friend WithEvents lbl_Suma As System.Windows.Forms.Label
    Friend WithEvents lbl_HP As System.Windows.Forms.Label
    Friend WithEvents lbl_HT As System.Windows.Forms.Label
    Friend WithEvents lbl_HE As System.Windows.Forms.Label
    Friend WithEvents lbl_HA As System.Windows.Forms.Label
    Friend WithEvents lbl_HD As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Rot As System.Windows.Forms.Label
End Class
End Namespace
