Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMantenimientoBDD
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblHlpMinsAntesHE = New System.Windows.Forms.Label()
        Me.cbxPermutas = New System.Windows.Forms.CheckBox()
        Me.cbxPermisos = New System.Windows.Forms.CheckBox()
        Me.cbxIncidencias = New System.Windows.Forms.CheckBox()
        Me.cbxHorarios = New System.Windows.Forms.CheckBox()
        Me.cbxEventos = New System.Windows.Forms.CheckBox()
        Me.ToolStripEmpresas = New System.Windows.Forms.ToolStrip()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStripEmpresas.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblHlpMinsAntesHE)
        Me.GroupBox1.Controls.Add(Me.cbxPermutas)
        Me.GroupBox1.Controls.Add(Me.cbxPermisos)
        Me.GroupBox1.Controls.Add(Me.cbxIncidencias)
        Me.GroupBox1.Controls.Add(Me.cbxHorarios)
        Me.GroupBox1.Controls.Add(Me.cbxEventos)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(421, 161)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eliminar:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(400, 37)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 15)
        Me.Label5.TabIndex = 165
        Me.Label5.Text = "?"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(117, 127)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 15)
        Me.Label4.TabIndex = 164
        Me.Label4.Text = "?"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(138, 97)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 15)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "?"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(117, 67)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 15)
        Me.Label1.TabIndex = 161
        Me.Label1.Text = "?"
        '
        'lblHlpMinsAntesHE
        '
        Me.lblHlpMinsAntesHE.AutoSize = True
        Me.lblHlpMinsAntesHE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHlpMinsAntesHE.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHlpMinsAntesHE.ForeColor = System.Drawing.Color.Blue
        Me.lblHlpMinsAntesHE.Location = New System.Drawing.Point(225, 37)
        Me.lblHlpMinsAntesHE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHlpMinsAntesHE.Name = "lblHlpMinsAntesHE"
        Me.lblHlpMinsAntesHE.Size = New System.Drawing.Size(14, 15)
        Me.lblHlpMinsAntesHE.TabIndex = 160
        Me.lblHlpMinsAntesHE.Text = "?"
        '
        'cbxPermutas
        '
        Me.cbxPermutas.AutoSize = True
        Me.cbxPermutas.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxPermutas.Location = New System.Drawing.Point(280, 31)
        Me.cbxPermutas.Name = "cbxPermutas"
        Me.cbxPermutas.Size = New System.Drawing.Size(111, 24)
        Me.cbxPermutas.TabIndex = 4
        Me.cbxPermutas.Text = "Permutas"
        Me.cbxPermutas.UseVisualStyleBackColor = True
        '
        'cbxPermisos
        '
        Me.cbxPermisos.AutoSize = True
        Me.cbxPermisos.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxPermisos.Location = New System.Drawing.Point(5, 121)
        Me.cbxPermisos.Name = "cbxPermisos"
        Me.cbxPermisos.Size = New System.Drawing.Size(110, 24)
        Me.cbxPermisos.TabIndex = 3
        Me.cbxPermisos.Text = "Permisos"
        Me.cbxPermisos.UseVisualStyleBackColor = True
        '
        'cbxIncidencias
        '
        Me.cbxIncidencias.AutoSize = True
        Me.cbxIncidencias.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxIncidencias.Location = New System.Drawing.Point(5, 91)
        Me.cbxIncidencias.Name = "cbxIncidencias"
        Me.cbxIncidencias.Size = New System.Drawing.Size(126, 24)
        Me.cbxIncidencias.TabIndex = 2
        Me.cbxIncidencias.Text = "Incidencias"
        Me.cbxIncidencias.UseVisualStyleBackColor = True
        '
        'cbxHorarios
        '
        Me.cbxHorarios.AutoSize = True
        Me.cbxHorarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxHorarios.Location = New System.Drawing.Point(6, 61)
        Me.cbxHorarios.Name = "cbxHorarios"
        Me.cbxHorarios.Size = New System.Drawing.Size(104, 24)
        Me.cbxHorarios.TabIndex = 1
        Me.cbxHorarios.Text = "Horarios"
        Me.cbxHorarios.UseVisualStyleBackColor = True
        '
        'cbxEventos
        '
        Me.cbxEventos.AutoSize = True
        Me.cbxEventos.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxEventos.Location = New System.Drawing.Point(6, 31)
        Me.cbxEventos.Name = "cbxEventos"
        Me.cbxEventos.Size = New System.Drawing.Size(199, 24)
        Me.cbxEventos.TabIndex = 0
        Me.cbxEventos.Text = "Eventos checador"
        Me.cbxEventos.UseVisualStyleBackColor = True
        '
        'ToolStripEmpresas
        '
        Me.ToolStripEmpresas.AllowMerge = False
        Me.ToolStripEmpresas.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripEmpresas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripEmpresas.CanOverflow = False
        Me.ToolStripEmpresas.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripEmpresas.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEmpresas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEliminar, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.ToolStripEmpresas.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEmpresas.Name = "ToolStripEmpresas"
        Me.ToolStripEmpresas.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripEmpresas.Size = New System.Drawing.Size(446, 27)
        Me.ToolStripEmpresas.Stretch = True
        Me.ToolStripEmpresas.TabIndex = 129
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.clock_red
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.ToolTipText = "Doble Click para entrar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Doble Click para entrar"
        '
        'FrmMantenimientoBDD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 211)
        Me.Controls.Add(Me.ToolStripEmpresas)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMantenimientoBDD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mantenimiento Base de datos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStripEmpresas.ResumeLayout(False)
        Me.ToolStripEmpresas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxEventos As System.Windows.Forms.CheckBox
    Friend WithEvents cbxIncidencias As System.Windows.Forms.CheckBox
    Friend WithEvents cbxHorarios As System.Windows.Forms.CheckBox
    Friend WithEvents cbxPermutas As System.Windows.Forms.CheckBox
    Friend WithEvents cbxPermisos As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblHlpMinsAntesHE As System.Windows.Forms.Label
    Friend WithEvents ToolStripEmpresas As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
End Class
End Namespace
