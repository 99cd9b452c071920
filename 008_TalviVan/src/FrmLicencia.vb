Namespace TalviVan
''' <summary>
''' Registration of the licensed copy: the licensee's contact data (name, RFC, address, phones,
''' mail, web page) are entered and saved to sistema.ini with the other start-up values. The
''' licence itself (type, users, serial, site code, activation key, trial limit) is only shown:
''' this form neither makes nor takes a key, and the start-up checks decide on the licence as
''' before.
''' </summary>
Public Class FrmLicencia

    ''' <summary>
    ''' ini_Ad field and its caption; the contact fields are editable, the licence fields read-only.
    ''' </summary>
    Private Shared ReadOnly _datosDeContacto As String(,) = {
        {"LicNombreFiscal", "Nombre fiscal"}, {"LicRFC", "RFC"}, {"LicHomoClave", "Homoclave"},
        {"LicNombreComercial", "Nombre comercial"}, {"LicDireccion", "Dirección"}, {"LicColonia", "Colonia"},
        {"LicCodigoPostal", "Código postal"}, {"LicCiudad", "Ciudad"}, {"LicEstado", "Estado"},
        {"LicTelefono1", "Teléfono 1"}, {"LicTelefono2", "Teléfono 2"}, {"LicRepresentante", "Representante"},
        {"LicCorreoElectronico", "Correo electrónico"}, {"LicPaginaWeb", "Página web"}}
    Private Shared ReadOnly _datosDeLicencia As String(,) = {
        {"LicTipoLicencia", "Tipo de licencia"}, {"LicNoUsuarios", "Número de usuarios"},
        {"LicNS_TalviVan", "Número de serie"}, {"LicNS_Sitio", "Código de sitio"},
        {"LicNS_Activacion", "Clave de activación"}, {"FechaMaximaSinLicenciaANSI", "Fecha máxima sin licencia"}}

    ''' <summary>
    ''' pModo is the reason the form was opened (registration from the menu, a failed licence
    ''' check, incomplete contact data); it is shown in the status bar.
    ''' </summary>
    Public Sub IniciarForma(ByVal pModo As String)
        tsslModo.Text = pModo
        dgvDatos.Rows.Clear()
        AgregarDatos(_datosDeContacto, True)
        AgregarDatos(_datosDeLicencia, False)
    End Sub

    Private Sub AgregarDatos(ByVal pDatos As String(,), ByVal pEditable As Boolean)
        For i As Integer = 0 To pDatos.GetUpperBound(0)
            Dim fila As DataGridViewRow = dgvDatos.Rows(dgvDatos.Rows.Add(pDatos(i, 1), CampoDeVariables(pDatos(i, 0)).GetValue(ini_Ad)))
            If pEditable Then
                fila.Tag = pDatos(i, 0)
            Else
                fila.ReadOnly = True
                fila.DefaultCellStyle.ForeColor = Color.DimGray
            End If
        Next
    End Sub

    Private Shared Function CampoDeVariables(ByVal pNombre As String) As Reflection.FieldInfo
        Return ini_Ad.GetType().GetField(pNombre)
    End Function

    ''' <summary>
    ''' Copies the contact data of the grid into ini_Ad. Only the contact rows carry their field
    ''' name, so the licence rows are never copied.
    ''' </summary>
    Friend Sub PasarDatosAVariables()
        dgvDatos.EndEdit()
        For Each fila As DataGridViewRow In dgvDatos.Rows
            If fila.Tag Is Nothing Then Continue For
            CampoDeVariables(CStr(fila.Tag)).SetValue(ini_Ad, CStr(fila.Cells(colValor.Index).Value & "").Trim)
        Next
    End Sub

    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        Try
            PasarDatosAVariables()
            csInicializacion.ActualizarConfiguracionesSistema("Licencia", ini_Ad)
            MsgBox("Los datos de registro se grabaron.", MsgBoxStyle.Information, Text)
            DialogResult = DialogResult.OK
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "FrmLicencia.Grabar")
        End Try
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

End Class
End Namespace
