Namespace TalviVan
Partial Public Class FrmComedor

    ' The user and company of the session, as held in gl_Ad.
    Private ReadOnly Property idUsuario As String
        Get
            Return gl_Ad.idUsuario
        End Get
    End Property

    Private ReadOnly Property IdEmpresaRegistradaSeleccionada As Integer
        Get
            Return gl_Ad.IdEmpresaRegistradaSeleccionada
        End Get
    End Property

    ' The user name of the session, as the main form's status bar shows it.
    Private ReadOnly Property ClaveUsuario As String
        Get
            Return FrmPrincipal.tsslNombreUsuario.Text
        End Get
    End Property

End Class
End Namespace
