Namespace TalviVan
''' <summary>
''' Copies the selected company's records to another SQL Server instance: every table of the
''' program's database with an IdEmpresa column, rows of this company only
''' (gl_Ad.IdEmpresaRegistradaSeleccionada), into the table of the same name in the destination
''' database, which must already hold the program's schema. tsslNumeroDeRegistros is the number
''' of records found; FrmPrincipal.TransferirEmpresa opens the dialog only when it is above 0.
''' </summary>
Public Class FrmTransferirEmpresa

    ''' <summary>
    ''' Only base tables, not views, that have a column named exactly IdEmpresa are listed; the join
    ''' on schema and name matches each column row to its own table.
    ''' </summary>
    Private Const ConsultaTablas As String =
        "SELECT C.TABLE_NAME FROM INFORMATION_SCHEMA.COLUMNS C " &
        "INNER JOIN INFORMATION_SCHEMA.TABLES T ON T.TABLE_SCHEMA = C.TABLE_SCHEMA AND T.TABLE_NAME = C.TABLE_NAME " &
        "WHERE T.TABLE_TYPE = 'BASE TABLE' AND C.COLUMN_NAME = 'IdEmpresa' ORDER BY C.TABLE_NAME"

    ''' <summary>
    ''' Lists the company's tables with their record counts (tables without records are left
    ''' out) and proposes the current database name and user for the destination.
    ''' </summary>
    Public Sub IniciarForma()
        Dim total As Integer = 0
        ' The grid is cleared first so that a second call does not list the tables twice.
        dgvTablas.Rows.Clear()
        Dim ds As DataSet = EjecutaConsulta(ConsultaTablas, Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        If ds.Tables.Count > 0 Then
            For Each tabla As DataRow In ds.Tables(0).Rows
                Dim nombre As String = CStr(tabla("TABLE_NAME"))
                ' The table name comes from the catalogue and is bracketed by NombreSql because an
                ' identifier cannot be a parameter; the company id travels as @IdEmpresa.
                Dim dsCuenta As DataSet = EjecutaConsulta("SELECT COUNT(*) FROM " & NombreSql(nombre) & " WHERE IdEmpresa = @IdEmpresa", ParametrosEmpresa(), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
                ' An empty result skips the table instead of failing on Rows(0).
                If dsCuenta.Tables.Count = 0 OrElse dsCuenta.Tables(0).Rows.Count = 0 Then Continue For
                Dim registros As Integer = CInt(dsCuenta.Tables(0).Rows(0)(0))
                If registros = 0 Then Continue For
                ' The first cell, True, ticks the table for transfer. For example, table A with 3
                ' records and table B with 0 gives one row, A, and a total of 3.
                dgvTablas.Rows.Add(True, nombre, registros)
                total += registros
            Next
        End If
        tsslNumeroDeRegistros.Text = total.ToString
        txtBaseDeDatos.Text = ini_Ad.BaseDatosInstanciaTalviVan
        txtUsuario.Text = ini_Ad.UserNameInstanciaTalviVan
    End Sub

    ''' <summary>
    ''' Brackets an identifier for T-SQL and doubles any closing bracket inside it, so Pagos]X
    ''' becomes [Pagos]]X].
    ''' </summary>
    Private Shared Function NombreSql(ByVal pTabla As String) As String
        Return "[" & pTabla.Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' A new list is built on every call because a SqlParameter can belong to only one parameter
    ''' collection at a time.
    ''' </summary>
    Private Shared Function ParametrosEmpresa() As List(Of SqlClient.SqlParameter)
        Return New List(Of SqlClient.SqlParameter) From {New SqlClient.SqlParameter("@IdEmpresa", gl_Ad.IdEmpresaRegistradaSeleccionada)}
    End Function

    Private Sub tsbTransferir_Click(sender As Object, e As EventArgs) Handles tsbTransferir.Click
        ' Server and database are required; the user and password may be left empty.
        If txtServidor.Text.Trim.Length = 0 OrElse txtBaseDeDatos.Text.Trim.Length = 0 Then
            MsgBox("Indique el servidor (servidor\instancia) y la base de datos destino.", MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        If MsgBox("Se copiarán los registros de " & gl_Ad.NombreEmpresaSeleccionada & " a " & txtServidor.Text.Trim & ", base " & txtBaseDeDatos.Text.Trim & ". ¿Desea continuar?",
                  MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Text) <> MsgBoxResult.Yes Then Exit Sub

        ' The destination connects with the SQL Server login typed in the form, not with Windows
        ' authentication.
        Dim destino As New SqlClient.SqlConnectionStringBuilder
        destino.DataSource = txtServidor.Text.Trim
        destino.InitialCatalog = txtBaseDeDatos.Text.Trim
        destino.IntegratedSecurity = False
        destino.UserID = txtUsuario.Text.Trim
        destino.Password = txtPassword.Text

        Dim copiados As Integer = 0
        ' Holds the table being copied, so the error report can name it.
        Dim tablaActual As String = String.Empty
        Cursor = Cursors.WaitCursor
        Try
            Using conexion As New SqlClient.SqlConnection(destino.ConnectionString)
                conexion.Open()
                ' Only ticked tables are copied, each read from the source and written over this
                ' one open connection. There is no transaction, so tables written before a failure
                ' stay in the destination.
                For Each fila As DataGridViewRow In dgvTablas.Rows
                    If Not CBool(fila.Cells(colTransferir.Index).Value) Then Continue For
                    tablaActual = CStr(fila.Cells(colTabla.Index).Value)
                    Dim ds As DataSet = EjecutaConsulta("SELECT * FROM " & NombreSql(tablaActual) & " WHERE IdEmpresa = @IdEmpresa", ParametrosEmpresa(), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
                    If ds.Tables.Count = 0 Then Continue For
                    ' KeepIdentity writes the source identity values instead of letting the
                    ' destination generate new ones.
                    Using copia As New SqlClient.SqlBulkCopy(conexion, SqlClient.SqlBulkCopyOptions.KeepIdentity, Nothing)
                        copia.DestinationTableName = NombreSql(tablaActual)
                        ' Columns are mapped by name, so the destination may order its columns
                        ' differently, but each source column must exist there.
                        For Each columna As DataColumn In ds.Tables(0).Columns
                            copia.ColumnMappings.Add(columna.ColumnName, columna.ColumnName)
                        Next
                        copia.WriteToServer(ds.Tables(0))
                    End Using
                    ' Counts the rows sent; the total is shown only when every ticked table has
                    ' been copied.
                    copiados += ds.Tables(0).Rows.Count
                Next
            End Using
            Cursor = Cursors.Default
            MsgBox("Se transfirieron " & copiados & " registros.", MsgBoxStyle.Information, Text)
        Catch ex As Exception
            Cursor = Cursors.Default
            ' On failure the message names the table that was being copied, and the count is not
            ' shown.
            LanzarFormaDeExcepciones(ex, "FrmTransferirEmpresa: " & tablaActual)
        End Try
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

End Class
End Namespace
