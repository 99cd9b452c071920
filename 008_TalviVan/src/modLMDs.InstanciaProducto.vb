Namespace TalviVan
''' <summary>
''' The values the site-code functions of modLMDs.4 work on.
''' </summary>
Partial Module modLMDs

    ''' <summary>
    ''' Identifier of the product whose instance date is read. The identifier is not in the
    ''' project; the product name stands in for it.
    ''' </summary>
    Public Const PRODUCT_ID As String = "TalviVan"

    ''' <summary>
    ''' Folder of the site-code debug file (DEPuRA.TXT): the program's folder, ending in a
    ''' separator.
    ''' </summary>
    Public ReadOnly DIR_NEGOLOG As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>
    ''' The digits of the licence serial number, padded with zeros to the 20 digits the site code
    ''' is cut from.
    ''' </summary>
    Public Function ObtenerLicNS_TalviVan() As String
        Return LimpiaFechaInstancia(ini_Ad.LicNS_TalviVan).PadRight(20, "0"c)
    End Function

    ''' <summary>
    ''' Keeps only the digits of a value: "2024-01-05 08:30" gives "202401050830".
    ''' </summary>
    Public Function LimpiaFechaInstancia(ByVal pValor As String) As String
        Return New String(If(pValor, String.Empty).Where(AddressOf Char.IsDigit).ToArray())
    End Function

    ''' <summary>
    ''' Date and time of this machine for the product's instance, compared with the one the server
    ''' returns.
    ''' </summary>
    Public Function ObtenerInstancia(ByVal pProducto As String) As String
        Return Format(Now, "yyyy-MM-dd HH:mm")
    End Function

End Module
End Namespace
