Imports System.Data.SqlClient

Namespace TalviVan
Partial Module modLMDs

    ''' <summary>
    ''' Builds the SELECT that Obtener_dsDeSQL runs for an extraction: every column of the table or
    ''' view pExtraccion, filtered by pFiltro and sorted by pSort. pSistema is the system the
    ''' statement is for; the text is the same for every system.
    ''' </summary>
    Public Function SELECT_Extraccion(ByVal pExtraccion As String,
                                      ByVal pFiltro As String,
                                      ByVal pSort As String,
                                      ByVal pSistema As String) As String
        Return SELECT_Extraccion(pExtraccion, "*", pFiltro, pSort, pSistema)
    End Function

    ''' <summary>
    ''' The same statement with the column list given: "SELECT campos FROM tabla_o_vista", then
    ''' "WHERE filtro" and "ORDER BY orden" when they are given. A tabla_o_vista that is already a
    ''' full SELECT is used as it is. A filtro that starts with WHERE and an orden that starts with
    ''' ORDER BY keep their own keyword. The statement starts with a space and ends with a line
    ''' break, so statements that callers join into one batch stay apart.
    ''' </summary>
    Public Function SELECT_Extraccion(ByVal tabla_o_vista As String,
                                      ByVal campos As String,
                                      Optional ByVal filtro As String = "",
                                      Optional ByVal orden As String = "",
                                      Optional ByVal nombresDeSistema As String = "") As String
        Dim strSQL As String = Trim(tabla_o_vista)

        If Not strSQL.StartsWith("SELECT ", StringComparison.OrdinalIgnoreCase) Then
            strSQL = "SELECT " & If(Trim(campos).Length > 0, Trim(campos), "*") & " FROM " & strSQL
        End If

        Dim strFiltro As String = Trim(filtro)
        If strFiltro.Length > 0 Then
            If Not strFiltro.StartsWith("WHERE ", StringComparison.OrdinalIgnoreCase) Then strFiltro = "WHERE " & strFiltro
            strSQL &= " " & strFiltro
        End If

        Dim strOrden As String = Trim(orden)
        If strOrden.Length > 0 Then
            If Not strOrden.StartsWith("ORDER BY ", StringComparison.OrdinalIgnoreCase) Then strOrden = "ORDER BY " & strOrden
            strSQL &= " " & strOrden
        End If

        Return " " & strSQL & vbCrLf
    End Function

    ''' <summary>
    ''' Runs a query with its parameters (Nothing for none) and returns every result set. On error
    ''' the error form is shown and the DataSet comes back empty.
    ''' </summary>
    Public Function EjecutaConsulta(ByVal pStrSQL As String,
                                    ByVal pParametros As List(Of SqlParameter),
                                    ByVal pSistema As String,
                                    ByVal pBaseDatos As String) As DataSet
        Dim rDs As New DataSet
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pSistema, pBaseDatos)

        Try
            Using objCon As New SqlConnection(gl_Ad.CadenaConexionSQL),
                  objCmd As SqlCommand = NuevoComando(objCon, pStrSQL, CommandType.Text, pParametros),
                  da As New SqlDataAdapter(objCmd)
                da.Fill(rDs)
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, pStrSQL)
        End Try

        Return rDs
    End Function

    ''' <summary>
    ''' Ejecutar_Afectacion with parameters: the mode picks the first cell of the result or the
    ''' number of rows affected (0 for statements that report none), with the same mode texts.
    ''' -1 is returned on error or when the mode matches neither.
    ''' </summary>
    Public Function EjecutaAfectacion(ByVal pStrSQL As String,
                                      ByVal pParametros As List(Of SqlParameter),
                                      ByVal pSistema As String,
                                      ByVal pBaseDatos As String,
                                      Optional ByVal pRegresar_1erCol_1erFila As String = "NO") As Integer
        Dim rRegresar As Integer = -1
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pSistema, pBaseDatos)

        Try
            Using objCon As New SqlConnection(gl_Ad.CadenaConexionSQL),
                  objCmd As SqlCommand = NuevoComando(objCon, pStrSQL, CommandType.Text, pParametros)
                objCon.Open()
                If pRegresar_1erCol_1erFila = ResourceStringTableThree.DecodeText(1925661822, 341049718, 1622486100) Then
                    rRegresar = objCmd.ExecuteScalar
                ElseIf pRegresar_1erCol_1erFila = ResourceStringTableThree.DecodeText(380330764, 341049714, 1622486100) Then
                    rRegresar = objCmd.ExecuteNonQuery
                    If rRegresar = -1 Then rRegresar = 0
                End If
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, pStrSQL)
        End Try

        Return rRegresar
    End Function

    ''' <summary>
    ''' Runs a stored procedure with its parameters.
    ''' </summary>
    Public Sub EjecutaStoredProcedure(ByVal pProcedimiento As String,
                                      ByVal pParametros As List(Of SqlParameter),
                                      ByVal pSistema As String,
                                      ByVal pBaseDatos As String)
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pSistema, pBaseDatos)

        Try
            Using objCon As New SqlConnection(gl_Ad.CadenaConexionSQL),
                  objCmd As SqlCommand = NuevoComando(objCon, pProcedimiento, CommandType.StoredProcedure, pParametros)
                objCon.Open()
                objCmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, pProcedimiento)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a stored procedure with its parameters and returns the first column of its first row
    ''' (Nothing when it returns no row or fails).
    ''' </summary>
    Public Function EjecutaStoredProcedureDevuelvePrimerCelda(ByVal pProcedimiento As String,
                                                              ByVal pParametros As List(Of SqlParameter),
                                                              ByVal pSistema As String,
                                                              ByVal pBaseDatos As String) As Object
        Dim rRegresar As Object = Nothing
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pSistema, pBaseDatos)

        Try
            Using objCon As New SqlConnection(gl_Ad.CadenaConexionSQL),
                  objCmd As SqlCommand = NuevoComando(objCon, pProcedimiento, CommandType.StoredProcedure, pParametros)
                objCon.Open()
                rRegresar = objCmd.ExecuteScalar()
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, pProcedimiento)
        End Try

        Return rRegresar
    End Function

    ''' <summary>
    ''' Runs a stored procedure with its parameters and returns the number of rows it affected
    ''' (-1 on error or when it reports none).
    ''' </summary>
    Public Function EjecutaStoredProcedureDevuelveCantidad(ByVal pProcedimiento As String,
                                                           ByVal pParametros As List(Of SqlParameter),
                                                           ByVal pSistema As String,
                                                           ByVal pBaseDatos As String) As Integer
        Dim rRegresar As Integer = -1
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pSistema, pBaseDatos)

        Try
            Using objCon As New SqlConnection(gl_Ad.CadenaConexionSQL),
                  objCmd As SqlCommand = NuevoComando(objCon, pProcedimiento, CommandType.StoredProcedure, pParametros)
                objCon.Open()
                rRegresar = objCmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, pProcedimiento)
        End Try

        Return rRegresar
    End Function

    Private Function NuevoComando(ByVal pConexion As SqlConnection,
                                  ByVal pTexto As String,
                                  ByVal pTipo As CommandType,
                                  ByVal pParametros As List(Of SqlParameter)) As SqlCommand
        Dim objCmd As New SqlCommand(pTexto, pConexion)
        objCmd.CommandType = pTipo
        objCmd.CommandTimeout = 0
        If pParametros IsNot Nothing Then objCmd.Parameters.AddRange(pParametros.ToArray())
        Return objCmd
    End Function

End Module
End Namespace
