''' <summary>
''' The kiosk's about box (Ayuda, Acerca de...): the program's title and version from the assembly.
''' </summary>
Public Class FrmAcercaDe
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnAceptar As System.Windows.Forms.Button

    ''' <summary>
    ''' The controls are built and placed by hand, with fixed pixel bounds inside a 320 by 120
    ''' client area; the labels and the button keep a 10-pixel margin on the right (230 + 80 = 310).
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.SetBounds(10, 15, 300, 30)
        Me.lblTitulo.Text = My.Application.Info.Title
        Me.lblVersion.SetBounds(10, 50, 300, 20)
        Me.lblVersion.Text = "Versión " & My.Application.Info.Version.ToString
        ' FrmChecador opens this form with ShowDialog, so a DialogResult of OK on the button
        ' closes it. AcceptButton also lets Enter press the button.
        Me.btnAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAceptar.SetBounds(230, 85, 80, 25)
        Me.btnAceptar.Text = "Aceptar"
        Me.AcceptButton = Me.btnAceptar
        Me.ClientSize = New System.Drawing.Size(320, 120)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitulo, Me.lblVersion, Me.btnAceptar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' CenterParent works here because FrmChecador passes itself as owner to ShowDialog.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Acerca de"
    End Sub
End Class
