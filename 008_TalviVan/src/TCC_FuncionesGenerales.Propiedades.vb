Namespace TalviVan
Partial Public Class TCC_FuncionesGenerales

    ''' <summary>
    ''' The routes of this instance.
    ''' </summary>
    Public ReadOnly Property Rutas As TCC_Rutas
        Get
            Return _Rutas
        End Get
    End Property

    ''' <summary>
    ''' The client's terminals and the clients as last read by GetTerminalesCliente and
    ''' GetClientes.
    ''' </summary>
    Public Terminales As New List(Of LibreriaTC.Models.TCCloud.TCTerminales)
    Public Clientes As New List(Of LibreriaTC.Models.TCCloud.TCClientes)

End Class
End Namespace
