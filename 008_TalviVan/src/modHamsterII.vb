' Loads employee codes and stored fingerprints from a data view into a module-level array, hands
' that array to the csHamsterII search object, and passes the same array to csHuellaDigital to
' identify an employee. VaciarLasHuellasEn_HamsterII must run before BuscaEmpleado_HamsterII,
' because the search reads the shared array and count that the loader fills.
Imports csHuellaDigital
Imports csHamsterII
Imports System.Drawing.Imaging

Namespace TalviVan
Module modHamsterII
    Private objHamsterII As New csHamsterII.csHamsterII
    Private objHuellaDigital As New csHuellaDigital.csHuellaDigital
    Dim intNumeroHuellas As Integer
    Dim strNEmpleado(0, 0) As String

    Public Function VaciarLasHuellasEn_HamsterII(pDV As DataView) As Boolean
        Dim i As Integer = 0
        intNumeroHuellas = pDV.Table.Columns(1).Table.Rows.Count
        ' Row 0 of the array stays unused because filling starts at index 1. For example, 3 rows
        ' give a 4-by-2 array with entries 1 to 3, where column 0 holds the employee code and
        ' column 1 the fingerprint.
        ReDim strNEmpleado(intNumeroHuellas, 1)

        ' Rows are read from the underlying table, so the view's filter and sort are not applied.
        For Each row As DataRow In pDV.Table.Columns(1).Table.Rows
            i = i + 1
            strNEmpleado(i, 0) = CStr(row("COD_EMP"))
            strNEmpleado(i, 1) = CStr(IIf(IsDBNull(row("Huella_Digital")), "Null", row("Huella_Digital")))

        Next

        Try
            objHamsterII.VaciarLasHuellasEn_objNSearch(strNEmpleado, intNumeroHuellas)
        Catch ex As Exception
            ' This exact message means no fingerprint was read. The user gets a connection hint
            ' and the function returns False without the exception form.
            If ex.Message = "No hay huellas para la busqueda" Then
                MsgBox("Ninguna huella se Leyó en el lector" + vbCrLf + "Asegúrese de que esté conectado al puerto usb." + vbCrLf + _
                      "Coloque las huellas hasta que el símbolo del lector se ponga gris", MsgBoxStyle.Critical, "Huellas digitales")
                Exit Function
            End If
            LanzarFormaDeExcepciones(ex, "INICIALIZA_HAMSTERII")
            Exit Function
        End Try

        Return True
    End Function

    Public Function AutoDetecta_HamsterII() As String
        Return objHuellaDigital.AutoDeteccion
    End Function

    Public Function BuscaEmpleado_HamsterII(pConAutoDeteccion As Object) As String
        Return objHuellaDigital.ProcesoDeVerificacionTexto(strNEmpleado, intNumeroHuellas, CStr(pConAutoDeteccion))
    End Function

    Public Function EnrollHAMSTERII() As String
        Return objHuellaDigital.EjecutaENROLL_Texto
    End Function

    Public Function RegistraEmpleado_HamsterII() As String
        Return objHamsterII.RegistrarEmpleado("TalviVan")
    End Function

End Module
End Namespace
