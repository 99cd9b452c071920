Imports System.ComponentModel

Namespace TalviVan
Partial Class frmPreload
    Inherits System.Windows.Forms.Form

    Private WithEvents picAjax As PictureBox
    Private WithEvents lbTextoPreload As Label

    Private Sub InitializeComponent()
        Dim resources As New ComponentModel.ComponentResourceManager(GetType(frmPreload))
        picAjax = New PictureBox()
        lbTextoPreload = New Label()

        CType(picAjax, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()

        ' 
        ' picAjax
        ' 
        picAjax.BackColor = Color.WhiteSmoke
        picAjax.Image = CType(resources.GetObject("picAjax.Image"), Image)
        picAjax.Location = New Point(100, 80)
        picAjax.Name = "picAjax"
        picAjax.Size = New Size(50, 50)
        picAjax.SizeMode = PictureBoxSizeMode.CenterImage
        picAjax.TabIndex = 8
        picAjax.TabStop = False
        ' 
        ' lbTextoPreload
        ' 
        lbTextoPreload.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lbTextoPreload.AutoSize = True
        lbTextoPreload.BackColor = Color.Transparent
        lbTextoPreload.ForeColor = Color.DimGray
        lbTextoPreload.Location = New Point(50, 150)
        lbTextoPreload.Name = "lbTextoPreload"
        lbTextoPreload.Size = New Size(145, 13)
        lbTextoPreload.TabIndex = 9
        lbTextoPreload.Text = "Cargando, por favor espere..."
        ' 
        ' frmPreload
        ' 
        BackColor = Color.WhiteSmoke
        ClientSize = New Size(250, 250)
        Controls.Add(picAjax)
        Controls.Add(lbTextoPreload)
        FormBorderStyle = FormBorderStyle.None
        Name = "frmPreload"
        Opacity = 0.7R
        StartPosition = FormStartPosition.Manual
        TopMost = True
        CType(picAjax, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
End Namespace
