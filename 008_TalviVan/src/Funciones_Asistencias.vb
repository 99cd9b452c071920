' Gives blocking access to asynchronous attendance operations on TCC_FuncionesGenerales_V2. One
' method fetches a terminal's records between two dates. The other deletes one record by id.
Imports System.Data.SqlClient
Imports TalviVan.TCC_FuncionesGenerales_V2

Namespace TalviVan
Public Class Funciones_Asistencias
    Private funcionesGenerales As TCC_FuncionesGenerales_V2
    Private listaAsistencias As IList(Of CTCRegistrosTerminales)

    Public Sub New()
        funcionesGenerales = New TCC_FuncionesGenerales_V2
    End Sub
    ''' <summary>
    ''' Both dates are passed on as strings without parsing or validation.
    ''' </summary>
    Function ObtenerAsistencias_TalviVan(jwtoken As String, idTerminal As Integer, fechaInicio As String, fechaFinal As String) As IList(Of CTCRegistrosTerminales)

        ' Cleared first so a list from an earlier call can never be returned as this call's
        ' result.
        listaAsistencias = Nothing

        Task.Run(Async Function()
            listaAsistencias = Await funcionesGenerales.GetAsistencias(jwtoken, idTerminal, fechaInicio, fechaFinal)
        End Function).Wait()

        Return listaAsistencias
    End Function

    Public Function EliminarAsistencia(jwtoken As String, idAsistencia As Integer) As Boolean

        Dim lcbResultado As Boolean = False

        Task.Run(Async Function()
                     lcbResultado = Await funcionesGenerales.DeleteAsistencias(jwtoken, idAsistencia)
                 End Function).Wait()

        ' Stays False unless DeleteAsistencias returns True.
        Return lcbResultado

    End Function

End Class
End Namespace
