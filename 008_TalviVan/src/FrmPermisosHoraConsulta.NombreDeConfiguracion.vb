Namespace TalviVan
Partial Public Class FrmPermisosHoraConsulta

    ' Grid layout of this form for ConfiguraDgv: the form's own name.
    Private ReadOnly Property NombreConfiguracionDgv As String
        Get
            Return Me.Name
        End Get
    End Property

End Class
End Namespace
