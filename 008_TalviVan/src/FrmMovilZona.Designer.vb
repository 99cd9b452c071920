Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMovilZona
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
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.tbxNombreUbicacion = New System.Windows.Forms.TextBox()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.tbxDescripcion = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.lblLongitud = New System.Windows.Forms.Label()
        Me.lblLatitud = New System.Windows.Forms.Label()
        Me.tbxLatitud = New System.Windows.Forms.TextBox()
        Me.tbxLongitud = New System.Windows.Forms.TextBox()
        Me.lblRadio = New System.Windows.Forms.Label()
        Me.nudRadio = New System.Windows.Forms.NumericUpDown()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.nudRadio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombre.Location = New System.Drawing.Point(6, 40)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(81, 25)
        Me.lblNombre.TabIndex = 2
        Me.lblNombre.Text = "Nombre:"
        '
        'tbxNombreUbicacion
        '
        Me.tbxNombreUbicacion.Location = New System.Drawing.Point(126, 44)
        Me.tbxNombreUbicacion.Name = "tbxNombreUbicacion"
        Me.tbxNombreUbicacion.Size = New System.Drawing.Size(424, 22)
        Me.tbxNombreUbicacion.TabIndex = 3
        '
        'lblDescripcion
        '
        Me.lblDescripcion.AutoSize = True
        Me.lblDescripcion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescripcion.Location = New System.Drawing.Point(6, 214)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(114, 25)
        Me.lblDescripcion.TabIndex = 4
        Me.lblDescripcion.Text = "Descripcion:"
        '
        'tbxDescripcion
        '
        Me.tbxDescripcion.Location = New System.Drawing.Point(126, 214)
        Me.tbxDescripcion.Multiline = True
        Me.tbxDescripcion.Name = "tbxDescripcion"
        Me.tbxDescripcion.Size = New System.Drawing.Size(424, 78)
        Me.tbxDescripcion.TabIndex = 5
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGuardar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(577, 27)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Image = My.Resources.Resources.disk
        Me.tsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Size = New System.Drawing.Size(86, 24)
        Me.tsbGuardar.Text = "Guardar"
        '
        'lblLongitud
        '
        Me.lblLongitud.AutoSize = True
        Me.lblLongitud.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLongitud.Location = New System.Drawing.Point(6, 114)
        Me.lblLongitud.Name = "lblLongitud"
        Me.lblLongitud.Size = New System.Drawing.Size(87, 25)
        Me.lblLongitud.TabIndex = 7
        Me.lblLongitud.Text = "Longitud:"
        '
        'lblLatitud
        '
        Me.lblLatitud.AutoSize = True
        Me.lblLatitud.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLatitud.Location = New System.Drawing.Point(6, 75)
        Me.lblLatitud.Name = "lblLatitud"
        Me.lblLatitud.Size = New System.Drawing.Size(70, 25)
        Me.lblLatitud.TabIndex = 8
        Me.lblLatitud.Text = "Latitud:"
        '
        'tbxLatitud
        '
        Me.tbxLatitud.Location = New System.Drawing.Point(126, 79)
        Me.tbxLatitud.Name = "tbxLatitud"
        Me.tbxLatitud.Size = New System.Drawing.Size(424, 22)
        Me.tbxLatitud.TabIndex = 9
        '
        'tbxLongitud
        '
        Me.tbxLongitud.Location = New System.Drawing.Point(126, 118)
        Me.tbxLongitud.Name = "tbxLongitud"
        Me.tbxLongitud.Size = New System.Drawing.Size(424, 22)
        Me.tbxLongitud.TabIndex = 10
        '
        'lblRadio
        '
        Me.lblRadio.AutoSize = True
        Me.lblRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRadio.Location = New System.Drawing.Point(6, 152)
        Me.lblRadio.Name = "lblRadio"
        Me.lblRadio.Size = New System.Drawing.Size(97, 25)
        Me.lblRadio.TabIndex = 11
        Me.lblRadio.Text = "Radio (m):"
        '
        'nudRadio
        '
        Me.nudRadio.Location = New System.Drawing.Point(126, 157)
        Me.nudRadio.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudRadio.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRadio.Name = "nudRadio"
        Me.nudRadio.Size = New System.Drawing.Size(120, 22)
        Me.nudRadio.TabIndex = 13
        Me.nudRadio.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FrmMovilZona
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(577, 316)
        Me.Controls.Add(Me.nudRadio)
        Me.Controls.Add(Me.lblRadio)
        Me.Controls.Add(Me.tbxLongitud)
        Me.Controls.Add(Me.tbxLatitud)
        Me.Controls.Add(Me.lblLatitud)
        Me.Controls.Add(Me.lblLongitud)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.tbxDescripcion)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.tbxNombreUbicacion)
        Me.Controls.Add(Me.lblNombre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMovilZona"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar Ubicación GPS"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.nudRadio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNombre As Label
    Friend WithEvents tbxNombreUbicacion As TextBox
    Friend WithEvents lblDescripcion As Label
    Friend WithEvents tbxDescripcion As TextBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents lblLongitud As Label
    Friend WithEvents lblLatitud As Label
    Friend WithEvents tbxLatitud As TextBox
    Friend WithEvents tbxLongitud As TextBox
    Friend WithEvents lblRadio As Label
    Friend WithEvents nudRadio As NumericUpDown
    Friend WithEvents tsbGuardar As ToolStripButton
End Class
End Namespace
