' The program's modules are Friend; the module tests (008_TalviVan/tests/TalviVan) reach them.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("TalviVan.Tests")>

Namespace TalviVan
Partial Module modFunciones

#Region "Constantes"
    ''' <summary>
    ''' Value of the Grabado column of the incident table once a row has been written.
    ''' </summary>
    Public Const cParametro_No As String = "NO"
    ''' <summary>
    ''' Name of the maintenance database, stored as the default origin in the registry.
    ''' </summary>
    Public Const cTempo_BD_TEMPO_MANTENIMIENTO As String = "TempoMantenimiento"
    ''' <summary>
    ''' Values of the tipoIncidencia_Texto and justificacion columns of the incident grid. The
    ''' values the incident query writes are hidden with its text; these are the plainest values
    ''' that name what they mark.
    ''' </summary>
    Public Const cIncidencia_Entrando As String = "ENTRANDO"
    Public Const cPorJustificar As String = "POR JUSTIFICAR"

    ''' <summary>
    ''' SQL prefix put before the extraction of Verificar_ssk; empty, as the extraction holds the
    ''' whole statement.
    ''' </summary>
    Private strSelect As String = String.Empty
#End Region

    ''' <summary>
    ''' Trims the working set of the process (ClearMemory passes -1, -1). Windows only; elsewhere
    ''' (Mono) there is no working set to trim and nothing is done.
    ''' </summary>
    Private Function SetProcessWorkingSetSize(ByVal hProcess As IntPtr, ByVal dwMinimumWorkingSetSize As Integer, ByVal dwMaximumWorkingSetSize As Integer) As Integer
        ' Any platform other than Windows NT skips the API call and gets 0, the same value the API
        ' returns when it fails, so callers see one result for "nothing trimmed".
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return 0
        Return SetProcessWorkingSetSizeApi(hProcess, dwMinimumWorkingSetSize, dwMaximumWorkingSetSize)
    End Function

    ''' <summary>
    ''' The Alias binds this private declaration to the real kernel32 entry point, so the wrapper
    ''' above can keep the API's own name and add the platform check. Calling this declaration
    ''' directly skips that check and fails where kernel32 is absent.
    ''' </summary>
    Private Declare Function SetProcessWorkingSetSizeApi Lib "kernel32.dll" Alias "SetProcessWorkingSetSize" (ByVal hProcess As IntPtr, ByVal dwMinimumWorkingSetSize As Integer, ByVal dwMaximumWorkingSetSize As Integer) As Integer

