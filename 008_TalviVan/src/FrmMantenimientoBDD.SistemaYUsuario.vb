Namespace TalviVan
Partial Public Class FrmMantenimientoBDD

    ' Caption of this form's notices: the name of the time-clock system.
    Private ReadOnly Property gl_NombreDelSistema As String
        Get
            Return ini_Ad.NombreDelSistemaChecador
        End Get
    End Property

    ''' <summary>
    ''' The user of the session, whose name tags the deletion batch.
    ''' </summary>
    Private NotInheritable Class gl_UsuarioConectado
        Public Shared ReadOnly Property Username As String
            Get
                Return FrmPrincipal.tsslNombreUsuario.Text
            End Get
        End Property
    End Class

End Class
End Namespace
