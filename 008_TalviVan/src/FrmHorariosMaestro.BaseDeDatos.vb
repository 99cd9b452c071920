Namespace TalviVan
Partial Public Class FrmHorariosMaestro

    ' Database that holds HorariosMaestros: the time-clock database of the installation.
    Private ReadOnly Property NOM_BD_INTERFAZ As String
        Get
            Return ini_Ad.BaseDatosInstanciaTalviVan
        End Get
    End Property

End Class
End Namespace
