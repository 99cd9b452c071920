Imports System.Data.SqlClient
Namespace TalviVan
Partial Public Class FrmNubeSeleccionTerminales

    Private Async Function ComparacionTerminales_NubeGeneral(ByVal vAgregrarFila_Activo As Boolean) As Task
        Dim objAuto As New LibreriaTC.Models.LibTC.PetTerminalesCliente
        Dim objDataClientes As New LibreriaTC.LibTC.Clientes
        Dim ListTerminales As IEnumerable(Of LibreriaTC.Models.TCCloud.TCTerminales)
        Dim ListTerminalesCliente As List(Of LibreriaTC.Models.TCCloud.TCTerminales) = New List(Of LibreriaTC.Models.TCCloud.TCTerminales)

        'PETICION TERMINALES CLIENTE
        objAuto.Token = strTokenCliente
        ' Only this request sends TipoTerminal.
        objAuto.TipoTerminal = strTipoTerminal

        'PETICION DE LA LIBRERIA
        ListTerminales =
            Await objDataClientes.GetTerminalesCliente(objAuto)

        ListTerminalesCliente = ListTerminales.ToList()

        dtTerminales_Cliente.Clear()

        dtTerminales_Cliente = toDatatable(ListTerminalesCliente).Copy

        ' A copy is added so the field's table stays out of the DataSet and the set owns an
        ' independent one.
        TDSResultado.Tables.Add(dtTerminales_Cliente.Copy)

        Me.DataGridView_Terminales_Inactivas.DataSource = TDSResultado.Tables(0)
        Formato_dgvSeleccionTerminales()
        ' The grid keeps the table it was bound to after removal, and emptying the set keeps the
        ' next added table at index 0.
        TDSResultado.Tables.RemoveAt(0)

        ComparacionTerminales_NubeGeneral(False)
    End Function
End Class
End Namespace
