Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text

Namespace TalviVan
Partial Public Class FrmEmpresaSeleccionada
    Inherits Form

    ''' <summary>
    ''' Saves the form in four independent steps, run in order. They are the certificate (only when
    ''' .cer, .key and password are filled and the password matches its confirmation), the contract
    ''' credentials, the replacement of company ids per Verificar_IdsEmpresas, and the offset days
    ''' when they differ from the value shown at load. A certificate issued to another RFC stops
    ''' everything before the later steps. Otherwise the collected message is shown at the end, and
    ''' the form closes only when the id replacement or the offset change was applied.
    ''' </summary>
    Private Sub SaveCompanySelection(sender As Object, e As EventArgs) Handles tsbGrabar.Click

        Try
            ' Collects the text shown at the end; the "|" that ends some messages separates them
            ' from what is appended after.
            Dim mensaje As String = String.Empty

            'validar si se registro certificado
            If txtCer.Text <> String.Empty And txtKey.Text <> String.Empty And txtContrasena.Text <> String.Empty Then
                If txtContrasena.Text.Equals(txtConfirmar.Text) Then
                    _isEditing = True
                    ' Loading a path that is not a readable certificate, such as the "NONE" left
                    ' by a cancelled file dialog, throws and lands in the Catch below.
                    Dim x509 As X509Certificate2 = New X509Certificate2(txtCer.Text)
                    Dim strCert As String = x509.Subject
                    ' The RFC is read from the subject in three cuts: from one character past the
                    ' start of "UNIQUEIDENTIFIER=", then past the first "/", then the 13
                    ' characters after the first space. A subject with fewer than 13 characters
                    ' left there makes Substring throw into the Catch.
                    Dim subCadenaPosterior = x509.Subject.Substring(x509.Subject.IndexOf("UNIQUEIDENTIFIER=") + 1)
                    Dim subCadenaPosterior2 = subCadenaPosterior.Substring(subCadenaPosterior.IndexOf("/") + 1)
                    Dim subCadenaPosterior3 = subCadenaPosterior2.Substring(subCadenaPosterior2.IndexOf(" ") + 1, 13)

                    ' Per ConsultaEmpresaSeleccionada, column 0 is RFC and column 7 an empty
                    ' HomoClave, so the trimmed RFC without hyphens is what the certificate must
                    ' carry.
                    Dim rfcEmpresa As String = _selectedCompanyView(0)(0) + _selectedCompanyView(0)(7)
                    rfcEmpresa = rfcEmpresa.Trim.Replace("-", String.Empty)

                    If subCadenaPosterior3.Trim.Equals(rfcEmpresa) Then

                        'conseguir numero de certificado en hexadecimal
                        modVariables.gl_Ad.NumeroDeCertificado = FormatSerialNumber(x509.GetRawCertData())
                        ' Kept in fields because the offset step resends them; when no certificate
                        ' is registered in this call they keep the values they already held.
                        _certificateBase64 = Convert.ToBase64String(x509.GetRawCertData())
                        _keyFileBase64 = SignString(txtKey.Text, txtContrasena.Text)
                        ' Quotes in the key text and password are doubled to keep the SQL literals
                        ' closed; CInt on the company id throws into the Catch if the box is not
                        ' numeric.
                        Ejecutar_Afectacion("EXEC setSerieCertificadoKeyPass '" & _certificateBase64 &
                                                                                            "', '" & Replace(_keyFileBase64, "'", "''") _
                                                                                            & "', '" & Replace(txtContrasena.Text, "'", "''") _
                                                                                            & "', " & CInt(txtIdEmpresaTalviVan.Text.Trim()),
                                                                                            ini_Ad.NombreDelSistemaChecador,
                                                                                            ini_Ad.BaseDatosInstanciaTalviVan, "MODIFICACION", True)
                        ' The id step assigns mensaje anew when Verificar_IdsEmpresas answers
                        ' "True" or "False", so this text reaches the user only when the check
                        ' returns a message of its own.
                        mensaje = "Certificado Registrado correctamente|"

                        pnlCertPrevio.Visible = False
                        pnlCertPosterior.Visible = True
                        txtNoCertificado.Text = FormatSerialNumber(x509.GetSerialNumber())
                        txtVigenciaDesde.Text = x509.NotBefore
                        txtVigenciaHasta.Text = x509.NotAfter
                    Else
                        ' Leaves before the form is disabled, so nothing needs restoring, and
                        ' skips the contract, id and offset steps.
                        _isEditing = False

                        MsgBox("El certificado corresponde a un RFC diferente al de la empresa", vbExclamation, "Advertencia")
                        Exit Sub

                    End If
                End If
            End If
            'Actualizar Contrato
            If txtNoContrato.Text <> String.Empty And txtUsuarioContrato.Text <> String.Empty And
               txtPasswordContrato.Text <> String.Empty And txtConfirmaPContrato.Text <> String.Empty Then
                ' Runs only when all four contract boxes are filled and the passwords match;
                ' otherwise it is skipped without adding any message.
                If txtPasswordContrato.Text.Equals(txtConfirmaPContrato.Text) Then
                    Ejecutar_Afectacion("EXEC setEmpresaContrato '" & Replace(txtNoContrato.Text, "'", "''") _
                                                    & "','" & Replace(txtUsuarioContrato.Text, "'", "''") _
                                                    & "','" & Replace(txtPasswordContrato.Text, "'", "''") _
                                                    & "', " & CInt(txtIdEmpresaTalviVan.Text.Trim()),
                                                    ini_Ad.NombreDelSistemaChecador,
                                                    ini_Ad.BaseDatosInstanciaTalviVan, "MODIFICACION", True)
                End If
            End If

            ' Lets pending paint and input messages run before the form is disabled for the
            ' database steps.
            My.Application.DoEvents()

            ' Both are restored at the end and in the Catch.
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor


            Dim IdDiasdeDesfase As Integer = 0 ' numero de dias anteriores para el desfase de empresas

            ' An empty box is written back as "0" so the CInt here and the CDbl in the offset step
            ' do not fail on it.
            If Len(txtDiasDesfaseDelPeriodoEnInterfaz.Text) = 0 Then
                txtDiasDesfaseDelPeriodoEnInterfaz.Text = "0"
            End If

            ' Only positive values are kept. With 5 shown at load and "-3" typed, IdDiasdeDesfase
            ' stays 0, the box still differs from 5, and 0 is what the offset step saves.
            If CInt(txtDiasDesfaseDelPeriodoEnInterfaz.Text) > 0 Then
                IdDiasdeDesfase = CInt(" " & txtDiasDesfaseDelPeriodoEnInterfaz.Text)
            End If

            Dim esActualizacionValida As Boolean = False 'bandera que ayuda a verificar el valido del Id a actualizar en BDs

            ' The check answers in text: "True" runs the replacement, "False" gives a plain
            ' message, and any other text is appended as the reason.
            Dim resultadoValidacionids As String = Verificar_IdsEmpresas()

            If resultadoValidacionids = "True" Then

                Dim IdTempo As String
                Dim IdNominas As String

                ' For each system, an id typed in the inactivated box takes precedence over the
                ' one in the previous-id box.
                If txtTempoInactivado.Text.Trim = String.Empty Then
                    IdTempo = txtIdAnteriorTalviVan.Text.Trim
                Else
                    IdTempo = txtTempoInactivado.Text.Trim
                End If
                If TxtNominaInactivado.Text.Trim = String.Empty Then
                    IdNominas = txtIdAnteriorNominas.Text.Trim
                Else
                    IdNominas = TxtNominaInactivado.Text.Trim
                End If

                ' setIdActualizar gets the payroll id, the chosen previous payroll id, the chosen
                ' previous TalviVan id and the current TalviVan id; a result above zero is
                ' reported as the id the company now has.
                Dim idaActualizar As Integer = Ejecutar_Afectacion("Exec setIdActualizar " & CInt(txtIdEmpresaNominas.Text) &
                                                   "," & CInt(IdNominas.Trim) &
                                                   "," & CInt(IdTempo.Trim) &
                                                   "," & CInt(txtIdEmpresaTalviVan.Text.Trim),
                                                   ini_Ad.NombreDelSistemaChecador,
                                                   ini_Ad.BaseDatosInstanciaTalviVan, "MODIFICACION", True)

                ' Only a positive result marks the save as valid and updates the session's
                ' selected company id.
                If idaActualizar > 0 Then

                    esActualizacionValida = True
                    If txtIdAnteriorNominas.Text.Trim = String.Empty Then
                        gl_Ad.IdEmpresaSeleccionada = TxtNominaInactivado.Text
                    Else

                        gl_Ad.IdEmpresaSeleccionada = txtIdAnteriorNominas.Text
                    End If

                    mensaje = "Empresa " & CInt(txtIdEmpresaTalviVan.Text.Trim) & " actualizada a: " & idaActualizar & " en BDs de Nominas y TalviVan, Por IDs inactivos.|"
                Else

                    mensaje = "No es posible realizar la actualizacion de IDs en BDs de Nominas y TalviVan.|"

                End If

            ElseIf resultadoValidacionids = "False" Then


                mensaje = "No se realizó la actualizacion."


            Else

                mensaje = mensaje & resultadoValidacionids


            End If


            ' Independent of the id step, this runs whenever the box, read as a number, differs
            ' from _shownOffsetDays, and it resends the certificate and key fields with the new
            ' offset.
            If _shownOffsetDays <> CDbl(txtDiasDesfaseDelPeriodoEnInterfaz.Text) Then

                'actualizar IdEmpresa e IdDias de desfase
                Ejecutar_Afectacion("EXEC setCambiosEmpresasIDDiasDesface " & IdDiasdeDesfase &
                                    ",'" & _certificateBase64 &
                                    "','" & Replace(_keyFileBase64, "'", "''") &
                                    "', " & CInt(txtIdEmpresaTalviVan.Text.Trim()),
                                                    ini_Ad.NombreDelSistemaChecador,
                                                    ini_Ad.BaseDatosInstanciaTalviVan,
                                                    "MODIFICACION", True)

                ' gl_Ad keeps the offset just saved, and this change alone is enough to close the
                ' form.
                gl_Ad.DiasDesfaseDelPeriodoEnInterfaz = IdDiasdeDesfase

                esActualizacionValida = True
                mensaje = mensaje & "Cambio de días de desfase del periodo a: " & IdDiasdeDesfase & " días."
            End If

            Me.Cursor = Cursors.Default


            ' The logo is written only together with a message, and only after ClearLogo set
            ' _customLogoLoaded.
            If Len(mensaje) > 0 Then
                If _customLogoLoaded = True Then
                    ActualizarLogotipo(gl_Ad.IdEmpresaRegistradaSeleccionada, pbLogotipo)
                End If
                MsgBox(mensaje, vbInformation + vbOKOnly, "Información")
            End If

            ' When neither the id nor the offset change was applied, the form stays open and is
            ' re-enabled for another try.
            If esActualizacionValida Then
                Me.Close()
            End If
            Me.Enabled = True
            _isEditing = False

        Catch ex As Exception
            ' Restores the cursor and the form first; SQL errors and all other errors then go to
            ' different exception forms.
            Me.Cursor = Cursors.Default
            Me.Enabled = True
            If TypeOf ex Is System.Data.SqlClient.SqlException Then
                LanzarFormaDeExcepciones_SQL(ex, "Botón Actualizar")
            Else
                LanzarFormaDeExcepciones(ex, "Botón Actualizar")
            End If

        End Try

    End Sub

    Private Sub LoadLogo()
        pbLogotipo.Image = Nothing
        ' Column 14 is LogotipoImagen. A DBNull leaves the picture empty; otherwise ExtraeImagen
        ' reads that column from the view copied to a table.
        If Not DBNull.Value.Equals(_selectedCompanyView(0)(14)) Then
            Dim dtLogoEmpresa As DataTable = _selectedCompanyView.ToTable()
            pbLogotipo.Image = ExtraeImagen(dtLogoEmpresa, 14)
        End If
    End Sub

    ''' <summary>
    ''' Checks the id capture before a replacement and answers in text: "False" when the capture is
    ''' consistent, otherwise a message the save step appends. Any call before tsbCambiarIdTalviVan
    ''' grants permission gives the "#...#" message, and a non-numeric id box makes CInt throw to
    ''' the caller.
    ''' </summary>
    Public Function Verificar_IdsEmpresas() As String

        'Si se modificaron los ID's, "esta bandera" ayudara a verificar si se puede o no actualizar las BDs
        Dim respuestaValidacion As String = "False"

        ' Set only by CheckUserPermissions.
        If _idChangeAllowed = True Then

            ' Each system needs at least one of its two id boxes filled: the payroll pair is
            ' checked first, then the TalviVan pair.
            If txtIdAnteriorNominas.Text.Trim = String.Empty And
              TxtNominaInactivado.Text.Trim = String.Empty Then
                'Si los nuevos ID's estan vacios, no se puede aprobar la actualizacion

                respuestaValidacion = "Sin registros en Nuevo ID"

            Else

                If txtIdAnteriorTalviVan.Text.Trim = String.Empty And
                    txtTempoInactivado.Text.Trim = String.Empty Then
                    'Si el ID traido "anterior" esta vacio, no se puede aprobar la actualizacion
                    respuestaValidacion = "No existe ID válido registrado " & vbCrLf &
                                           "para realizar cambio en BD TalviVan."

                Else

                    'Conseguir el ID anterior de Tempo y Nominas instanciadas
                    Dim idAnteriorTempo, idAnteriorNominas As Integer

                    ' Here the previous-id box takes precedence over the inactivated one.
                    If txtIdAnteriorTalviVan.Text.Trim = String.Empty Then
                        idAnteriorTempo = CInt(txtTempoInactivado.Text.Trim)
                    Else
                        idAnteriorTempo = CInt(txtIdAnteriorTalviVan.Text.Trim)
                    End If

                    If txtIdAnteriorNominas.Text.Trim = String.Empty Then
                        idAnteriorNominas = CInt(TxtNominaInactivado.Text.Trim)
                    Else
                        idAnteriorNominas = CInt(txtIdAnteriorNominas.Text.Trim)
                    End If

                    'Verificar que los ID's NO coinciden
                    If CInt(txtIdEmpresaNominas.Text) = CInt(idAnteriorNominas.ToString.Trim) = False Or
                    CInt(txtIdEmpresaTalviVan.Text) = CInt(idAnteriorTempo.ToString.Trim) = False And
                    txtIdAnteriorTalviVan.Visible And txtIdAnteriorNominas.Visible Then
                        ' In the condition above, And binds tighter than Or. A payroll id
                        ' different from the chosen previous payroll id fails on its own, while a
                        ' different TalviVan id fails only while both previous-id boxes are
                        ' visible.
                        respuestaValidacion = "No coinciden los ID's para hacer el cambio."
                    End If
                End If
            End If


        Else

            respuestaValidacion = "#No se puede actualizar los ID's#"

        End If

        Return respuestaValidacion
    End Function

    Private Sub RestrictKeysToDigits(sender As Object, e As KeyPressEventArgs)
        If (e.KeyChar < ChrW(48) Or e.KeyChar > ChrW(54)) Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Marks Enter as handled so the box does not receive it.
    ''' </summary>
    Private Sub SuppressEnterKey(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only a user whose name label on the main form reads exactly "*TSS*" may replace ids. The
    ''' flag set here is what Verificar_IdsEmpresas requires, and the capture is shown with focus on
    ''' the TalviVan list.
    ''' </summary>
    Private Sub CheckUserPermissions(sender As Object, e As EventArgs) Handles tsbCambiarIdTalviVan.Click
        'Caste para dejar actualizar los datos de una empresa
        'sacar los ids a actualizar
        If FrmPrincipal.tsslNombreUsuario.Text = "*TSS*" Then

            _idChangeAllowed = True
            HabilitarIDs(True)
            cbremplazaTempo.Focus()
            txtIdAnteriorTalviVan.SelectAll()
        Else
            MsgBox("Permiso restringido", vbInformation, "Aviso")
        End If
    End Sub


    Private Sub OpenHelp(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim frmAyudas As New RutasTempoAyuda
        frmAyudas.ruta_tempoayuda("Tempo_Config_Empresas", "")
    End Sub

    Private Sub CloseForm(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

    Private Sub ShowOpenDoorIcon(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub ShowDoorIcon(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door

    End Sub

    ''' <summary>
    ''' Clearing the picture sets _customLogoLoaded, so the next save that shows a message passes
    ''' the empty picture to ActualizarLogotipo.
    ''' </summary>
    Private Sub ClearLogo(sender As Object, e As EventArgs) Handles EliminarToolStripMenuItem.Click
        pbLogotipo.Image = Nothing
        _customLogoLoaded = True
    End Sub

    Private Sub FocusFirstMatchingTextBox(sender As Object, e As EventArgs) Handles lblConfirmar.Click
        Dim ctrl As Control
        For Each ctrl In gbxContrasena.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is MaskedTextBox Then
                If Mid(ctrl.Name, 4) = Mid(sender.ToString, 4) Then
                    ctrl.Focus()
                End If
            End If

        Next
    End Sub

    Private Sub ToggleMatchingLabels(sender As Object, e As EventArgs)

        Dim cont As Control
        For Each cont In gbxContrasena.Controls
            If TypeOf cont Is Label Then
                If Mid(cont.Name, 4) = Mid(sender.ToString, 4) Then
                    cont.Visible = IIf(sender.ToString().Length() = 0, True, False)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' A cancelled dialog leaves "NONE" in the box, which counts as filled for the save's
    ''' certificate step.
    ''' </summary>
    Private Sub BrowseCertificateFile(sender As Object, e As EventArgs)
        'escoger Certificado
        Dim archivo As String = "NONE"

        With New OpenFileDialog
            .DefaultExt = "Certificado"
            .Filter = "(Archivos cer. | *.cer )"         'Filtrar archivos, solo .cer
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then archivo = .FileName    'Recuperamos el path seleccionado
        End With
        txtCer.Text = archivo
    End Sub
    ''' <summary>
    ''' Works like the certificate browser, for the .key file, and likewise leaves "NONE" on cancel.
    ''' </summary>
    Private Sub BrowseKeyFile(sender As Object, e As EventArgs)

        'escoger key
        Dim archivo As String = "NONE"

        With New OpenFileDialog
            .DefaultExt = "Llaves"
            .Filter = "(Archivos key. | *.key )"         'Filtrar archivos, solo .key
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then archivo = .FileName    'Recuperamos el path seleccionado
        End With
        txtKey.Text = archivo
    End Sub

    ''' <summary>
    ''' After confirmation, setLimpiarCertificado clears the certificate of the current company and
    ''' the capture panel returns; any error goes to the general exception form.
    ''' </summary>
    Private Sub RevokeCompanyCertificate(sender As Object, e As EventArgs)
        Try
            If MsgBox("Se eliminará el registro del certificado de " & modVariables.gl_Ad.NombreEmpresaSeleccionada & ", ¿Desea continuar?", vbYesNo + vbCritical + vbQuestion, "Eliminar") = vbYes Then
                Ejecutar_Afectacion("EXEC setLimpiarCertificado " & CInt(txtIdEmpresaTalviVan.Text.Trim()),
                                                    ini_Ad.NombreDelSistemaChecador,
                                                    ini_Ad.BaseDatosInstanciaTalviVan, "MODIFICACION", True)
                MsgBox("El certificado se desvinculó correctamente.", vbExclamation, "Advertencia")
                pnlCertPrevio.Visible = True
                pnlCertPosterior.Visible = False
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Elimina a certificado")
        End Try
    End Sub
    Private Function FormatSerialNumber(numCertificadoHex As Byte()) As String
        Dim NumeroCerHex As String = "No. Certificado: "
        For Each c As Char In Encoding.ASCII.GetChars(numCertificadoHex).Reverse
            NumeroCerHex += c.ToString
        Next
        Return NumeroCerHex
    End Function
    ''' <summary>
    ''' The result is the Base64 of the whole key file, or a "not found" text for a missing path;
    ''' the save stores either one in _keyFileBase64 and sends it to the database.
    ''' </summary>
    Public Function SignString(ByVal pKeyFile As String, ByVal pPassword As String) As String
        If Not File.Exists(pKeyFile) Then
            SignString = "Archivo no encontrado " + pKeyFile
        Else
            SignString = Convert.ToBase64String(ReadFileBytes(pKeyFile))
        End If

    End Function

    Public Function OpenKeyFile(filename As String, pPassword As String) As RSACryptoServiceProvider

        ReadFileBytes(filename)

        Return Nothing

    End Function


    ''' <summary>
    ''' Returns Nothing for a missing file, otherwise an array sized to the file length; an empty
    ''' file gives a zero-length array because its upper bound is -1.
    ''' </summary>
    Private Shared Function ReadFileBytes(ByVal filename As String) As Byte()

        If Not File.Exists(filename) Then
            Return Nothing

        Else
            Dim fileStream As Stream = New FileStream(filename, FileMode.Open, FileAccess.Read)
            Dim rl As Integer = CInt(fileStream.Length)
            Dim res(rl - 1) As Byte
            fileStream.Seek(0, SeekOrigin.Begin)
            fileStream.Read(res, 0, rl)
            fileStream.Close()

            Return res
        End If

    End Function

    Private Sub ShowSelectedTempoId(sender As Object, e As EventArgs)
        If Not TypeOf cbremplazaTempo.SelectedValue Is DataRowView Then
            Dim datos As DataRowView = CType(cbremplazaTempo.SelectedItem, DataRowView)
            Me.txtIdAnteriorTalviVan.Text = datos("IdEmpresa").ToString
            Me.txtTempoInactivado.Clear()
        End If
    End Sub
End Class
End Namespace
