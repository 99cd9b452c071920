Namespace TalviVan
''' <summary>
''' Request of the attendance evidence of a terminal between two dates: the name the mobile
''' extraction uses for LibreriaTC's TerminalFechasViewModel.
''' </summary>
Public Class AsistenciasEvidenciasViewModel
    Inherits LibreriaTC.ViewModels.Asistencias.TerminalFechasViewModel
End Class
End Namespace
