' Wraps terminal requests made through a TCC_FuncionesGenerales_V2 instance, blocking on each
' asynchronous call and then filtering the list that call leaves in its l_Terminales. The fetch
' functions copy that list into l_terminales and return filtered results. ActualizarTerminal puts
' a terminal in modelo_terminal, copies it into a reusable update model through
' SetModelo_ActualizarTerminal, and sends that model. Because modelo_terminal is shared, it must
' be set before SetModelo_ActualizarTerminal runs. Helpers turn a terminal list into a DataTable
' and fill the time-zone label list.
Imports System.ComponentModel
Imports System.Reflection

Namespace TalviVan
Public Class Funciones_Terminales

#Region "--->> VARIABLES"
    Private funcionesGenerales As New TCC_FuncionesGenerales_V2

    ''' <summary>
    ''' The status a terminal must carry to be returned by the two list functions.
    ''' </summary>
    Private statusEnrolar As String = Api_Resources.statusEnrolar
    Private statusActivo As String = Api_Resources.status & Api_Resources.statusActivo
    Private statusInactivo As String = Api_Resources.status & Api_Resources.statusInactivo
    ''' <summary>
    ''' Holds the terminal last found by ObtenerTerminal or passed to ActualizarTerminal, and
    ''' SetModelo_ActualizarTerminal reads it.
    ''' </summary>
    Dim modelo_terminal As CTCTerminales

    ''' <summary>
    ''' A single instance is reused, so each update overwrites the fields sent by the previous one.
    ''' </summary>
    Private model_actualizar_terminal As CActualizarTerminalViewModel = New CActualizarTerminalViewModel

    Public l_zonasHorarias As New List(Of String)

    ''' <summary>
    ''' Replaced after every successful fetch, so it always reflects the last request.
    ''' </summary>
    Private l_terminales As IList(Of CTCTerminales)
#End Region

#Region "--->> EVENTOS DE RESPUESTAS DEL RESTFUL"

    ''' <summary>
    ''' The service is queried by idCliente, and the client token and statusEnrolar are then matched
    ''' in memory. With no return type declared, the result is Object: a List(Of CTCTerminales), or
    ''' Nothing when the call reports failure. An Integer compared with Nothing is compared with 0,
    ''' so tipoTerminal 0 (the default) skips the type filter, while 2 keeps only type 2.
    ''' </summary>
    Function ObtenerTerminales_TalviVan_IdCliente(jwtoken As String, tokenCliente As String, idCliente As Integer, Optional tipoTerminal As Integer = Nothing)
        Dim res_API As Boolean = False
        ' Wait blocks the caller until the request ends, and res_API stays False unless the call
        ' reports success.
        Task.Run(Async Function()
                     res_API = Await funcionesGenerales.ObtenerTerminales(jwtoken, idCliente, Nothing)
                 End Function).Wait()
        If res_API = True Then
            l_terminales = funcionesGenerales.l_Terminales
            If tipoTerminal > Nothing Then
                Return l_terminales.Where(Function(e) e.TipoTerminal = tipoTerminal And e.TokenCliente = tokenCliente And e.Status = statusEnrolar).ToList()
            End If

            Return l_terminales.Where(Function(e) e.TokenCliente = tokenCliente And e.Status = statusEnrolar).ToList()
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Queries the service by token instead of by id, so only status and the optional type are
    ''' filtered here, with the same rule for tipoTerminal.
    ''' </summary>
    Function ObtenerTerminales_TalviVan_Series_TokenCliente(jwtoken As String, tokenCliente As String, Optional tipoTerminal As Integer = Nothing)
        Dim res_API As Boolean = False
        Task.Run(Async Function()
                     res_API = Await funcionesGenerales.ObtenerTerminales(jwtoken, Nothing, tokenCliente)
                 End Function).Wait()
        If res_API = True Then
            l_terminales = funcionesGenerales.l_Terminales
            If tipoTerminal > Nothing Then
                Return l_terminales.Where(Function(e) e.TipoTerminal = tipoTerminal And e.Status = statusEnrolar).ToList()
            End If

            Return l_terminales.Where(Function(e) e.Status = statusEnrolar).ToList()
        End If

        Return Nothing
    End Function


    ''' <summary>
    ''' Fetches by token and returns the first terminal whose series equals serieTerminal. It
    ''' returns Nothing when the call fails or nothing matches, and it also stores the result in
    ''' modelo_terminal.
    ''' </summary>
    Function ObtenerTerminal(jwtoken As String, tokenCliente As String, idCliente As Integer, Optional serieTerminal As String = "") As CTCTerminales
        Dim res_API As Boolean = False
        modelo_terminal = Nothing
        Task.Run(Async Function()
                     res_API = Await funcionesGenerales.ObtenerTerminales(jwtoken, Nothing, tokenCliente)
                 End Function).Wait()

        If res_API = True Then
            l_terminales = funcionesGenerales.l_Terminales
            modelo_terminal = l_terminales.FirstOrDefault(Function(e) e.SerieTerminal = serieTerminal)
            Return modelo_terminal
        End If

        Return Nothing
    End Function

    Function ActualizarTerminal(jwtoken As String, modeloTerminal As CTCTerminales) As Boolean
        Dim result As Boolean = False
        ' Must come before SetModelo_ActualizarTerminal, which dereferences modelo_terminal. A
        ' Nothing argument therefore throws there.
        modelo_terminal = modeloTerminal

        SetModelo_ActualizarTerminal()

        Task.Run(Async Function()
                     result = Await funcionesGenerales.ModificarTerminal(jwtoken, model_actualizar_terminal)
                 End Function).Wait()
        Return result
    End Function

    ''' <summary>
    ''' Copies every terminal field into the update model and adds a local-time modification stamp,
    ''' taking the last user from the session user's idTipoUsuario.
    ''' </summary>
    Sub SetModelo_ActualizarTerminal()
        With model_actualizar_terminal
            .id = modelo_terminal.Id
            .serieTerminal = modelo_terminal.SerieTerminal
            .deviceName = modelo_terminal.DeviceName
            .aliasName = modelo_terminal.AliasName
            .deptId = modelo_terminal.DeptId
            .iplocal = modelo_terminal.Iplocal
            .modelo = modelo_terminal.Modelo
            .numeroTerminal = modelo_terminal.NumeroTerminal
            .clienteId = modelo_terminal.ClienteId
            .tokenCliente = modelo_terminal.TokenCliente
            .status = modelo_terminal.Status
            .fechainactivacion = modelo_terminal.Fechainactivacion
            .fechareactivacion = modelo_terminal.Fechareactivacion
            .idUsuarioUltimo = Api_Resources.model_Usuario_Seg.idTipoUsuario
            .fechaUltimaModificacion = System.DateTime.Now
            .tipoTerminal = modelo_terminal.TipoTerminal
            .gmTimeZone = modelo_terminal.GMTimeZone
            .horarioVerano = modelo_terminal.HorarioVerano
        End With
    End Sub

