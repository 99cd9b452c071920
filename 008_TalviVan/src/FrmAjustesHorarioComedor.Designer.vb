Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAjustesHorarioComedor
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
        Me.ToolStripAjustes = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblHorario = New System.Windows.Forms.Label()
        Me.chkIncidenciaPorRegistro = New System.Windows.Forms.CheckBox()
        Me.ToolStripAjustes.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripAjustes
        '
        Me.ToolStripAjustes.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripAjustes.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripAjustes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripAjustes.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripAjustes.Name = "ToolStripAjustes"
        Me.ToolStripAjustes.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripAjustes.Size = New System.Drawing.Size(384, 25)
        Me.ToolStripAjustes.TabIndex = 0
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = "Grabar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        '
        'lblHorario
        '
        Me.lblHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario.Location = New System.Drawing.Point(12, 36)
        Me.lblHorario.Name = "lblHorario"
        Me.lblHorario.Size = New System.Drawing.Size(360, 20)
        Me.lblHorario.TabIndex = 1
        Me.lblHorario.Text = "Horario de comedor"
        '
        'chkIncidenciaPorRegistro
        '
        Me.chkIncidenciaPorRegistro.AutoSize = True
        Me.chkIncidenciaPorRegistro.Location = New System.Drawing.Point(15, 66)
        Me.chkIncidenciaPorRegistro.Name = "chkIncidenciaPorRegistro"
        Me.chkIncidenciaPorRegistro.Size = New System.Drawing.Size(262, 17)
        Me.chkIncidenciaPorRegistro.TabIndex = 2
        Me.chkIncidenciaPorRegistro.Text = "Generar una incidencia por cada registro de consumo"
        Me.chkIncidenciaPorRegistro.UseVisualStyleBackColor = True
        '
        'FrmAjustesHorarioComedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 100)
        Me.Controls.Add(Me.chkIncidenciaPorRegistro)
        Me.Controls.Add(Me.lblHorario)
        Me.Controls.Add(Me.ToolStripAjustes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAjustesHorarioComedor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ajustes del horario de comedor"
        Me.ToolStripAjustes.ResumeLayout(False)
        Me.ToolStripAjustes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripAjustes As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblHorario As System.Windows.Forms.Label
    Friend WithEvents chkIncidenciaPorRegistro As System.Windows.Forms.CheckBox
End Class
End Namespace
