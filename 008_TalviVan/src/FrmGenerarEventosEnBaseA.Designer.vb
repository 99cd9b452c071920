Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGenerarEventosEnBaseA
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
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbRegistro = New System.Windows.Forms.RadioButton()
        Me.rbActual = New System.Windows.Forms.RadioButton()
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
        Me.btnCancelar.TabIndex = 5
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnGrabar
        '
        Me.btnGrabar.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnGrabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabar.Image = My.Resources.Resources.lightning
        Me.btnGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGrabar.Location = New System.Drawing.Point(372, 261)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(77, 23)
        Me.btnGrabar.TabIndex = 4
        Me.btnGrabar.Text = "&Generar"
        Me.btnGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGrabar.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.rbRegistro)
        Me.GroupBox7.Controls.Add(Me.rbActual)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(12, 17)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(437, 226)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Generación de Eventos en Base a"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(72, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(349, 29)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Los días modificados siempre se actualizan. No se pueden generar eventos en base " &
    "a estos."
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(72, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(349, 35)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Horas actuales, puedes generar eventos en base a visitas, horas trabajadas, justi" &
    "ficaciones, etc."
        '
        'rbRegistro
        '
        Me.rbRegistro.AutoSize = True
        Me.rbRegistro.Enabled = False
        Me.rbRegistro.ForeColor = System.Drawing.Color.Blue
        Me.rbRegistro.Location = New System.Drawing.Point(20, 131)
        Me.rbRegistro.Name = "rbRegistro"
        Me.rbRegistro.Size = New System.Drawing.Size(193, 17)
        Me.rbRegistro.TabIndex = 2
        Me.rbRegistro.TabStop = True
        Me.rbRegistro.Text = "Titulo actualizado de los días modificados"
        Me.rbRegistro.UseVisualStyleBackColor = True
        '
        'rbActual
        '
        Me.rbActual.AutoSize = True
        Me.rbActual.ForeColor = System.Drawing.Color.Blue
        Me.rbActual.Location = New System.Drawing.Point(20, 47)
        Me.rbActual.Name = "rbActual"
        Me.rbActual.Size = New System.Drawing.Size(91, 17)
        Me.rbActual.TabIndex = 1
        Me.rbActual.TabStop = True
        Me.rbActual.Text = "Horas actuales"
        Me.rbActual.UseVisualStyleBackColor = True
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
        Me.ssBarraDeEstado.TabIndex = 9
        Me.ssBarraDeEstado.Text = "StatusStrip1"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(209, 15)
        Me.tsslMensaje.Text = "Seleccionar el origen de los eventos..."
        '
        'FrmGenerarEventosEnBaseA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(462, 319)
        Me.ControlBox = False
        Me.Controls.Add(Me.ssBarraDeEstado)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.GroupBox7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGenerarEventosEnBaseA"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Eventos"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ssBarraDeEstado.ResumeLayout(False)
        Me.ssBarraDeEstado.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbRegistro As System.Windows.Forms.RadioButton
    Friend WithEvents rbActual As System.Windows.Forms.RadioButton
    Friend WithEvents ssBarraDeEstado As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
