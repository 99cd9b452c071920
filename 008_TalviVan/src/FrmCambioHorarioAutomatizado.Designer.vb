Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCambioHorarioAutomatizado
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
        Me.Button_Buscar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_Procesar = New System.Windows.Forms.Button()
        Me.TextBox_FileName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button_Buscar
        '
        Me.Button_Buscar.Image = My.Resources.Resources.filefind
        Me.Button_Buscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Buscar.Location = New System.Drawing.Point(12, 67)
        Me.Button_Buscar.Name = "Button_Buscar"
        Me.Button_Buscar.Size = New System.Drawing.Size(108, 28)
        Me.Button_Buscar.TabIndex = 0
        Me.Button_Buscar.Text = "Buscar"
        Me.Button_Buscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Buscar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(408, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Columnas del libro: Codigo de empleado, variacion a afectar, codigo de horario"
        '
        'Button_Procesar
        '
        Me.Button_Procesar.Location = New System.Drawing.Point(165, 178)
        Me.Button_Procesar.Name = "Button_Procesar"
        Me.Button_Procesar.Size = New System.Drawing.Size(108, 58)
        Me.Button_Procesar.TabIndex = 3
        Me.Button_Procesar.Text = "Procesar"
        Me.Button_Procesar.UseVisualStyleBackColor = True
        '
        'TextBox_FileName
        '
        Me.TextBox_FileName.Location = New System.Drawing.Point(15, 101)
        Me.TextBox_FileName.Multiline = True
        Me.TextBox_FileName.Name = "TextBox_FileName"
        Me.TextBox_FileName.ReadOnly = True
        Me.TextBox_FileName.Size = New System.Drawing.Size(410, 71)
        Me.TextBox_FileName.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(12, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "1) Selecciona libro (Fila 1: ENCABEZADOS)"
        '
        'FrmCambioHorarioAutomatizado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 248)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_FileName)
        Me.Controls.Add(Me.Button_Procesar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button_Buscar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCambioHorarioAutomatizado"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambio automatizado de horarios"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_Buscar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button_Procesar As System.Windows.Forms.Button
    Friend WithEvents TextBox_FileName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As Label
End Class
End Namespace
