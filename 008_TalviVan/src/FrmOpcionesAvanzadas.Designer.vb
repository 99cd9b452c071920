Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOpcionesAvanzadas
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
        Me.btnActualizarEmpleados = New System.Windows.Forms.Button()
        Me.Button_EnviarEmpleadosTC_A_Terminal = New System.Windows.Forms.Button()
        Me.btnReenvioComando = New System.Windows.Forms.Button()
        Me.btnEnvioAsistencias = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnActualizarEmpleados
        '
        Me.btnActualizarEmpleados.Location = New System.Drawing.Point(12, 12)
        Me.btnActualizarEmpleados.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnActualizarEmpleados.Name = "btnActualizarEmpleados"
        Me.btnActualizarEmpleados.Size = New System.Drawing.Size(225, 38)
        Me.btnActualizarEmpleados.TabIndex = 0
        Me.btnActualizarEmpleados.Text = "Actualizar Empleados de TC"
        Me.btnActualizarEmpleados.UseVisualStyleBackColor = True
        '
        'Button_EnviarEmpleadosTC_A_Terminal
        '
        Me.Button_EnviarEmpleadosTC_A_Terminal.Location = New System.Drawing.Point(12, 68)
        Me.Button_EnviarEmpleadosTC_A_Terminal.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_EnviarEmpleadosTC_A_Terminal.Name = "Button_EnviarEmpleadosTC_A_Terminal"
        Me.Button_EnviarEmpleadosTC_A_Terminal.Size = New System.Drawing.Size(223, 49)
        Me.Button_EnviarEmpleadosTC_A_Terminal.TabIndex = 1
        Me.Button_EnviarEmpleadosTC_A_Terminal.Text = "Enviar Empleados al Terminal"
        Me.Button_EnviarEmpleadosTC_A_Terminal.UseVisualStyleBackColor = True
        '
        'btnReenvioComando
        '
        Me.btnReenvioComando.Location = New System.Drawing.Point(12, 137)
        Me.btnReenvioComando.Name = "btnReenvioComando"
        Me.btnReenvioComando.Size = New System.Drawing.Size(223, 45)
        Me.btnReenvioComando.TabIndex = 3
        Me.btnReenvioComando.Text = "Refrescar Comando"
        Me.btnReenvioComando.UseVisualStyleBackColor = True
        '
        'btnEnvioAsistencias
        '
        Me.btnEnvioAsistencias.Location = New System.Drawing.Point(12, 199)
        Me.btnEnvioAsistencias.Name = "btnEnvioAsistencias"
        Me.btnEnvioAsistencias.Size = New System.Drawing.Size(223, 45)
        Me.btnEnvioAsistencias.TabIndex = 4
        Me.btnEnvioAsistencias.Text = "Enviar Por Fechas Asistencias"
        Me.btnEnvioAsistencias.UseVisualStyleBackColor = True
        '
        'FrmOpcionesAvanzadas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(245, 253)
        Me.Controls.Add(Me.btnEnvioAsistencias)
        Me.Controls.Add(Me.btnReenvioComando)
        Me.Controls.Add(Me.Button_EnviarEmpleadosTC_A_Terminal)
        Me.Controls.Add(Me.btnActualizarEmpleados)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "FrmOpcionesAvanzadas"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones Avanzadas"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnActualizarEmpleados As Button
    Friend WithEvents Button_EnviarEmpleadosTC_A_Terminal As Button
    Friend WithEvents btnReenvioComando As Button
    Friend WithEvents btnEnvioAsistencias As Button
End Class
End Namespace
