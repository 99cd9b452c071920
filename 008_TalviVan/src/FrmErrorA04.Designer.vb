Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmErrorA04
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnActivar = New System.Windows.Forms.Button()
        Me.btnInactivar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnActivar
        '
        Me.btnActivar.Location = New System.Drawing.Point(12, 12)
        Me.btnActivar.Name = "btnActivar"
        Me.btnActivar.Size = New System.Drawing.Size(194, 43)
        Me.btnActivar.TabIndex = 0
        Me.btnActivar.Text = "Activar"
        Me.btnActivar.UseVisualStyleBackColor = True
        '
        'btnInactivar
        '
        Me.btnInactivar.Location = New System.Drawing.Point(212, 12)
        Me.btnInactivar.Name = "btnInactivar"
        Me.btnInactivar.Size = New System.Drawing.Size(194, 43)
        Me.btnInactivar.TabIndex = 1
        Me.btnInactivar.Text = "Inactivar"
        Me.btnInactivar.UseVisualStyleBackColor = True
        '
        'FrmErrorA04
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 22.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(419, 63)
        Me.Controls.Add(Me.btnInactivar)
        Me.Controls.Add(Me.btnActivar)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "FrmErrorA04"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Días Disponibles"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnActivar As System.Windows.Forms.Button
    Friend WithEvents btnInactivar As System.Windows.Forms.Button
End Class
End Namespace
