Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmDescansosRotativos_Reemplazar
    Inherits System.Windows.Forms.Form

    'Descartar reemplazos de formulario para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDescansosRotativos_Reemplazar))
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbReemplazar = New System.Windows.Forms.RadioButton()
        Me.rbConservar = New System.Windows.Forms.RadioButton()
        Me.ssBarraDeEstado = New System.Windows.Forms.StatusStrip()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox7.SuspendLayout()
        Me.ssBarraDeEstado.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(279, 261)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(77, 23)
        Me.btnCancelar.TabIndex = 2
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnGrabar
        '
        Me.btnGrabar.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnGrabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabar.Image = My.Resources.Resources.disk
        Me.btnGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGrabar.Location = New System.Drawing.Point(372, 261)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(77, 23)
        Me.btnGrabar.TabIndex = 1
        Me.btnGrabar.Text = "Grabar"
        Me.btnGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGrabar.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.rbReemplazar)
        Me.GroupBox7.Controls.Add(Me.rbConservar)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(12, 17)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(437, 226)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Seleccionar Una Opcion"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(72, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(349, 55)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(72, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(349, 61)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Se analizaran los periodos de los empleados y si estan dentro o fuera del  decla" &
    "rado para insertarlos o no"
        '
        'rbReemplazar
        '
        Me.rbReemplazar.AutoSize = True
        Me.rbReemplazar.ForeColor = System.Drawing.Color.Blue
        Me.rbReemplazar.Location = New System.Drawing.Point(20, 131)
        Me.rbReemplazar.Name = "rbReemplazar"
        Me.rbReemplazar.Size = New System.Drawing.Size(93, 17)
        Me.rbReemplazar.TabIndex = 1
        Me.rbReemplazar.TabStop = True
        Me.rbReemplazar.Text = "Reemplazar"
        Me.rbReemplazar.UseVisualStyleBackColor = True
        '
        'rbConservar
        '
        Me.rbConservar.AutoSize = True
        Me.rbConservar.ForeColor = System.Drawing.Color.Blue
        Me.rbConservar.Location = New System.Drawing.Point(20, 47)
        Me.rbConservar.Name = "rbConservar"
        Me.rbConservar.Size = New System.Drawing.Size(85, 17)
        Me.rbConservar.TabIndex = 0
        Me.rbConservar.TabStop = True
        Me.rbConservar.Text = "Conservar"
        Me.rbConservar.UseVisualStyleBackColor = True
        '
        'ssBarraDeEstado
        '
        Me.ssBarraDeEstado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ssBarraDeEstado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        Me.ssBarraDeEstado.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ssBarraDeEstado.Location = New System.Drawing.Point(0, 299)
        Me.ssBarraDeEstado.Name = "ssBarraDeEstado"
        Me.ssBarraDeEstado.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ssBarraDeEstado.Size = New System.Drawing.Size(462, 20)
        Me.ssBarraDeEstado.SizingGrip = False
        Me.ssBarraDeEstado.TabIndex = 3
        Me.ssBarraDeEstado.Text = "sslMensaje"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(209, 15)
        Me.tsslMensaje.Text = "Seleccione una opcion y establezca el sentido de la marca."
        '
        'FrmDescansosRotativos_Reemplazar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(462, 319)
        Me.Controls.Add(Me.ssBarraDeEstado)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.GroupBox7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDescansosRotativos_Reemplazar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Repetir descansos rotativos en los años siguientes"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ssBarraDeEstado.ResumeLayout(False)
        Me.ssBarraDeEstado.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCancelar As Button
    Friend WithEvents btnGrabar As Button
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents rbReemplazar As RadioButton
    Friend WithEvents rbConservar As RadioButton
    Friend WithEvents ssBarraDeEstado As StatusStrip
    Friend WithEvents tsslMensaje As ToolStripStatusLabel
End Class
End Namespace
