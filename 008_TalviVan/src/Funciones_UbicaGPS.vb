' Wraps GPS location create, read, delete and update calls from TCC_FuncionesGenerales_V2 as
' blocking methods: each runs the async call inside Task.Run and waits, so callers get a plain
' result. Reads depend on the helper's l_UbiGPS collection, which is read only after ObtenerUbiGps
' returns True.
Imports Newtonsoft.Json
Imports System.Net.Http

Namespace TalviVan
    Public Class Funciones_UbicaGPS

        ' variables 
        Dim funcionesGenerales As TCC_FuncionesGenerales_V2
        Dim ubicacionGPS As UbicaGPSDto
        Dim listaUbicacionesGPS As IList(Of UbicaGPSDto)

        Public Sub New()
            funcionesGenerales = New TCC_FuncionesGenerales_V2
        End Sub

        Public Function RegistrarUbicacionGPS(jwtoken As String, modeloGPS As UbicaGPSDto) As UbicaGPSDto
            Dim resultado As New UbicaGPSDto

            ' Wait blocks until the lambda has assigned resultado; an exception from PostUbicaGPS
            ' reaches the caller wrapped in an AggregateException.
            Task.Run(Async Function()
                         resultado = Await funcionesGenerales.PostUbicaGPS(jwtoken, modeloGPS)
                     End Function).Wait

            Return resultado


        End Function

        ''' <summary>
        ''' Return type varies: with idDetAccMovil above 0 it returns the first UbicaGPSDto (or
        ''' Nothing if the list is empty), with the default 0 the whole list, and Nothing when the
        ''' call reports False.
        ''' </summary>
        Public Function ObtenerUbicacionGPS(jwtoken As String, idTCSerie As Integer, Optional idDetAccMovil As Integer = 0) As Object
            Dim bandera As Boolean

            Task.Run(Async Function()
                         bandera = Await funcionesGenerales.ObtenerUbiGps(jwtoken, idTCSerie, idDetAccMovil)
                     End Function).Wait

            If bandera Then
                If idDetAccMovil > 0 Then

                    ubicacionGPS = funcionesGenerales.l_UbiGPS.FirstOrDefault
                    Return ubicacionGPS
                Else
                    listaUbicacionesGPS = funcionesGenerales.l_UbiGPS
                    Return listaUbicacionesGPS
                End If

            End If

            Return Nothing


        End Function


        Public Function EliminarUbicacionGPS(jwtoken As String, idUbiGPS As Integer) As Boolean
            Dim bandera As Boolean

            Task.Run(Async Function()
                         bandera = Await funcionesGenerales.DeleteUbiGps(jwtoken, idUbiGPS)
                     End Function).Wait

            Return bandera


        End Function

        Public Function ModificarUbicacionGPS(jwtoken As String, modeloGPS As UbicaGPSDto) As Boolean

            Dim bandera As Boolean

            Task.Run(Async Function()
                         bandera = Await funcionesGenerales.UpdateUbiGPS(jwtoken, modeloGPS)
                     End Function).Wait

            Return bandera
        End Function


    End Class
End Namespace
