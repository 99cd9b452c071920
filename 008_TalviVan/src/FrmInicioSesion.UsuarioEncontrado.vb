Namespace TalviVan
Partial Public Class FrmInicioSesion

    ''' <summary>
    ''' Looks the user up in pUsuarios (columns idusuario and pass): the name is compared without
    ''' regard to case or surrounding spaces, the password exactly. Returns the user's id as
    ''' stored, or modVariables.constCaracterNoValido when no row matches (also when there is no
    ''' user list). pModo is the mode the form shows in LblModo; it does not change the check.
    ''' </summary>
    Public Function UsuarioEncontrado(ByVal pUsuarios As DataSet, ByVal pUsuario As String, ByVal pPassword As String, ByVal pModo As String) As String
        If pUsuarios IsNot Nothing AndAlso pUsuarios.Tables.Count > 0 Then
            For Each fila As DataRow In pUsuarios.Tables(0).Rows
                If String.Equals(fila("idusuario").ToString.Trim, pUsuario.Trim, StringComparison.OrdinalIgnoreCase) AndAlso
                   fila("pass").ToString = pPassword Then
                    Return fila("idusuario").ToString.Trim
                End If
            Next
        End If
        Return modVariables.constCaracterNoValido
    End Function

End Class
End Namespace
