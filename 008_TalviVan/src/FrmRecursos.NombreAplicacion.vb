Namespace TalviVan
Partial Public Class FrmRecursos

    ' Caption of this form's notices: the name of the time-clock system.
    Private ReadOnly Property gc_NombreAplicacion As String
        Get
            Return ini_Ad.NombreDelSistemaChecador
        End Get
    End Property

End Class
End Namespace
