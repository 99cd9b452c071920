Namespace TempoMonitoreo
''' <summary>
''' The start-up splash form that My.MyApplication shows while FrmTempoMonitoreo is built: the
''' program's title and version from the assembly.
''' </summary>
Public Class FrmSplashScren
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    ''' <summary>
    ''' lblVersion is added after lblTitulo, so it is docked first and takes the 24-pixel bottom
    ''' strip. lblTitulo then fills the remaining 136 pixels.
    ''' </summary>
    Friend WithEvents lblVersion As System.Windows.Forms.Label

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitulo.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersion
        '
        Me.lblVersion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(360, 24)
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmSplashScren
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(360, 160)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmSplashScren"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' The texts are set on Load rather than in InitializeComponent, from the assembly's title and
    ''' version attributes.
    ''' </summary>
    Private Sub FrmSplashScren_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTitulo.Text = My.Application.Info.Title
        lblVersion.Text = My.Application.Info.Version.ToString
    End Sub
End Class
End Namespace
