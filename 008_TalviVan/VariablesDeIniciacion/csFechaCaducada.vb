''' <summary>
''' The expiry check of the start-up values (dates in yyyyMMdd form).
''' </summary>
Public Class csFechaCaducada

    ''' <summary>
    ''' True when the values have expired:
    ''' - the clock is behind the last recorded use (UltimaFechaANSI plus UltimaHora, UltimoMinuto,
    '''   UltimoSegundo);
    ''' - today is past FechaMaximaSinLicenciaANSI. When that date is empty but
    '''   PrimeraFechaDeOperacionANSI and DiasDePermiso are set, it is derived from them first;
    ''' - one of those dates cannot be read.
    ''' Otherwise DiasRestantes and the last-use stamp are brought up to date and the result is
    ''' False. Empty dates are not checked.
    ''' </summary>
    Public Function FechaCaducada(ByVal pVariables As csVariablesDeIniciacion) As Boolean
        Dim vAhora As Date = Now
        Dim vFecha As Date

        With pVariables
            If Not String.IsNullOrEmpty(.UltimaFechaANSI) Then
                If Not LeerFechaANSI(.UltimaFechaANSI, vFecha) Then Return True
                vFecha = vFecha.AddHours(Val(.UltimaHora)).AddMinutes(Val(.UltimoMinuto)).AddSeconds(Val(.UltimoSegundo))
                If vAhora < vFecha Then Return True
            End If

            If String.IsNullOrEmpty(.FechaMaximaSinLicenciaANSI) AndAlso Not String.IsNullOrEmpty(.PrimeraFechaDeOperacionANSI) AndAlso IsNumeric(.DiasDePermiso) Then
                If Not LeerFechaANSI(.PrimeraFechaDeOperacionANSI, vFecha) Then Return True
                .FechaMaximaSinLicenciaANSI = vFecha.AddDays(CInt(.DiasDePermiso)).ToString("yyyyMMdd", CultureInfo.InvariantCulture)
            End If

            If Not String.IsNullOrEmpty(.FechaMaximaSinLicenciaANSI) Then
                If Not LeerFechaANSI(.FechaMaximaSinLicenciaANSI, vFecha) Then Return True
                If vFecha < vAhora.Date Then Return True
                .DiasRestantes = CStr((vFecha - vAhora.Date).Days)
            End If

            .UltimaFechaANSI = vAhora.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
            .UltimaHora = CStr(vAhora.Hour)
            .UltimoMinuto = CStr(vAhora.Minute)
            .UltimoSegundo = CStr(vAhora.Second)
        End With
        Return False
    End Function

    Private Shared Function LeerFechaANSI(ByVal pTexto As String, ByRef pFecha As Date) As Boolean
        Return Date.TryParseExact(pTexto.Trim, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, pFecha)
    End Function
End Class
