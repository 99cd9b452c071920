Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportarExcel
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
        Me.TextBox_FileName = New System.Windows.Forms.TextBox()
        Me.Button_Procesar = New System.Windows.Forms.Button()
        Me.Label_Busqueda = New System.Windows.Forms.Label()
        Me.Button_Buscar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox_FileName
        '
        Me.TextBox_FileName.Location = New System.Drawing.Point(16, 73)
        Me.TextBox_FileName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox_FileName.Multiline = True
        Me.TextBox_FileName.Name = "TextBox_FileName"
        Me.TextBox_FileName.ReadOnly = True
        Me.TextBox_FileName.Size = New System.Drawing.Size(545, 86)
        Me.TextBox_FileName.TabIndex = 9
        '
        'Button_Procesar
        '
        Me.Button_Procesar.Enabled = False
        Me.Button_Procesar.Location = New System.Drawing.Point(231, 167)
        Me.Button_Procesar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button_Procesar.Name = "Button_Procesar"
        Me.Button_Procesar.Size = New System.Drawing.Size(121, 38)
        Me.Button_Procesar.TabIndex = 8
        Me.Button_Procesar.Text = "Procesar"
        Me.Button_Procesar.UseVisualStyleBackColor = True
        '
        'Label_Busqueda
        '
        Me.Label_Busqueda.AutoSize = True
        Me.Label_Busqueda.Location = New System.Drawing.Point(16, 11)
        Me.Label_Busqueda.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Busqueda.Name = "Label_Busqueda"
        Me.Label_Busqueda.Size = New System.Drawing.Size(267, 17)
        Me.Label_Busqueda.TabIndex = 7
        Me.Label_Busqueda.Text = "Busqueda De Archivo a Importar......"
        '
        'Button_Buscar
        '
        Me.Button_Buscar.Image = My.Resources.Resources.filefind
        Me.Button_Buscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Buscar.Location = New System.Drawing.Point(16, 31)
        Me.Button_Buscar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button_Buscar.Name = "Button_Buscar"
        Me.Button_Buscar.Size = New System.Drawing.Size(144, 34)
        Me.Button_Buscar.TabIndex = 6
        Me.Button_Buscar.Text = " Buscar Archivo"
        Me.Button_Buscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Buscar.UseVisualStyleBackColor = True
        '
        'FrmImportarExcel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(583, 212)
        Me.Controls.Add(Me.TextBox_FileName)
        Me.Controls.Add(Me.Button_Procesar)
        Me.Controls.Add(Me.Label_Busqueda)
        Me.Controls.Add(Me.Button_Buscar)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmImportarExcel"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Busqueda De Archivo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_FileName As System.Windows.Forms.TextBox
    Friend WithEvents Button_Procesar As System.Windows.Forms.Button
    Friend WithEvents Label_Busqueda As System.Windows.Forms.Label
    Friend WithEvents Button_Buscar As System.Windows.Forms.Button
End Class
End Namespace
