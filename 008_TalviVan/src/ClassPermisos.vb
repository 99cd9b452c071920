' Permission or leave request for one employee. Its start and end are each split into separate
' date and time strings, and it also records an incidence type and a reason.
Imports Newtonsoft.Json

Namespace TalviVan
Public Class ClassPermisos

#Region "Constructores"

    ''' <summary>
    ''' All seven fields get starting values from LabelTextLookup.GetText, one call per field with
    ''' distinct arguments. Nothing here checks that the end date and time come after the start.
    ''' </summary>
    Public Sub New()
        CodigoEmpleado = LabelTextLookup.GetText(757486577, 1493567183, 474516577)
        FechaInicial = LabelTextLookup.GetText(1770347137, 1493567207, 474516581)
        HoraInicial = LabelTextLookup.GetText(2087675244, 1493567229, 474516587)
        FechaFinal = LabelTextLookup.GetText(243678029, 1493567113, 474516585)
        HoraFinal = LabelTextLookup.GetText(1156207524, 1493567131, 474516591)
        Incidencia = LabelTextLookup.GetText(1021433708, 1493567159, 474516585)
        Motivo = LabelTextLookup.GetText(598136275, 1493567163, 474516593)
    End Sub

#End Region

#Region "Propiedades"
    Public Property CodigoEmpleado() As String

    Public Property FechaInicial() As String

    Public Property HoraInicial() As String

    Public Property FechaFinal() As String

    Public Property HoraFinal() As String

    Public Property Incidencia() As String

    Public Property Motivo() As String

#End Region

End Class
End Namespace
