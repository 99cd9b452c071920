Namespace TalviVan
''' <summary>
''' Notice of the days left on the cloud licence (FrmPrincipal.ShowLicenseDaysAlert writes them in
''' lblDias, 30 or fewer). It only informs: Aceptar closes it and start-up goes on.
''' </summary>
Public Class FrmAlertaLicencia

End Class
End Namespace
