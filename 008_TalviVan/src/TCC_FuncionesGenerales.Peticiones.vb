' Wraps remote requests for a client: each method builds an endpoint with the TCC_Rutas instance,
' hands it to the connection object and awaits the result. GetTokenCliente stores a token in
' tokenCliente, and the user, mobile-access and employee methods build their routes from that
' field, so it must run before them. GetTerminalesCliente and GetClientes keep their results as
' lists in Terminales and Clientes, while the other methods return the connection's result
' directly.
Imports TalviVan.LibreriaTC
Imports LibreriaTC.Models
Imports LibreriaTC.Models.TCAccMovil

Namespace TalviVan
Partial Public Class TCC_FuncionesGenerales
    Private TCC_Conexion As LibreriaTC.Comunicaciones.TCC_Conexion

    Private _Rutas As TCC_Rutas

    ''' <summary>
    ''' Creates the route builder and the connection once per instance, and every request method
    ''' relies on both.
    ''' </summary>
    Sub New()

        Me._Rutas = New TCC_Rutas
        Me.TCC_Conexion = New LibreriaTC.Comunicaciones.TCC_Conexion
    End Sub


    ''' <summary>
    ''' Until this completes, tokenCliente holds whatever value it had before, and the token-based
    ''' routes are built from that value.
    ''' </summary>
    Public Async Function GetTokenCliente() As Task
        Me.tokenCliente = Await Me.TCC_Conexion.GetTokenCliente(Me._Rutas.GetTokenCliente())
    End Function

    Public Async Function GetTerminalesCliente() As Task
        Dim TCTerminales As IEnumerable(Of TCCloud.TCTerminales) = Await Me.TCC_Conexion.GetTerminalesCliente(Me._Rutas.GetTerminalesCliente())
        ' ToList copies the returned sequence into a new list, so Terminales can be read
        ' repeatedly without enumerating the sequence again.
        Me.Terminales = TCTerminales.ToList
    End Function

    Public Async Function GetClientes() As Task
        Dim TCClientes As IEnumerable(Of TCCloud.TCClientes) = Await Me.TCC_Conexion.GetClientes(Me._Rutas.GetClientes())
        Me.Clientes = TCClientes.ToList
    End Function

    Public Async Function GetTerminal(_Nombre As String, _Modo As Integer) As Task(Of TCCloud.TCTerminales)

        ' Name and mode are written onto the GetTerminal object held by Rutas, and the whole
        ' object is then passed to the connection. The values stay set after the call.
        Me.Rutas.GetTerminal.Nombre = _Nombre
        Me.Rutas.GetTerminal.Modo = _Modo

        Return Await Me.TCC_Conexion.GetTerminal(Me.Rutas.GetTerminal)
    End Function
    Public Async Function GetTerminalToken(_Nombre As String, _Modo As Integer) As Task(Of String)

        ' The setup matches GetTerminal, but the connection is asked only for the terminal's token
        ' string.
        Me.Rutas.GetTerminal.Nombre = _Nombre
        Me.Rutas.GetTerminal.Modo = _Modo

        Return Await Me.TCC_Conexion.GetTerminalToken(Me.Rutas.GetTerminal)
    End Function

    Public Async Function Login(_User As AppLogin) As Task(Of AuthUsuario)
        ' The login model is passed to the route builder rather than sent alongside the route.
        Return Await Me.TCC_Conexion.Login(Me._Rutas.GetLogin(_User))
    End Function
    Public Async Function RegistrarUsuario(_user As AppLogin, _numEmpresa As Integer) As Task(Of Integer)
        ' The company number goes into the route, and the user model is sent as a separate
        ' argument.
        Return Await TCC_Conexion.RegistrarUsuario(Me._Rutas.TCC_RegistrarUsuario(_numEmpresa), _user)
    End Function
    Public Async Function AcInUsuario(_user As AppLogin, _numEmpresa As Integer) As Task(Of Integer)
        Return Await TCC_Conexion.AcInUsuario(Me._Rutas.TCC_AcInUsuario(_numEmpresa), _user)
    End Function
#Region "ModelUsuarios"

    Public Async Function GetUsuarios(Optional _estatus As Boolean = True) As Task(Of TCCloud.TCRespuesta)
        Return Await Me.TCC_Conexion.GetUsuarios(Me._Rutas.GetUsuarios(tokenCliente), _estatus)
    End Function

    Public Async Function PutUsuario(_modelUsuarios As LibreriaTC.ViewModels.UsuarioViewModel) As Task(Of TCCloud.TCRespuesta)
        Return Await TCC_Conexion.PutUsuarios(Me._Rutas.PutUsuario(tokenCliente), _modelUsuarios)
    End Function

#End Region

#Region "ModelAccMovil"

    Public Async Function GetAccMoviles(_estatus As Boolean) As Task(Of TCCloud.TCRespuesta)
        Return Await Me.TCC_Conexion.GetAccMoviles(Me._Rutas.GetAccMovil(tokenCliente), _estatus)
    End Function

    Public Async Function PutAccMovil(_modelAccMovil As TCMAccMovil) As Task(Of TCCloud.TCRespuesta)
        Return Await Me.TCC_Conexion.PutAccMovil(Me._Rutas.PutAccMovil(tokenCliente), _modelAccMovil)
    End Function

#End Region

#Region "ModelEmpleados"

    ''' <summary>
    ''' _paginacion selects the page and _limitePagina sets its size (10 by default), and both are
    ''' passed on unchanged with the status filter.
    ''' </summary>
    Public Async Function GetEmpleados(_paginacion As Integer, Optional _limitePagina As Integer = 10, Optional _estatus As Boolean = True) As Task(Of TCCloud.TCRespuesta)
        Return Await Me.TCC_Conexion.GetEmpleados(Me._Rutas.GetEmpleados(tokenCliente), _paginacion, _limitePagina, _estatus)
    End Function

    Public Async Function PostEmpleado(_modeloEmpleados As TCCloud.TCEmpleados) As Task(Of TCCloud.TCRespuesta)
        Return Await Me.TCC_Conexion.PostEmpleado(Me._Rutas.PostEmpleado(tokenCliente), _modeloEmpleados)
    End Function

    Public Async Function PutEmpleado(_modeloEmpleados As TCCloud.TCEmpleados) As Task(Of TCCloud.TCRespuesta)
        Return Await Me.TCC_Conexion.PutEmpleado(Me._Rutas.PutEmpleado(tokenCliente), _modeloEmpleados)
    End Function

#End Region


End Class
End Namespace
