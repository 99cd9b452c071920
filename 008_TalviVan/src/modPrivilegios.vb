Namespace TalviVan
''' <summary>
''' Menu privileges of the signed-in user (gl_Ad.idUsuario).
''' </summary>
Public Module modPrivilegios

    ''' <summary>
    ''' True when the user's privilege list holds pMenu for the screen pForma. A privilege that
    ''' cannot be read counts as not granted. The list is the PrivilegiosUsuarios table of the
    ''' program's database (IdUsuario, Forma, Menu).
    ''' </summary>
    Public Function RevisarMenuUsuario(ByVal pForma As String, ByVal pMenu As String) As Boolean
        Try
            Using cnn As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
                Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM PrivilegiosUsuarios WHERE IdUsuario = @IdUsuario AND Forma = @Forma AND Menu = @Menu", cnn)
                    cmd.Parameters.AddWithValue("@IdUsuario", If(gl_Ad.idUsuario, String.Empty))
                    cmd.Parameters.AddWithValue("@Forma", If(pForma, String.Empty))
                    cmd.Parameters.AddWithValue("@Menu", If(pMenu, String.Empty))
                    cnn.Open()
                    Return CInt(cmd.ExecuteScalar()) > 0
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
End Namespace
