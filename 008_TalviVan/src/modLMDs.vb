' Builds a SQL Server connection string for one of three systems, choosing instance and SQL login
' by system name and using the upper-cased database name as catalog.
Namespace TalviVan
Partial Module modLMDs
#Region "Funciones"
    Public Function CadenaDeConexion(ByVal pSistema As String, ByVal pBaseDatos As String) As String
        Dim sqlBuilder As New System.Data.SqlClient.SqlConnectionStringBuilder
        ' Both sides are upper-cased, so matching ignores case; an unmatched name leaves the
        ' builder unconfigured, and a Nothing pSistema throws here.
        Select Case pSistema.ToString.ToUpper
            Case ini_Ad.NombreDelSistemaChecador.ToUpper
                ' Data source takes the form server\instance from the ini_Ad settings.
                sqlBuilder.DataSource = ini_Ad.Servidor & "\" & ini_Ad.InstanciaTalviVan
                sqlBuilder.InitialCatalog = pBaseDatos.ToUpper
                sqlBuilder.IntegratedSecurity = False
                sqlBuilder.UserID = ini_Ad.UserNameInstanciaTalviVan
                sqlBuilder.Password = ini_Ad.PasswordInstanciaTalviVan
                ' ConnectTimeout is in seconds, so connecting may wait five minutes.
                sqlBuilder.ConnectTimeout = 300
            Case ini_Ad.NombreDelSistemaDeNominas.ToUpper
                sqlBuilder.DataSource = ini_Ad.Servidor & "\" & ini_Ad.InstanciaNominas.ToUpper
                sqlBuilder.InitialCatalog = pBaseDatos.ToUpper
                sqlBuilder.IntegratedSecurity = False
                sqlBuilder.UserID = ini_Ad.UserNameInstanciaNominas
                sqlBuilder.Password = ini_Ad.PasswordInstanciaNominas
                sqlBuilder.ConnectTimeout = 300
            Case "Sistema de Evaluación de Proveedores".ToUpper
                ' This system uses the local SQLEXPRESS instance with credentials from application
                ' settings.
                sqlBuilder.DataSource = ".\SQLEXPRESS"
                sqlBuilder.InitialCatalog = pBaseDatos.ToUpper
                sqlBuilder.IntegratedSecurity = False
                sqlBuilder.UserID = My.Settings.UsuarioEvaluacionProveedores
                sqlBuilder.Password = My.Settings.PasswordEvaluacionProveedores
                sqlBuilder.ConnectTimeout = 300
        End Select

        Return (sqlBuilder.ConnectionString)
    End Function
#End Region
End Module
End Namespace