#Region "Variables de inicio"
    ''' <summary>
    ''' Fills the connection fields of ini_Ad from conexion.ini through csInicializacion. Tmp is an
    ''' Object, so each property read below is late-bound and resolved only at run time. A property
    ''' the returned object lacks raises an error that the empty Catch swallows, which leaves ini_Ad
    ''' with only the fields assigned before the error.
    ''' </summary>
    Public Sub ExtraerVariables_Conexion()
        Dim Tmp As Object

        '**********************************************************************************
        'Traer la información de la conexión.ini
        '**********************************************************************************
        Try
            Tmp = csInicializacion.ExtraerVariablesDeConexion()
            ' When no file was read, every connection field is blanked except the database and
            ' system names, which fall back to "TalviVan". The method then stops before the copy
            ' below.
            If Tmp.Archivo = Nothing Then
                With ini_Ad
                    .EsServidor = String.Empty
                    .Servidor = String.Empty
                    .InstanciaTalviVan = String.Empty
                    .UserNameInstanciaTalviVan = String.Empty
                    .PasswordInstanciaTalviVan = String.Empty
                    .BaseDatosInstanciaTalviVan = "TalviVan"
                    .NombreDelSistemaChecador = "TalviVan"
                    .InstanciaNominas = String.Empty
                    .UserNameInstanciaNominas = String.Empty
                    .PasswordInstanciaNominas = String.Empty
                    .RutaAplicacion = String.Empty
                    .VersionDelEnsamblado = String.Empty
                    .FechaMaximaSinLicenciaANSI = String.Empty
                End With
                Exit Sub
            End If
            '*************************
            With ini_Ad
                .EsServidor = CStr(Tmp.EsServidor)
                .Servidor = CStr(Tmp.Servidor)
                .InstanciaTalviVan = CStr(Tmp.InstanciaTalviVan)
                .UserNameInstanciaTalviVan = CStr(Tmp.UserInstanciaTalviVan)
                .PasswordInstanciaTalviVan = CStr(Tmp.PasswordInstanciaTalviVan)
                .BaseDatosInstanciaTalviVan = CStr(Tmp.BaseDatosInstanciaTalviVan)
                .NombreDelSistemaChecador = CStr(Tmp.NombreDelSistemaChecador)
                ' The payroll connection gets no settings of its own. Its instance, user and
                ' password are copied from the TalviVan values just set, so after a successful
                ' read both connections point at the same server.
                .InstanciaNominas = .InstanciaTalviVan
                .UserNameInstanciaNominas = .UserNameInstanciaTalviVan
                .PasswordInstanciaNominas = .PasswordInstanciaTalviVan
                ' RutaAplicacion is not read from Tmp; it is fetched by name in a separate call.
                .RutaAplicacion = csInicializacion.ObtenerVariableDeConexion("RutaAplicacion")

                ' ExtraerVariables_Iniciacion also writes FechaMaximaSinLicenciaANSI, so the value
                ' that stays is the one from whichever of the two runs last.
                .VersionDelEnsamblado = CStr(Tmp.Version)
                .FechaMaximaSinLicenciaANSI = CStr(Tmp.FechaDeCaducidad)
            End With

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same reading as TempoMonitoreo's, plus the disk serial and the mail settings that TalviVan
    ''' also keeps in sistema.ini.
    ''' </summary>
    Public Sub ExtraerVariables_Iniciacion()
        ' Uses the same late-bound pattern as ExtraerVariables_Conexion: Tmp's properties are
        ' resolved at run time, and any failure is swallowed, which can leave ini_Ad partly
        ' filled.
        Dim Tmp As Object

        '**********************************************************************************
        'Traer la información del sistema.ini
        '**********************************************************************************
        Try
            Tmp = csInicializacion.ExtraerVariablesDeIniciacion()
            ' When no file was read, every licence, date, time, database and mail field is reset
            ' to String.Empty and the method ends.
            If Tmp.Archivo = Nothing Then
                With ini_Ad
                    .LicNombreFiscal = String.Empty
                    .LicNombreComercial = String.Empty
                    .LicRFC = String.Empty
                    .LicHomoClave = String.Empty
                    .LicDireccion = String.Empty
                    .LicColonia = String.Empty
                    .LicCodigoPostal = String.Empty
                    .LicCiudad = String.Empty
                    .LicEstado = String.Empty
                    .LicTelefono1 = String.Empty
                    .LicTelefono2 = String.Empty
                    .LicRepresentante = String.Empty
                    .LicCorreoElectronico = String.Empty
                    .LicPaginaWeb = String.Empty
                    .LicTipoLicencia = String.Empty
                    .LicNoUsuarios = String.Empty
                    .LicNS_EnLaCaja = String.Empty
                    .LicNS_GUID = String.Empty
                    .LicNS_TalviVan = String.Empty
                    .LicNS_Sitio = String.Empty
                    .LicNS_Activacion = String.Empty
                    .LicNS_Revocacion = String.Empty
                    .LicNS_RevocacionDos = String.Empty
                    .LicNS_RevocacionTres = String.Empty
                    .LicNS_LectorBiometrico = String.Empty
                    .LicNS_DiscoDuro = String.Empty
                    .DiasDePermiso = String.Empty
                    .DiasRestantes = String.Empty
                    .PrimeraFechaDeOperacionANSI = String.Empty
                    .UltimaFechaANSI = String.Empty
                    ' This reset also clears the expiry date that ExtraerVariables_Conexion may
                    ' have set. Running this method after that one with no sistema.ini leaves the
                    ' date empty.
                    .FechaMaximaSinLicenciaANSI = String.Empty
                    .UltimaHora = String.Empty
                    .UltimoMinuto = String.Empty
                    .UltimoSegundo = String.Empty
                    .NombreDelSistemaDeNominas = String.Empty
                    .VersionDeLaBD = String.Empty
                    .mailConf_001 = String.Empty
                    .mailConf_002 = String.Empty
                    .mailConf_003 = String.Empty
                    .mailConf_004 = String.Empty
                    .mailConf_005 = String.Empty
                End With
                Exit Sub
            End If
            '*************************
            With ini_Ad
                ' Fields are copied one to one as text with CStr, so numeric settings such as the
                ' permission days or the user count reach ini_Ad as strings.
                .LicNombreFiscal = CStr(Tmp.LicNombreFiscal)
                .LicNombreComercial = CStr(Tmp.LicNombreComercial)
                .LicRFC = CStr(Tmp.LicRFC)
                .LicHomoClave = CStr(Tmp.LicHomoClave)
                .LicDireccion = CStr(Tmp.LicDireccion)
                .LicColonia = CStr(Tmp.LicColonia)
                .LicCodigoPostal = CStr(Tmp.LicCodigoPostal)
                .LicCiudad = CStr(Tmp.LicCiudad)
                .LicEstado = CStr(Tmp.LicEstado)
                .LicTelefono1 = CStr(Tmp.LicTelefono1)
                .LicTelefono2 = CStr(Tmp.LicTelefono2)
                .LicRepresentante = CStr(Tmp.LicRepresentante)
                .LicCorreoElectronico = CStr(Tmp.LicCorreoElectronico)
                .LicPaginaWeb = CStr(Tmp.LicPaginaWeb)
                .LicTipoLicencia = CStr(Tmp.LicTipoLicencia)
                .LicNoUsuarios = CStr(Tmp.LicNoUsuarios)
                .LicNS_EnLaCaja = CStr(Tmp.LicNS_EnLaCaja)
                .LicNS_GUID = CStr(Tmp.LicNS_GUID)
                .LicNS_TalviVan = CStr(Tmp.LicNS_TalviVan)
                .LicNS_Sitio = CStr(Tmp.LicNS_Sitio)
                .LicNS_Activacion = CStr(Tmp.LicNS_Activacion)
                .LicNS_Revocacion = CStr(Tmp.LicNS_Revocacion)
                .LicNS_RevocacionDos = CStr(Tmp.LicNS_RevocacionDos)
                .LicNS_RevocacionTres = CStr(Tmp.LicNS_RevocacionTres)
                .LicNS_LectorBiometrico = CStr(Tmp.LicNS_LectorBiometrico)
                .LicNS_DiscoDuro = CStr(Tmp.LicNS_DiscoDuro)
                .DiasDePermiso = CStr(Tmp.DiasDePermiso)
                .DiasRestantes = CStr(Tmp.DiasRestantes)
                .PrimeraFechaDeOperacionANSI = CStr(Tmp.PrimeraFechaDeOperacionANSI)
                .UltimaFechaANSI = CStr(Tmp.UltimaFechaANSI)
                .FechaMaximaSinLicenciaANSI = CStr(Tmp.FechaMaximaSinLicenciaANSI)
                .UltimaHora = CStr(Tmp.UltimaHora)
                .UltimoMinuto = CStr(Tmp.UltimoMinuto)
                .UltimoSegundo = CStr(Tmp.UltimoSegundo)
                ' NombreDelSistemaDeNominas comes from Tmp's NombreDelSistema, not from a property
                ' with its own name.
                .NombreDelSistemaDeNominas = CStr(Tmp.NombreDelSistema)
                .VersionDeLaBD = CStr(Tmp.VersionDeLaBD)
                .mailConf_001 = CStr(Tmp.mailConf_001)
                .mailConf_002 = CStr(Tmp.mailConf_002)
                .mailConf_003 = CStr(Tmp.mailConf_003)
                .mailConf_004 = CStr(Tmp.mailConf_004)
                .mailConf_005 = CStr(Tmp.mailConf_005)
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Takes the web addresses of the first row of ConfiguracionesSistema_Tempo into gl_Ad. A
    ''' missing table, row or column leaves the address as it was.
    ''' </summary>
    Public Sub ObtenerVariablesDe_Configuracion()
        Try
            Dim dtConfiguracion As DataTable = csInicializacion.Obtener_ConfiguracionesSistema_Tempo()
            ' A Nothing table, or one with no rows, ends the method quietly. OrElse keeps Rows
            ' from being read on Nothing.
            If dtConfiguracion Is Nothing OrElse dtConfiguracion.Rows.Count = 0 Then Exit Sub
            With dtConfiguracion
                ' Only row 0 is read. A NULL cell gives an empty string through DBNull's ToString,
                ' so it blanks the address instead of keeping the old one.
                If .Columns.Contains("Pagina_TalviVan") Then gl_Ad.Pagina_TalviVan = .Rows(0)("Pagina_TalviVan").ToString.Trim
                If .Columns.Contains("Pagina_Novedades") Then gl_Ad.Pagina_Novedades = .Rows(0)("Pagina_Novedades").ToString.Trim
            End With
        Catch ex As Exception
            ' Unlike the ini readers above, this method reports failures through
            ' LanzarFormaDeExcepciones with its own name instead of ignoring them.
            LanzarFormaDeExcepciones(ex, "modFunciones: Procedimiento 'ObtenerVariablesDe_Configuracion'")
        End Try
    End Sub

    ''' <summary>
    ''' Volume serial number of the drive that holds pRuta (the program's drive when pRuta has no
    ''' root), as Windows reports it; String.Empty when it cannot be read.
    ''' </summary>
    Public Function ObtenerNSDD(ByVal pRuta As String) As String
        Dim lUnidad As String = String.Empty
        Try
            ' GetPathRoot gives "D:\" for "D:\Datos\x.txt", an empty string for a relative path
            ' and Nothing for Nothing. Where invalid path characters raise ArgumentException, the
            ' Catch lets that case fall back to the program's own drive as well.
            lUnidad = IO.Path.GetPathRoot(pRuta)
        Catch ex As ArgumentException
        End Try
        If String.IsNullOrEmpty(lUnidad) Then lUnidad = IO.Path.GetPathRoot(My.Application.Info.DirectoryPath)

        Try
            ' The WMI key for a logical disk is the drive letter and colon with no backslash, so
            ' "D:\" becomes deviceid="D:". A root that is not a drive letter, such as a network
            ' share, names no logical disk, so Get fails and the Catch returns String.Empty.
            Using lDisco As New System.Management.ManagementObject("win32_logicaldisk.deviceid=""" & lUnidad.TrimEnd("\"c) & """")
                lDisco.Get()
                ' Convert.ToString turns a missing serial (Nothing) into empty text before Trim.
                Return Convert.ToString(lDisco("VolumeSerialNumber")).Trim
            End Using
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function
#End Region

#Region "Fechas y horas"
    ''' <summary>
    ''' A date as "yyyyMMdd". Text is read as dd/MM/yyyy (the form of the period labels) and,
    ''' failing that, as a date of the current culture.
    ''' </summary>
    Public Function ConvierteHacia_aaaammdd(ByVal pFecha As Object) As String
        ' Every value passes through LeerFecha. Text that neither the dd/MM/yyyy forms nor the
        ' current culture can read raises a conversion error to the caller instead of giving an
        ' empty result.
        Return Format(LeerFecha(pFecha), "yyyyMMdd")
    End Function

    ''' <summary>
    ''' A date as "yyyy-MM-dd HH:mm:ss", the form the SQL statements use. Text that is not a date
    ''' comes back unchanged.
    ''' </summary>
    Public Function ConvierteHacia_aaaa_mm_dd_HHmmss(ByVal pFecha As Object) As String
        ' IsDate judges text by the current culture only. In a culture that reads the month first,
        ' text whose first part is above 12 fails here and comes back unchanged, even though
        ' LeerFecha could read it day first.
        If Not TypeOf pFecha Is Date AndAlso Not IsDate(pFecha) Then Return Convert.ToString(pFecha)
        Return Format(LeerFecha(pFecha), "yyyy-MM-dd HH:mm:ss")
    End Function

    Private Function LeerFecha(ByVal pFecha As Object) As Date
        If TypeOf pFecha Is Date Then Return CDate(pFecha)
        Dim lTexto As String = Convert.ToString(pFecha).Trim
        Dim lFecha As Date
        ' The exact forms are tried first with the invariant culture, so dd/MM/yyyy text is read
        ' day first on any machine. "H:mm:ss" accepts a one-digit hour, while "HH:mm:ss" needs two
        ' digits.
        If Date.TryParseExact(lTexto, {"dd/MM/yyyy", "dd/MM/yyyy HH:mm:ss", "dd/MM/yyyy H:mm:ss"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, lFecha) Then Return lFecha
        ' Any other text goes to CDate, which follows the current culture and throws
        ' InvalidCastException when the text is not a date.
        Return CDate(lTexto)
    End Function

    ''' <summary>
    ''' Spanish name of the day of the week of pFecha, whatever the culture.
    ''' </summary>
    Public Function DiaDeNumeroHaciaLetra(ByVal pFecha As Date) As String
        ' Mapping by DayOfWeek rather than by a formatted name keeps the result in Spanish under
        ' any culture. Sunday is the only value left for Case Else.
        Select Case pFecha.DayOfWeek
            Case DayOfWeek.Monday : Return "Lunes"
            Case DayOfWeek.Tuesday : Return "Martes"
            Case DayOfWeek.Wednesday : Return "Miércoles"
            Case DayOfWeek.Thursday : Return "Jueves"
            Case DayOfWeek.Friday : Return "Viernes"
            Case DayOfWeek.Saturday : Return "Sábado"
            Case Else : Return "Domingo"
        End Select
    End Function

    ''' <summary>
    ''' Seconds as "HH:mm" (whole minutes, hours may pass 24): 27900 gives "07:45", 172800 gives
    ''' "48:00", -3600 gives "-01:00".
    ''' </summary>
    Public Function ConvertirSegundosEnHorasMinutosString(ByVal pSegundos As Long) As String
        ' The sign is kept apart and the rest is computed on the absolute value, so -3600 becomes
        ' "-" plus "01:00" instead of a negative number in each field.
        Dim lSigno As String = If(pSegundos < 0, "-", String.Empty)
        ' Integer division drops leftover seconds: 27930 gives 465 minutes, which is 7 hours and
        ' 45 minutes, so the result is "07:45".
        Dim lMinutos As Long = Math.Abs(pSegundos) \ 60
        ' The "00" format pads to two digits but never truncates, so 360000 seconds gives
        ' "100:00".
        Return lSigno & Format(lMinutos \ 60, "00") & ":" & Format(lMinutos Mod 60, "00")
    End Function

    ''' <summary>
    ''' The reverse of ConvertirSegundosEnHorasMinutosString: "07:45" gives 27900 and "07:45:30"
    ''' gives 27930. Empty text gives 0.
    ''' </summary>
    Public Function CalculoEnSegundos(ByVal pHorasMinutos As String) As Long
        ' Nothing is treated as empty text and gives 0.
        Dim lTexto As String = If(pHorasMinutos, String.Empty).Trim
        If lTexto.Length = 0 Then Return 0
        Dim lSigno As Integer = 1
        ' Only a leading minus counts. It is removed so Val can read the hours, and the whole sum
        ' is negated at the end: "-01:30" gives -(3600 + 1800) = -5400.
        If lTexto.StartsWith("-") Then
            lSigno = -1
            lTexto = lTexto.Substring(1)
        End If
        Dim lPartes() As String = lTexto.Split(":"c)
        ' Val reads the leading number of each part and gives 0 for text without one, so "ab:30"
        ' gives 1800. Parts after the third are ignored.
        Dim lSegundos As Long = CLng(Val(lPartes(0))) * 3600
        If lPartes.Length > 1 Then lSegundos += CLng(Val(lPartes(1))) * 60
        If lPartes.Length > 2 Then lSegundos += CLng(Val(lPartes(2)))
        Return lSigno * lSegundos
    End Function
#End Region

#Region "Busqueda en grids"
    ''' <summary>
    ''' Moves the employee grid to the first row whose code (column 1), name (column 2) or PIN
    ''' (column 3) matches the text of the box that changed, the columns the boxes take their
    ''' autocomplete lists from.
    ''' </summary>
    Public Sub IniciaBusqueda(ByVal sender As Object, ByVal pTxtCodigo As TextBox, ByVal pTxtNombre As TextBox, ByVal pTxtPIN As TextBox, ByVal pDgv As DataGridView)
        ' The sender is matched by reference to find which box raised the event. A sender that is
        ' none of the three boxes does nothing.
        If sender Is pTxtCodigo Then
            EnfocarFilaQueCoincide(pDgv, 1, pTxtCodigo.Text)
        ElseIf sender Is pTxtNombre Then
            EnfocarFilaQueCoincide(pDgv, 2, pTxtNombre.Text)
        ElseIf sender Is pTxtPIN Then
            EnfocarFilaQueCoincide(pDgv, 3, pTxtPIN.Text)
        End If
    End Sub

    ''' <summary>
    ''' As IniciaBusqueda for the cloud employee grid, whose columns are name (0) and PIN (1).
    ''' </summary>
    Public Sub IniciaBusqueda2(ByVal sender As Object, ByVal pTxtNombre As TextBox, ByVal pTxtPIN As TextBox, ByVal pDgv As DataGridView)
        ' Uses the same dispatch as IniciaBusqueda, for the two-column grid.
        If sender Is pTxtNombre Then
            EnfocarFilaQueCoincide(pDgv, 0, pTxtNombre.Text)
        ElseIf sender Is pTxtPIN Then
            EnfocarFilaQueCoincide(pDgv, 1, pTxtPIN.Text)
        End If
    End Sub

    ''' <summary>
    ''' An equal value (ignoring case and surrounding spaces) wins over one that only starts with
    ''' the text. Empty text or no match leaves the grid as it is.
    ''' </summary>
    Private Sub EnfocarFilaQueCoincide(ByVal pDgv As DataGridView, ByVal pColumna As Integer, ByVal pTexto As String)
        Dim lBuscado As String = If(pTexto, String.Empty).Trim
        ' Empty text, no grid, or a column index past the last column ends the search without
        ' touching the selection.
        If lBuscado.Length = 0 OrElse pDgv Is Nothing OrElse pColumna >= pDgv.ColumnCount Then Exit Sub

        Dim lFila As DataGridViewRow = Nothing
        ' The search makes one pass. An exact match ends the loop at once, while only the first
        ' prefix match is kept as a fallback. With rows "123" then "12" and the text "12", row
        ' "123" is noted first but "12" wins.
        For Each lRenglon As DataGridViewRow In pDgv.Rows
            ' Convert.ToString turns Nothing and DBNull cells into empty text, which matches no
            ' non-empty search, so blank cells are passed over.
            Dim lValor As String = Convert.ToString(lRenglon.Cells(pColumna).Value).Trim
            If String.Equals(lValor, lBuscado, StringComparison.CurrentCultureIgnoreCase) Then
                lFila = lRenglon
                Exit For
            End If
            If lFila Is Nothing AndAlso lValor.StartsWith(lBuscado, StringComparison.CurrentCultureIgnoreCase) Then lFila = lRenglon
        Next
        If lFila Is Nothing Then Exit Sub

        ' The previous selection is cleared so that only the found row stays selected.
        pDgv.ClearSelection()
        lFila.Selected = True
        ' CurrentCell accepts only a visible cell, so the first visible cell of the row is used.
        ' Setting it also moves the grid's current row and scrolls it into view.
        For Each lCelda As DataGridViewCell In lFila.Cells
            If lCelda.Visible Then
                pDgv.CurrentCell = lCelda
                Exit For
            End If
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Base style of the punch grid of the incident interface: white and lavender bands and black
    ''' text, so a red marking from a previous employee does not stay.
    ''' </summary>
    Public Sub AplicarEstiloEnLosEventos(ByVal pDGVEventos As DataGridView)
        Try
            ' ColorearGRILLA sets the band colours. The loop below then sets the text colour on
            ' each cell's own style, which overrides row and column styles, so red text left on
            ' any cell is replaced.
            ColorearGRILLA(pDGVEventos, Color.White, Color.Lavender)
            For Each lRenglon As DataGridViewRow In pDGVEventos.Rows
                For Each lCelda As DataGridViewCell In lRenglon.Cells
                    lCelda.Style.ForeColor = Color.Black
                Next
            Next
        Catch ex As Exception
            ' Failures go to LanzarFormaDeExcepciones with the procedure name instead of
            ' propagating to the caller.
            LanzarFormaDeExcepciones(ex, "modFunciones: Procedimiento 'AplicarEstiloEnLosEventos'")
        End Try
    End Sub

#Region "Habilitacion de terminales"
    ''' <summary>
    ''' Checks the enabling code of a terminal against its serial number. Built from the same
    ''' function of TempoMonitoreo so both programs accept the same codes; the code is decoded with
    ''' the licence serial ini_Ad.LicNS_TalviVan, so without a licence every code is refused.
    ''' </summary>
    Public Function VerificarCodigoHabilitacion(ByVal pConMensaje As Boolean, ByVal pMensajeSoloEnCasoDeError As Boolean, ByVal pModelo As String, ByVal pNumeroSerie As String, ByVal pCodigoHabilitacion As String) As Boolean
        Dim v_Temp As String           'Temporal que almacena el resultado del otro metodo
        Dim Tmp_Resultado As Boolean

        '*****************************************************
        'Variables Locales
        Tmp_Resultado = False

        ' The two empty checks come first and show their message whenever pConMensaje is True,
        ' even when only error messages are wanted. In both cases the result stays False.
        If pNumeroSerie.Length = 0 Then
            If pConMensaje = True Then MsgBox("El Número de Serie del Controlador FLEX está vacío", MsgBoxStyle.Information, "Clave no permitida")

        ElseIf pCodigoHabilitacion.Length = 0 Then
            If pConMensaje = True Then MsgBox("El Código de Habilitación está vacío", MsgBoxStyle.Information, "Clave no permitida")

        Else
            ' A code that cannot be decoded (letters outside the code's alphabet) counts as
            ' incorrect.
            Try
                v_Temp = InvertirCodigo(pCodigoHabilitacion, pModelo)
            Catch ex As InvalidCastException
                v_Temp = String.Empty
            End Try
            ' Right takes the last ten characters of the serial, or the whole serial if it is
            ' shorter, and compares them with the ten characters decoded from the code. An empty
            ' decoded value never equals the tail of a non-empty serial.
            If Right(pNumeroSerie, 10) = v_Temp Then
                ' The success message needs messages to be on and not limited to errors. Both
                ' messages append the decoded value.
                If pConMensaje = True And pMensajeSoloEnCasoDeError = False Then MsgBox("El Código de Habilitación es el correcto." & v_Temp.ToString, MsgBoxStyle.Information, "Clave correcta")

            Else
                If pConMensaje = True Then MsgBox("El Código de Habilitación es incorrecto." & v_Temp.ToString, MsgBoxStyle.Information, "Clave incorrecta")
                ' Leaving here returns the function's default of False, because Tmp_Resultado is
                ' not returned on this path.
                Exit Function

            End If
            ' This line is reached only after a match, so True means both inputs were non-empty
            ' and the code decoded to the serial's last ten characters.
            Tmp_Resultado = True

        End If
        Return Tmp_Resultado
        '*****************************************************
        'Verificar el código de Habilitación del Locutório
    End Function

    ''' <summary>
    ''' Decodes the enabling code back to a ten-character serial, or returns String.Empty when it
    ''' cannot. Ten selected letters become two-digit numbers and then characters. The code's tail
    ''' from position 37 must equal the model's character-code sum plus the decoded digits. Finally,
    ''' a string rebuilt from other positions must match the digits of the licence serial before the
    ''' decoded value is returned.
    ''' </summary>
    Private Function InvertirCodigo(ByVal pCadena_a_Invertir As String, ByVal pModelo As String) As String
        Dim Tmp_Serial As String = String.Empty
        Dim v_Numero_Serie_Corto As String
        Dim vClaveSoloNumeros As String
        Dim vFinalHomologada As String
        Dim vCadenaReordenada As String
        Dim vLLave As Integer
        Dim v_Tempo As String
        Dim detener_ciclo As Boolean = False

        ' Codes of 20 characters or fewer skip all decoding and give String.Empty.
        If pCadena_a_Invertir.Length > 20 Then
            v_Numero_Serie_Corto = ""
            '/--------------------------------------------------------
            If pCadena_a_Invertir.Length < 24 Then
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 1, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 3, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 5, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 7, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 9, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 11, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 13, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 15, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 17, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 19, 1)

                If detener_ciclo = False Then
                    MsgBox("La Clave del Producto versión " & pModelo & " es incorrecta", MsgBoxStyle.Information, "Clave incorrecta.")
                Else
                    detener_ciclo = True
                End If

            Else
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 1, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 4, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 7, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 10, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 13, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 16, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 19, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 22, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 25, 1)
                v_Numero_Serie_Corto = v_Numero_Serie_Corto & Mid(pCadena_a_Invertir, 28, 1)
            End If

            vClaveSoloNumeros = String.Empty
            ' Each letter from B to T adds a number equal to a base minus the letter's 1-based
            ' position, and the base rises by one per letter; any other letter adds nothing. The
            ' bases run from 49 to 67 and positions from 1 to 10, so each value lies between 39
            ' and 66 and always adds exactly two digits.
            For vContador_Posicion_a_Invertir_Palabra_Corta As Integer = 1 To 10
                Select Case Mid(v_Numero_Serie_Corto, vContador_Posicion_a_Invertir_Palabra_Corta, 1)
                    Case "B"
                        vClaveSoloNumeros = vClaveSoloNumeros & (49 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "C"
                        vClaveSoloNumeros = vClaveSoloNumeros & (50 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "D"
                        vClaveSoloNumeros = vClaveSoloNumeros & (51 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "E"
                        vClaveSoloNumeros = vClaveSoloNumeros & (52 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "F"
                        vClaveSoloNumeros = vClaveSoloNumeros & (53 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "G"
                        vClaveSoloNumeros = vClaveSoloNumeros & (54 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "H"
                        vClaveSoloNumeros = vClaveSoloNumeros & (55 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "I"
                        vClaveSoloNumeros = vClaveSoloNumeros & (56 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "J"
                        vClaveSoloNumeros = vClaveSoloNumeros & (57 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "K"
                        vClaveSoloNumeros = vClaveSoloNumeros & (58 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "L"
                        vClaveSoloNumeros = vClaveSoloNumeros & (59 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "M"
                        vClaveSoloNumeros = vClaveSoloNumeros & (60 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "N"
                        vClaveSoloNumeros = vClaveSoloNumeros & (61 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "O"
                        vClaveSoloNumeros = vClaveSoloNumeros & (62 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "P"
                        vClaveSoloNumeros = vClaveSoloNumeros & (63 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "Q"
                        vClaveSoloNumeros = vClaveSoloNumeros & (64 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "R"
                        vClaveSoloNumeros = vClaveSoloNumeros & (65 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "S"
                        vClaveSoloNumeros = vClaveSoloNumeros & (66 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                    Case "T"
                        vClaveSoloNumeros = vClaveSoloNumeros & (67 - vContador_Posicion_a_Invertir_Palabra_Corta).ToString
                End Select
            Next

            vFinalHomologada = String.Empty
            For vJ As Integer = 0 To 9
                ' The twenty digits are cut into ten pairs, and each pair becomes the character
                ' with that code. With fewer than ten mapped letters, the later pairs are empty
                ' text and CInt throws InvalidCastException.
                vFinalHomologada = vFinalHomologada & ChrW(CInt(Mid(vClaveSoloNumeros, (vJ * 2) + 1, 2)))
            Next

            vLLave = 0
            ' The model's key is the sum of its character codes: "AB" gives 65 + 66 = 131, and an
            ' empty model gives 0.
            For vI As Integer = 1 To pModelo.Length
                vLLave = vLLave + AscW(Mid(pModelo, vI, 1))
            Next

            Dim vSumaDeLaFinal As Integer = 0
            ' Only decoded characters that are digits count toward the sum, each by its value; the
            ' others are skipped.
            For vI As Integer = 1 To 10
                If IsNumeric(Mid(vFinalHomologada, vI, 1)) Then
                    vSumaDeLaFinal = CInt(vSumaDeLaFinal + CDbl(Mid(vFinalHomologada, vI, 1)))
                End If
            Next

            ' Everything from position 37 to the end must be a number equal to the key plus the
            ' digit sum. With a key of 131 and a digit sum of 12, the code must read "143" from
            ' position 37. A code shorter than 37 characters gives empty text here, which is not
            ' numeric.
            If IsNumeric(Mid(pCadena_a_Invertir, 37)) Then
                If vLLave + vSumaDeLaFinal = CInt(Mid(pCadena_a_Invertir, 37)) Then
                    ' The check string starts with the fixed prefix. It then takes every third
                    ' character from position 3 to 30, followed by positions 31 to 36, for
                    ' nineteen characters in all.
                    v_Tempo = "RTI"
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 3, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 6, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 9, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 12, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 15, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 18, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 21, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 24, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 27, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 30, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 31, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 32, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 33, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 34, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 35, 1)
                    v_Tempo = v_Tempo & Mid(pCadena_a_Invertir, 36, 1)
                    ' The sixteen reordering positions count the three-letter prefix, so prefix
                    ' characters take part. Positions 17 to 19 are dropped.
                    vCadenaReordenada = Mid(v_Tempo, 16, 1) & Mid(v_Tempo, 14, 1) & Mid(v_Tempo, 15, 1) & Mid(v_Tempo, 13, 1) & Mid(v_Tempo, 1, 1) & Mid(v_Tempo, 2, 1) & Mid(v_Tempo, 3, 1) & Mid(v_Tempo, 4, 1) & Mid(v_Tempo, 9, 1) & Mid(v_Tempo, 10, 1) & Mid(v_Tempo, 11, 1) & Mid(v_Tempo, 12, 1) & Mid(v_Tempo, 5, 1) & Mid(v_Tempo, 6, 1) & Mid(v_Tempo, 7, 1) & Mid(v_Tempo, 8, 1)

                    ' The reordered letters are rebuilt after a fresh prefix: B to J become 1 to 9
                    ' and K becomes 0. Any character outside B to K is dropped, so the rebuilt
                    ' string can be shorter than the prefix plus sixteen.
                    v_Tempo = "RTI"
                    For vI_1 As Integer = 1 To vCadenaReordenada.Length
                        Select Case Mid(vCadenaReordenada, vI_1, 1)
                            Case "B" : v_Tempo = v_Tempo & "1"
                            Case "C" : v_Tempo = v_Tempo & "2"
                            Case "D" : v_Tempo = v_Tempo & "3"
                            Case "E" : v_Tempo = v_Tempo & "4"
                            Case "F" : v_Tempo = v_Tempo & "5"
                            Case "G" : v_Tempo = v_Tempo & "6"
                            Case "H" : v_Tempo = v_Tempo & "7"
                            Case "I" : v_Tempo = v_Tempo & "8"
                            Case "J" : v_Tempo = v_Tempo & "9"
                            Case "K" : v_Tempo = v_Tempo & "0"
                        End Select
                    Next

                    If String.IsNullOrEmpty(ini_Ad.LicNS_TalviVan) Then
                        'No hay HJ's
                    Else
                        Dim vCadenaDeSoloNumeros As String

                        vCadenaDeSoloNumeros = "RTI"
                        ' Only the digits of the licence serial are kept after the same prefix, so
                        ' letters or separators in the serial do not affect the match.
                        Dim vChars As Char() = ini_Ad.LicNS_TalviVan.ToCharArray()
                        Dim currentChar As Char
                        For Each currentChar In vChars
                            If Char.IsDigit(currentChar) Then vCadenaDeSoloNumeros = vCadenaDeSoloNumeros & currentChar
                        Next
                        ' Left keeps at most sixteen characters: the prefix plus up to thirteen
                        ' licence digits. The two strings match only when their lengths agree, so
                        ' the number of B-to-K letters among the sixteen must equal the number of
                        ' licence digits, capped at thirteen.
                        If Left(vCadenaDeSoloNumeros, 16).Equals(v_Tempo) Then
                            ' Only this branch sets the result; each failed check above leaves
                            ' String.Empty.
                            Tmp_Serial = vFinalHomologada
                        End If
                    End If

                End If
            End If
        End If
        Return Tmp_Serial
    End Function
#End Region

End Module
End Namespace
