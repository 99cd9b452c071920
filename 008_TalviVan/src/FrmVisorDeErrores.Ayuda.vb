Namespace TalviVan
Partial Public Class FrmVisorDeErrores

    ' Help of the error viewer: the folder of the session's user name and the viewer's file.
    Private ReadOnly Property cUsu_actual As String
        Get
            Return FrmPrincipal.tsslNombreUsuario.Text
        End Get
    End Property
    Private Const lFORMA_VISOR_ERRORES As String = "VisorDeErrores.pdf"

End Class
End Namespace
