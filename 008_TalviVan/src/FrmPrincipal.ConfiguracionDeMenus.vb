Namespace TalviVan
Partial Public Class FrmPrincipal

    ''' <summary>
    ''' Enables the options of both menus for the user of the session: every option for the
    ''' administrator (ADMIN), otherwise the ones the user's privilege list holds for this form
    ''' (modPrivilegios.RevisarMenuUsuario with the option's name). Options that only open a
    ''' submenu stay enabled. pOrigen is the moment the menus are set up (start, after the
    ''' settings, after the users); it does not change the rule.
    ''' </summary>
    Public Sub ConfigurarTodosLosMenus(ByVal pOrigen As String)
        Dim esAdministrador As Boolean = String.Equals(If(gl_Ad.idUsuario, "").Trim, "ADMIN", StringComparison.OrdinalIgnoreCase)
        For Each menu As MenuStrip In New MenuStrip() {MenuPrincipal, MenuBotones}
            For Each item As ToolStripItem In menu.Items
                ConfigurarOpcion(item, esAdministrador)
            Next
        Next
    End Sub

    Private Sub ConfigurarOpcion(ByVal pItem As ToolStripItem, ByVal pEsAdministrador As Boolean)
        Dim desplegable As ToolStripDropDownItem = TryCast(pItem, ToolStripDropDownItem)
        If desplegable IsNot Nothing AndAlso desplegable.HasDropDownItems Then
            For Each hijo As ToolStripItem In desplegable.DropDownItems
                ConfigurarOpcion(hijo, pEsAdministrador)
            Next
            Exit Sub
        End If
        If TypeOf pItem Is ToolStripSeparator OrElse String.IsNullOrEmpty(pItem.Name) Then Exit Sub
        pItem.Enabled = pEsAdministrador OrElse modPrivilegios.RevisarMenuUsuario(Me.Name, pItem.Name)
    End Sub

    ''' <summary>
    ''' Date of an ANSI date (yyyyMMdd, as text or number): 20240305 gives 5 March 2024.
    ''' </summary>
    Public Shared Function Convertir_FechaANSI_en_ddMMMMyyyy(ByVal pFechaANSI As Object) As Date
        Return Date.ParseExact(CStr(pFechaANSI).Trim, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Keeps the user name of the session for the notes of the incidences captured by hand.
    ''' </summary>
    Public Sub EstableceNombreUsuarioAdministrador(ByVal pNombreUsuario As String)
        FrmInterfazIncidencias.strNombreUsuarioAdministrador = pNombreUsuario
    End Sub

    ''' <summary>
    ''' Reads the general settings (CatSistema, the table FrmConfiguraSistema saves) into the
    ''' session: the tolerance minutes around shift and meal times and the lateness count that
    ''' spares the absence. Without settings they stay as they are.
    ''' </summary>
    Public Sub ObtenerConfiguracionesGenerales()
        Dim ds As DataSet = Obtener_dsDeSQL("SELECT TOP 1 MinsAnterioresHoraTurnoEntrada, MinsAnterioresHoraTurnoSalida, MinsPosterioresHoraTurnoSalida, " &
                                            "MinsAnterioresHoraComidaEntrada, MinsPosterioresHoraComidaEntrada, MinsPosterioresHoraComidaSalida, " &
                                            "MaxRetardosEnPeriodoParaNoAplicarFalta FROM CatSistema",
                                            "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim fila As DataRow = ds.Tables(0).Rows(0)
        gl_Ad.MinsAnterioresHoraTurnoEntrada = EnteroDe(fila("MinsAnterioresHoraTurnoEntrada"))
        gl_Ad.MinsAnterioresHoraTurnoSalida = EnteroDe(fila("MinsAnterioresHoraTurnoSalida"))
        gl_Ad.MinsPosterioresHoraTurnoSalida = EnteroDe(fila("MinsPosterioresHoraTurnoSalida"))
        gl_Ad.MinsAnterioresHoraComidaEntrada = EnteroDe(fila("MinsAnterioresHoraComidaEntrada"))
        gl_Ad.MinsPosterioresHoraComidaEntrada = EnteroDe(fila("MinsPosterioresHoraComidaEntrada"))
        gl_Ad.MinsPosterioresHoraComidaSalida = EnteroDe(fila("MinsPosterioresHoraComidaSalida"))
        gl_Ad.MaxRetardosEnPeriodoParaNoAplicarFalta = EnteroDe(fila("MaxRetardosEnPeriodoParaNoAplicarFalta"))
    End Sub

    Private Shared Function EnteroDe(ByVal pValor As Object) As Integer
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Return 0
        Return CInt(pValor)
    End Function

End Class
End Namespace
