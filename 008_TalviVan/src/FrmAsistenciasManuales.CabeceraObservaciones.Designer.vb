Namespace TalviVan
Partial Class FrmAsistenciasManuales

    Friend WithEvents TxtCabeceraObservaciones As System.Windows.Forms.TextBox

End Class
End Namespace
