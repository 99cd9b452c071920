Namespace TalviVan
''' <summary>
''' Imports employees from a spreadsheet already loaded into dsImportacion. Rows pass through
''' validation, then a staging table, and are then written to the database in one generated SQL
''' batch.
''' </summary>
Public Class ImportacionEmpleadosAspelNoi

#Region "Variable Privadas"
    ''' <summary>
    ''' Company id used by the row validations and the default-value lookups. InsertarEmpleados and
    ''' ObtenerIdPuesto use gl_Ad.IdEmpresaRegistradaSeleccionada instead.
    ''' </summary>
    Dim _IdEmpresaTalviVan As Integer

    ''' <summary>
    ''' The caller must fill this with the sheet as Tables(0) before calling ImportarEmpleados.
    ''' Every step reads the first table by position.
    ''' </summary>
    Public dsImportacion As DataSet
    ''' <summary>
    ''' Staging table that holds one row per accepted sheet row. It must exist and have the columns
    ''' from ConfiguraDt_EmpleadosAImportar before any row is added.
    ''' </summary>
    Private oDtEmpleadosAImportar As DataTable
    ''' <summary>
    ''' Collects one line per rejected sheet row, and ImportarEmpleados returns it in its final
    ''' message.
    ''' </summary>
    Private sMensajeRes As String
    Private sMensajeDetalle As String

    ''' <summary>
    ''' These six untyped fields hold the raw results of the lookups in LlenaParametrosSistema. They
    ''' are filled once per import and copied into every staging row, so all rows share the same
    ''' defaults.
    ''' </summary>
    Private oEmpresaSeleccionada
    Private oHorarioPorDefecto
    Private oGrupoNominaPorDefecto
    Private oClasificacionFijosPorDefecto
    Private oClasificacionEventualPorDefecto
    Private oPuestoPorDefecto
#End Region

