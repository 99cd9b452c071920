Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTransferirEmpresa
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
        Me.tsTransferir = New System.Windows.Forms.ToolStrip()
        Me.tsbTransferir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.gbDestino = New System.Windows.Forms.GroupBox()
        Me.lblServidor = New System.Windows.Forms.Label()
        Me.txtServidor = New System.Windows.Forms.TextBox()
        Me.lblBaseDeDatos = New System.Windows.Forms.Label()
        Me.txtBaseDeDatos = New System.Windows.Forms.TextBox()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.dgvTablas = New System.Windows.Forms.DataGridView()
        Me.colTransferir = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTabla = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRegistros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ssTransferir = New System.Windows.Forms.StatusStrip()
        Me.tsslLeyendaRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsTransferir.SuspendLayout()
        Me.gbDestino.SuspendLayout()
        CType(Me.dgvTablas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssTransferir.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsTransferir
        '
        Me.tsTransferir.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTransferir.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbTransferir, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.tsTransferir.Location = New System.Drawing.Point(0, 0)
        Me.tsTransferir.Name = "tsTransferir"
        Me.tsTransferir.Size = New System.Drawing.Size(484, 25)
        Me.tsTransferir.TabIndex = 0
        '
        'tsbTransferir
        '
        Me.tsbTransferir.Name = "tsbTransferir"
        Me.tsbTransferir.Size = New System.Drawing.Size(62, 22)
        Me.tsbTransferir.Text = "Transferir"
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
        'gbDestino
        '
        Me.gbDestino.Controls.Add(Me.lblServidor)
        Me.gbDestino.Controls.Add(Me.txtServidor)
        Me.gbDestino.Controls.Add(Me.lblBaseDeDatos)
        Me.gbDestino.Controls.Add(Me.txtBaseDeDatos)
        Me.gbDestino.Controls.Add(Me.lblUsuario)
        Me.gbDestino.Controls.Add(Me.txtUsuario)
        Me.gbDestino.Controls.Add(Me.lblPassword)
        Me.gbDestino.Controls.Add(Me.txtPassword)
        Me.gbDestino.Location = New System.Drawing.Point(12, 32)
        Me.gbDestino.Name = "gbDestino"
        Me.gbDestino.Size = New System.Drawing.Size(460, 80)
        Me.gbDestino.TabIndex = 1
        Me.gbDestino.TabStop = False
        Me.gbDestino.Text = "Instancia destino"
        '
        'lblServidor
        '
        Me.lblServidor.AutoSize = True
        Me.lblServidor.Location = New System.Drawing.Point(10, 22)
        Me.lblServidor.Name = "lblServidor"
        Me.lblServidor.Size = New System.Drawing.Size(49, 13)
        Me.lblServidor.TabIndex = 0
        Me.lblServidor.Text = "Servidor:"
        '
        'txtServidor
        '
        Me.txtServidor.Location = New System.Drawing.Point(90, 19)
        Me.txtServidor.Name = "txtServidor"
        Me.txtServidor.Size = New System.Drawing.Size(130, 20)
        Me.txtServidor.TabIndex = 1
        '
        'lblBaseDeDatos
        '
        Me.lblBaseDeDatos.AutoSize = True
        Me.lblBaseDeDatos.Location = New System.Drawing.Point(230, 22)
        Me.lblBaseDeDatos.Name = "lblBaseDeDatos"
        Me.lblBaseDeDatos.Size = New System.Drawing.Size(78, 13)
        Me.lblBaseDeDatos.TabIndex = 2
        Me.lblBaseDeDatos.Text = "Base de datos:"
        '
        'txtBaseDeDatos
        '
        Me.txtBaseDeDatos.Location = New System.Drawing.Point(320, 19)
        Me.txtBaseDeDatos.Name = "txtBaseDeDatos"
        Me.txtBaseDeDatos.Size = New System.Drawing.Size(130, 20)
        Me.txtBaseDeDatos.TabIndex = 3
        '
        'lblUsuario
        '
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Location = New System.Drawing.Point(10, 51)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(46, 13)
        Me.lblUsuario.TabIndex = 4
        Me.lblUsuario.Text = "Usuario:"
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(90, 48)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(130, 20)
        Me.txtUsuario.TabIndex = 5
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(230, 51)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(64, 13)
        Me.lblPassword.TabIndex = 6
        Me.lblPassword.Text = "Contraseña:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(320, 48)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(130, 20)
        Me.txtPassword.TabIndex = 7
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'dgvTablas
        '
        Me.dgvTablas.AllowUserToAddRows = False
        Me.dgvTablas.AllowUserToDeleteRows = False
        Me.dgvTablas.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTablas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTablas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTransferir, Me.colTabla, Me.colRegistros})
        Me.dgvTablas.Location = New System.Drawing.Point(12, 120)
        Me.dgvTablas.Name = "dgvTablas"
        Me.dgvTablas.RowHeadersVisible = False
        Me.dgvTablas.Size = New System.Drawing.Size(460, 220)
        Me.dgvTablas.TabIndex = 2
        '
        'colTransferir
        '
        Me.colTransferir.HeaderText = "Transferir"
        Me.colTransferir.Name = "colTransferir"
        Me.colTransferir.Width = 70
        '
        'colTabla
        '
        Me.colTabla.HeaderText = "Tabla"
        Me.colTabla.Name = "colTabla"
        Me.colTabla.ReadOnly = True
        Me.colTabla.Width = 270
        '
        'colRegistros
        '
        Me.colRegistros.HeaderText = "Registros"
        Me.colRegistros.Name = "colRegistros"
        Me.colRegistros.ReadOnly = True
        Me.colRegistros.Width = 90
        '
        'ssTransferir
        '
        Me.ssTransferir.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslLeyendaRegistros, Me.tsslNumeroDeRegistros})
        Me.ssTransferir.Location = New System.Drawing.Point(0, 349)
        Me.ssTransferir.Name = "ssTransferir"
        Me.ssTransferir.Size = New System.Drawing.Size(484, 22)
        Me.ssTransferir.TabIndex = 3
        '
        'tsslLeyendaRegistros
        '
        Me.tsslLeyendaRegistros.Name = "tsslLeyendaRegistros"
        Me.tsslLeyendaRegistros.Size = New System.Drawing.Size(109, 17)
        Me.tsslLeyendaRegistros.Text = "Registros de la empresa:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(13, 17)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'FrmTransferirEmpresa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(484, 371)
        Me.Controls.Add(Me.ssTransferir)
        Me.Controls.Add(Me.dgvTablas)
        Me.Controls.Add(Me.gbDestino)
        Me.Controls.Add(Me.tsTransferir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTransferirEmpresa"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TRANSFERIR EMPRESA A OTRA INSTANCIA"
        Me.tsTransferir.ResumeLayout(False)
        Me.tsTransferir.PerformLayout()
        Me.gbDestino.ResumeLayout(False)
        Me.gbDestino.PerformLayout()
        CType(Me.dgvTablas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssTransferir.ResumeLayout(False)
        Me.ssTransferir.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsTransferir As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbTransferir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbDestino As System.Windows.Forms.GroupBox
    Friend WithEvents lblServidor As System.Windows.Forms.Label
    Friend WithEvents txtServidor As System.Windows.Forms.TextBox
    Friend WithEvents lblBaseDeDatos As System.Windows.Forms.Label
    Friend WithEvents txtBaseDeDatos As System.Windows.Forms.TextBox
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents dgvTablas As System.Windows.Forms.DataGridView
    Friend WithEvents colTransferir As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colTabla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRegistros As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ssTransferir As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslLeyendaRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
