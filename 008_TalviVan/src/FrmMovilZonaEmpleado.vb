' Lists the client's active employees in one grid and, for an employee whose mobile access detail
' has GPS enabled, shows the GPS zones that apply to them in a second grid. Load fills the
' employee grid and shows zones for the first row. Clicking an employee reloads or clears the
' zones. Toolbar buttons open FrmMovilZona to add or edit a zone, or delete one through the
' location service. Every service call passes the shared jwtoken.
Imports TalviVan.modVariables
Imports TalviVan.modVariables.Api_Resources

Namespace TalviVan
Public Class FrmMovilZonaEmpleado
    Private idCliente = Api_Resources.model_Cliente_Dto.id
    Private idTCSerie = Api_Resources.model_TCSerie_Dto.id

    ''' <summary>
    ''' Sent as the status filter to ObtenerEmpleados and as the first argument to
    ''' FrmMovilZona.iniciarFormulario.
    ''' </summary>
    Dim Activo As Integer = 1

    Dim func_empleados As New Funciones_Empleados
    Dim func_DetAccMovil As New Funciones_DetAccMovil
    Private func_Ubicacion As New Funciones_UbicaGPS
    Private model_lista_Ubicacion As New List(Of UbicaGPSDto)

    Private Sub FrmMovilZonaEmpleado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarEmpleados()
    End Sub

    Private Sub CargarEmpleados()
        Dim dt As DataTable = func_empleados.ObtenerEmpleados(jwtoken, idCliente, Activo)

        dgvEmpleadosNUBE.DataSource = dt


        modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvEmpleadosNUBE, NameOf(FrmMovilZonaEmpleado))

        ' Only the first row is checked at load, so the zone grid has content before any click.
        Dim IdEmpleado = dgvEmpleadosNUBE.Rows(0).Cells("Id").Value

        If IdEmpleado > 0 Then
            Dim DetAccMovil As DetAccMovilDto = func_DetAccMovil.ObtenerDetAccMovilEmpleado_TalviVan(jwtoken, CInt(IdEmpleado))
            If DetAccMovil.UbiGPS Then
                CargarZonaEmpresarialEmpleado(CInt(IdEmpleado))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Every caller passes an employee Id here, not a DetAccMovilDto, and it is compared against
    ''' each zone's IdDetAccMovil.
    ''' </summary>
    Private Sub CargarZonaEmpresarialEmpleado(DetAccMovil As Integer)
        ' Fetches all locations for the series (third argument 0) and narrows them locally below.
        model_lista_Ubicacion = func_Ubicacion.ObtenerUbicacionGPS(jwtoken, model_TCSerie_Dto.id, 0)

        Dim lista_ubicacionesDEL_Empleado As New List(Of UbicaGPSDto)

        If Not IsNothing(model_lista_Ubicacion) Then
            For Each ubicacion In model_lista_Ubicacion
                ' Keeps Ok zones that have IdDetAccMovil 0, which pass for any employee, plus
                ' those matching this Id. For employee 7, zones tagged 0 and 7 are kept and one
                ' tagged 9 is dropped.
                If ubicacion.Status = Status.Ok And (ubicacion.IdDetAccMovil = 0 Or ubicacion.IdDetAccMovil = DetAccMovil) Then
                    lista_ubicacionesDEL_Empleado.Add(ubicacion)
                End If
            Next
        End If

        dgvZonaEmpresarial.DataSource = lista_ubicacionesDEL_Empleado

        modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvZonaEmpresarial, NameOf(FrmMovilZonaEmpleado))
    End Sub

    Private Sub tsbAgregar_Click(sender As Object, e As EventArgs) Handles tsbAgregar.Click
        Dim IdEmpleado = dgvEmpleadosNUBE.CurrentRow.Cells("Id").Value

        Dim frmAgregar As New FrmMovilZona
        frmAgregar.iniciarFormulario(Activo, IdEmpleado)

        frmAgregar.ShowDialog()


    End Sub

    Private Sub dgvEmpleadosNUBE_CellClick1(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEmpleadosNUBE.CellClick
        Dim IdEmpleado = dgvEmpleadosNUBE.CurrentRow.Cells("Id").Value
        Dim DetAccMovil As DetAccMovilDto = func_DetAccMovil.ObtenerDetAccMovilEmpleado_TalviVan(jwtoken, CInt(IdEmpleado))
        If DetAccMovil.UbiGPS Then
            CargarZonaEmpresarialEmpleado(CInt(IdEmpleado))
        Else
            ' Clears the grid so the previous employee's zones don't stay on screen.
            dgvZonaEmpresarial.DataSource = Nothing
        End If
    End Sub

    Private Sub tsbModificar_Click(sender As Object, e As EventArgs) Handles tsbModificar.Click
        If Not IsNothing(dgvZonaEmpresarial.CurrentCell) Then
            Dim Id = dgvZonaEmpresarial.CurrentRow.Cells("Id").Value


            Dim frmModificar As New FrmMovilZona

            ' A positive Id marks an existing zone, so the form is also started with that zone's
            ' IdDetAccMovil. Otherwise only the row's model is loaded for editing.
            If Id > 0 Then
                frmModificar.iniciarFormulario(Activo, dgvZonaEmpresarial.CurrentRow.Cells("IdDetAccMovil").Value)
                frmModificar.modelo_UbiGPS = dgvZonaEmpresarial.CurrentRow.DataBoundItem
                frmModificar.EditarFormulario()
                frmModificar.ShowDialog()
            Else
                frmModificar.modelo_UbiGPS = dgvZonaEmpresarial.CurrentRow.DataBoundItem
                frmModificar.EditarFormulario()
                frmModificar.ShowDialog()
            End If

            ' Refetches the zones after the dialog closes, whatever the user did in it.
            CargarZonaEmpresarialEmpleado(dgvEmpleadosNUBE.CurrentRow.Cells("Id").Value)
        End If

    End Sub

    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click
        ' AndAlso keeps CurrentRow from being read when no cell is selected. Only rows with a
        ' positive Id can be deleted.
        If Not IsNothing(dgvZonaEmpresarial.CurrentCell) AndAlso dgvZonaEmpresarial.CurrentRow.Cells("Id").Value > 0 Then

            If func_Ubicacion.EliminarUbicacionGPS(jwtoken, CInt(dgvZonaEmpresarial.CurrentRow.Cells("Id").Value)) Then
                ' Reloading the employees resets the zone grid to the first employee rather than
                ' the one that was selected.
                CargarEmpleados()
            Else
                MessageBox.Show("Algo salio mal intente más tarde.", "NUBE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            MessageBox.Show("Seleccione el registro que desea Eliminar.", "Eliminar registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
End Class
End Namespace