#End Region

#Region "--->> FUNCIONES GENERALES"

    ''' <summary>
    ''' Builds one column per public instance property, named after the property. Each row's values
    ''' are read in the same property order, so values(i) lines up with column i. An empty list
    ''' yields a table with columns and no rows.
    ''' </summary>
    Function toDatatable(list As List(Of CTCTerminales)) As DataTable
        Dim dt As DataTable = New DataTable(GetType(CTCTerminales).Name)
        Dim Props As PropertyInfo() = GetType(CTCTerminales).GetProperties(BindingFlags.Public Or BindingFlags.Instance)
        Dim prop As PropertyInfo
        For Each prop In Props
            Dim ColType = prop.PropertyType
            ' DataTable columns cannot use Nullable types, so a property typed Integer? becomes an
            ' Integer column.
            If (ColType.IsGenericType AndAlso ColType.GetGenericTypeDefinition().Equals(GetType(Nullable(Of )))) Then
                ColType = (New NullableConverter(ColType)).UnderlyingType
            End If
            dt.Columns.Add(prop.Name, ColType)
        Next

        For Each item In list
            Dim values(Props.Length - 1) As Object
            For i As Integer = 0 To Props.Length - 1
                values(i) = Props(i).GetValue(item, Nothing)
            Next
            dt.Rows.Add(values)
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Appends 25 labels without clearing the list first, so each extra call adds them again. "GMT
    ''' -06:00", "GMT -05:00" and "GMT -04:00" each appear twice.
    ''' </summary>
    Sub CargarLista_ZonasHorarias()

        Dim GMT = "GMT -06:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -05:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -04:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -03:30"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT +01:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT +02:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT +03:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT +04:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT +06:30"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT +07:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT +08:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT +09:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT +10:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT +11:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -04:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -04:30"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -05:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -06:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -07:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -08:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -09:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -10:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -11:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -12:00"
        l_zonasHorarias.Add(GMT)

        GMT = "GMT -13:00"
        l_zonasHorarias.Add(GMT)
        Exit Sub

    End Sub

#End Region

#Region "--->> CLASES AUXILIARES"

    ''' <summary>
    ''' Nested holder pairing a position with a terminal's description and series.
    ''' </summary>
    Public Class ListaTerminales

        Public Property index As Integer

        Public Property descripcionTerminal As String

        Public Property serieTerminal As String

    End Class
#End Region

End Class
End Namespace
