' Client record holding identifiers, tax and business names, status, registration and activation
' dates, a parent client id and its series.
Imports Newtonsoft.Json

Namespace TalviVan
Public Class ClienteDto


    Public Sub New()

    End Sub
    Public Property id As Integer

    Public Property tokenCliente As String

    Public Property tipoId As Integer

    Public Property rfc As String

    Public Property razonSocial As String

    Public Property nombreComercial As String

    Public Property fechaRegistro As Date

    Public Property status As String

    Public Property fechaUltimaActivacion As Date

    Public Property clientePadreId As Integer

    ''' <summary>
    ''' The constructor does not initialize this list, so it stays Nothing until assigned. Check for
    ''' Nothing before iterating.
    ''' </summary>
    Public Property seriesDto As List(Of TCSerieDto)


End Class

End Namespace
