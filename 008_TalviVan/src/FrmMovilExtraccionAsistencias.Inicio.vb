Namespace TalviVan
Partial Public Class FrmMovilExtraccionAsistencias

    ' The cloud library's clients (token and terminals of the client) and attendance requests.
    Private ReadOnly _clientsApi As New LibreriaTC.LibTC.Clientes
    Private ReadOnly _attendanceApi As New LibreriaTC.LibTC.Asistencias

    ''' <summary>
    ''' Loads the employees and terminals, marks the terminals the cloud no longer has and fills the
    ''' terminal grid. intCantidadEmpleadosRegistrados then holds the employee count, or -1 when it
    ''' passes the licensed number of users.
    ''' </summary>
    Public Sub IniciarForma()
        RefrescaDataSet()
        VerificarTerminalesActivasMovil()
        LlenarElGridDeTerminales()
    End Sub

End Class
End Namespace
