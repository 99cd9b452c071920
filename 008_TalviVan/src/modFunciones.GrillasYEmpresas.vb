Imports System.Data.SqlClient

Namespace TalviVan
Partial Module modFunciones


    ''' <summary>
    ''' Formats a SqlException into one text, with each field set off by carriage returns, and shows
    ''' it in a modal error viewer along with the optional SQL text.
    ''' </summary>
    Public Sub LanzarFormaDeExcepciones_SQL(pExSQL As SqlClient.SqlException, Optional ByVal p_strSQL As String = "")

        Dim strMensaje As String = String.Empty

        strMensaje = strMensaje & Chr(13) & "Message: " & pExSQL.Message.ToString & Chr(13)
        strMensaje = strMensaje & Chr(13) & "Number: " & pExSQL.Number.ToString & Chr(13)
        strMensaje = strMensaje & Chr(13) & "ErrorCode: " & pExSQL.ErrorCode.ToString & Chr(13)
        strMensaje = strMensaje & Chr(13) & "LineNumber: " & CStr(pExSQL.LineNumber) & Chr(13)
        ' Procedure is added only when it is neither Nothing nor empty.
        If Not IsNothing(pExSQL.Procedure) Then
            If pExSQL.Procedure.Length > 0 Then
                strMensaje = strMensaje & Chr(13) & "Procedure: " & pExSQL.Procedure.ToString & Chr(13)
            End If
        End If
        strMensaje = strMensaje & Chr(13) & "Server: " & pExSQL.Server.ToString & Chr(13)
        strMensaje = strMensaje & Chr(13) & "Source: " & pExSQL.Source.ToString & Chr(13)
        strMensaje = strMensaje & Chr(13) & "StackTrace: " & pExSQL.StackTrace.ToString & Chr(13)
        strMensaje = strMensaje & Chr(13) & "TargetSite: " & pExSQL.TargetSite.ToString & Chr(13)

        My.Application.DoEvents()

        ' After each call here the viewer is closed and disposed, so the next call builds a new
        ' one.
        If _errorViewer Is Nothing OrElse _errorViewer.IsDisposed Then
            _errorViewer = New FrmVisorDeErrores
        Else
            _errorViewer.BringToFront()
        End If

        _errorViewer.IniciarForma("Ciclo", strMensaje, p_strSQL)
        _errorViewer.ShowDialog()
        _errorViewer.Close()
        _errorViewer.Dispose()

    End Sub

    ''' <summary>
    ''' Alternates row back colors by index. Rows 0, 2 and 4 get pColorImpar, and rows 1, 3 and 5
    ''' get pColorPar. The first displayed row, index 0, therefore takes the "Impar" color.
    ''' </summary>
    Public Sub ColorearGRILLA(ByVal pDGV As DataGridView, ByVal pColorImpar As Color, ByVal pColorPar As Color)

        ' Declared as Object, so Index is resolved by late binding at run time.
        Dim loFila As Object

        For Each loFila In pDGV.Rows
            If loFila.Index Mod 2 = 0 Then
                pDGV.Rows(loFila.Index).DefaultCellStyle.BackColor = pColorImpar
            Else
                pDGV.Rows(loFila.Index).DefaultCellStyle.BackColor = pColorPar
            End If
        Next

    End Sub

    ''' <summary>
    ''' Selects the row and makes its first cell current, which also scrolls the grid to that row.
    ''' An index outside the grid throws.
    ''' </summary>
    Private Sub SelectRow(ByVal pFila As Integer, ByRef pDgvEmpleados As DataGridView)

        pDgvEmpleados.Rows.Item(pFila).Selected = True
        pDgvEmpleados.CurrentCell = pDgvEmpleados.Rows(pFila).Cells(0)

    End Sub

    Private Sub SelectRowInLoop(ByVal pFila As Integer, ByRef pDgvEmpleados As DataGridView)

        ' Select the row.
        pDgvEmpleados.Rows.Item(pFila).Selected = True

        ' Set the current cell.
        ' This also scrolls the selected row into view if it is not visible.
        pDgvEmpleados.CurrentCell = pDgvEmpleados.Rows(pFila).Cells(0)

    End Sub
    ''' <summary>
    ''' Returns the index of the first row whose cell in pColumna equals pValor. Returns -1 when no
    ''' row matches or an error occurs.
    ''' </summary>
    Private Function FindRowIndexByValue(ByVal pColumna As String, ByVal pValor As String, ByRef pDgvEmpleados As DataGridView) As Integer

        Dim lFilaBuscada As Integer
        Dim lRowGrid As DataGridViewRow


        Try


            'Buscar el Registro:
            lFilaBuscada = -1


            For Each lRowGrid In pDgvEmpleados.Rows
                ' Cells holding Nothing are skipped.
                If lRowGrid.Cells(pColumna).Value IsNot Nothing Then
                    ' Blank or whitespace-only cells compare as "S/D", so searching for "S/D"
                    ' finds the first blank cell. Other values are compared as text without
                    ' trimming.
                    If CStr(IIf(lRowGrid.Cells(pColumna).Value.ToString.Trim = "", "S/D", lRowGrid.Cells(pColumna).Value)) = pValor Then
                        lFilaBuscada = lRowGrid.Index
                        Exit For
                    End If
                End If
            Next


        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Función: FilaPorColumna")
        End Try

        Return lFilaBuscada

    End Function


