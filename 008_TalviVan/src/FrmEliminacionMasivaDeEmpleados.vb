' Soft-deletes employees in bulk from a grid the caller fills through IniciaForma, which must run
' before the form is shown. The user selects rows, confirms twice, and EliminacionExitosa sends
' one SQL batch per selected row that sets esinactivo=1. Each batch runs in its own transaction.
' The count of processed rows stays in the public intCantidadEliminaciones field for the caller to
' read after the form closes.
Namespace TalviVan
Public Class FrmEliminacionMasivaDeEmpleados
    Dim esquema As String = String.Empty
    Dim _dvDataView As DataView
    Dim _dsDataSet As DataSet
    ''' <summary>
    ''' Seats still free under the license. IniciaForma fills it, and only the label shows it.
    ''' </summary>
    Dim _dtDatos As New DataTable
    Dim intCantidadEmpAllowed As Integer = 0
    Public intCantidadEliminaciones As Integer = 0

#Region "Constructor"
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub
#End Region

#Region "Metodos"
    Public Sub IniciaForma(ByVal dsHuellas As DataTable, ByVal ObtenerFiltroEmpleados As String, ByVal x As String, ByVal RowState As DataViewRowState,
                           ByVal pCantidadEmpActivosTempo As Integer)
        Try
            ' Anclar el grid
            _dvDataView = New DataView(dsHuellas)
            dgvEliminarEmpleados.DataSource = _dvDataView
            dgvEliminarEmpleados.RowTemplate.Height = 18

            ' Example: with a license for 50 users and 42 active employees, the label shows 8. A
            ' negative result is shown as it is.
            intCantidadEmpAllowed = CInt(ini_Ad.LicNoUsuarios) - pCantidadEmpActivosTempo
            lblCantidadEmpleadosLicencia.Text = intCantidadEmpAllowed.ToString()
            tsslNumeroDeRegistros.Text = dgvEliminarEmpleados.RowCount

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, Me.Name + "-Métodos.IniciaForma.")
        End Try
    End Sub

    Public Function EliminacionExitosa() As Boolean
        EliminacionExitosa = False
        intCantidadEliminaciones = 0

        ' Sets the shared global connection string before Ejecutar_Afectacion runs the batches,
        ' pointing it at the TalviVan instance database.
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        Try
            Dim dgvRow As DataGridViewRow
            ' Only the highlighted rows are processed. The checkbox column is not used for this.
            For Each dgvRow In dgvEliminarEmpleados.SelectedRows
                Dim strCommand As String = String.Empty

                strCommand += " BEGIN TRY"
                strCommand += "    Begin Tran"
                ' Doubling single quotes keeps the id inside the SQL literal. For example, O'Neil
                ' becomes O''Neil. The text in CondicionIdEmpleado is placed directly before "='".
                strCommand += "         Update " + EsquemaTablas + "empleados " + "set  esinactivo=1 " + CondicionIdEmpleado + "='" & Replace(Convert.ToString(dgvEliminarEmpleados.Item(ColumnaIdEmpleado, dgvRow.Index).Value), "'", "''")
                strCommand += "'"
                ' When the flag equals 1, a second table is updated by matching the national
                ' identification number column, in the same transaction.
                If gl_Ad.PerteneceANorrivo = 1 Then
                    strCommand += "         Update " + EsquemaTablas + "Norrivo_EmpleadosAign " + "set  esinactivo=1 where CedulaDeIdentificacionNacional='" & Replace(Convert.ToString(dgvEliminarEmpleados.Item(ColumnaCedula, dgvRow.Index).Value), "'", "''")
                    strCommand += "'"
                End If

                ' The T-SQL TRY/CATCH either commits both updates together or rolls them back
                ' together in the CATCH block.
                strCommand += "         Commit Tran"
                strCommand += " End Try "
                strCommand += " Begin Catch "
                strCommand += "         If @@TRANCOUNT>0         Rollback Tran"
                strCommand += " End Catch "

                Ejecutar_Afectacion(strCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, Me.Name + gl_ExceptionDatos, True)
                ' The counter goes up once for each batch sent.
                intCantidadEliminaciones += 1
            Next
            ' If no rows are selected, the result is False and Eliminar shows the "no employees"
            ' message.
            If intCantidadEliminaciones > 0 Then
                EliminacionExitosa = True
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, Me.Name + "-Metodos.EliminacionExitosa.")
        End Try
    End Function

    Sub Eliminar()
        Try
            Dim intValor As Integer
            ' If there is no current row, this line throws. The Catch below then reports the
            ' error, and nothing is deleted.
            intValor = CInt(dgvEliminarEmpleados.Item(gc_Seleccionado, dgvEliminarEmpleados.CurrentRow.Index).Value)
            ' Both confirmations default to No (DefaultButton2), so pressing Enter cancels.
            If MsgBox("¿Está seguro de eliminar los empleados seleccionados?",
                      MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, gl_tituloMensajeAEmpleados) = MsgBoxResult.Yes Then
                If MsgBox("Atención" + vbNewLine + vbNewLine +
                          "Se eliminarán todos los datos referentes al empleado a excepción de la última nómina generada." + vbNewLine + vbNewLine +
                          "¿Está seguro de querer realizar esta acción?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, gl_tituloMensajeAEmpleados) = MsgBoxResult.Yes Then
                    If EliminacionExitosa() Then
                        Me.Cursor = Cursors.Default
                        MsgBox("Se realizó el proceso de eliminación correctamente." + vbNewLine + "Se inactivaron " + CStr(intCantidadEliminaciones) + " empleados." + vbNewLine + "Los datos en tablas de la BD fueron eliminados.", MsgBoxStyle.Information, gl_tituloMensajeAEmpleados)
                        ' The form closes after either result, so the caller can read
                        ' intCantidadEliminaciones.
                        Me.Close()
                    Else
                        MsgBox("No se detectaron empleados a eliminar.", MsgBoxStyle.Information, gl_tituloMensajeAEmpleados)
                        Me.Close()
                    End If
                Else
                    MsgBox("Proceso de eliminación de empleados cancelado.", MsgBoxStyle.Information, gl_tituloMensajeAEmpleados)
                End If
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, Me.Name + "-Metodos.Eliminar.")
        End Try
    End Sub
#End Region

#Region "Comandos de Controles"
    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Eliminar()
    End Sub
    Private Sub tsbSeleccionarTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSeleccionarTodos.Click
        ' Gives the grid focus before selecting all rows, so the selection shows and is used by
        ' Eliminar.
        dgvEliminarEmpleados.Select()
        dgvEliminarEmpleados.SelectAll()
    End Sub

    Private Sub tsbAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim rutas As New RutasTempoAyuda
        rutas.ruta_tempoayuda(gc_NombreDeLaAplicacion, "EliminacionMasivaEmpleados")
    End Sub

#End Region

End Class
End Namespace
