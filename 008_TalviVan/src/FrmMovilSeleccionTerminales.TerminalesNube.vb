Imports LibreriaTC.Models.TCCloud
Imports LibreriaTC.Models.LibTC
Namespace TalviVan
Partial Public Class FrmMovilSeleccionTerminales
    Inherits System.Windows.Forms.Form

    Private Async Function GetTerminales_Cliente() As Task
        Dim oPeticion As New LibreriaTC.Models.LibTC.PetTerminalesCliente
        Dim oCliente As New LibreriaTC.LibTC.Clientes
        Dim lstConsulta As IEnumerable(Of TCTerminales)
        Dim lst_terminales As New List(Of TCTerminales)

        oPeticion.Token = _tokenCliente
        oPeticion.TipoTerminal = tipoTerminal

        lstConsulta = Await oCliente.GetTerminalesCliente(oPeticion)
        lst_terminales = lstConsulta.ToList

        dt.Clear()
        dt = toDatatable(lst_terminales.ConvertAll(Function(t) CType(t, CTCTerminales))).Copy

        ' A DataTable can belong to only one DataSet, so a copy is added, leaving dt outside ds_API.
        ds_API.Tables.Add(dt.Copy)

        DataGridView_Terminales_Inactivas.DataSource = ds_API.Tables(0)

        Formato_dgvSeleccionTerminales()
        ' Tables(0) above is the new table only if ds_API was empty; removing it keeps that true, and
        ' the grid still holds its table.
        ds_API.Tables.RemoveAt(0)


        ComparacionTerminales_NubeGeneral(False)

    End Function
End Class

End Namespace