#Region "Funciones Empresa"

    ''' <summary>
    ''' Copies the text of column pIdColumna from every row into an autocomplete source.
    ''' </summary>
    Public Function ConvierteColumnaEnFuente(ByRef pTabla As DataTable, ByVal pIdColumna As Int32) As AutoCompleteStringCollection

        Dim loRow As DataRow
        Dim loColeccion As AutoCompleteStringCollection


        loColeccion = New AutoCompleteStringCollection

        Try

            For Each loRow In pTabla.Rows
                loColeccion.Add(loRow(pIdColumna).ToString)
            Next


        Catch ex As Exception
            ' On error, the collection is returned with the rows added before the failure.
            LanzarFormaDeExcepciones(ex, "Función: ConvierteColumnaEnFuente")
        End Try

        ConvierteColumnaEnFuente = loColeccion

    End Function

#End Region

    'este código se va  a utilizar cuando levantemos CONTROL EMPRESARIAL Independiente
    Public Function InsertarUnaEmpresaNueva(ByVal pRow2 As DataRow, ByVal pPerteneceAContpaq As Int32, ByVal pPerteneceNorrivo As Int32) As Boolean

        'Desde Nomina, creamos la empresa:
        Dim lStrSql As String
        ' Inserts a new company into Empresa and returns True when at least one row is inserted.
        ' Any error is reported and gives False.
        Dim lBooRegresa As Boolean

        Try

            lBooRegresa = False


            lStrSql = "INSERT INTO Empresa("
            lStrSql &= "IdEmpresa,IdTipoIdEmpresa,Nombre,NombreComercial,NumeroExterior,NumeroInterior,"
            lStrSql &= "IdTipoAsentamientoEmp,IdColoniaEmp,IdCodigoPostalEmp,IdMunicipioEmp,IdEstadoEmp,IdPaisEmp," & _
                "RFC,CURP,RegistroPatronal,ActividadEconomica,Activo,FechaAlta,PerteneceAContpaq"
            ' When pPerteneceAContpaq is below 1, five contact columns are added here. The VALUES
            ' part below adds the matching five values under the same test, so both lists must
            ' change together.
            If pPerteneceAContpaq < 1 Then
                lStrSql &= ",Calle,Nombre_Contacto,Puesto_Contacto,email_contacto,Telefono_Contacto"
            End If
            lStrSql &= ",PerteneceNorrivo"
            lStrSql &= ")"
            lStrSql &= " VALUES "
            lStrSql &= "("
            lStrSql += pRow2("IdEmpresa") & ","
            ' A null IdTipoIdEmpresa becomes 0, and any NULL text inside the value is also
            ' replaced by 0.
            lStrSql &= "" & If(IsDBNull(pRow2("IdTipoIdEmpresa")), "0", pRow2("IdTipoIdEmpresa").ToString.Replace("NULL", "0")) & ","
            lStrSql += "'" & TextoLiteralSql(pRow2("Nombre")) & "',"
            lStrSql += "'" & TextoLiteralSql(pRow2("NombreComercial")) & "',"
            lStrSql += "'" & TextoLiteralSql(pRow2("NumeroExterior")) & "',"
            lStrSql += "'" & TextoLiteralSql(pRow2("NumeroInterior")) & "',"
            ' These ids are concatenated without quotes, so each must hold numeric text.
            lStrSql += "" & pRow2("IdTipoAsentamientoEmp") & ","
            lStrSql += "" & pRow2("IdColoniaEmp") & ","
            lStrSql += "" & pRow2("IdCodigoPostalEmp") & ","
            lStrSql += "" & pRow2("IdMunicipioEmp") & ","
            lStrSql += "" & pRow2("IdEstadoEmp") & ","
            lStrSql += "" & pRow2("IdPaisEmp") & ","
            lStrSql += "'" & TextoLiteralSql(pRow2("RFC")) & "',"
            lStrSql += "'" & TextoLiteralSql(pRow2("CURP")) & "',"
            lStrSql += "'" & TextoLiteralSql(pRow2("RegistroPatronal")) & "',"
            lStrSql += "'" & TextoLiteralSql(pRow2("ActividadEconomica")) & "',"
            ' Activo is always 1, and FechaAlta is taken from the server clock.
            lStrSql &= "1,"
            lStrSql &= "GETDATE(),"
            lStrSql &= If(CStr(pPerteneceAContpaq), "0")
            If pPerteneceAContpaq < 1 Then
                lStrSql += ",'" & TextoLiteralSql(pRow2("Calle")) & "',"
                lStrSql += "'" & TextoLiteralSql(pRow2("Nombre_Contacto")) & "',"
                lStrSql += "'" & TextoLiteralSql(pRow2("Puesto_Contacto")) & "',"
                lStrSql += "'" & TextoLiteralSql(pRow2("email_contacto")) & "',"
                lStrSql += "'" & TextoLiteralSql(pRow2("Telefono_Contacto")) & "'"
            End If
            ' PerteneceNorrivo is the last column and the last value in both lists.
            lStrSql &= "," & CStr(pPerteneceNorrivo)
            lStrSql &= ")"

            If Ejecutar_Afectacion(lStrSql, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, "Inserta Emp", True) > 0 Then
                lBooRegresa = True
            End If

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Función: InsertarUnaEmpresaNueva")
        End Try


        Return lBooRegresa

    End Function

    ''' <summary>
    ''' Turns any value into text and doubles each single quote so it can sit inside a quoted SQL
    ''' literal. Nothing gives "".
    ''' </summary>
    Private Function TextoLiteralSql(ByVal pValor As Object) As String
        Return ("" & pValor).Replace("'", "''")
    End Function


End Module
End Namespace
