Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFormatoImportacionExcel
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
        Me.PictureBox_FormatoImportacion = New System.Windows.Forms.PictureBox()
        Me.LabelFormatoDeUso = New System.Windows.Forms.Label()
        Me.ButtonContinuar = New System.Windows.Forms.Button()
        Me.ButtonGenerarLayOut = New System.Windows.Forms.Button()
        CType(Me.PictureBox_FormatoImportacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox_FormatoImportacion
        '
        Me.PictureBox_FormatoImportacion.Location = New System.Drawing.Point(16, 69)
        Me.PictureBox_FormatoImportacion.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox_FormatoImportacion.Name = "PictureBox_FormatoImportacion"
        Me.PictureBox_FormatoImportacion.Size = New System.Drawing.Size(1035, 394)
        Me.PictureBox_FormatoImportacion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_FormatoImportacion.TabIndex = 0
        Me.PictureBox_FormatoImportacion.TabStop = False
        '
        'LabelFormatoDeUso
        '
        Me.LabelFormatoDeUso.AutoSize = True
        Me.LabelFormatoDeUso.Location = New System.Drawing.Point(16, 32)
        Me.LabelFormatoDeUso.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelFormatoDeUso.Name = "LabelFormatoDeUso"
        Me.LabelFormatoDeUso.Size = New System.Drawing.Size(274, 17)
        Me.LabelFormatoDeUso.TabIndex = 2
        Me.LabelFormatoDeUso.Text = "Formato de excel para tipo de importación:"
        '
        'ButtonContinuar
        '
        Me.ButtonContinuar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonContinuar.Location = New System.Drawing.Point(484, 486)
        Me.ButtonContinuar.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonContinuar.Name = "ButtonContinuar"
        Me.ButtonContinuar.Size = New System.Drawing.Size(100, 28)
        Me.ButtonContinuar.TabIndex = 3
        Me.ButtonContinuar.Text = "Continuar…"
        Me.ButtonContinuar.UseVisualStyleBackColor = True
        '
        'ButtonGenerarLayOut
        '
        Me.ButtonGenerarLayOut.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonGenerarLayOut.Location = New System.Drawing.Point(920, 486)
        Me.ButtonGenerarLayOut.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonGenerarLayOut.Name = "ButtonGenerarLayOut"
        Me.ButtonGenerarLayOut.Size = New System.Drawing.Size(131, 28)
        Me.ButtonGenerarLayOut.TabIndex = 4
        Me.ButtonGenerarLayOut.Text = "Generar LayOut"
        Me.ButtonGenerarLayOut.UseVisualStyleBackColor = True
        '
        'FrmFormatoImportacionExcel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1067, 529)
        Me.Controls.Add(Me.ButtonGenerarLayOut)
        Me.Controls.Add(Me.ButtonContinuar)
        Me.Controls.Add(Me.LabelFormatoDeUso)
        Me.Controls.Add(Me.PictureBox_FormatoImportacion)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFormatoImportacionExcel"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Formato Importación Excel"
        CType(Me.PictureBox_FormatoImportacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox_FormatoImportacion As PictureBox
    Friend WithEvents LabelFormatoDeUso As Label
    Friend WithEvents ButtonContinuar As Button
    Friend WithEvents ButtonGenerarLayOut As Button
End Class
End Namespace
