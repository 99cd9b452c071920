' Turns asynchronous calls on a TCC_FuncionesGenerales_V2 instance into blocking calls that read
' or update an AccMovilDto. Reading loads the client's list and picks the entry for one serie.
' Updating sends the given model. Both methods block the caller until the awaited call finishes.
Imports System.Data.SqlClient
Imports TalviVan.TCC_FuncionesGenerales_V2

Namespace TalviVan
Public Class Funciones_AccMovil
    Private funcionesGenerales As TCC_FuncionesGenerales_V2
    Private accMovil As AccMovilDto
    Private listaAccMovil As IList(Of AccMovilDto)

    Public Sub New()
        funcionesGenerales = New TCC_FuncionesGenerales_V2
    End Sub

    Function ObtenerAccMovil_TalviVan(jwtoken As String, idCliente As Integer, idSerie As Integer) As AccMovilDto

        Dim lcbResultado As Boolean = False

        ' Runs the async call on a thread-pool thread and waits on it, so any failure surfaces
        ' here as an AggregateException.
        Task.Run(Async Function()
             lcbResultado = Await funcionesGenerales.ObtenerAccMovil(jwtoken, idCliente)
         End Function).Wait()

        If lcbResultado Then
            ' Reads the list that ObtenerAccMovil filled on the shared instance; this is only done
            ' after it reports success.
            listaAccMovil = funcionesGenerales.l_AccMovil
            ' Yields Nothing when no entry has the requested serieId.
            accMovil = listaAccMovil.FirstOrDefault(Function(e) e.serieId = idSerie)

        Else
            accMovil = Nothing
        End If

        Return accMovil
    End Function

    Function ActualizarAccMovil(jwtoken As String, modeloAccMovil As AccMovilDto) As Boolean

        Dim lcbResultado As Boolean = False
        accMovil = modeloAccMovil
        Task.Run(Async Function()
            lcbResultado = Await funcionesGenerales.ModificarAccMovil(jwtoken, accMovil)
        End Function).Wait()

        Return lcbResultado
    End Function

End Class
End Namespace
