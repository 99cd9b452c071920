Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMantenimientoExt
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
        Me.tsMantenimientoExt = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ssMantenimientoExt = New System.Windows.Forms.StatusStrip()
        Me.tsslInstancia = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblClient_ID = New System.Windows.Forms.Label()
        Me.txtClient_ID = New System.Windows.Forms.TextBox()
        Me.lblKey_Secret = New System.Windows.Forms.Label()
        Me.txtKey_Secret = New System.Windows.Forms.TextBox()
        Me.lblScopes = New System.Windows.Forms.Label()
        Me.txtScopes = New System.Windows.Forms.TextBox()
        Me.lblAuthority = New System.Windows.Forms.Label()
        Me.txtAuthority = New System.Windows.Forms.TextBox()
        Me.lblCallback = New System.Windows.Forms.Label()
        Me.txtCallback = New System.Windows.Forms.TextBox()
        Me.lblSignin_Policy = New System.Windows.Forms.Label()
        Me.txtSignin_Policy = New System.Windows.Forms.TextBox()
        Me.lblPrimary_key = New System.Windows.Forms.Label()
        Me.txtPrimary_key = New System.Windows.Forms.TextBox()
        Me.lblSecondary_key = New System.Windows.Forms.Label()
        Me.txtSecondary_key = New System.Windows.Forms.TextBox()
        Me.lblBase_address = New System.Windows.Forms.Label()
        Me.txtBase_address = New System.Windows.Forms.TextBox()
        Me.lblUsuario_Norrivo = New System.Windows.Forms.Label()
        Me.txtUsuario_Norrivo = New System.Windows.Forms.TextBox()
        Me.lblClave_Norrivo = New System.Windows.Forms.Label()
        Me.txtClave_Norrivo = New System.Windows.Forms.TextBox()
        Me.tsMantenimientoExt.SuspendLayout()
        Me.ssMantenimientoExt.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMantenimientoExt
        '
        Me.tsMantenimientoExt.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMantenimientoExt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.tsMantenimientoExt.Location = New System.Drawing.Point(0, 0)
        Me.tsMantenimientoExt.Name = "tsMantenimientoExt"
        Me.tsMantenimientoExt.Size = New System.Drawing.Size(484, 25)
        Me.tsMantenimientoExt.TabIndex = 0
        '
        'tsbAceptar
        '
        Me.tsbAceptar.Name = "tsbAceptar"
        Me.tsbAceptar.Size = New System.Drawing.Size(52, 22)
        Me.tsbAceptar.Text = "Aceptar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(33, 22)
        Me.tsbSalir.Text = "Salir"
        '
        'lblClient_ID
        '
        Me.lblClient_ID.AutoSize = True
        Me.lblClient_ID.Location = New System.Drawing.Point(12, 38)
        Me.lblClient_ID.Name = "lblClient_ID"
        Me.lblClient_ID.Size = New System.Drawing.Size(100, 13)
        Me.lblClient_ID.TabIndex = 1
        Me.lblClient_ID.Text = "Client ID:"
        '
        'txtClient_ID
        '
        Me.txtClient_ID.Location = New System.Drawing.Point(120, 35)
        Me.txtClient_ID.Name = "txtClient_ID"
        Me.txtClient_ID.Size = New System.Drawing.Size(350, 20)
        Me.txtClient_ID.TabIndex = 2
        '
        'lblKey_Secret
        '
        Me.lblKey_Secret.AutoSize = True
        Me.lblKey_Secret.Location = New System.Drawing.Point(12, 64)
        Me.lblKey_Secret.Name = "lblKey_Secret"
        Me.lblKey_Secret.Size = New System.Drawing.Size(100, 13)
        Me.lblKey_Secret.TabIndex = 3
        Me.lblKey_Secret.Text = "Key secret:"
        '
        'txtKey_Secret
        '
        Me.txtKey_Secret.Location = New System.Drawing.Point(120, 61)
        Me.txtKey_Secret.Name = "txtKey_Secret"
        Me.txtKey_Secret.Size = New System.Drawing.Size(350, 20)
        Me.txtKey_Secret.TabIndex = 4
        Me.txtKey_Secret.UseSystemPasswordChar = True
        '
        'lblScopes
        '
        Me.lblScopes.AutoSize = True
        Me.lblScopes.Location = New System.Drawing.Point(12, 90)
        Me.lblScopes.Name = "lblScopes"
        Me.lblScopes.Size = New System.Drawing.Size(100, 13)
        Me.lblScopes.TabIndex = 5
        Me.lblScopes.Text = "Scopes:"
        '
        'txtScopes
        '
        Me.txtScopes.Location = New System.Drawing.Point(120, 87)
        Me.txtScopes.Name = "txtScopes"
        Me.txtScopes.Size = New System.Drawing.Size(350, 20)
        Me.txtScopes.TabIndex = 6
        '
        'lblAuthority
        '
        Me.lblAuthority.AutoSize = True
        Me.lblAuthority.Location = New System.Drawing.Point(12, 116)
        Me.lblAuthority.Name = "lblAuthority"
        Me.lblAuthority.Size = New System.Drawing.Size(100, 13)
        Me.lblAuthority.TabIndex = 7
        Me.lblAuthority.Text = "Authority:"
        '
        'txtAuthority
        '
        Me.txtAuthority.Location = New System.Drawing.Point(120, 113)
        Me.txtAuthority.Name = "txtAuthority"
        Me.txtAuthority.Size = New System.Drawing.Size(350, 20)
        Me.txtAuthority.TabIndex = 8
        '
        'lblCallback
        '
        Me.lblCallback.AutoSize = True
        Me.lblCallback.Location = New System.Drawing.Point(12, 142)
        Me.lblCallback.Name = "lblCallback"
        Me.lblCallback.Size = New System.Drawing.Size(100, 13)
        Me.lblCallback.TabIndex = 9
        Me.lblCallback.Text = "Callback:"
        '
        'txtCallback
        '
        Me.txtCallback.Location = New System.Drawing.Point(120, 139)
        Me.txtCallback.Name = "txtCallback"
        Me.txtCallback.Size = New System.Drawing.Size(350, 20)
        Me.txtCallback.TabIndex = 10
        '
        'lblSignin_Policy
        '
        Me.lblSignin_Policy.AutoSize = True
        Me.lblSignin_Policy.Location = New System.Drawing.Point(12, 168)
        Me.lblSignin_Policy.Name = "lblSignin_Policy"
        Me.lblSignin_Policy.Size = New System.Drawing.Size(100, 13)
        Me.lblSignin_Policy.TabIndex = 11
        Me.lblSignin_Policy.Text = "Sign-in policy:"
        '
        'txtSignin_Policy
        '
        Me.txtSignin_Policy.Location = New System.Drawing.Point(120, 165)
        Me.txtSignin_Policy.Name = "txtSignin_Policy"
        Me.txtSignin_Policy.Size = New System.Drawing.Size(350, 20)
        Me.txtSignin_Policy.TabIndex = 12
        '
        'lblPrimary_key
        '
        Me.lblPrimary_key.AutoSize = True
        Me.lblPrimary_key.Location = New System.Drawing.Point(12, 194)
        Me.lblPrimary_key.Name = "lblPrimary_key"
        Me.lblPrimary_key.Size = New System.Drawing.Size(100, 13)
        Me.lblPrimary_key.TabIndex = 13
        Me.lblPrimary_key.Text = "Primary key:"
        '
        'txtPrimary_key
        '
        Me.txtPrimary_key.Location = New System.Drawing.Point(120, 191)
        Me.txtPrimary_key.Name = "txtPrimary_key"
        Me.txtPrimary_key.Size = New System.Drawing.Size(350, 20)
        Me.txtPrimary_key.TabIndex = 14
        '
        'lblSecondary_key
        '
        Me.lblSecondary_key.AutoSize = True
        Me.lblSecondary_key.Location = New System.Drawing.Point(12, 220)
        Me.lblSecondary_key.Name = "lblSecondary_key"
        Me.lblSecondary_key.Size = New System.Drawing.Size(100, 13)
        Me.lblSecondary_key.TabIndex = 15
        Me.lblSecondary_key.Text = "Secondary key:"
        '
        'txtSecondary_key
        '
        Me.txtSecondary_key.Location = New System.Drawing.Point(120, 217)
        Me.txtSecondary_key.Name = "txtSecondary_key"
        Me.txtSecondary_key.Size = New System.Drawing.Size(350, 20)
        Me.txtSecondary_key.TabIndex = 16
        '
        'lblBase_address
        '
        Me.lblBase_address.AutoSize = True
        Me.lblBase_address.Location = New System.Drawing.Point(12, 246)
        Me.lblBase_address.Name = "lblBase_address"
        Me.lblBase_address.Size = New System.Drawing.Size(100, 13)
        Me.lblBase_address.TabIndex = 17
        Me.lblBase_address.Text = "Base address:"
        '
        'txtBase_address
        '
        Me.txtBase_address.Location = New System.Drawing.Point(120, 243)
        Me.txtBase_address.Name = "txtBase_address"
        Me.txtBase_address.Size = New System.Drawing.Size(350, 20)
        Me.txtBase_address.TabIndex = 18
        '
        'lblUsuario_Norrivo
        '
        Me.lblUsuario_Norrivo.AutoSize = True
        Me.lblUsuario_Norrivo.Location = New System.Drawing.Point(12, 272)
        Me.lblUsuario_Norrivo.Name = "lblUsuario_Norrivo"
        Me.lblUsuario_Norrivo.Size = New System.Drawing.Size(100, 13)
        Me.lblUsuario_Norrivo.TabIndex = 19
        Me.lblUsuario_Norrivo.Text = "Usuario:"
        '
        'txtUsuario_Norrivo
        '
        Me.txtUsuario_Norrivo.Location = New System.Drawing.Point(120, 269)
        Me.txtUsuario_Norrivo.Name = "txtUsuario_Norrivo"
        Me.txtUsuario_Norrivo.Size = New System.Drawing.Size(350, 20)
        Me.txtUsuario_Norrivo.TabIndex = 20
        '
        'lblClave_Norrivo
        '
        Me.lblClave_Norrivo.AutoSize = True
        Me.lblClave_Norrivo.Location = New System.Drawing.Point(12, 298)
        Me.lblClave_Norrivo.Name = "lblClave_Norrivo"
        Me.lblClave_Norrivo.Size = New System.Drawing.Size(100, 13)
        Me.lblClave_Norrivo.TabIndex = 21
        Me.lblClave_Norrivo.Text = "Clave:"
        '
        'txtClave_Norrivo
        '
        Me.txtClave_Norrivo.Location = New System.Drawing.Point(120, 295)
        Me.txtClave_Norrivo.Name = "txtClave_Norrivo"
        Me.txtClave_Norrivo.Size = New System.Drawing.Size(350, 20)
        Me.txtClave_Norrivo.TabIndex = 22
        Me.txtClave_Norrivo.UseSystemPasswordChar = True
        '
        'ssMantenimientoExt
        '
        Me.ssMantenimientoExt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslInstancia})
        Me.ssMantenimientoExt.Location = New System.Drawing.Point(0, 351)
        Me.ssMantenimientoExt.Name = "ssMantenimientoExt"
        Me.ssMantenimientoExt.Size = New System.Drawing.Size(484, 22)
        Me.ssMantenimientoExt.TabIndex = 30
        '
        'tsslInstancia
        '
        Me.tsslInstancia.Name = "tsslInstancia"
        Me.tsslInstancia.Size = New System.Drawing.Size(0, 17)
        '
        'FrmMantenimientoExt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(484, 373)
        Me.Controls.Add(Me.txtClient_ID)
        Me.Controls.Add(Me.lblClient_ID)
        Me.Controls.Add(Me.txtKey_Secret)
        Me.Controls.Add(Me.lblKey_Secret)
        Me.Controls.Add(Me.txtScopes)
        Me.Controls.Add(Me.lblScopes)
        Me.Controls.Add(Me.txtAuthority)
        Me.Controls.Add(Me.lblAuthority)
        Me.Controls.Add(Me.txtCallback)
        Me.Controls.Add(Me.lblCallback)
        Me.Controls.Add(Me.txtSignin_Policy)
        Me.Controls.Add(Me.lblSignin_Policy)
        Me.Controls.Add(Me.txtPrimary_key)
        Me.Controls.Add(Me.lblPrimary_key)
        Me.Controls.Add(Me.txtSecondary_key)
        Me.Controls.Add(Me.lblSecondary_key)
        Me.Controls.Add(Me.txtBase_address)
        Me.Controls.Add(Me.lblBase_address)
        Me.Controls.Add(Me.txtUsuario_Norrivo)
        Me.Controls.Add(Me.lblUsuario_Norrivo)
        Me.Controls.Add(Me.txtClave_Norrivo)
        Me.Controls.Add(Me.lblClave_Norrivo)
        Me.Controls.Add(Me.ssMantenimientoExt)
        Me.Controls.Add(Me.tsMantenimientoExt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMantenimientoExt"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CONFIGURACIÓN DE LA API DE NÓMINA"
        Me.tsMantenimientoExt.ResumeLayout(False)
        Me.tsMantenimientoExt.PerformLayout()
        Me.ssMantenimientoExt.ResumeLayout(False)
        Me.ssMantenimientoExt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMantenimientoExt As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ssMantenimientoExt As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslInstancia As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblClient_ID As System.Windows.Forms.Label
    Friend WithEvents txtClient_ID As System.Windows.Forms.TextBox
    Friend WithEvents lblKey_Secret As System.Windows.Forms.Label
    Friend WithEvents txtKey_Secret As System.Windows.Forms.TextBox
    Friend WithEvents lblScopes As System.Windows.Forms.Label
    Friend WithEvents txtScopes As System.Windows.Forms.TextBox
    Friend WithEvents lblAuthority As System.Windows.Forms.Label
    Friend WithEvents txtAuthority As System.Windows.Forms.TextBox
    Friend WithEvents lblCallback As System.Windows.Forms.Label
    Friend WithEvents txtCallback As System.Windows.Forms.TextBox
    Friend WithEvents lblSignin_Policy As System.Windows.Forms.Label
    Friend WithEvents txtSignin_Policy As System.Windows.Forms.TextBox
    Friend WithEvents lblPrimary_key As System.Windows.Forms.Label
    Friend WithEvents txtPrimary_key As System.Windows.Forms.TextBox
    Friend WithEvents lblSecondary_key As System.Windows.Forms.Label
    Friend WithEvents txtSecondary_key As System.Windows.Forms.TextBox
    Friend WithEvents lblBase_address As System.Windows.Forms.Label
    Friend WithEvents txtBase_address As System.Windows.Forms.TextBox
    Friend WithEvents lblUsuario_Norrivo As System.Windows.Forms.Label
    Friend WithEvents txtUsuario_Norrivo As System.Windows.Forms.TextBox
    Friend WithEvents lblClave_Norrivo As System.Windows.Forms.Label
    Friend WithEvents txtClave_Norrivo As System.Windows.Forms.TextBox
End Class
End Namespace
