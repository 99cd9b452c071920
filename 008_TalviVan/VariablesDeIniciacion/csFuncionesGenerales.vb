Namespace nsFuncionesGenerales
    ''' <summary>
    ''' The cipher and licence-code functions of the settings library. Their schemes (the cipher of
    ''' the stored API settings, the site code, the activation key) cannot be known from the
    ''' callers or the files, so none is rebuilt: Desencripta decrypts nothing, and the licence
    ''' functions return values that make every licence comparison fail.
    ''' </summary>
    Public Class csFuncionesGenerales

        ''' <summary>
        ''' Stands for the decryption of the values stored in ConfiguracionesSistema_TempoAPI; the
        ''' cipher is unknown, so it returns String.Empty and decodes nothing.
        ''' </summary>
        Public Function Desencripta(ByVal pTexto As String) As String
            Return String.Empty
        End Function

        ''' <summary>
        ''' Stands for the version-10 site code of a disk serial. The scheme is unknown: the result
        ''' is a new random text of 32 characters on every call, so it never equals a stored site
        ''' code or its first 10 characters.
        ''' </summary>
        Public Function GenerarCodSitio_V10(ByVal pVariables As csVariablesDeIniciacion, ByVal pNS_DiscoDuro As String) As String
            Return Guid.NewGuid().ToString("N")
        End Function

        ''' <summary>
        ''' Stands for reading the user count out of a version-10 activation key. The scheme is
        ''' unknown: every key is refused with -1 and pSitioEncriptado stays empty.
        ''' </summary>
        Public Function ObtenerNU_Activacion10(ByVal pClaveActivacion As String, ByVal pVariables As csVariablesDeIniciacion, ByRef pSitioEncriptado As String) As Integer
            pSitioEncriptado = String.Empty
            Return -1
        End Function

        ''' <summary>
        ''' Stands for building a version-10 activation key. No key is made: the result is a new
        ''' random text on every call, which matches no stored key, and ObtenerNU_Activacion10
        ''' refuses it. pClaveInstalacion stays empty.
        ''' </summary>
        Public Function ObtenerClaveActivacionVersion10(ByVal pNoUsuarios As Integer, ByVal pVariables As csVariablesDeIniciacion, ByRef pClaveInstalacion As String) As String
            pClaveInstalacion = String.Empty
            Return Guid.NewGuid().ToString("N")
        End Function
    End Class
End Namespace
