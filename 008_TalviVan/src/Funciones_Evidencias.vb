Namespace TalviVan
''' <summary>
''' Evidence (photo and location) of a mobile punch, read from the cloud.
''' </summary>
Public Class Funciones_Evidencias

    ''' <summary>
    ''' The evidence with id pId, or Nothing when the cloud does not return it. Shared, as the
    ''' evidence viewer calls it through a field it never fills.
    ''' </summary>
    Public Shared Function ObtenerEvidencia(ByVal jwtoken As String, ByVal pId As Integer) As C_TCMEvidencia
        Dim funcionesGenerales As New TCC_FuncionesGenerales_V1
        Dim respuesta As C_TCRespuesta = Nothing

        ' Awaited on a pool thread, as Funciones_Empleados does, so the UI thread can block on it.
        Task.Run(Async Function()
                     respuesta = Await funcionesGenerales.GetEvidencia(jwtoken, pId)
                 End Function).Wait()

        If respuesta Is Nothing OrElse respuesta.Respuesta <> 200 Then Return Nothing
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of C_TCMEvidencia)(respuesta.Tipo)
    End Function

End Class
End Namespace
