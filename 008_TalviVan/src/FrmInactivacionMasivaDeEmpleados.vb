' Shows a grid of employees and deactivates the selected rows in bulk. IniciaForma binds the table
' and computes the remaining licenses, and the Inactivar toolbar button calls Inactivar. Inactivar
' asks for confirmation, then calls InactivacionExitosa with 0 or 1. For each selected row, that
' function deletes the local cTalviVanEmpleados record and, with 1, also calls
' TransferirEmpleadoHaciaDispositivoBiometrico. When a cloud client is loaded, it reloads the
' cloud employees, finds the match and, if that user is active, deactivates it, frees its card,
' decrements the mobile access count and clears the employee's mobile access. The helper objects,
' _clienteEmpleados and intCantidadInactivaciones are shared across these calls.
Namespace TalviVan
Public Class FrmInactivacionMasivaDeEmpleados
   Dim Senial As String
   Dim dvEmpleados As DataView
   Dim dsNominas As DataSet
   Dim Dt_ModelosHuella As DataTable
   ''' <summary>
   ''' Licensed user count minus the active employees passed to IniciaForma; it is only shown in a
   ''' label.
   ''' </summary>
   Dim CantidadEmpleadosLicencia As Integer
   ''' <summary>
   ''' Reset and incremented by InactivacionExitosa, and read by Inactivar for its success message.
   ''' </summary>
   Public intCantidadInactivaciones As Integer
   ''' <summary>
   ''' Cloud employee table refilled by CargarEmpeladosNUBE; InactivacionExitosa filters it by
   ''' Interno and reads columns by position.
   ''' </summary>
   Dim _clienteEmpleados As DataTable
   ''' <summary>
   ''' These helper objects keep state between calls (model_Usuario, modeloEmpleados) that later
   ''' steps read back.
   ''' </summary>
   Dim objEmpleado As New Funciones_Empleados
   Dim objUsuario As New Funciones_Usuarios
   Dim objDetAccMovil As New Funciones_DetAccMovil
   Dim objAccMovil As New Funciones_AccMovil

   ''' <summary>
   ''' Inicializa la Forma y Llena el DataGrid con los Empleados.
   ''' </summary>
   ''' <param name="dsHuellas">DataTable de los Empleados</param>
   Public Sub IniciaForma(ByVal dsHuellas As DataTable, ByVal ObtenerFiltroEmpleados As String, ByVal x As String, ByVal RowState As DataViewRowState, pCantidadEmpActivosTempo As Integer)
      Try
         'Se carga el DataGrid con los Empleados
         dvEmpleados = New DataView(dsHuellas)
         dgvInactivarEmpleados.DataSource = dvEmpleados

         ''Se modifica el alto de las filas del DataGrid
         dgvInactivarEmpleados.RowTemplate.Height = 18

         ' Index 0 is the default choice; Inactivar asks for the extra "Baja" confirmation only
         ' when index 1 is chosen.
         cmbInactivacionEmpleado.SelectedIndex = 0
         '---Se obtiene el numero de licencias disponibles---
         CantidadEmpleadosLicencia = CInt(ini_Ad.LicNoUsuarios) - pCantidadEmpActivosTempo
         lblCantidadEmpleadosLicencia.Text = CantidadEmpleadosLicencia.ToString
         '-------------
         tsslNumeroDeRegistros.Text = dgvInactivarEmpleados.RowCount
      Catch ex As Exception
         LanzarFormaDeExcepciones(ex, "Al mostrar el cuadro de diálogo de la Inactivación de Empleados")
      End Try
   End Sub

   ''' <summary>
   ''' Replaces dsNominas with a fresh copy of the whole Empleados table from the payroll system
   ''' database.
   ''' </summary>
   Public Sub RefrescaDataSet_Nominas()
      'Se hace llamada a los datos de SQL
      dsNominas = Nothing
      dsNominas = Obtener_dsDeSQL("SELECT * FROM Empleados ", "Empleados", "Empleados", "Al Obtener los Datos de la Tabla Empleados", ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True)
   End Sub

   Private Sub TsbSeleccionarTodos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSeleccionarTodos.Click
      ' Gives the grid focus, then selects every row so InactivacionExitosa processes all of them
      ' as SelectedRows.
      dgvInactivarEmpleados.Select()
      dgvInactivarEmpleados.SelectAll()
   End Sub

   Public Function InactivacionExitosa(ByVal siDispositivo As Integer) As Boolean
      Dim respd As Boolean = False
      ' Reset so that the count covers only this run.
      intCantidadInactivaciones = 0
      ' Switches the global connection string to the checker database, so any later code that uses
      ' it points there.
      gl_Ad.CadenaConexionSQL = CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

      '********************************************************
      Dim Row As DataGridViewRow
      ' Collects the column 3 value of each cloud user that was active and was processed.
      Dim usuariosCancelar As New List(Of String)

      ' With 0, only the local record and the cloud user are handled; any other value also sends
      ' each row to the biometric device.
      If siDispositivo = 0 Then
         'Inactivar usuario de Tempo Nube
         Try
            For Each Row In dgvInactivarEmpleados.SelectedRows
               Dim internoEmpleado = dgvInactivarEmpleados.Item(1, Row.Index).Value
               ' Non-numeric values skip the delete, but the cloud steps still run and the row is
               ' still counted; CLng makes sure only a number enters the SQL text.
               If IsNumeric(internoEmpleado) Then
                  Dim sentencia = "Delete cTalviVanEmpleados Where Interno = " & CLng(internoEmpleado)
                  Ejecutar_Afectacion(sentencia, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Al Inactivar al Empleado", True)
               End If

               ' Cloud steps run only when a cloud client model has been loaded.
               If Api_Resources.model_Cliente_Dto IsNot Nothing Then
                  ' Eliminando Usuario de Tempo Nube
                  'Cargar Empleados de Tempo Nube
                  CargarEmpeladosNUBE()
                  ' The value in grid column 2 is matched against Interno. With no match, the
                  ' cloud steps below are skipped.
                  Dim drEmpladoCtp = _clienteEmpleados.Select("Interno = " & dgvInactivarEmpleados.Item(2, Row.Index).Value)

                  ' tempo nube
                  Dim modelo_AccMovil As AccMovilDto = objAccMovil.ObtenerAccMovil_TalviVan(Api_Resources.jwtoken, Api_Resources.model_Cliente_Dto.id, Api_Resources.model_TCSerie_Dto.id)

                  If drEmpladoCtp.Length > 0 Then
                     ' Looks up the user by field 21 of the matched row (the field later copied to
                     ' amusuario). On success it fills objUsuario.model_Usuario, which the status
                     ' check reads.
                     If objUsuario.GetUsuarios(Api_Resources.jwtoken, Nothing, drEmpladoCtp(0)(21), 0) Then
                        'validar si el usuario esta activo en Tempo Nube
                        If (objUsuario.model_Usuario.estatus = "Activo") Then
                           ' Deactivation, card release and the count update happen only for users
                           ' whose status is "Activo".
                           usuariosCancelar.Add(drEmpladoCtp(0)(3).ToString)
                           'Inactivar usuario de Tempo Nube
                           objUsuario.InAcUsuario(Api_Resources.jwtoken, objUsuario.model_Usuario.id)
                           'Liberar la tarjeta
                           LiberarDetAccMovil(drEmpladoCtp(0)(23))
                           ' Lowers noEmpleados by one on the model fetched in this iteration. The
                           ' model is fetched for every row, even when no match is found.
                           ActivarInactivar_Modificar_AccMovil(modelo_AccMovil)
                           ActivarInactivar_Modificar_Empleado_AccMovil(drEmpladoCtp)
                        End If
                     End If
                  End If
               End If
               ' Counts every row that ends without an exception, whether or not anything matched.
               intCantidadInactivaciones += 1
            Next


         Catch ex As Exception
            ' An exception ends the loop; rows handled before it are already deleted and counted.
            LanzarFormaDeExcepciones(ex, "Al Inactivar al Empleado (mas huellas) ")
         End Try
      Else
         'Inactivar usuario del Biometrico
         Try
            For Each Row In dgvInactivarEmpleados.SelectedRows
               Dim internoEmpleado = dgvInactivarEmpleados.Item(1, Row.Index).Value
               If IsNumeric(internoEmpleado) Then
                  Dim sentencia = "Delete cTalviVanEmpleados Where Interno = " & CLng(internoEmpleado)
                  Ejecutar_Afectacion(sentencia, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Al Inactivar al Empleado", True)
               End If

               'Transferir hacia el ZK
               TransferirEmpleadoHaciaDispositivoBiometrico(0, dgvInactivarEmpleados.Item(2, Row.Index).Value, False)
               If Api_Resources.model_Cliente_Dto IsNot Nothing Then
                  ' Eliminando Usuario de Tempo Nube
                  'Cargar Empleados de Tempo Nube
                  CargarEmpeladosNUBE()
                  ' This branch looks up the cloud employee by grid column 2, as the other
                  ' branch does.
                  Dim drEmpladoCtp = _clienteEmpleados.Select("Interno = " & dgvInactivarEmpleados.Item(2, Row.Index).Value)

                  ' tempo nube
                  Dim modelo_AccMovil As AccMovilDto = objAccMovil.ObtenerAccMovil_TalviVan(Api_Resources.jwtoken, Api_Resources.model_Cliente_Dto.id, Api_Resources.model_TCSerie_Dto.id)

                  If drEmpladoCtp.Length > 0 Then
                     If objUsuario.GetUsuarios(Api_Resources.jwtoken, Nothing, drEmpladoCtp(0)(21), 0) Then
                        'validar si el usuario esta activo en Tempo Nube
                        If (objUsuario.model_Usuario.estatus = "Activo") Then
                           usuariosCancelar.Add(drEmpladoCtp(0)(3).ToString)
                           'Inactivar usuario de Tempo Nube
                           objUsuario.InAcUsuario(Api_Resources.jwtoken, objUsuario.model_Usuario.id)
                           'Liberar la tarjeta
                           LiberarDetAccMovil(drEmpladoCtp(0)(23))
                           ActivarInactivar_Modificar_AccMovil(modelo_AccMovil)
                           ActivarInactivar_Modificar_Empleado_AccMovil(drEmpladoCtp)
                        End If
                     End If
                  End If
               End If
               intCantidadInactivaciones += 1
            Next


         Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Al Inactivar al Empleado (mas huellas) ")
         End Try
      End If

      ' The values are joined with ", ", for example "101, 205".
      If usuariosCancelar.Count > 0 Then
         Dim mensajeUsuarios = String.Join(", ", usuariosCancelar)
         MessageBox.Show("El(los) empleado(s) con nomina " + mensajeUsuarios + " no se pueden inactivar por estar activados en tempo nube")
      End If
      '********************************************************
      If intCantidadInactivaciones > 0 Then
         respd = True
      End If
      Return respd
   End Function
   Public Sub Inactivar()
      Try

         Dim Interno As Integer
         Dim Opcion As MsgBoxResult

         ' Needs a current row; if there is none, the exception is sent to the handler in the
         ' Catch block.
         Interno = dgvInactivarEmpleados.Item(2, dgvInactivarEmpleados.CurrentRow.Index).Value
         'Interrogación
         If MsgBox("Desea inactivar al Empleado", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Inactivación de Empleado") = MsgBoxResult.Yes Then
            If cmbInactivacionEmpleado.SelectedIndex = 1 Then
               'Interrogación2 
               Opcion = MsgBox("El estado como Baja es definitivo!" & Chr(13) & "Desea Realizar Esta Acción", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Inactivación del Empleado")
            End If

            ' Index 1 with the second Yes takes the device path (1). Index 0, or index 1 answered
            ' No, leaves Opcion different from Yes and goes to path 0.
            If (Not cmbInactivacionEmpleado.SelectedIndex = 0) AndAlso (Opcion = MsgBoxResult.Yes) Then
               If InactivacionExitosa(1) Then
                  ' Restores the cursor before showing the count and closing the form.
                  Me.Cursor = Cursors.Default
                  MsgBox("Empleado(s) inactivado(s) exitosamente." & intCantidadInactivaciones & " Registros Afectados", MsgBoxStyle.Information, "Inactivación de Empleado")
                  Me.Close()
               Else
                  MsgBox("No es posible inactivar al empleado", MsgBoxStyle.Information, "Inactivación de Empleado")
               End If
            Else
               If InactivacionExitosa(0) Then
                  Me.Cursor = Cursors.Default
                  MsgBox("Empleado(s) inactivado(s) exitosamente." & intCantidadInactivaciones & " Registros Afectados", MsgBoxStyle.Information, "Inactivación de Empleado")
                  Me.Close()
               Else
                  MsgBox("No es posible inactivar al empleado", MsgBoxStyle.Information, "Inactivación de Empleado")
               End If
            End If


         End If
      Catch ex As Exception
         LanzarFormaDeExcepciones(ex, "Al Inactivar al empleado. ")
      End Try
   End Sub

   Private Sub TsbInactivar_ALos_Empleados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInactivar.Click
      Inactivar()
   End Sub

   Private Sub TsbAyuda_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbAyuda.Click
      Dim rutaTempoayuda As New RutasTempoAyuda
      rutaTempoayuda.ruta_tempoayuda(CarpetaAyuda.InactivacionMasivaEmpleados, ArchivoAyuda.InactivacionMasivaDeEmpleados)
   End Sub


   ''' <summary>
   ''' Funcion para obtener la lista de todos los empleados que se tiene en tempo nube
   ''' </summary>
   Public Sub CargarEmpeladosNUBE()
      ' Requires model_Cliente_Dto to be set; InactivacionExitosa checks this before calling.
      Dim idCliente = Api_Resources.model_Cliente_Dto.id
      _clienteEmpleados = objEmpleado.ObtenerEmpleados(Api_Resources.jwtoken, idCliente, 1)
   End Sub

   ''' <summary>
   ''' Liberar Tarjeta, eliminando DetAccMovil
   ''' </summary>
   Public Function LiberarDetAccMovil(ByVal idAccMovil As Integer) As Boolean
      ' Returns whatever the service call reports about the deletion.
      Return objDetAccMovil.EliminarDetAccMovil(Api_Resources.jwtoken, idAccMovil)

   End Function

   ' Metodo para restar un empleado del Acceso Movil y actualizarlo
   Private Function ActivarInactivar_Modificar_AccMovil(modelo_AccMovil) As Boolean
      'restar numero empleados de etam movil
      modelo_AccMovil.noEmpleados = modelo_AccMovil.noEmpleados - 1

      Return objAccMovil.ActualizarAccMovil(Api_Resources.jwtoken, modelo_AccMovil)
   End Function
   '' funcion para Activar Inactivar empleados
   Public Function ActivarInactivar_Modificar_Empleado_AccMovil(modelo_Empleado) As Boolean
      ' Copies fields by position from the first matched row into the shared modeloEmpleados;
      ' fields not set here keep values from earlier calls.
      objEmpleado.modeloEmpleados.id = modelo_Empleado(0)(0)
      objEmpleado.modeloEmpleados.clienteId = modelo_Empleado(0)(1)
      objEmpleado.modeloEmpleados.serieId = modelo_Empleado(0)(2)
      objEmpleado.modeloEmpleados.pin = modelo_Empleado(0)(3)
      objEmpleado.modeloEmpleados.nsterminal = modelo_Empleado(0)(4)
      objEmpleado.modeloEmpleados.nombre = modelo_Empleado(0)(6)
      objEmpleado.modeloEmpleados.amusuario = modelo_Empleado(0)(21)
      objEmpleado.modeloEmpleados.ampassword = modelo_Empleado(0)(22)
      ' Se quita el acceso movil y la tarjeta al empleado
      objEmpleado.modeloEmpleados.accesoMovil = False
      ' Clears both the mobile access flag and the linked access id before the update is sent.
      objEmpleado.modeloEmpleados.idAccMovil = 0
      Return objEmpleado.ModificarEmpleado(Api_Resources.jwtoken)
   End Function

End Class
End Namespace
