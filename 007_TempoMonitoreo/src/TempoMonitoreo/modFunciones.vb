Namespace TempoMonitoreo
''' <summary>
''' Loads connection and licence values from csInicializacion into the shared Settings object,
''' stripes grid rows, and checks terminal enabling codes. ExtraerVariables_Conexion and
''' ExtraerVariables_Iniciacion both write Settings, and both set FechaMaximaSinLicenciaANSI, so
''' whichever runs last decides that value. VerificarCodigoHabilitacion passes the enabling code to
''' InvertirCodigo and compares the decoded text with the end of the serial number. InvertirCodigo
''' reads Settings.LicNS_TalviVan, so no code can pass until ExtraerVariables_Iniciacion has filled
''' it. VerificarTerminalesHabilitadas runs that check on every row of a DataSet and marks the rows
''' that fail.
''' </summary>
Module modFunciones
    ''' <summary>
    ''' Copies the connection settings into Settings. When the source has no file, every field is
    ''' blanked except the two that default to "TalviVan". Tmp is declared as Object, so each member
    ''' is looked up at run time. If Tmp is Nothing, or a member is missing or cannot convert, the
    ''' empty Catch swallows the error and Settings keeps whatever was assigned before the failure.
    ''' </summary>
    Public Sub ExtraerVariables_Conexion()
        Dim Tmp As Object

        '**********************************************************************************
        'Traer la información de la conexión.ini
        '**********************************************************************************
        Try
            ' The returned object's Archivo member decides between the blank-defaults branch and
            ' the copy branch below.
            Tmp = csInicializacion.ExtraerVariablesDeConexion()
            If Tmp.Archivo = Nothing Then
                With Settings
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
            With Settings
                .EsServidor = CStr(Tmp.EsServidor)
                .Servidor = CStr(Tmp.Servidor)
                .InstanciaTalviVan = CStr(Tmp.InstanciaTalviVan)
                .UserNameInstanciaTalviVan = CStr(Tmp.UserInstanciaTalviVan)
                .PasswordInstanciaTalviVan = CStr(Tmp.PasswordInstanciaTalviVan)
                .BaseDatosInstanciaTalviVan = CStr(Tmp.BaseDatosInstanciaTalviVan)
                .NombreDelSistemaChecador = CStr(Tmp.NombreDelSistemaChecador)
                ' The Nominas connection reuses the TalviVan instance and credentials, so changing
                ' the TalviVan values also changes the Nominas values.
                .InstanciaNominas = .InstanciaTalviVan
                .UserNameInstanciaNominas = .UserNameInstanciaTalviVan
                .PasswordInstanciaNominas = .PasswordInstanciaTalviVan
                ' RutaAplicacion is fetched by key through a separate call instead of being read
                ' from Tmp.
                .RutaAplicacion = csInicializacion.ObtenerVariableDeConexion("RutaAplicacion")

                .VersionDelEnsamblado = CStr(Tmp.Version)
                ' ExtraerVariables_Iniciacion also writes this field, from a differently named
                ' source member, and overwrites it if it runs afterwards.
                .FechaMaximaSinLicenciaANSI = CStr(Tmp.FechaDeCaducidad)
            End With

        Catch ex As Exception

        End Try
        '*****************************************************
        'Información
    End Sub

    ''' <summary>
    ''' Same pattern as ExtraerVariables_Conexion, but for the licence and operating-date fields.
    ''' All of them are blanked when Archivo is Nothing, and any run-time failure is silently
    ''' swallowed, which can leave Settings partly filled.
    ''' </summary>
    Public Sub ExtraerVariables_Iniciacion()
        Dim Tmp As Object

        '**********************************************************************************
        'Traer la información del sistema.ini
        '**********************************************************************************
        Try
            ' LicNS_TalviVan, set from this object below, is the value InvertirCodigo later checks
            ' enabling codes against.
            Tmp = csInicializacion.ExtraerVariablesDeIniciacion()
            If Tmp.Archivo = Nothing Then
                With Settings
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
                    .DiasDePermiso = String.Empty
                    .DiasRestantes = String.Empty
                    .PrimeraFechaDeOperacionANSI = String.Empty
                    .UltimaFechaANSI = String.Empty
                    .FechaMaximaSinLicenciaANSI = String.Empty
                    .UltimaHora = String.Empty
                    .UltimoMinuto = String.Empty
                    .UltimoSegundo = String.Empty
                    .NombreDelSistemaDeNominas = String.Empty
                    .VersionDeLaBD = String.Empty
                End With
                Exit Sub
            End If
            '*************************
            With Settings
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
                .DiasDePermiso = CStr(Tmp.DiasDePermiso)
                .DiasRestantes = CStr(Tmp.DiasRestantes)
                .PrimeraFechaDeOperacionANSI = CStr(Tmp.PrimeraFechaDeOperacionANSI)
                .UltimaFechaANSI = CStr(Tmp.UltimaFechaANSI)
                .FechaMaximaSinLicenciaANSI = CStr(Tmp.FechaMaximaSinLicenciaANSI)
                .UltimaHora = CStr(Tmp.UltimaHora)
                .UltimoMinuto = CStr(Tmp.UltimoMinuto)
                .UltimoSegundo = CStr(Tmp.UltimoSegundo)
                ' The source member is NombreDelSistema, not NombreDelSistemaDeNominas.
                .NombreDelSistemaDeNominas = CStr(Tmp.NombreDelSistema)
                .VersionDeLaBD = CStr(Tmp.VersionDeLaBD)
            End With
        Catch ex As Exception

        End Try
        '*****************************************************
        'Información
    End Sub

    ''' <summary>
    ''' Paints alternating row backgrounds. Index 0, which is the first visible row, gets
    ''' pColorImpar, and index 1 gets pColorPar. For example, rows 0, 2 and 4 take the first colour
    ''' and rows 1 and 3 take the second.
    ''' </summary>
    Public Sub ColorearGRILLA(ByVal pDGV As DataGridView, ByVal pColorImpar As Color, ByVal pColorPar As Color)
        Dim vFila As Object

        ' vFila is late-bound, so Index is resolved at run time, and each row is then looked up
        ' again by that index.
        For Each vFila In pDGV.Rows

            If vFila.Index Mod 2 = 0 Then
                pDGV.Rows(CInt(vFila.Index)).DefaultCellStyle.BackColor = pColorImpar
            Else
                pDGV.Rows(CInt(vFila.Index)).DefaultCellStyle.BackColor = pColorPar
            End If
        Next
        '*****************************************************
        'Se colorea la GRILLA
    End Sub

    ''' <summary>
    ''' Returns True only when both the serial and the code are non-empty and the last 10 characters
    ''' of the serial equal the text InvertirCodigo decodes from the code. pConMensaje turns message
    ''' boxes on. pMensajeSoloEnCasoDeError, when True, suppresses only the success box. A Nothing
    ''' serial or code throws at the Length checks.
    ''' </summary>
    Public Function VerificarCodigoHabilitacion(ByVal pConMensaje As Boolean, ByVal pMensajeSoloEnCasoDeError As Boolean, ByVal pModelo As String, ByVal pNumeroSerie As String, ByVal pCodigoHabilitacion As String) As Boolean
        Dim v_Temp As String           'Temporal que almacena el resultado del otro metodo
        Dim Tmp_Resultado As Boolean

        '*****************************************************
        'Variables Locales
        Tmp_Resultado = False

        ' An empty serial is rejected before decoding, so an empty decoded result can never match
        ' through this path.
        If pNumeroSerie.Length = 0 Then
            If pConMensaje = True Then MsgBox("El Número de Serie del Controlador FLEX está vacío", MsgBoxStyle.Information, "Clave no permitida")

        ElseIf pCodigoHabilitacion.Length = 0 Then
            If pConMensaje = True Then MsgBox("El Código de Habilitación está vacío", MsgBoxStyle.Information, "Clave no permitida")

        Else
            ' InvertirCodigo returns String.Empty on any failed step, and its output is 10
            ' characters long when it succeeds.
            v_Temp = InvertirCodigo(pCodigoHabilitacion, pModelo)
            ' Right returns the whole serial when it is shorter than 10 characters, so such a
            ' serial can never equal a 10-character decoded value.
            If Right(pNumeroSerie, 10) = v_Temp Then
                If pConMensaje = True And pMensajeSoloEnCasoDeError = False Then MsgBox("El Código de Habilitación es el correcto." & v_Temp.ToString, MsgBoxStyle.Information, "Clave correcta")

            Else
                If pConMensaje = True Then MsgBox("El Código de Habilitación es incorrecto." & v_Temp.ToString, MsgBoxStyle.Information, "Clave incorrecta")
                ' Leaving here returns the function's default value, False.
                Exit Function

            End If
            Tmp_Resultado = True

        End If
        Return Tmp_Resultado
        '*****************************************************
        'Verificar el código de Habilitación del Locutório
    End Function

    ''' <summary>
    ''' Decodes a long enabling code into 10 characters. It first checks a checksum against the
    ''' model name, then checks a 16-character fingerprint against the digits of
    ''' Settings.LicNS_TalviVan. It returns String.Empty when the code has 20 characters or fewer,
    ''' when any check fails, or when the licence field is empty.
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

        ' Codes of 21 to 23 characters take the odd positions 1 to 19. Longer codes take every
        ' third position from 1 to 28. Either way, up to 10 letters are collected.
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
            ' Each letter B to T at position i becomes a two-digit number equal to its base minus
            ' i. For example, B at position 1 gives 49 − 1 = 48, and T at position 10 gives 67 −
            ' 10 = 57. Every result falls between 39 and 66, so each letter adds exactly two
            ' digits. A letter outside B to T adds nothing.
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

            ' Turns the 20 digits into 10 characters, one per pair, each character having the
            ' pair's value as its code. If any letter was skipped above, the digit string runs
            ' short and CInt on an empty piece throws. Nothing in this module catches that
            ' exception.
            vFinalHomologada = String.Empty
            For vJ As Integer = 0 To 9
                vFinalHomologada = vFinalHomologada & ChrW(CInt(Mid(vClaveSoloNumeros, (vJ * 2) + 1, 2)))
            Next

            ' The key is the sum of the character codes of the model name, and an empty model
            ' gives 0.
            vLLave = 0
            For vI As Integer = 1 To pModelo.Length
                vLLave = vLLave + AscW(Mid(pModelo, vI, 1))
            Next

            ' Adds up only those decoded characters that IsNumeric accepts, ignoring the rest.
            Dim vSumaDeLaFinal As Integer = 0
            For vI As Integer = 1 To 10
                If IsNumeric(Mid(vFinalHomologada, vI, 1)) Then
                    vSumaDeLaFinal = CInt(vSumaDeLaFinal + CDbl(Mid(vFinalHomologada, vI, 1)))
                End If
            Next

            ' The checksum is everything from position 37 to the end, so any code shorter than 37
            ' characters gives an empty string, fails IsNumeric, and returns empty. For example,
            ' if the model codes sum to 300 and the digit sum is 12, the tail must read 312. A
            ' tail too large for Integer overflows in CInt.
            If IsNumeric(Mid(pCadena_a_Invertir, 37)) Then
                If vLLave + vSumaDeLaFinal = CInt(Mid(pCadena_a_Invertir, 37)) Then
                    ' Builds "RTI" followed by 16 picked characters, 19 characters in all. The
                    ' picks are every third position from 3 to 30, then positions 31 to 36.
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
                    ' Reorders positions 1 to 16 of v_Tempo in the order 16, 14, 15, 13, 1–4,
                    ' 9–12, 5–8. This places the "RTI" prefix at output positions 5 to 7, and
                    ' positions 17 to 19 (code positions 34 to 36) are dropped.
                    vCadenaReordenada = Mid(v_Tempo, 16, 1) & Mid(v_Tempo, 14, 1) & Mid(v_Tempo, 15, 1) & Mid(v_Tempo, 13, 1) & Mid(v_Tempo, 1, 1) & Mid(v_Tempo, 2, 1) & Mid(v_Tempo, 3, 1) & Mid(v_Tempo, 4, 1) & Mid(v_Tempo, 9, 1) & Mid(v_Tempo, 10, 1) & Mid(v_Tempo, 11, 1) & Mid(v_Tempo, 12, 1) & Mid(v_Tempo, 5, 1) & Mid(v_Tempo, 6, 1) & Mid(v_Tempo, 7, 1) & Mid(v_Tempo, 8, 1)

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

                    ' With no licence serial loaded, nothing can match and the function returns
                    ' String.Empty.
                    If Settings.LicNS_TalviVan = String.Empty Then
                        'No hay HJ's
                    Else
                        Dim vCadenaDeSoloNumeros As String

                        vCadenaDeSoloNumeros = "RTI"
                        ' Keeps only the digits of the licence serial, after an "RTI" prefix, so
                        ' letters and separators in the stored serial are ignored.
                        Dim vChars As Char() = Settings.LicNS_TalviVan.ToCharArray()
                        Dim currentChar As Char
                        For Each currentChar In vChars
                            If Char.IsDigit(currentChar) Then vCadenaDeSoloNumeros = vCadenaDeSoloNumeros & currentChar
                        Next
                        ' Equals compares exactly, so the lengths must agree. With 13 or more
                        ' licence digits, the reordered string must have yielded exactly 13 mapped
                        ' digits.
                        If Left(vCadenaDeSoloNumeros, 16).Equals(v_Tempo) Then
                            ' The 10 decoded characters are what VerificarCodigoHabilitacion
                            ' compares with the last 10 characters of the serial number.
                            Tmp_Serial = vFinalHomologada
                        End If
                    End If

                End If
            End If
        End If
        Return Tmp_Serial
    End Function

    ''' <summary>
    ''' Checks every row of the first table. A failing row gets the string "False" in
    ''' HabilitadaConLicencia, and a passing row is left unchanged. CStr throws if Modelo,
    ''' NumeroDeSerieController or CodigoHabilitacion holds DBNull.
    ''' </summary>
    Public Sub VerificarTerminalesHabilitadas(ByVal pTerminales As DataSet)
        For Each Tmp As Object In pTerminales.Tables(0).Rows
            ' Messages are turned off here, but InvertirCodigo can still show its own box for
            ' codes of 21 to 23 characters.
            If VerificarCodigoHabilitacion(False, True, CStr(Tmp("Modelo")), CStr(Tmp("NumeroDeSerieController")), CStr(Tmp("CodigoHabilitacion"))) = False Then
                Tmp("HabilitadaConLicencia") = "False"
            End If
        Next
    End Sub


End Module
End Namespace
