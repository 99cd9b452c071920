Imports Tempo_API_Contpaq
Imports Newtonsoft.Json
Imports System.Net.Http
Namespace TalviVan
Module FunNorrivo_Puestos
    '************************************************************** FUNCIONES PUESTOS**********************************************************************************************

    Private Sub AfectacionBucle_ObtenerPuestos(mdl As List(Of Model_Puestos), idEmpresa As String)
        ' Gathers Update statements that deactivate stored departments whose DepId does not appear
        ' in the fetched list.
        Dim stringBucleAfectacion As String = String.Empty
        Dim stringBucleAfectacionDep As String = String.Empty
        'SE CONSULTA DATA SET PARA ITERAR

        Dim dsPuestos As DataSet = modLMDs.Obtener_dsDeSQL("*", "cmx_Norrivo_Departamento", "IdEmpresasRegistradasNorrivo=" & idEmpresa, "DepId", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        Dim existe As Boolean
        Dim ID As String
        Dim NameDep As String

        ' Each stored row is checked against the whole fetched list, so the work grows with rows
        ' times items.
        For Each Row_Puestos As DataRow In dsPuestos.Tables(0).Rows
            existe = False


            ID = Row_Puestos.Item("DepId")
            NameDep = Row_Puestos.Item("DepName")

            For Each itemPuestos In mdl

                ' A match anywhere in the list sets existe. It is reset only per stored row, so
                ' duplicate IDs in the list change nothing.
                If itemPuestos.ID = ID Then
                    existe = True
                End If

            Next

            ' For example, a stored DepId 'A7' with no matching item produces an Update that sets
            ' DepStatus=0 for that id and name under this company.
            If existe = False Then
                stringBucleAfectacion += "Update cmx_Norrivo_Departamento" & vbNewLine
                stringBucleAfectacion += "Set DepStatus=0" & vbNewLine
                stringBucleAfectacion += "Where DepName='" & TextoSql(NameDep) & "' and IdEmpresasRegistradasNorrivo=" & idEmpresa & " and DepId in (Select DepId from cmx_Norrivo_Departamento where DepId='" & TextoSql(ID) & "' and IdEmpresasRegistradasNorrivo=" & idEmpresa & ")" & vbNewLine
            End If
        Next

        ' Nothing is executed when every stored row was matched. The executor's returned message
        ' is not used here.
        If stringBucleAfectacion.Length > 0 Then
            '***************************************************************************** AFECTACION EN BASE DE DATOS PARA ACTUALIZAR PUESTOS
            modLMDs.Ejecutar_AfectacionDevuelveString(stringBucleAfectacion, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Error en Norrivo, al intentar Afectar Puesto usando BUCLE:")
        End If
    End Sub

    Private Function TextoSql(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

#Region "FUNCIONESNORRIVO_PUESTOS"

    Public Async Function ObtenerPuestosInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)
        'LIMPIAR STRINGS

        Dim respuestAeAfectacion As String = String.Empty

        Dim fun_norrivo As New Funciones_Norrivo

        ' Fetches the position list as JSON from the remote API.
        Dim jsonPuestos As String = Await Norrivo.Puestos.ObtenerPuestosAsync(tokenAut, instanceID, baseURL, keySuscription)
        Dim info_result_PuestosNorrivo As List(Of Model_Puestos)

        'VALIDAR PARA PODER CONVERTIR A CLASE DE Puestos

        If jsonPuestos = String.Empty Or jsonPuestos = Nothing Then
            ' Same empty-response handling as for periods: the list becomes Nothing and only the
            ' message box is shown.
            MsgBox("Error: Respuesta vacia....", MsgBoxStyle.Exclamation, "Error de conexión")
            info_result_PuestosNorrivo = Nothing
        Else

            ' The JSON is deserialized only when the validator returns "Model_Puestos". Otherwise
            ' the error handler receives the raw JSON.
            Dim respValida As String = fun_norrivo.Validar_JsonToClass(Of Model_Puestos)(jsonPuestos)

            If respValida = "Model_Puestos" Then

                info_result_PuestosNorrivo = JsonConvert.DeserializeObject(Of List(Of Model_Puestos))(jsonPuestos)
            Else
                fun_norrivo.ControlErrores_Respuesta(jsonPuestos)
                info_result_PuestosNorrivo = Nothing
            End If
        End If

        If info_result_PuestosNorrivo IsNot Nothing Then
            Dim stringAfectacionPuestos As String = ""
            Dim i As Integer
            i = 1
            For Each itemPuesto In info_result_PuestosNorrivo
                ' Upserts per position. A row is inserted only when neither this DepId nor this
                ' DepName exists for the company; otherwise the Else updates the existing row. The
                ' Else matches by DepId, or by DepName only when no row has that DepId. For
                ' example, with stored 'P1'/'Ventas' and incoming 'P2'/'Ventas', the stored row is
                ' re-keyed to 'P2'.
                stringAfectacionPuestos += "If Not Exists (Select * from cmx_Norrivo_Departamento where IdEmpresasRegistradasNorrivo=" & idEmpresaRegistrada & " and DepId='" & TextoSql(itemPuesto.ID) & "') "
                stringAfectacionPuestos += "and Not Exists (Select * from cmx_Norrivo_Departamento where IdEmpresasRegistradasNorrivo=" & idEmpresaRegistrada
                stringAfectacionPuestos += vbNewLine
                stringAfectacionPuestos += "and DepName in (Select DepName from cmx_Norrivo_Departamento where IdEmpresasRegistradasNorrivo="
                stringAfectacionPuestos += idEmpresaRegistrada & " and DepName='" & TextoSql(itemPuesto.Name) & "'))" & vbNewLine
                stringAfectacionPuestos += "Insert into cmx_Norrivo_Departamento" & vbNewLine
                stringAfectacionPuestos += "(" & vbNewLine
                stringAfectacionPuestos += "DepId,DepName,IdEmpresasRegistradasNorrivo,DepDesc,DepStatus" & vbNewLine
                stringAfectacionPuestos += ") " & vbNewLine
                ' New rows get an empty description and status 1. The deactivation pass writes 0,
                ' so 1 marks a row as present in the latest list.
                stringAfectacionPuestos += "Select '" & TextoSql(itemPuesto.ID) & "' AS [ID],'" & TextoSql(itemPuesto.Name) & "' as [NameDep]," & idEmpresaRegistrada & " as [IdEmpresaRegistrada],'',1" & vbNewLine
                stringAfectacionPuestos += "Else" & vbNewLine
                stringAfectacionPuestos += "Update cmx_Norrivo_Departamento" & vbNewLine
                stringAfectacionPuestos += "Set DepId='" & TextoSql(itemPuesto.ID) & "'"
                stringAfectacionPuestos += ",DepStatus=1"
                stringAfectacionPuestos += ",DepName='" & TextoSql(itemPuesto.Name) & "'"
                ' On update the description is overwritten with the name.
                stringAfectacionPuestos += ",DepDesc='" & TextoSql(itemPuesto.Name) & "'" & vbNewLine
                stringAfectacionPuestos += "Where IdEmpresasRegistradasNorrivo=" & idEmpresaRegistrada & " and (DepId='" & TextoSql(itemPuesto.ID) & "' or (DepName='" & TextoSql(itemPuesto.Name) & "' and Not Exists (Select * from cmx_Norrivo_Departamento where IdEmpresasRegistradasNorrivo=" & idEmpresaRegistrada & " and DepId='" & TextoSql(itemPuesto.ID) & "')))"
                stringAfectacionPuestos += vbNewLine
                i = i + 1
            Next

            'PROCESO PARA AFECTACIÓN DE CATALOGOS
            FunNorrivo_Puestos.AfectacionBucle_ObtenerPuestos(info_result_PuestosNorrivo, idEmpresaRegistrada)
            ' Deactivation is executed before this batch. In the 'P1'/'Ventas' example the stored
            ' row is first set to 0 because 'P1' is absent, and this batch then sets it back to 1
            ' under 'P2'.
            respuestAeAfectacion = modLMDs.Ejecutar_AfectacionDevuelveString(stringAfectacionPuestos, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Actualizados desde Norrivo:")

        End If
        ' Returns the executor's message, or an empty string when nothing was fetched.
        Return respuestAeAfectacion
    End Function


#End Region

End Module
End Namespace
