' Helpers in the modLMDs module that pick a SQL text by key, run queries into DataSets, and
' execute statements that return a row count or a first-column value. Every executing method first
' overwrites the shared gl_Ad.CadenaConexionSQL with the result of CadenaDeConexion for the given
' system or instance and database. That string keeps whatever value the most recent call set.
' Failures are passed to LanzarFormaDeExcepciones rather than rethrown, so callers receive a
' default result instead of an exception. The defaults are an empty DataSet, -1, or an empty
' string.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports Newtonsoft.Json
Imports Tempo_API_Contpaq

Namespace TalviVan
Partial Module modLMDs

    ''' <summary>
    ''' Maps a query key to a SQL text. Each case builds the text by appending decoded fragments to
    ''' gStrQuery in order. The order of the appends is the order of the fragments in the final
    ''' statement.
    ''' </summary>
    Public Function SeleccionaQuery(ByVal pConsulta As String) As String
        SeleccionaQuery = String.Empty

        Dim gStrQuery As String = String.Empty

        ' Select Case stops at the first Case whose decoded key equals pConsulta. A key matching
        ' no Case leaves gStrQuery empty, so the caller gets String.Empty and no error.
        Select Case pConsulta
            Case ResourceStringTableThree.DecodeText(1705252790, 341049842, 1622486114)
                gStrQuery &= ResourceStringTableThree.DecodeText(326919262, 341051454, 1622485032)
                gStrQuery &= ResourceStringTableThree.DecodeText(1552037485, 341051398, 1622486120)
                gStrQuery &= ResourceStringTableThree.DecodeText(874344287, 341051590, 1622486160)
                gStrQuery &= ResourceStringTableThree.DecodeText(1555027734, 341052350, 1622486232)
                gStrQuery &= ResourceStringTableThree.DecodeText(1756626648, 341051934, 1622486256)
                gStrQuery &= ResourceStringTableThree.DecodeText(418836107, 341051918, 1622486080)
            Case ResourceStringTableThree.DecodeText(2013967705, 341049402, 1622486120)
                gStrQuery &= ResourceStringTableThree.DecodeText(2117286859, 341063350, 1622485000)
                gStrQuery &= ResourceStringTableThree.DecodeText(1946617757, 341063334, 1622486080)
            Case ResourceStringTableThree.DecodeText(2107557871, 341049372, 1622486094)
                gStrQuery &= ResourceStringTableThree.DecodeText(1839572531, 341064986, 1622485212)
                gStrQuery &= ResourceStringTableThree.DecodeText(717216134, 341064760, 1622486194)
                gStrQuery &= ResourceStringTableThree.DecodeText(1927389605, 341064792, 1622486064)
            Case ResourceStringTableThree.DecodeText(2099558766, 341049460, 1622486136)
                gStrQuery &= ResourceStringTableThree.DecodeText(4219607, 341064902, 1622486210)
                gStrQuery &= ResourceStringTableThree.DecodeText(1224466856, 341065618, 1622486244)
                gStrQuery &= ResourceStringTableThree.DecodeText(2059824453, 341065306, 1622486248)
                gStrQuery &= ResourceStringTableThree.DecodeText(1412890118, 341063958, 1622486164)
                gStrQuery &= ResourceStringTableThree.DecodeText(1950623822, 341064158, 1622486248)
                gStrQuery &= ResourceStringTableThree.DecodeText(1302386332, 341063842, 1622486252)
                gStrQuery &= ResourceStringTableThree.DecodeText(1931322709, 341064554, 1622486248)
                gStrQuery &= ResourceStringTableThree.DecodeText(546878485, 341064238, 1622486252)
                gStrQuery &= ResourceStringTableThree.DecodeText(1532537016, 341064426, 1622486164)
                gStrQuery &= ResourceStringTableThree.DecodeText(623337857, 341059516, 1622486782)
                gStrQuery &= ResourceStringTableThree.DecodeText(1466350368, 341059162, 1622486194)
                gStrQuery &= ResourceStringTableThree.DecodeText(1017841127, 341059322, 1622486064)
            Case ResourceStringTableThree.DecodeText(1397910058, 341049426, 1622486130)
                gStrQuery &= ResourceStringTableThree.DecodeText(1463279616, 341057972, 1622486166)
                ' The selected company id is placed between two fixed fragments as its text form.
                ' For example, an id of 12 gives fragment1 & "12" & fragment2. The statement
                ' therefore changes with the company currently chosen in gl_Ad.
                gStrQuery &= gl_Ad.IdEmpresaRegistradaSeleccionada
                gStrQuery &= ResourceStringTableThree.DecodeText(1638478935, 341057932, 1622486136)
            Case ResourceStringTableThree.DecodeText(1492087165, 341049506, 1622486112)
                gStrQuery &= ResourceStringTableThree.DecodeText(1368195840, 341058148, 1622486776)
            Case ResourceStringTableThree.DecodeText(1645320824, 341049570, 1622486032)
                gStrQuery &= ResourceStringTableThree.DecodeText(837279391, 341060772, 1622486544)
            Case ResourceStringTableThree.DecodeText(216161310, 341050142, 1622486036)
                gStrQuery &= ResourceStringTableThree.DecodeText(1467520395, 341061454, 1622486150)
            Case ResourceStringTableThree.DecodeText(480843897, 341050202, 1622486036)
                gStrQuery &= ResourceStringTableThree.DecodeText(525572350, 341061296, 1622486350)
            Case ResourceStringTableThree.DecodeText(1575171093, 341050280, 1622486114)
                gStrQuery &= ResourceStringTableThree.DecodeText(751162914, 341071178, 1622485174)
                gStrQuery &= gl_Ad.IdEmpresaRegistradaSeleccionada
                gStrQuery &= ResourceStringTableThree.DecodeText(1265525180, 341071248, 1622486122)
            Case ResourceStringTableThree.DecodeText(1650366500, 341050256, 1622486088)
                gStrQuery &= ResourceStringTableThree.DecodeText(1497351100, 341072276, 1622484908)
                gStrQuery &= ResourceStringTableThree.DecodeText(762406601, 341066652, 1622484392)
            Case ResourceStringTableThree.DecodeText(1626488141, 341050350, 1622486130)
                gStrQuery &= ResourceStringTableThree.DecodeText(102024317, 341079584, 1622482988)
                gStrQuery &= ResourceStringTableThree.DecodeText(189126529, 341080540, 1622484372)
            Case ResourceStringTableThree.DecodeText(16674808, 341049902, 1622486032)
                gStrQuery &= ResourceStringTableThree.DecodeText(2052649232, 341075190, 1622485174)
                gStrQuery &= gl_Ad.IdEmpresaRegistradaSeleccionada
                gStrQuery &= ResourceStringTableThree.DecodeText(435525339, 341075712, 1622486054)
            Case ResourceStringTableThree.DecodeText(852507462, 341049864, 1622486134)
                gStrQuery &= ResourceStringTableThree.DecodeText(1217269157, 341076072, 1622484808)
                gStrQuery &= ResourceStringTableThree.DecodeText(1685187509, 341151890, 1622483974)
            Case ResourceStringTableThree.DecodeText(445760018, 341049934, 1622486122)
                gStrQuery &= ResourceStringTableThree.DecodeText(2066023283, 341152626, 1622486256)
            Case ResourceStringTableThree.DecodeText(274662397, 341050020, 1622486138)
                gStrQuery &= ResourceStringTableThree.DecodeText(1068906933, 341152302, 1622486164)
            Case ResourceStringTableThree.DecodeText(710921681, 341050092, 1622486120)
                gStrQuery &= ResourceStringTableThree.DecodeText(1782926620, 341152476, 1622486146)
            Case ResourceStringTableThree.DecodeText(2020980884, 341052726, 1622486118)
                gStrQuery &= ResourceStringTableThree.DecodeText(1558101080, 341155260, 1622486256)
            Case ResourceStringTableThree.DecodeText(1386659731, 341052688, 1622486134)
                gStrQuery &= ResourceStringTableThree.DecodeText(2004799785, 341154936, 1622486164)
            Case ResourceStringTableThree.DecodeText(518695846, 341052764, 1622486116)
                gStrQuery &= ResourceStringTableThree.DecodeText(1874776688, 341155622, 1622486146)
            Case ResourceStringTableThree.DecodeText(962619208, 341052740, 1622486088)
                gStrQuery &= ResourceStringTableThree.DecodeText(1511806765, 341154200, 1622486750)
                gStrQuery &= ResourceStringTableThree.DecodeText(1021971301, 341154184, 1622486080)
            Case ResourceStringTableThree.DecodeText(2005148259, 341052854, 1622486110)
                gStrQuery &= ResourceStringTableThree.DecodeText(1678568847, 341154766, 1622486634)
                gStrQuery &= ResourceStringTableThree.DecodeText(525132907, 341154366, 1622486080)
        End Select

        ' Returns the built text, or the empty string when no key matched.
        SeleccionaQuery = gStrQuery
        Exit Function
    End Function

    ''' <summary>
    ''' Fills a DataSet from either a literal statement or one produced by SELECT_Extraccion. No
    ''' parameters are sent, so the SQL text must be complete on its own.
    ''' </summary>
    Public Function Obtener_dsDeSQL(Optional pStrSQL As String = "",
                                Optional pExtraccion As String = "",
                                Optional pFiltro As String = "",
                                Optional pSort As String = "",
                                Optional pSistema As String = "",
                                Optional pBaseDatos As String = "",
                                Optional pConMensajeDeError As Boolean = True) As DataSet

        Dim rDs As New DataSet
        ' The return value is assigned before any work starts. Every exit path, including the
        ' exception handlers, therefore returns a DataSet object rather than Nothing.
        Obtener_dsDeSQL = rDs

        ' Sets the shared connection string used below and left in gl_Ad for any later code that
        ' reads it.
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pSistema, pBaseDatos)

        ' A non-empty pExtraccion takes priority over pStrSQL. The statement text is then replaced
        ' by the one SELECT_Extraccion builds from the extraction key, filter, sort and system.
        If pExtraccion.ToString.Length > 0 Then
            pStrSQL = SELECT_Extraccion(pExtraccion, pFiltro, pSort, pSistema)
        End If

        Try
            Dim objCmd As New SqlCommand
            Using objCon As New SqlConnection(gl_Ad.CadenaConexionSQL)

                objCmd.Connection = objCon
                ' In ADO.NET a CommandTimeout of 0 means the command waits with no time limit. A
                ' long query is therefore never cut off by the client.
                objCmd.CommandTimeout = 0
                objCmd.CommandType = CommandType.Text
                objCmd.CommandText = pStrSQL

                Dim da As New SqlDataAdapter
                da.SelectCommand = objCmd
                ' The connection is never opened explicitly here. SqlDataAdapter.Fill opens a
                ' closed connection itself and closes it again after reading.
                da.Fill(rDs)

                Obtener_dsDeSQL = rDs

                Exit Function
            End Using
        Catch sqlEx As SqlException
            ' With pConMensajeDeError set to False, a failure produces no message at all. The
            ' caller can only detect it by inspecting the returned DataSet, for example its table
            ' count.
            If pConMensajeDeError Then
                LanzarFormaDeExcepciones(sqlEx, pStrSQL)
            End If
        Catch ex As Exception
            If pConMensajeDeError Then
                LanzarFormaDeExcepciones(ex, pStrSQL)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same flow as Obtener_dsDeSQL, with one difference: the command also carries three DateTime
    ''' parameters built from the date range. The SQL text, literal or produced by
    ''' SELECT_Extraccion, must reference those parameter names.
    ''' </summary>
    Public Function Obtener_dsDeSQLRegistros(ByVal pFechaInicial As Date,
                                             ByVal pFechaFinal As Date,
                                              Optional pStrSQL As String = "",
                                                Optional pExtraccion As String = "",
                                              Optional pFiltro As String = "",
                                              Optional pSort As String = "",
                                              Optional pSistema As String = "",
                                              Optional pBaseDatos As String = "",
                                              Optional pConMensajeDeError As Boolean = True) As DataSet

        Dim rDs As New DataSet
        Obtener_dsDeSQLRegistros = rDs

        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pSistema, pBaseDatos)

        If pExtraccion.ToString.Length > 0 Then
            pStrSQL = SELECT_Extraccion(pExtraccion, pFiltro, pSort, pSistema)
        End If

        Try
            Dim objCmd As New SqlCommand
            Using objCon As New SqlConnection(gl_Ad.CadenaConexionSQL)

                objCmd.Connection = objCon
                objCmd.CommandTimeout = 0
                objCmd.CommandType = CommandType.Text
                objCmd.CommandText = pStrSQL

                ' Parameter names come from decoded text and must match the placeholders in the
                ' statement exactly. Otherwise SQL Server reports an undeclared variable when the
                ' text uses a name that was not supplied.
                objCmd.Parameters.Add(ResourceStringTableThree.DecodeText(1211849496, 341049690, 1622486088), SqlDbType.DateTime).Value = pFechaInicial
                objCmd.Parameters.Add(ResourceStringTableThree.DecodeText(1052864245, 341049668, 1622486086), SqlDbType.DateTime).Value = pFechaFinal
                ' The third parameter receives pFechaInicial again rather than pFechaFinal. The
                ' statement can therefore use the start date in two separate places.
                objCmd.Parameters.Add(ResourceStringTableThree.DecodeText(1956919063, 341049764, 1622486128), SqlDbType.DateTime).Value = pFechaInicial

                Dim da As New SqlDataAdapter
                da.SelectCommand = objCmd
                da.Fill(rDs)

                Obtener_dsDeSQLRegistros = rDs

                Exit Function
            End Using
        Catch sqlEx As SqlException
            If pConMensajeDeError Then
                LanzarFormaDeExcepciones(sqlEx, pStrSQL)
            End If
        Catch ex As Exception
            If pConMensajeDeError Then
                LanzarFormaDeExcepciones(ex, pStrSQL)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Runs a statement and returns an Integer. That value is either the first column of the first
    ''' row or the affected-row count, chosen by the mode string. The result is -1 when nothing ran
    ''' or the call failed.
    ''' </summary>
    Public Function Ejecutar_Afectacion(ByVal pStrSQL As String,
                                        Optional pInstancia As String = "",
                                        Optional pBaseDatos As String = "",
                                        Optional pRegresar_1erCol_1erFila As String = "NO",
                                        Optional pConMensajeDeError As Boolean = True) As Integer

        ' -1 is the result whenever execution does not complete. Callers can tell it apart from a
        ' successful 0.
        Dim rRegresar As Integer = -1
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pInstancia, pBaseDatos)

        Try
            Using objCon As New SqlConnection(gl_Ad.CadenaConexionSQL)
                Using objCmd As New SqlCommand
                    objCmd.Connection = objCon
                    objCmd.CommandTimeout = 0
                    objCmd.CommandType = CommandType.Text
                    objCmd.CommandText = pStrSQL

                    ' ExecuteScalar and ExecuteNonQuery need an already open connection, unlike
                    ' Fill. The Using blocks close and dispose it on every exit.
                    objCon.Open()
                    ' The mode is compared with two decoded values. A mode that matches neither
                    ' still opens the connection but executes nothing, so the method returns -1.
                    If pRegresar_1erCol_1erFila = ResourceStringTableThree.DecodeText(1925661822, 341049718, 1622486100) Then
                        ' The scalar result is converted implicitly to Integer. The first column
                        ' of the first row must therefore hold a value convertible to a number.
                        rRegresar = objCmd.ExecuteScalar

                        If rRegresar = 0 Then
                            rRegresar = 0
                        End If

                    ElseIf pRegresar_1erCol_1erFila = ResourceStringTableThree.DecodeText(380330764, 341049714, 1622486100) Then
                        ' ExecuteNonQuery returns the number of rows affected. For example, an
                        ' UPDATE touching 3 rows yields 3.
                        rRegresar = objCmd.ExecuteNonQuery

                        ' ADO.NET reports -1 when the statement produces no row count. It is
                        ' mapped to 0 so that -1 keeps meaning "not executed or failed".
                        If rRegresar = -1 Then
                            rRegresar = 0
                        End If
                    End If
                End Using
            End Using

        Catch sqlEx As SqlException
            If pConMensajeDeError Then
                LanzarFormaDeExcepciones(sqlEx, pStrSQL)
            End If
        Catch ex As Exception
            If pConMensajeDeError Then
                LanzarFormaDeExcepciones(ex, pStrSQL)
            End If
        End Try

        ' Holds the scalar, the count, or the untouched -1.
        Ejecutar_Afectacion = rRegresar
        Exit Function
    End Function

    ''' <summary>
    ''' Same mode-driven execution as Ejecutar_Afectacion, but the result is returned as a String.
    ''' Errors are always reported, with no option to suppress them.
    ''' </summary>
    Public Function Ejecutar_AfectacionDevuelveString(ByVal pStrSQL As String,
                                                      Optional pInstancia As String = "",
                                                      Optional pBaseDatos As String = "",
                                                      Optional pRegresar_1erCol_1erFila As String = "NO") As String

        Dim rRegresar As String = String.Empty
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pInstancia, pBaseDatos)

        Try
            Using objCon As New SqlConnection(gl_Ad.CadenaConexionSQL)
                Using objCmd As New SqlCommand
                    objCmd.Connection = objCon
                    objCmd.CommandTimeout = 0
                    objCmd.CommandType = CommandType.Text
                    objCmd.CommandText = pStrSQL

                    objCon.Open()
                    If pRegresar_1erCol_1erFila = ResourceStringTableThree.DecodeText(2104889378, 341049726, 1622486100) Then
                        ' The first column of the first row is converted implicitly to its text
                        ' form. This allows identifiers or codes that are not numeric to be
                        ' returned.
                        rRegresar = objCmd.ExecuteScalar

                    ElseIf pRegresar_1erCol_1erFila = ResourceStringTableThree.DecodeText(289821002, 341049722, 1622486100) Then
                        ' The affected-row count is returned as text, for example 3 rows become
                        ' "3". Here -1 is not remapped.
                        rRegresar = objCmd.ExecuteNonQuery

                    End If
                End Using
            End Using

        Catch sqlEx As SqlException
            ' Unlike the integer version, the handler receives a fixed decoded text instead of
            ' pStrSQL. The message does not show the statement that failed.
            LanzarFormaDeExcepciones(sqlEx, ResourceStringTableThree.DecodeText(1097088241, 341049722, 1622486096))
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, ResourceStringTableThree.DecodeText(11579042, 341049722, 1622486096))
        End Try

        ' Stays String.Empty when the mode matched neither value or execution failed. Callers
        ' should treat an empty result as "no value".
        Ejecutar_AfectacionDevuelveString = rRegresar
        Exit Function
    End Function

    ''' <summary>
    ''' Variant of Ejecutar_AfectacionDevuelveString that can send a binary image along with the
    ''' statement. This lets an INSERT or UPDATE store the bytes as a parameter value rather than
    ''' inside the SQL text.
    ''' </summary>
    Public Function Ejecutar_AfectacionDevuelveString_Evidencias(ByVal pStrSQL As String,
                                                                 ByVal Foto() As Byte,
                                                                 Optional pInstancia As String = "",
                                                                 Optional pBaseDatos As String = "",
                                                                 Optional pRegresar_1erCol_1erFila As String = "NO") As String

        Dim rRegresar As String = String.Empty
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pInstancia, pBaseDatos)

        Try
            Using objCon As New SqlConnection(gl_Ad.CadenaConexionSQL)
                Using objCmd As New SqlCommand
                    objCmd.Connection = objCon
                    objCmd.CommandTimeout = 0
                    objCmd.CommandType = CommandType.Text
                    objCmd.CommandText = pStrSQL

                    ' The binary parameter is added only when Foto is not Nothing. A statement
                    ' that references it must then be given an array, or SQL Server rejects the
                    ' undeclared variable.
                    If Not Foto Is Nothing Then
                        ' In SqlClient a size of -1 declares VarBinary(max). The image length is
                        ' therefore not limited by a fixed column size in the parameter
                        ' definition.
                        objCmd.Parameters.Add(ResourceStringTableThree.DecodeText(1248031826, 341049610, 1622486106), SqlDbType.VarBinary, -1).Value = Foto
                    End If

                    objCon.Open()
                    If pRegresar_1erCol_1erFila = ResourceStringTableThree.DecodeText(85357059, 341049606, 1622486100) Then
                        rRegresar = objCmd.ExecuteScalar

                    ElseIf pRegresar_1erCol_1erFila = ResourceStringTableThree.DecodeText(1820132324, 341049602, 1622486100) Then
                        rRegresar = objCmd.ExecuteNonQuery
                    End If
                End Using
            End Using

        Catch sqlEx As SqlException
            ' Errors are always reported here, passing a fixed decoded text in place of the SQL.
            ' The method then returns the empty string.
            LanzarFormaDeExcepciones(sqlEx, ResourceStringTableThree.DecodeText(932971159, 341049602, 1622486096))
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, ResourceStringTableThree.DecodeText(1252869575, 341049602, 1622486096))
        End Try

        Ejecutar_AfectacionDevuelveString_Evidencias = rRegresar
        Exit Function
    End Function


End Module
End Namespace
