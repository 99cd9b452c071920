' Lists GPS locations with the enterprise status and no IdDetAccMovil link, fetched through
' Funciones_UbicaGPS using the stored token and series id. Add and modify open FrmMovilZona
' modally, delete calls the removal service, and each of these then reloads the grid through
' RefrescarData.
Namespace TalviVan
Public Class FrmMovilZonaEmpresa
    Private lst_ubicaGPS_data As New List(Of UbicaGPSDto)
    Private movil_fnc As New Funciones_UbicaGPS
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmMovilZonaEmpresa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefrescarData()
    End Sub

    Public Sub RefrescarData()
        lst_ubicaGPS_data = movil_fnc.ObtenerUbicacionGPS(Api_Resources.jwtoken, Api_Resources.model_TCSerie_Dto.id, 0)
        Dim lstZonaEmpresarial As New List(Of UbicaGPSDto)()
        ' When the service returns Nothing, the grid keeps its previous rows.
        If lst_ubicaGPS_data IsNot Nothing Then
            For Each _ubicaGPS_dto In lst_ubicaGPS_data
                ' A row with IdDetAccMovil 5 is skipped even if its status matches.
                If _ubicaGPS_dto.Status = StatusEmpresarial And _ubicaGPS_dto.IdDetAccMovil = 0 Then
                    lstZonaEmpresarial.Add(_ubicaGPS_dto)
                End If
            Next

            dgvZonaEmpresarial.DataSource = lstZonaEmpresarial
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvZonaEmpresarial, "ZonaEmpresarial")
        End If
    End Sub

    Private Sub tsbAgregar_Click(sender As Object, e As EventArgs) Handles tsbAgregar.Click
        Dim _frmZona As New FrmMovilZona()
        _frmZona.ShowDialog()
        _frmZona.Dispose()
        RefrescarData()
    End Sub

    Private Sub tsbModificar_Click(sender As Object, e As EventArgs) Handles tsbModificar.Click

        ' With no current cell, such as on an empty grid, nothing opens.
        If dgvZonaEmpresarial.CurrentCell IsNot Nothing Then
            Dim _frmZona As New FrmMovilZona() With {
                .modelo_UbiGPS = DirectCast(dgvZonaEmpresarial.CurrentRow.DataBoundItem, UbicaGPSDto)
            }
            _frmZona.EditarFormulario()
            _frmZona.ShowDialog()
            _frmZona.Dispose()
            RefrescarData()
        End If
    End Sub

    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click

        If dgvZonaEmpresarial.CurrentCell IsNot Nothing Then
            ' The Id is read from the column named after UbicaGPSDto.Id, so renaming that column
            ' breaks deletion.
            If movil_fnc.EliminarUbicacionGPS(Api_Resources.jwtoken, CInt(dgvZonaEmpresarial.CurrentRow.Cells(NameOf(UbicaGPSDto.Id)).Value)) Then

                RefrescarData()
            Else
                MessageBox.Show("No se pudo borrar", "Eliminar", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub


End Class
End Namespace
