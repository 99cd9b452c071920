''' <summary>
''' The prompt FrmChecador shows while the fingerprint reader reads the finger.
''' </summary>
Public Class FrmColoqueSuDedo
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblColoqueSuDedo As System.Windows.Forms.Label

    ''' <summary>
    ''' FrmChecador shows this form modelessly with Show(Me) and refreshes it before the blocking
    ''' fingerprint read, so the prompt is painted. It closes the form in a Finally block whether
    ''' the read succeeds or fails.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.lblColoqueSuDedo = New System.Windows.Forms.Label()
        ' Fill docking with MiddleCenter alignment centres the prompt in the whole 360 by 100
        ' client area.
        Me.lblColoqueSuDedo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblColoqueSuDedo.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblColoqueSuDedo.Text = "Coloque su dedo en el lector"
        Me.lblColoqueSuDedo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ClientSize = New System.Drawing.Size(360, 100)
        Me.Controls.Add(Me.lblColoqueSuDedo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Huella digital"
    End Sub
End Class
