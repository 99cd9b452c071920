' Saves the employee currently edited on the integration form by sending every field to the stored
' procedure uspEmpleados_GrabarEmpleado, and offers helpers that check the employee data held in
' memory. Before a new employee is saved, GrabacionExitosa looks the entered number up in
' EmpresasRegistradasXInstancia and stops with a warning if it matches the registered company now
' selected. The connection string is built once at the start and kept in gl_Ad.CadenaConexionSQL
' for the save that follows. The helpers read table index 3 of _employeeDataSet, so that table
' must be loaded before they are called.
Imports System.Data.SqlClient

Namespace TalviVan
    Partial Public Class FrmIntegracionEmpleados
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Returns True only when the stored procedure reports at least one affected row; every
        ''' early exit and every caught exception leaves Estado at False.
        ''' </summary>
        Public Function GrabacionExitosa(ByVal Accion As String) As Boolean
            Dim Estado As Boolean = False
            Dim IdEmpresaRegistrada As Integer
            Dim dsNombreEmpresa As DataSet

            ' The connection string has to be set here, because both the lookup below and the
            ' SqlConnection in the Try block use gl_Ad.CadenaConexionSQL.
            gl_Ad.CadenaConexionSQL = CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

            '--Buscamos si existe el registro----
            Dim dsEmpresa As DataSet
            Dim vNombreEmpresa As String = String.Empty

            Dim vEmpleadoRehabilitado As String = String.Empty

            ' The duplicate check runs only for this exact action text, after trimming; any other
            ' action goes straight to the save.
            If Accion.Trim = "Nuevo empleado" Then
                ' Keeps only the digits of the entered number, so "EMP-0042" becomes "0042" before
                ' it is placed in the query.
                Dim vIdEmpleadoFiltrado As String = New String(txtIdEmpleado.Text.Where(Function(c) c >= "0"c AndAlso c <= "9"c).ToArray())
                dsEmpresa = Obtener_dsDeSQL("SELECT IdEmpresaRegistrada,Idempresa,EmpleadoNoRegistrado,Limite FROM EmpresasRegistradasXInstancia WHERE IdEmpresaRegistrada=" & vIdEmpleadoFiltrado & " GROUP BY IdEmpresaRegistrada,IdEmpresa,EmpleadoNoRegistrado,Limite", "Con", "Con", "Con", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

                Dim IdEmpresa As Integer = 0
                Dim Limite As Integer = 0

                If dsEmpresa.Tables(0).Rows.Count > 0 Then
                    ' If several rows come back, the values of the last row are the ones kept.
                    For Each dr As DataRow In dsEmpresa.Tables(0).Rows
                        IdEmpresaRegistrada = dr("IdEmpresaRegistrada")
                        vEmpleadoRehabilitado = dr("EmpleadoNoRegistrado")
                        IdEmpresa = dr("IdEmpresa")
                        Limite = dr("Limite")
                    Next

                    ' Both values must be at least 1 before the company name is fetched; a zero in
                    ' either column lets the save go ahead.
                    If (IdEmpresa >= 1 And Limite >= 1) Then

                        dsNombreEmpresa = Obtener_dsDeSQL("SELECT ISNULL(NombreDeLaEmpresa,'') AS NombreDeLaEmpresa FROM EmpresasRegistradasXInstancia WHERE IdEmpresaRegistrada=" & IdEmpresaRegistrada & "", "Con", "Con", "Con", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

                        If dsNombreEmpresa.Tables(0).Rows.Count > 0 Then
                            For Each dr As DataRow In dsNombreEmpresa.Tables(0).Rows
                                vNombreEmpresa = dr("NombreDeLaEmpresa")
                            Next

                            ' The warning only blocks the save when the matched registration is
                            ' the company selected in gl_Ad; a match in another company does not
                            ' stop it.
                            If gl_Ad.IdEmpresaRegistradaSeleccionada = IdEmpresaRegistrada Then

                                ' EmpleadoNoRegistrado is compared as the text "True"; any other
                                ' value produces the message that the employee is discharged.
                                If vEmpleadoRehabilitado.Trim = "True" Then
                                    MsgBox("Empleado " & txtNombreLargo.Text & " Actualmente está rehabilitado" & vbCrLf & "en la empresa: " & vNombreEmpresa & ".", MsgBoxStyle.Exclamation, "Aviso")
                                    ' Exit Function returns the function's default value, False,
                                    ' so the caller sees an unsuccessful save.
                                    Exit Function
                                Else
                                    MsgBox("El empelado " & txtNombreLargo.Text & " Actualmente está dado de baja" & vbCrLf & "en la empresa: " & vNombreEmpresa & ".", MsgBoxStyle.Exclamation, "Aviso")
                                    Exit Function
                                End If
                            End If

                        End If

                    End If

                End If

            End If

            Try
                'Graba los datos del empleado
                Using ConexionSQL As New SqlConnection(gl_Ad.CadenaConexionSQL)
                    ConexionSQL.Open()
                    Dim cmdComando As New SqlCommand("uspEmpleados_GrabarEmpleado", ConexionSQL)
                    cmdComando.CommandType = CommandType.StoredProcedure
                    ' A timeout of 0 makes ADO.NET wait for the procedure with no time limit.
                    cmdComando.CommandTimeout = 0
                    '---Datos personales del empleado---
                    cmdComando.Parameters.Add(New SqlParameter("@IdEmpleado", lblIdEmpleadoRegistrado.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@IdEmpresa", gl_Ad.IdEmpresaSeleccionada))
                    cmdComando.Parameters.Add(New SqlParameter("@IdEmpresaRegistrada", gl_Ad.IdEmpresaRegistradaSeleccionada))
                    cmdComando.Parameters.Add(New SqlParameter("@IdHorario", ExtraerIdHorario(cmbHorarioEmpleado1.Text)))
                    cmdComando.Parameters.Add(New SqlParameter("@IdEmpleadoLargo", txtIdEmpleado.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@CodigoEmpleado", txtCodigoEmpleado.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@Nombre", txtNombre.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@ApellidoPaterno", txtApellidoPaterno.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@ApellidoMaterno", txtApellidoMaterno.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@NombreDelEmpleadoLargo", txtNombreLargo.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@Direccion", txtDireccion.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@CP", txtCodigoPostal.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@Poblacion", txtPoblacion.Text))

                    ' Employees that come from CONTPAQ take these five values from read-only text
                    ' boxes, while the others take them from the editable combo boxes. Either way
                    ' the same parameter names are sent.
                    If gl_Ad.PerteneceAContpaq Then
                        cmdComando.Parameters.Add(New SqlParameter("@CatalogoTipoPeriodoEmpleado", txtTipoPeriodoEmpleado1.Text)) 'Esta propiedad del empleado pertenece a CONTPAQ y solo es de consulta
                        cmdComando.Parameters.Add(New SqlParameter("@Departamento", txtDepartamentoEmpleado1.Text)) 'Esta propiedad del empleado pertenece a CONTPAQ y solo es de consulta
                        cmdComando.Parameters.Add(New SqlParameter("@Puesto", txtPuestoEmpleado1.Text)) 'Esta propiedad del empleado pertenece a CONTPAQ y solo es de consulta
                        ' Only the first character is sent, so a value such as "Eventual" is
                        ' stored as "E".
                        cmdComando.Parameters.Add(New SqlParameter("@Tipo", Mid(txtTipoDeEmpleado1.Text, 1, 1))) 'Esta propiedad del empleado pertenece a CONTPAQ y solo es de consulta
                        cmdComando.Parameters.Add(New SqlParameter("@TipoSueldo", Mid(txtTipoDeSueldoEmpleado1.Text, 1, 1))) 'Esta propiedad del empleado pertenece a CONTPAQ y solo es de consulta
                    Else
                        cmdComando.Parameters.Add(New SqlParameter("@CatalogoTipoPeriodoEmpleado", cmbTipoPeriodoEmpleado1.Text))
                        cmdComando.Parameters.Add(New SqlParameter("@Departamento", cmbDepartamentoEmpleado1.Text))
                        cmdComando.Parameters.Add(New SqlParameter("@Puesto", cmbPuestoEmpleado1.Text))
                        cmdComando.Parameters.Add(New SqlParameter("@Tipo", Mid(cmbTipoDeEmpleado1.Text, 1, 1)))
                        cmdComando.Parameters.Add(New SqlParameter("@TipoSueldo", Mid(cmbTipoDeSueldoEmpleado1.Text, 1, 1)))
                    End If

                    '---Termina Datos personales del empleado---

                    cmdComando.Parameters.Add(New SqlParameter("@SalarioTabulado", IIf(IsNumeric(txtSueldoDiario.Text), txtSueldoDiario.Text, 0))) 'Esta propiedad del empleado pertenece a CONTPAQ y solo es de consulta
                    ' The photo parameter starts as DBNull and gets the image bytes only when the
                    ' photo button has a background image. @ExisteFoto is set from the same check.
                    Dim pFotoEmpleado As New SqlParameter("@FotoEmpleado", SqlDbType.Image)
                    pFotoEmpleado.Value = DBNull.Value
                    Dim bExisteFoto As Boolean = False
                    If btnFotografia.BackgroundImage IsNot Nothing Then
                        bExisteFoto = True
                        pFotoEmpleado.Value = ImagenHaciaBytes(btnFotografia.BackgroundImage)
                    End If
                    cmdComando.Parameters.Add(New SqlParameter("@ExisteFoto", bExisteFoto))
                    cmdComando.Parameters.Add(New SqlParameter("@PasswordPersonalizado", txtPasswordPersonalizado.Text))
                    ' SelectedIndex is sent as it is, so an empty selection sends -1.
                    cmdComando.Parameters.Add(New SqlParameter("@Privilegio", cmbPrivilegio1.SelectedIndex))
                    cmdComando.Parameters.Add(New SqlParameter("@HuellaDigital", _huellaDigital))
                    ' The fingerprint image parameter is created and left as DBNull here;
                    ' RegistraHuellaEnParametro is the helper that can fill such a parameter from
                    ' a PictureBox.
                    Dim pFotoHuella As New SqlParameter("@FotoHuella", SqlDbType.Image)
                    pFotoHuella.Value = DBNull.Value

                    cmdComando.Parameters.Add(New SqlParameter("@StatusMnemonico", txtStatusEmpleadoMnemonico.Text.Trim.ToUpper)) '--Esta propiedad del empleado pertenece a CONTPAQ y solo es de consulta
                    cmdComando.Parameters.Add(New SqlParameter("@EmpresaRFCIniciales", txtInicialesRFC.Text))
                    ' Both RFC parameters take the same text box value.
                    cmdComando.Parameters.Add(New SqlParameter("@RFCIniciales", txtInicialesRFC.Text))
                    ' The date is sent as an eight-digit string, e.g. 5 March 1990 becomes
                    ' "19900305".
                    cmdComando.Parameters.Add(New SqlParameter("@FechaNac", Format(dtpFechaNac.Value, "yyyyMMdd")))
                    cmdComando.Parameters.Add(New SqlParameter("@HomoClave", txtHomoClave.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@CURPFinal", txtCurpF.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@NSS", txtNSS.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@Sexo", IIf(gl_Ad.PerteneceAContpaq, txtSexo1.Text, cmbSexo1.Text))) 'Esta propiedad del empleado pertenece a CONTPAQ y solo es de consulta
                    cmdComando.Parameters.Add(New SqlParameter("@LugarNacimiento", txtLugarNacimiento.Text)) '--Esta propiedad del empleado pertenece a CONTPAQ y solo es de consulta
                    cmdComando.Parameters.Add(New SqlParameter("@EstadoCivil", IIf(gl_Ad.PerteneceAContpaq, txtEstadoCivil1.Text, cmbEstadoCivil1.Text))) 'Esta propiedad del empleado pertenece a CONTPAQ y solo es de consulta
                    ' Mask characters are removed, so "(55) 1234-5678" is sent as "5512345678";
                    ' the celular line below does the same.
                    cmdComando.Parameters.Add(New SqlParameter("@Telefono", mtxtTelefono.Text.Replace(" ", "").Replace("-", "").Replace("(", "").Replace(")", "")))
                    cmdComando.Parameters.Add(New SqlParameter("@Celular", mtxtCelular.Text.Replace(" ", "").Replace("-", "").Replace("(", "").Replace(")", "")))
                    cmdComando.Parameters.Add(New SqlParameter("@NombreDelPadre", txtNombrePadre.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@NombreDeLaMadre", txtNombreMadre.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@IMSS", TextBox_CorreoElectronico.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@IMSSsucursal", txtAfore.Text))
                    cmdComando.Parameters.Add(New SqlParameter("@Sucursal", cmbArea1.Text)) 'Aqui se va Area como cliente
                    cmdComando.Parameters.Add(New SqlParameter("@Afore", cmbCentroCostos1.Text)) 'Aqui se va Departamento como proyecto
                    cmdComando.Parameters.Add(New SqlParameter("@AvecesEsRegistroPatronal", txtRegistroPatronal.Text)) 'Aqui se va NSS ext como Registro Patronal
                    ' Text that is not numeric is sent as 0. IIf evaluates both branches, but
                    ' neither has side effects here.
                    cmdComando.Parameters.Add(New SqlParameter("@SalarioIntegrado", IIf(IsNumeric(txtSueldoIntegrado.Text), txtSueldoIntegrado.Text, 0)))
                    cmdComando.Parameters.Add(New SqlParameter("@ZonaSalarial", IIf(gl_Ad.PerteneceAContpaq, txtZonaSalarial1.Text, cmbZonaSalarial1.Text))) 'Esta propiedad del empleado pertenece a CONTPAQ y solo se utiliza para el filtro de empleados
                    cmdComando.Parameters.Add(New SqlParameter("@PeriodoDePago", "No disponible"))
                    cmdComando.Parameters.Add(New SqlParameter("@Reloj", "No disponible"))
                    ' CInt raises an exception if the label does not hold an integer; the Catch
                    ' below handles it and the save is reported as failed.
                    cmdComando.Parameters.Add(New SqlParameter("@ComedorHorario", ValidarHorarioComedor(CInt(lblIdEmpleadoRegistrado.Text))))
                    cmdComando.Parameters.Add(New SqlParameter("@PerteneceAContpaq", gl_Ad.PerteneceAContpaq))
                    cmdComando.Parameters.Add(New SqlParameter("@IdEmpleadoLargoGrabadoEnReloj", 0))
                    cmdComando.Parameters.Add(pFotoEmpleado)
                    cmdComando.Parameters.Add(pFotoHuella)
                    ' ExecuteNonQuery returns the number of rows the procedure reports as
                    ' affected; that count is the only success signal checked.
                    Dim Filasinsertadas As Integer = cmdComando.ExecuteNonQuery
                    cmdComando.Dispose()
                    ConexionSQL.Close()

                    ' Zero or a negative count counts as a failed save. Exit Function leaves the
                    ' Using block, which still disposes the connection.
                    If Filasinsertadas <= 0 Then
                        MsgBox("Se generó una inconsistencia al tratar de guardar el registro" & vbCrLf & "(Integración - Datos generales)." & vbCrLf, MsgBoxStyle.Exclamation, "Aviso")
                        Exit Function
                    End If
                End Using

                ' The photo is cleared only after a successful save, so the picture stays on the
                ' button if the save fails.
                btnFotografia.BackgroundImage = Nothing
                Estado = True
            Catch ex As Exception
                ' Exceptions are passed to the shared handler along with a location label, and
                ' Estado stays False.
                LanzarFormaDeExcepciones(ex, "FrmIntegracionEmpleados.GrabarEmpleado")
            End Try

            Return Estado

        End Function

        ''' <summary>
        ''' pSql_Huella is typed as Object, so .Value is resolved at run time and any object with a
        ''' settable Value works. Returns True only when the PictureBox has an image; the parameter
        ''' is reset to DBNull first so it never keeps an earlier value.
        ''' </summary>
        Public Function RegistraHuellaEnParametro(pSql_Huella As Object, pPicHuella As System.Windows.Forms.PictureBox) As Boolean
            Try
                ' The result is set to False before the first late-bound call, so an exception on
                ' that call also returns False.
                RegistraHuellaEnParametro = False
                pSql_Huella.Value = DBNull.Value
                If Not pPicHuella.Image Is Nothing Then
                    pSql_Huella.Value = ImagenHaciaBytes(pPicHuella.Image)
                    RegistraHuellaEnParametro = True
                End If
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, "FrmIntegracionEmpleados.RegistraHuellaEnParametro()")
            End Try
        End Function

        ''' <summary>
        ''' Reports whether the custom password typed on the form is already used as NumeroEmpleado
        ''' by some other employee in table index 3. An empty text box returns False without any
        ''' lookup.
        ''' </summary>
        Public Function ExistePasswordPersonalizado() As Boolean
            Try
                ExistePasswordPersonalizado = False

                If txtPasswordPersonalizado.TextLength > 0 Then
                    ' Single quotes are doubled to escape them inside the DataTable filter
                    ' expression. The current employee is excluded by IdEmpleadoRegistrado, so
                    ' re-saving the same employee does not count as a duplicate.
                    Dim strfiltro As String = "NumeroEmpleado='" & txtPasswordPersonalizado.Text.Trim.Replace("'", "''") & "' and IdEmpleadoRegistrado<>" & lblIdEmpleadoRegistrado.Text
                    ' Compute returns an Object, which is converted to Integer; a count of 1 or
                    ' more marks the password as taken.
                    Dim iCount As Integer = _employeeDataSet.Tables(3).Compute("count(Nombre)", strfiltro)
                    If iCount > 0 Then ExistePasswordPersonalizado = True
                End If
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, "FrmIntegracionEmpleados.ExistePasswordPersonalizado()")
            End Try
        End Function

        ''' <summary>
        ''' Counts rows of table index 3 matching a filter that the caller writes in DataColumn
        ''' expression syntax, and returns True on any match. There is no Try here, so a bad filter
        ''' or a missing table raises the error to the caller.
        ''' </summary>
        Public Function SeEncontroEnEmpleadosRegistrados(pFiltro As String) As Boolean
            SeEncontroEnEmpleadosRegistrados = False
            Dim iCount As Integer = _employeeDataSet.Tables(3).Compute("count(Nombre)", pFiltro)
            If iCount > 0 Then SeEncontroEnEmpleadosRegistrados = True
        End Function

    End Class
End Namespace
