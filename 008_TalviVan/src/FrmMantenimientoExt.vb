Namespace TalviVan
''' <summary>
''' Settings of the external payroll API (VariablesDeIniciacion.modVariables.iniMANTExt): client
''' and key, scopes, authority, callback, sign-in policy, subscription keys, base address and the
''' service user. It opens on the values in use; Aceptar puts the ones typed into iniMANTExt for
''' this session and, with a Client ID, starts the client's sign-in as start-up does
''' (Funciones_Norrivo.IniciaClienteAPIAsync). The stored copy in ConfiguracionesSistema_TempoAPI
''' is kept encrypted and is not written here.
''' </summary>
Public Class FrmMantenimientoExt

    Public Sub IniciaForma(ByVal pVariables As VariablesDeIniciacion.nsVariablesDeIniciacion.csVariablesDeIniciacion)
        tsslInstancia.Text = pVariables.Servidor & "\" & pVariables.InstanciaTalviVan
        With VariablesDeIniciacion.modVariables.iniMANTExt
            txtClient_ID.Text = .Client_ID
            txtKey_Secret.Text = .Key_Secret
            txtScopes.Text = .Scopes
            txtAuthority.Text = .Authority
            txtCallback.Text = .Callback
            txtSignin_Policy.Text = .Signin_Policy
            txtPrimary_key.Text = .Primary_key
            txtSecondary_key.Text = .Secondary_key
            txtBase_address.Text = .Base_address
            txtUsuario_Norrivo.Text = .Usuario_Norrivo
            txtClave_Norrivo.Text = .Clave_Norrivo
        End With
    End Sub

    ''' <summary>
    ''' Copies the values typed into iniMANTExt; an empty box leaves the setting empty.
    ''' </summary>
    Friend Sub PasarDatos()
        With VariablesDeIniciacion.modVariables.iniMANTExt
            .Client_ID = txtClient_ID.Text.Trim
            .Key_Secret = txtKey_Secret.Text.Trim
            .Scopes = txtScopes.Text.Trim
            .Authority = txtAuthority.Text.Trim
            .Callback = txtCallback.Text.Trim
            .Signin_Policy = txtSignin_Policy.Text.Trim
            .Primary_key = txtPrimary_key.Text.Trim
            .Secondary_key = txtSecondary_key.Text.Trim
            .Base_address = txtBase_address.Text.Trim
            .Usuario_Norrivo = txtUsuario_Norrivo.Text.Trim
            .Clave_Norrivo = txtClave_Norrivo.Text.Trim
        End With
    End Sub

    Private Sub tsbAceptar_Click(sender As Object, e As EventArgs) Handles tsbAceptar.Click
        PasarDatos()
        If VariablesDeIniciacion.modVariables.iniMANTExt.Client_ID.Length > 0 Then
            Try
                Dim norrivo As New Funciones_Norrivo
                norrivo.IniciaClienteAPIAsync()
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, "FrmMantenimientoExt.IniciaClienteAPIAsync")
            End Try
        End If
        DialogResult = DialogResult.OK
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

End Class
End Namespace
