' Lets the user choose inactive employees in a grid and activate them in bulk through a stored
' procedure, without exceeding the licensed employee count. IniciaForma must run first: it binds
' the supplied table to the grid and stores the number of free licence slots and the current
' active total. The toolbar button calls Activar, which checks the active total against the
' licence limit and then calls ActivacionExitosa. ActivacionExitosa counts the selected rows,
' rejects the batch if it exceeds the free slots, and runs the procedure once for each selected
' row.
Imports System.Data.sql
Imports TalviVan.VariablesDeIniciacion
Imports System.Data.DataTable
Imports System.Data.DataView


Namespace TalviVan
Public Class FrmActivacionMasivaDeEmpleados
    Dim ActivacionesRealizadasConexito As String
    Dim dvEmpleados As DataView
    Dim dsHuellas As DataSet
    Dim dtConfiguraciones As System.Data.DataTable
    ''' <summary>
    ''' Free licence slots, computed as the licensed total minus the employees already active.
    ''' IniciaForma sets it and ActivacionExitosa reads it.
    ''' </summary>
    Dim cant_emp_licencia As Integer
    ''' <summary>
    ''' Number of procedure calls finished in the latest run. It is reset to zero on each call, so
    ''' it keeps partial progress if an exception stops the loop.
    ''' </summary>
    Public intCantidadActivaciones As Integer
    Dim Dt_empleados As DataTable
    ''' <summary>
    ''' Active employee count passed to IniciaForma. Activar refuses any activation once this
    ''' reaches the licence limit.
    ''' </summary>
    Dim TotalNumerodeEmpleadosOnline As Integer
    ''' <summary>
    ''' Inicia la forma escribiento en el listview una lista de los empleados que están inactivos
    ''' </summary>
    ''' <param name="dsHuellas">Elenco de empleados que se obtiene de la función de cargar datos con base en el filtro</param>
    ''' <param name="ObtenerFiltroEmpleados">cadena que sirve de filtro para que un empleado sea considerado o no en los registros que se mostrarán en la rejilla</param>
    ''' <remarks></remarks>
    Public Sub IniciaForma(ByVal dsHuellas As DataTable, ByVal ObtenerFiltroEmpleados As String, ByVal x As String, ByVal RowState As DataViewRowState, ByVal pCantidadEmpActivosTempo As Integer)
        Try
            dvEmpleados = New DataView(dsHuellas)
            dgvActivarEmpleados.DataSource = dvEmpleados

            dgvActivarEmpleados.RowTemplate.Height = 18
            ' For example, a licence of 50 with 47 active employees gives 3 free slots. A negative
            ' result rejects any non-empty selection.
            cant_emp_licencia = CInt(ini_Ad.LicNoUsuarios) - pCantidadEmpActivosTempo
            Me.TotalNumerodeEmpleadosOnline = pCantidadEmpActivosTempo

            cant_emp_licencia = CInt(ini_Ad.LicNoUsuarios) - pCantidadEmpActivosTempo
            lblCantidadEmpleadosLicencia.Text = cant_emp_licencia.ToString
            tsslNumeroDeRegistros.Text = dgvActivarEmpleados.RowCount
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Iniciar Forma")
        End Try
    End Sub
    ''' <summary>
    ''' Ejecuta el stored procedure para activar empleados masivamente.
    ''' Se ejecuta la función activar de acuerdo al elenco de empleados inactivos que se haya registrado en la rejilla
    ''' </summary>
    ''' <remarks></remarks>
    Function ActivacionExitosa() As Boolean
        Dim result As Boolean
        Dim NumeroDeEmpleadosAactivar As Integer

        result = False
        intCantidadActivaciones = 0

        ' Sets the shared connection string before any procedure call runs.
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

        Try
            Dim elemento As DataGridViewRow
            NumeroDeEmpleadosAactivar = 0
            For Each elemento In dgvActivarEmpleados.SelectedRows
                NumeroDeEmpleadosAactivar += 1
            Next

            ' With 3 free slots and 4 selected rows, the message is shown and False is returned
            ' before any procedure runs. Activar then also shows its error message.
            If NumeroDeEmpleadosAactivar > cant_emp_licencia Then
                MsgBox("No es posible activar mas empleados.  El tope máximo de empleados es: " & ini_Ad.LicNoUsuarios & " y hay seleccionados mas de esa cantidad.", MsgBoxStyle.Exclamation, "")
                result = False

                Exit Function
            End If


            For Each elemento In dgvActivarEmpleados.SelectedRows
                ' Takes the first grid column as the employee id, converts it with CInt and
                ' appends it to the procedure call text.
                Ejecutar_Afectacion("exec dbo.sp_TEMPO_ActivarEmpleadosMasivamente " & CInt(dgvActivarEmpleados(0, elemento.Index).Value), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "activación masiva", True)

                intCantidadActivaciones += 1
            Next

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Activacion Exitosa")
        End Try
        ' Success means at least one call completed, even if a later call raised an exception that
        ' was handled above.
        If intCantidadActivaciones > 0 Then
            result = True
        End If
        Return result
    End Function

    Public Sub Activar()
        Try

            ' If the grid has no current row, the resulting exception is handled by the Catch
            ' below.
            Dim IdUsuario As Integer = dgvActivarEmpleados(0, dgvActivarEmpleados.CurrentRow.Index).Value

            ' This check uses the active total. The size of the selection is checked separately in
            ' ActivacionExitosa.
            If TotalNumerodeEmpleadosOnline >= CInt(ini_Ad.LicNoUsuarios) Then
                MsgBox("No es posible actualizar a mas empleados.  El tope máximo de empleados es: " & ini_Ad.LicNoUsuarios & ".", MsgBoxStyle.Exclamation, "")

            Else

                If ActivacionExitosa() Then

                    ' Restores the normal cursor before the blocking message box appears.
                    Me.Cursor = Cursors.Default
                    MsgBox("Proceso terminado. " & intCantidadActivaciones & " empleado(s) activado(s) exitosamente.", MsgBoxStyle.Information, "Tempo")
                    Me.Close()

                Else
                    Me.Cursor = Cursors.Default
                    MsgBox("Error al activar empleados.", MsgBoxStyle.OkOnly)
                End If
            End If


        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Actualizar")
        End Try

    End Sub

#Region "Eventos " ' ================================================================================

    Private Sub tsbActivar_Click(sender As Object, e As EventArgs) Handles tsbActivar.Click
        Activar()
    End Sub
    Private Sub tsbSeleccionarTodos_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodos.Click
        ' Gives the grid focus and then selects everything, so that the rows count as selected
        ' when ActivacionExitosa runs.
        dgvActivarEmpleados.Select()
        dgvActivarEmpleados.SelectAll()
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rta As New RutasTempoAyuda
        ' Opens the help topic at its bulk-activation anchor.
        rta.ruta_tempoayuda("manuales", "Empleados.htm#activar-empleados")
    End Sub
#End Region

End Class
End Namespace
