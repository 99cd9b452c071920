' Builds SQL Server connection strings from the shared Settings and runs text queries into a
' DataSet. Obtener_dsDeSQL first calls CadenaDeConexion and keeps the result in the module-level
' field. It then opens a connection, fills a DataSet through a data adapter and returns it. On any
' error it returns an empty DataSet and can show a message box. The server values come from
' modVariables.Settings, so those fields need to hold them before either function runs.
Imports System.Data.SqlClient
Namespace TempoMonitoreo
Module modLMDs
#Region "Variable Global de Modulo"
    Dim sCadenaDeConexion As String = String.Empty
#End Region

    Public Function CadenaDeConexion(ByVal pSistema As String, ByVal pBaseDatos As String) As String
        Dim vConstructor As New SqlConnectionStringBuilder
        With vConstructor
            ' Joins server and instance as "server\instance", so Servidor "SRV1" with
            ' InstanciaTalviVan "SQLEXPRESS" gives "SRV1\SQLEXPRESS".
            .DataSource = modVariables.Settings.Servidor & "\" & modVariables.Settings.InstanciaTalviVan
            ' pBaseDatos must not be Nothing, or ToUpper throws. An empty name leaves
            ' InitialCatalog unset, so the login's default database is used.
            .InitialCatalog = pBaseDatos.ToUpper
            ' Uses SQL Server authentication with the Settings credentials instead of the Windows
            ' account.
            .IntegratedSecurity = False
            .UserID = modVariables.Settings.UserNameInstanciaTalviVan
            .Password = modVariables.Settings.PasswordInstanciaTalviVan
            .ConnectTimeout = 300
        End With
        Return vConstructor.ConnectionString
    End Function

    Public Function Obtener_dsDeSQL(Optional ByVal pStrSQL As String = "", Optional ByVal pExtraccion As String = "", Optional ByVal pFiltro As String = "", Optional ByVal pSort As String = "", Optional ByVal pSistema As String = "", Optional ByVal pBaseDatos As String = "", Optional ByVal pConMensajeDeError As Boolean = True) As DataSet
#Region "Ultima Actualizacion: 3 de Dic de 2016"
        Dim dths_Interno As New DataSet
        Dim Resultado As DataSet = dths_Interno
        ' Rebuilt on every call, so changes to Settings take effect on the next query.
        sCadenaDeConexion = CadenaDeConexion(pSistema, pBaseDatos)

        If pExtraccion.ToString.Length > 0 Then
        End If
#End Region

#Region "Creamos la estrucutra de la tabla"
        Try
            Dim cmbCommandInterno As New SqlCommand

            ' Using closes the connection when the block ends, even on an exception. Fill opens
            ' the connection on its own.
            Using Acceder As New SqlConnection(sCadenaDeConexion)
                cmbCommandInterno.Connection = Acceder
                ' Zero removes any time limit on query execution.
                cmbCommandInterno.CommandTimeout = 0
                cmbCommandInterno.CommandType = CommandType.Text
                cmbCommandInterno.CommandText = pStrSQL

                Dim mdaInterno As New SqlDataAdapter
                mdaInterno.SelectCommand = cmbCommandInterno
                ' Adds one table per result set, so a batch with two SELECTs yields Tables(0) and
                ' Tables(1).
                mdaInterno.Fill(dths_Interno)

                Resultado = dths_Interno
            End Using
        Catch sqlx As SqlException
            ' Any partial fill is discarded, and callers can detect failure by Tables.Count = 0.
            Resultado = New DataSet
            If pConMensajeDeError Then MsgBox(sqlx.Message, MsgBoxStyle.Critical)
        Catch ex As Exception
            Resultado = New DataSet
            If pConMensajeDeError Then MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally

        End Try
#End Region

        Return Resultado
    End Function
End Module
End Namespace