#Region "Sub Privadas"
    ''' <summary>
    ''' Rebuilds the staging schema from scratch as eleven text columns. Column order matters,
    ''' because InsertarEmpleados reads index 4 (the "Nombre" column) by position. Inserting or
    ''' moving a column before it would change which value is used as the position code.
    ''' </summary>
    Private Sub ConfiguraDt_EmpleadosAImportar()
        'le cambio la configuracion a la tabla
        'ocupo ID sucursal, id empleado
        oDtEmpleadosAImportar.Columns.Clear()
        oDtEmpleadosAImportar.Columns.Add("Puesto", GetType(String))                'puesto
        oDtEmpleadosAImportar.Columns.Add("RazonSocial", GetType(String))                'razon social
        oDtEmpleadosAImportar.Columns.Add("NumeroEmpleado", GetType(String))                'numero empleado
        oDtEmpleadosAImportar.Columns.Add("Codigo", GetType(String))                  'codigo
        oDtEmpleadosAImportar.Columns.Add("Nombre", GetType(String))                  'nombre
        oDtEmpleadosAImportar.Columns.Add("Mail", GetType(String))                'mail
        oDtEmpleadosAImportar.Columns.Add("IdAreaAcceso", GetType(String))                  'io area de acceso
        oDtEmpleadosAImportar.Columns.Add("NombreAreaAcceso", GetType(String))                 'nombre de area de acceso
        oDtEmpleadosAImportar.Columns.Add("IdMedioComunicacion", GetType(String))                 ' medio de comunicacion
        oDtEmpleadosAImportar.Columns.Add("NombreJornada", GetType(String))                  'jornada
        oDtEmpleadosAImportar.Columns.Add("CentroUtilidad", GetType(String))
    End Sub
    ''' <summary>
    ''' Drives the whole import: structure check, per-row validation, staging, then one database
    ''' batch. The return type is Object because it returns either Boolean False or a message
    ''' string, so callers must handle both.
    ''' </summary>
    Public Function ImportarEmpleados() As Object

        ' registrosinsertados counts rows accepted into the staging table, not rows confirmed by
        ' the database. With 10 sheet rows where 3 fail validation, it ends at 7 and
        ' registroevaluados at 10.
        Dim registrosinsertados As Integer = 0
        Dim registroevaluados As Integer = 0

        'valida que se tenga la estructura de excel necestaria para su envio
        If Not ValidaEstructuraExcel() Then
            ' The structure check has already shown its own message box, so only False is returned
            ' here, with no text.
            Return False
        End If

        'valida que al menos contenga un registro
        If dsImportacion.Tables(0).Rows.Count <= 0 Then
            ' An empty sheet stops here, before the default-value lookups run.
            Return "No hay registros en la hoja a importar"
        End If

        'cargamos los parametros que se usara la sistema
        LlenaParametrosSistema()

        'se recorre el docuemnto para su evaluacion
        For Each CurrentRow As DataRow In dsImportacion.Tables(0).Rows
            ' Every row is counted, whether it is accepted or not.
            registroevaluados += 1
            ' A rejected row adds its reason to sMensajeRes and is skipped. The loop keeps going,
            ' so one bad row does not stop the rest.
            If (ValidaRegistroDocumento(CurrentRow)) = True Then

                registrosinsertados += 1
                AgregaRegistroDt_EmpleadosAImportar(CurrentRow)

            End If
        Next

        ' Runs even when no row was accepted. In that case the batch contains only the
        ' declarations and the TRY/CATCH wrapper.
        InsertarEmpleados()

        Return sMensajeDetalle & sMensajeRes & "el proceso de importacion de empleados de QUONOI ha concluido." &
            " se insertaron " & registrosinsertados & " empleados a la tabla de importacion" & registroevaluados.ToString

    End Function
    ''' <summary>
    ''' Checks the first seven column headers by exact name and position. Extra columns after the
    ''' seventh are allowed, and the optional eighth one is read later as CentroUtilidad. A header
    ''' such as "No. de empleado" with an extra space fails the check.
    ''' </summary>
    Private Function ValidaEstructuraExcel() As Object
        'valida que la estructura de las columnas sean las correctas y que los nmbres guarden total relacion con lo que necesita el 
        'sistema
        With dsImportacion.Tables(0)

            ' Sets a default result so every path through the function returns a value.
            ValidaEstructuraExcel = False

            If .Columns.Count >= 7 AndAlso
                .Columns(0).ColumnName = "No.de empleado" AndAlso _
                .Columns(1).ColumnName = "Nombre" AndAlso
                .Columns(2).ColumnName = "R.F.C." AndAlso
                .Columns(3).ColumnName = "Departamento" AndAlso
                .Columns(4).ColumnName = "Puesto" AndAlso
                .Columns(5).ColumnName = "Sucursal" AndAlso
                .Columns(6).ColumnName = "Centro de costo" Then
                Return True
            Else
                ' Tells the user the expected headers before returning False. The import therefore
                ' has a UI side effect and can't run unattended.
                MsgBox("La estructura del documento a importar es incorrecta, debe contener las siguientes columnas: " & vbNewLine &
                       vbNewLine &
                       "Numero de empleado" & vbTab &
                       "Nombre" & vbTab &
                       "R.F.C." & vbTab &
                       "Departamento" & vbTab &
                       "Puesto" & vbTab &
                       "Sucursal" & vbTab &
                       "Centro de costos" & vbNewLine, vbExclamation, "Atencion")
                Return False
            End If

        End With
    End Function
    ''' <summary>
    ''' Checks the position code (sheet column 4) and then the branch code (sheet column 5) against
    ''' the database. It returns at the first failure, so a row logs at most one message. A cell
    ''' whose text is "NaN" skips its check and counts as passing.
    ''' </summary>
    Private Function ValidaRegistroDocumento(CurrentRow As DataRow) As Boolean
        'se valta el registro en cuuestion para su posterior insercion
        '1.- que ya existe el puesto en el sistema

        If CurrentRow(4).ToString <> "NaN" Then
            ' Single quotes in the cell are doubled so the value stays inside its SQL string
            ' literal. A result of Nothing means no match, and the row is rejected.
            If Ejecutar_AfectacionDevuelveString(TextResourceReader.GetDecodedText(832192039, 223732931, 1421645900) & _IdEmpresaTalviVan &
                                               TextResourceReader.GetDecodedText(1345164016, 223732961, 1421645868) & Replace(CurrentRow(4).ToString, "'", "''") & "'",
                                               ini_Ad.NombreDelSistemaChecador,
                                               ini_Ad.BaseDatosInstanciaTalviVan,
                                               "COMPLETO") Is Nothing Then
                sMensajeRes += "El puesto  " & CurrentRow(4) & " no existe en el catalogo  " & TextResourceReader.GetDecodedText(381059983, 223732631, 1421645852) & vbNewLine
                Return False
            End If
        End If


        If CurrentRow(5).ToString <> "NaN" Then
            ' Looks the branch code up as cdgirarea in IR_AREAACCESO for the same company. A
            ' missing match rejects the row.
            If Ejecutar_AfectacionDevuelveString("SELECT idirarea FROM IR_AREAACCESO WHERE idEmpresa = " & _IdEmpresaTalviVan & " AND cdgirarea  = '" & Replace(CurrentRow(5).ToString, "'", "''") & "'",
                                               ini_Ad.NombreDelSistemaChecador,
                                               ini_Ad.BaseDatosInstanciaTalviVan,
                                               "COMPLETO") Is Nothing Then
                sMensajeRes += "El area de acceso  " & CurrentRow(5) & " no existe en el catalogo  " & TextResourceReader.GetDecodedText(1839757677, 223732425, 1421645852) & vbNewLine
                Return False
            End If
        End If
        Return True

    End Function
    ''' <summary>
    ''' Runs six single-value lookups keyed by _IdEmpresaTalviVan and stores each result in its
    ''' field. ImportarEmpleados calls it once, before the row loop, so the values must not depend
    ''' on the row.
    ''' </summary>
    Private Sub LlenaParametrosSistema()
        'obtine los parametros del sistema ocupados para la insercion
        oEmpresaSeleccionada = Ejecutar_AfectacionDevuelveString(TextResourceReader.GetDecodedText(331876021, 223733909, 1421646008) & _IdEmpresaTalviVan & TextResourceReader.GetDecodedText(149004592, 223733937, 1421645846),
                                                               ini_Ad.NombreDelSistemaChecador,
                                                               ini_Ad.BaseDatosInstanciaTalviVan,
                                                               "COMPLETO")
        oHorarioPorDefecto = Ejecutar_AfectacionDevuelveString(TextResourceReader.GetDecodedText(1193809885, 223733831, 1421646008) & _IdEmpresaTalviVan & TextResourceReader.GetDecodedText(1766203876, 223733859, 1421645846),
                                                               ini_Ad.NombreDelSistemaChecador,
                                                               ini_Ad.BaseDatosInstanciaTalviVan,
                                                               "COMPLETO")
        oGrupoNominaPorDefecto = Ejecutar_AfectacionDevuelveString(TextResourceReader.GetDecodedText(2048245350, 223733757, 1421645900) & _IdEmpresaTalviVan & TextResourceReader.GetDecodedText(1772909107, 223733529, 1421645846),
                                                                   ini_Ad.NombreDelSistemaChecador,
                                                                   ini_Ad.BaseDatosInstanciaTalviVan,
                                                                   "COMPLETO")
        oClasificacionFijosPorDefecto = Ejecutar_AfectacionDevuelveString(TextResourceReader.GetDecodedText(857259157, 223733407, 1421645896) & _IdEmpresaTalviVan & TextResourceReader.GetDecodedText(2125395563, 223733435, 1421645846),
                                                                          ini_Ad.NombreDelSistemaChecador,
                                                                          ini_Ad.BaseDatosInstanciaTalviVan,
                                                                          "COMPLETO")
        oClasificacionEventualPorDefecto = Ejecutar_AfectacionDevuelveString(TextResourceReader.GetDecodedText(1863611909, 223733327, 1421646010) & _IdEmpresaTalviVan & TextResourceReader.GetDecodedText(681040963, 223733355, 1421645846),
                                                                             ini_Ad.NombreDelSistemaChecador,
                                                                             ini_Ad.BaseDatosInstanciaTalviVan,
                                                                             "COMPLETO")
        oPuestoPorDefecto = Ejecutar_AfectacionDevuelveString(TextResourceReader.GetDecodedText(2131452057, 223733021, 1421645972) & _IdEmpresaTalviVan & TextResourceReader.GetDecodedText(2106534559, 223733049, 1421645846),
                                                              ini_Ad.NombreDelSistemaChecador,
                                                              ini_Ad.BaseDatosInstanciaTalviVan,
                                                              "COMPLETO")

    End Sub
    ''' <summary>
    ''' Copies one validated sheet row into the staging table. It mixes sheet cells (by position)
    ''' with the shared defaults, and "NaN" cells fall back to a default. It writes only to
    ''' oDtEmpleadosAImportar.
    ''' </summary>
    Private Function AgregaRegistroDt_EmpleadosAImportar(currentRow As DataRow) As Boolean

        Dim newRow As DataRow = oDtEmpleadosAImportar.NewRow
        'mapeo de la celda en el excel con la dt
        newRow("Puesto") = currentRow(4)
        newRow("RazonSocial") = currentRow(5)
        newRow("NumeroEmpleado") = currentRow(0)
        newRow("Codigo") = currentRow(2)
        newRow("Nombre") = oPuestoPorDefecto
        newRow("Mail") = oEmpresaSeleccionada
        ' IIf evaluates both branches and returns Object. If sheet column 1 reads "NaN", the value
        ' comes from oHorarioPorDefecto instead.
        newRow("IdAreaAcceso") = IIf(currentRow(1).ToString <> "NaN", currentRow(1), oHorarioPorDefecto)
        ' Same fallback rule: a "NaN" in sheet column 6 is replaced by oGrupoNominaPorDefecto.
        newRow("NombreAreaAcceso") = IIf(currentRow(6).ToString <> "NaN", currentRow(6), oGrupoNominaPorDefecto)
        newRow("IdMedioComunicacion") = oClasificacionFijosPorDefecto
        newRow("NombreJornada") = oClasificacionEventualPorDefecto
        ' The short-circuiting If reads column 7 only when the sheet has more than seven columns.
        ' A seven-column sheet, or a "NaN" in that cell, gets the fixed text value instead.
        newRow("CentroUtilidad") = If(currentRow.Table.Columns.Count > 7 AndAlso currentRow(7).ToString <> "NaN", currentRow(7), TextResourceReader.GetDecodedText(603143522, 223734019, 1421645824))

        oDtEmpleadosAImportar.Rows.Add(newRow)
    End Function
    ''' <summary>
    ''' Builds the whole import as one T-SQL script inside TRY/CATCH and sends it in a single call.
    ''' Any error inside the batch jumps to the CATCH block, so later rows in the script do not run.
    ''' </summary>
    Private Sub InsertarEmpleados()
        Dim sSentenciaSQL As String = String.Empty
        sSentenciaSQL += "BEGIN TRY " & vbNewLine
        sSentenciaSQL += TextResourceReader.GetDecodedText(488789703, 223735711, 1421645852)
        ' Declared once at the top of the batch and reassigned for each employee, since T-SQL does
        ' not allow declaring the same variable twice in one batch.
        sSentenciaSQL += "DECLARE @IdPuesto AS INT " & vbNewLine
        sSentenciaSQL += "DECLARE @IdAreaAcceso AS INT " & vbNewLine

        ' For each staged row, the loop appends an area lookup, the position id text and one
        ' INSERT into FC_EMPLEADOS.
        For Each CurrentRow As DataRow In oDtEmpleadosAImportar.Rows


            sSentenciaSQL += "SELECT @IdAreaAcceso  = idirarea" & _
                "  FROM IR_AREAACCESO  WHERE idEmpresa = "
            ' The company id here comes from gl_Ad, not from _IdEmpresaTalviVan, which the
            ' validation used.
            sSentenciaSQL = sSentenciaSQL & gl_Ad.IdEmpresaRegistradaSeleccionada & TextResourceReader.GetDecodedText(842020416, 223735775, 1421645878)


            ' ObtenerIdPuesto queries the database right away, while the script is being built.
            ' Its result is pasted into the script as text. The code passed in is staging column 4
            ' ("Nombre"), which holds oPuestoPorDefecto.
            sSentenciaSQL += ObtenerIdPuesto(CurrentRow(4).ToString) & TextResourceReader.GetDecodedText(1334214988, 223735785, 1421645878)

            sSentenciaSQL += "INSERT INTO FC_EMPLEADOS( " & vbNewLine &
                                "IdSeguimientoVinculacion, " & vbNewLine &
                                "IdDivision," & vbNewLine &
                                "IdEmpresa," & vbNewLine &
                                "IdFolderBase," & vbNewLine &
                                "FechaAltaEmpresa," & vbNewLine &
                                "Nombre," & vbNewLine &
                                "FechaRegistro," & vbNewLine &
                                "FechaUltimaActualizacion," & vbNewLine &
                                "CodigoImportacion," & vbNewLine &
                                "Activo," & vbNewLine &
                                "IdPuesto," & vbNewLine &
                                "IdAreaAcceso," & vbNewLine &
                    "TipoAreaAcceso)" & vbNewLine
            ' Each value fragment takes a staging column by name and doubles its single quotes
            ' before wrapping it in the surrounding literal text.
            sSentenciaSQL += TextResourceReader.GetDecodedText(964167134, 223735777, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(1767797529, 223735557, 1421645870)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(198470840, 223735555, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(1531406221, 223735581, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(2051148856, 223735569, 1421645886)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(537594810, 223735599, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(1703333993, 223735593, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(1913996515, 223735631, 1421645868)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(727531875, 223735621, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(2035411534, 223735623, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(1888004541, 223735653, 1421645868)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(1646794548, 223735651, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(2084532228, 223735677, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(652577356, 223735427, 1421645868)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(1231108525, 223735453, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(168610806, 223735459, 1421645868)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(908870422, 223735485, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(1377013884, 223735473, 1421645886)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(940144253, 223735503, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(1229915395, 223735533, 1421645868)
            sSentenciaSQL += TextResourceReader.GetDecodedText(1762560451, 223735535, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(328037380, 223735541, 1421645860)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(1907928645, 223735539, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(250831812, 223735309, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(2136988133, 223735317, 1421645866)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(1353576836, 223735315, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(1223806328, 223735341, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(84877416, 223735329, 1421645886)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(901078067, 223735359, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(437388859, 223735207, 1421645898)
            ' This value is reformatted by ConvierteHacia_aaaa_mm_dd_HHmmss before quoting, so the
            ' script receives it in that function's date-time layout.
            sSentenciaSQL = sSentenciaSQL & TextResourceReader.GetDecodedText(703221213, 223735201, 1421645872) &
                                Replace(ConvierteHacia_aaaa_mm_dd_HHmmss(CurrentRow(TextResourceReader.GetDecodedText(949559004, 223735239, 1421645868)).ToString), "'", "''") &
                                TextResourceReader.GetDecodedText(1782494739, 223735261, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(330932686, 223735109, 1421645898)
            sSentenciaSQL += TextResourceReader.GetDecodedText(2079991645, 223735111, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(435263226, 223735135, 1421645882)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(224347999, 223735125, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(784326769, 223735127, 1421645872) &
                                Replace(CurrentRow(TextResourceReader.GetDecodedText(1711954643, 223735165, 1421645860)).ToString, "'", "''") &
                                TextResourceReader.GetDecodedText(1897456995, 223735163, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(2115469401, 223735015, 1421645894)
            sSentenciaSQL += TextResourceReader.GetDecodedText(752094374, 223735037, 1421645876)
            sSentenciaSQL += TextResourceReader.GetDecodedText(1302819822, 223735033, 1421645878)
            sSentenciaSQL += TextResourceReader.GetDecodedText(1548926543, 223734833, 1421645946)

        Next
        ' The CATCH block adds the failing script line to the message and re-raises it at severity
        ' 16, so the error reaches the client call instead of being swallowed.
        sSentenciaSQL += "END TRY" & vbNewLine &
                            "BEGIN CATCH" & vbNewLine &
                            "DECLARE  @ErrorMessage NVARCHAR(4000) = ERROR_MESSAGE()" & vbNewLine &
                            "DECLARE @ErrorLine	int = Error_LINE()" & vbNewLine &
                            "Select @ErrorMessage = 'Error en el procedimiento en la linea ' + CAST(@ErrorLine as Varchar) + ', descripcion del error: ' + @ErrorMessage" & vbNewLine &
                            "RAISERROR (@ErrorMessage , 16 , 1)" & vbNewLine &
                            "END CATCH" & vbNewLine

        ' A result above zero counts as success and shows the confirmation. Any other result falls
        ' through to the generic error message below.
        If Ejecutar_Afectacion(sSentenciaSQL,
                               ini_Ad.NombreDelSistemaChecador,
                               ini_Ad.BaseDatosInstanciaTalviVan, "REPORTE", False) > 0 Then
            MsgBox("El proceso ha concluido de forma satisfactoria", MsgBoxStyle.Information, "Importador De datos")
            Exit Sub
        End If
        MsgBox("Ha ocurrido un error durante la ejecucion para el proceso ponerse en contacto con sistemas", MsgBoxStyle.Information, "Importador De datos")

    End Sub
#End Region

#Region "Fucniones Privadas"
    ''' <summary>
    ''' Looks up a position id by exact code for gl_Ad.IdEmpresaRegistradaSeleccionada. The
    ''' Modern_Spanish_CS_AS collation makes the match case- and accent-sensitive, so "ven01" does
    ''' not match "VEN01". There is no declared return type, so it returns Object.
    ''' </summary>
    Private Function ObtenerIdPuesto(CodigoPuesto As String)

        Return Ejecutar_Afectacion("SELECT IdPuesto FROM FC_PUESTOS WHERE IdEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & _
                                                        " AND Codigo = '" & Replace(CodigoPuesto, "'", "''") & "' COLLATE Modern_Spanish_CS_AS",
                                                        ini_Ad.NombreDelSistemaChecador,
                                                        ini_Ad.BaseDatosInstanciaTalviVan,
                                                        "COMPLETO",
                                                        True)
    End Function
#End Region

End Class
End Namespace
