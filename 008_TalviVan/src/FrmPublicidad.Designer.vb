Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPublicidad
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
        Me.pbPublicidad = New System.Windows.Forms.PictureBox()
        Me.lblDescripcionPublicidad = New System.Windows.Forms.Label()
        Me.lblPagWeb = New System.Windows.Forms.LinkLabel()
        Me.chkNoMostrarDeNuevo = New System.Windows.Forms.CheckBox()
        Me.WebBrowser_Publicidad = New System.Windows.Forms.WebBrowser()
        CType(Me.pbPublicidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbPublicidad
        '
        Me.pbPublicidad.BackColor = System.Drawing.Color.White
        Me.pbPublicidad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbPublicidad.Image = My.Resources.Resources.PUBLICIDAD_TC_8
        Me.pbPublicidad.Location = New System.Drawing.Point(0, 0)
        Me.pbPublicidad.Name = "pbPublicidad"
        Me.pbPublicidad.Size = New System.Drawing.Size(394, 254)
        Me.pbPublicidad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbPublicidad.TabIndex = 0
        Me.pbPublicidad.TabStop = False
        Me.pbPublicidad.Visible = False
        '
        'lblDescripcionPublicidad
        '
        Me.lblDescripcionPublicidad.AutoSize = True
        Me.lblDescripcionPublicidad.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescripcionPublicidad.Location = New System.Drawing.Point(12, 241)
        Me.lblDescripcionPublicidad.Name = "lblDescripcionPublicidad"
        Me.lblDescripcionPublicidad.Size = New System.Drawing.Size(308, 16)
        Me.lblDescripcionPublicidad.TabIndex = 10
        Me.lblDescripcionPublicidad.Text = "¡MANTT - La solución integral en Mantenimiento Industrial!"
        Me.lblDescripcionPublicidad.Visible = False
        '
        'lblPagWeb
        '
        Me.lblPagWeb.AutoSize = True
        Me.lblPagWeb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPagWeb.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblPagWeb.Location = New System.Drawing.Point(201, 257)
        Me.lblPagWeb.Name = "lblPagWeb"
        Me.lblPagWeb.Size = New System.Drawing.Size(155, 15)
        Me.lblPagWeb.TabIndex = 10
        Me.lblPagWeb.TabStop = True
        Me.lblPagWeb.Text = "Pagina web: www.tempo.mx"
        Me.lblPagWeb.Visible = False
        '
        'chkNoMostrarDeNuevo
        '
        Me.chkNoMostrarDeNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.chkNoMostrarDeNuevo.Checked = True
        Me.chkNoMostrarDeNuevo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNoMostrarDeNuevo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoMostrarDeNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkNoMostrarDeNuevo.Location = New System.Drawing.Point(15, 260)
        Me.chkNoMostrarDeNuevo.Name = "chkNoMostrarDeNuevo"
        Me.chkNoMostrarDeNuevo.Size = New System.Drawing.Size(180, 17)
        Me.chkNoMostrarDeNuevo.TabIndex = 1
        Me.chkNoMostrarDeNuevo.Text = "No mostrar de nuevo"
        Me.chkNoMostrarDeNuevo.UseVisualStyleBackColor = False
        '
        'WebBrowser_Publicidad
        '
        Me.WebBrowser_Publicidad.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser_Publicidad.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser_Publicidad.Name = "WebBrowser_Publicidad"
        Me.WebBrowser_Publicidad.Size = New System.Drawing.Size(394, 254)
        Me.WebBrowser_Publicidad.TabIndex = 11
        Me.WebBrowser_Publicidad.Url = New System.Uri("https://www.tempo.mx/", System.UriKind.Absolute)
        '
        'FrmPublicidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 284)
        Me.Controls.Add(Me.WebBrowser_Publicidad)
        Me.Controls.Add(Me.chkNoMostrarDeNuevo)
        Me.Controls.Add(Me.lblPagWeb)
        Me.Controls.Add(Me.lblDescripcionPublicidad)
        Me.Controls.Add(Me.pbPublicidad)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPublicidad"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tempo"
        CType(Me.pbPublicidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbPublicidad As System.Windows.Forms.PictureBox
    Friend WithEvents lblDescripcionPublicidad As System.Windows.Forms.Label
    Friend WithEvents lblPagWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents chkNoMostrarDeNuevo As System.Windows.Forms.CheckBox
    Friend WithEvents WebBrowser_Publicidad As System.Windows.Forms.WebBrowser
End Class
End Namespace
