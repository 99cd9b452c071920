Namespace TalviVan
Partial Public Class FrmAsistenciasManuales

    ' Caption of the notices: the name of the time-clock system.
    Private ReadOnly Property NombreSistema As String
        Get
            Return ini_Ad.NombreDelSistemaChecador
        End Get
    End Property

    ' Columns of the employee grid (LlenarGrid_Empleados): the employee number the events are
    ' filtered by, and the name, which reads TODOS_LOS_EMPLEADOS on the all-employees row.
    Private Const ColumnaNumeroEmpleado As String = "Numero"
    Private Const ColumnaNombreEmpleado As String = "Nombre(s)"

    ''' <summary>
    ''' Toolbar and capture line for each step: btnAltasManuales opens the capture of the employee
    ''' shown, btnBajasManuales a removal, HistorialEvento shows one employee's events,
    ''' CapturaRegistro follows a change in the captured rows; any other step (the loads) goes back
    ''' to the employee list.
    ''' </summary>
    Public Sub HabilitarMenuEventosManuales(ByVal pAccion As String)
        Select Case pAccion
            Case "btnAltasManuales"
                tsbModificar.Enabled = False
                tsmiAgregar.Enabled = True
                tsbGrabar.Enabled = True
                tsbCancelar.Enabled = True
                DesbloquearLineaDeCaptura(True)
                dtpFechaInicial.Focus()
            Case "btnBajasManuales"
                tsbModificar.Enabled = False
                tsmiBorrar.Enabled = True
                tsbGrabar.Enabled = True
                tsbCancelar.Enabled = True
            Case "HistorialEvento"
                btnBusquedaCodigoF3.Visible = False
                btnBusquedaNombreF4.Visible = False
                btnBusquedaPinF5.Visible = False
                LblBack.Visible = True
                tsbModificar.Enabled = False
                tsbCancelar.Enabled = True
            Case "CapturaRegistro"
                tsbGrabar.Enabled = dgvEventosManualesPorEmpleadoManuales.RowCount > 0
                tsbCancelar.Enabled = True
            Case Else
                dgvEmpleados.Visible = True
                btnBusquedaCodigoF3.Visible = True
                btnBusquedaNombreF4.Visible = True
                btnBusquedaPinF5.Visible = True
                LblBack.Visible = False
                LblBack.Text = String.Empty
                tsbModificar.Enabled = dgvEmpleados.RowCount > 0
                tsbGrabar.Enabled = False
                tsbCancelar.Enabled = False
                DesbloquearLineaDeCaptura(False)
        End Select
    End Sub

End Class
End Namespace
