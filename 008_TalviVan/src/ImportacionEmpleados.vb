Namespace TalviVan
Public Class ImportacionEmpleados
    ''' <summary>
    ''' Captured once when the instance is created. Every validation query filters by this company
    ''' id, so changing the selected company afterwards does not affect this instance's checks.
    ''' </summary>
    Private ParIDEMpresa As Integer = gl_Ad.IdEmpresaRegistradaSeleccionada
    ''' <summary>
    ''' The caller must fill this with at least one table before calling ImportarEmpleados. Only
    ''' Tables(0) is read, and its first 11 column names must match the order checked in
    ''' ValidarFormatodeColumnasExcel.
    ''' </summary>
    Public dsImportacion As New DataSet
    ''' <summary>
    ''' Collects a copy of every input row that fails validation. Its columns mirror the expected
    ''' input layout, but every column is typed as String.
    ''' </summary>
    Private RegistrosFallidos As New DataTable

    ''' <summary>
    ''' Holds one line of explanation per rejected row. It is appended to across calls and never
    ''' cleared, so reusing the instance carries earlier messages forward.
    ''' </summary>
    Private Nota As String = ""
    Private NotaDeExito As String = ""

    Sub New()
        'Inicializando La Tabla de Registros Fallidos
        InicializandoRegistrosFallidos()
    End Sub

    ''' <summary>
    ''' Clearing the columns first means calling this again rebuilds the same 11-column schema
    ''' rather than duplicating the columns.
    ''' </summary>
    Private Sub InicializandoRegistrosFallidos()

        RegistrosFallidos.Columns.Clear()

        RegistrosFallidos.Columns.Add("APaterno", GetType(String))
        RegistrosFallidos.Columns.Add("AMaterno", GetType(String))
        RegistrosFallidos.Columns.Add("Nombre", GetType(String))
        RegistrosFallidos.Columns.Add("Nombre2", GetType(String))
        RegistrosFallidos.Columns.Add("ClaveEmpleado", GetType(String))
        RegistrosFallidos.Columns.Add("PerteneceAlHorario", GetType(String))
        RegistrosFallidos.Columns.Add("AfectaComerEnSitio", GetType(String))
        RegistrosFallidos.Columns.Add("HoraDeLlegada", GetType(String))
        RegistrosFallidos.Columns.Add("FaltasPermitidasEnElAnio", GetType(String))
        RegistrosFallidos.Columns.Add("TipoTrabajador", GetType(String))
        RegistrosFallidos.Columns.Add("Observaciones", GetType(String))

    End Sub

    ''' <summary>
    ''' Returns False if the column layout is wrong, otherwise a summary string. Callers must handle
    ''' both a Boolean and a String result.
    ''' </summary>
    Public Function ImportarEmpleados()

        Dim CantidadRegistrosSinResolver As Integer = 0
        Dim CantidadEncontrada As Integer = 0

        If Not ValidarFormatodeColumnasExcel() Then
            Return False
        End If

        ' An empty sheet stops here, so the failed-row report is never built and nothing is
        ' written.
        If dsImportacion.Tables(0).Rows.Count <= 0 Then
            Return "No existen registros para importar"
        Else

            For Each rw As DataRow In dsImportacion.Tables(0).Rows

                CantidadEncontrada += 1
                ' Each row is checked on its own. For example, with 3 rows of which 1 fails, the
                ' summary ends with "Total empleados sin resolver: 1 De 3".
                If Validaciones(rw) = False Then

                    CantidadRegistrosSinResolver = CantidadRegistrosSinResolver + 1

                    AfectandoRegistrosFallidos(rw)

                End If
            Next

            ' The report is built only after every row has been checked, so it covers all failures
            ' from this run plus any rows kept from earlier runs.
            MostrarRegistrosFallidos()
            Return NotaDeExito & Nota & vbCrLf & "Total empleados sin resolver: " & CantidadRegistrosSinResolver & " De " & CantidadEncontrada.ToString

        End If

    End Function

    Private Function ValidarFormatodeColumnasExcel()

        ' The names must match exactly and in this position order. Columns beyond index 10 are
        ' allowed and ignored, but a reordered or renamed header is rejected.
        If dsImportacion.Tables(0).Columns.Count >= 11 AndAlso dsImportacion.Tables(0).Columns(0).ColumnName = "APaterno" AndAlso dsImportacion.Tables(0).Columns(1).ColumnName = "AMaterno" AndAlso dsImportacion.Tables(0).Columns(2).ColumnName = "Nombre" AndAlso dsImportacion.Tables(0).Columns(3).ColumnName = "Nombre2" AndAlso dsImportacion.Tables(0).Columns(4).ColumnName = "ClaveEmpleado" AndAlso dsImportacion.Tables(0).Columns(5).ColumnName = "PerteneceAlHorario" AndAlso dsImportacion.Tables(0).Columns(6).ColumnName = "AfectaComerEnSitio" AndAlso dsImportacion.Tables(0).Columns(7).ColumnName = "HoraDeLlegada" AndAlso dsImportacion.Tables(0).Columns(8).ColumnName = "FaltasPermitidasEnElAnio" AndAlso dsImportacion.Tables(0).Columns(9).ColumnName = "TipoTrabajador" AndAlso dsImportacion.Tables(0).Columns(10).ColumnName = "Observaciones" Then
            Return True
        Else
            MsgBox("El formato del Arhivo excel utilizado para importar es incorrecto", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Imposible continuar")
            Return False
        End If

    End Function

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure. A row therefore contributes
    ''' at most one message to Nota even if several fields are wrong.
    ''' </summary>
    Private Function Validaciones(ByVal CurrentRow As DataRow) As Boolean

        'Valida la clave del empleado
        If Ejecutar_AfectacionDevuelveString("Select * from V_INC_Empleados Where IdEmpresaRegistrada = " & ParIDEMpresa & " And ClaveEmpleado = '" & CurrentRow("ClaveEmpleado").ToString.Replace("'", "''") & "'", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "NombreT") <> "" Then

            ' A non-empty result for the key lookup means the key already exists for this company,
            ' so the row is rejected. Single quotes in the key are doubled before the query, so
            ' O'X is sent as O''X.
            Nota += "La clave'" & CurrentRow("ClaveEmpleado") & "'" & " ya se encuentra en existencia ó  afecta la operación del programa," & vbCrLf
            Validaciones = False
            Exit Function

        End If

        'Valida Nombre del Horario
        If Ejecutar_AfectacionDevuelveString("Select * from V_INC_Horarios Where IdEmpresaRegistrada = " & ParIDEMpresa & " And NombreDelHorario = '" & CurrentRow("PerteneceAlHorario").ToString.Replace("'", "''") & "'", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "NombreDelHorario") Is Nothing Then

            ' Unlike the key check, this one rejects only when the lookup returns Nothing. The
            ' schedule name is required, so an empty value is still looked up.
            Nota += "No se pudo encontrar el horario '" & CurrentRow("PerteneceAlHorario") & "'" & "Verifique que el horario exista así o ortográficamente ej: 'Oficinas' y no 'Oficina' " & vbCrLf
            Validaciones = False
            Exit Function

        End If

        'Valida AfectaComerEnSitio
        If CurrentRow("AfectaComerEnSitio").ToString <> "" Then

            If Ejecutar_AfectacionDevuelveString("Select * from V_INC_TiposDeDecisiones Where IdEmpresaRegistrada = " & ParIDEMpresa & " And NombreDelTipoDeDesicion = '" & CurrentRow("AfectaComerEnSitio").ToString.Replace("'", "''") & "'", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "NombreDelTipoDeDesicion") Is Nothing Then

                Nota += "No se pudo encontrar el Tipo de Desicion '" & CurrentRow("AfectaComerEnSitio") & "'" & "Verifique que la Desicion exista así o ortográficamente ej: 'Permitir', 'Restringir' " & vbCrLf
                Validaciones = False
                Exit Function

            End If

        End If

        'Valida TipoTrabajador
        If CurrentRow("TipoTrabajador").ToString <> "" Then

            If Ejecutar_AfectacionDevuelveString("Select * from INC_TiposDeTrabajador Where IdEmpresaRegistrada = " & ParIDEMpresa & " And NombreTipoDeTrabajador = '" & CurrentRow("TipoTrabajador").ToString.Replace("'", "''") & "'", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "NombreTipoDeTrabajador") Is Nothing Then

                Nota += "No se pudo encontrar el Tipo de Trabajador '" & CurrentRow("TipoTrabajador") & "'" & "Verifique que el Tipo de Trabajador exista así o ortográficamente." & vbCrLf
                Validaciones = False
                Exit Function

            End If

        End If

        Return True

    End Function

    Private Function AfectandoRegistrosFallidos(ByVal currentRow As DataRow) As Boolean

        Dim NuevaFila As DataRow = RegistrosFallidos.NewRow

        NuevaFila("APaterno") = currentRow("APaterno")
        NuevaFila("AMaterno") = currentRow("AMaterno")
        NuevaFila("Nombre") = currentRow("Nombre")
        NuevaFila("Nombre2") = currentRow("Nombre2")
        NuevaFila("ClaveEmpleado") = currentRow("ClaveEmpleado")
        NuevaFila("PerteneceAlHorario") = currentRow("PerteneceAlHorario")
        ' For the optional columns, a value whose text is empty (including DBNull) is stored as an
        ' empty string instead of the original cell value.
        NuevaFila("AfectaComerEnSitio") = IIf(currentRow("AfectaComerEnSitio").ToString <> "", currentRow("AfectaComerEnSitio"), "")
        NuevaFila("HoraDeLlegada") = IIf(currentRow("HoraDeLlegada").ToString <> "", currentRow("HoraDeLlegada"), "")
        NuevaFila("FaltasPermitidasEnElAnio") = IIf(currentRow("FaltasPermitidasEnElAnio").ToString <> "", currentRow("FaltasPermitidasEnElAnio"), "")
        NuevaFila("TipoTrabajador") = IIf(currentRow("TipoTrabajador").ToString <> "", currentRow("TipoTrabajador"), "")
        NuevaFila("Observaciones") = IIf(currentRow("Observaciones").ToString <> "", currentRow("Observaciones"), "")

        RegistrosFallidos.Rows.Add(NuevaFila)

    End Function

    ''' <summary>
    ''' Builds a markup string with one block of rows per failed record, then passes it to
    ''' Ejecutar_Afectacion. The message shown depends only on whether that call returns more than
    ''' zero.
    ''' </summary>
    Private Sub MostrarRegistrosFallidos()

        Dim Tabla As String = String.Empty

        'Cabeceras Para la Tabla
        Tabla += "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">"
        Tabla += "<html dir=""ltr"" xmlns=""http://www.w3.org/1999/xhtml""><head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"" />"

        ' Each failed record produces the same sequence of rows, so the output grows linearly with
        ' the number of failures.
        For Each FilaFallida As DataRow In RegistrosFallidos.Rows

            Tabla += "<tr></tr>"
            Tabla += "<tr>"
            Tabla += "<td colspan = 9 > </td><td>"
            ' This reads the company id from gl_Ad at report time rather than using ParIDEMpresa.
            Tabla += gl_Ad.IdEmpresaRegistradaSeleccionada & "</td><td>"
            ' The schedule name is looked up again here, so the cell holds whatever the lookup
            ' returns for that name.
            Tabla += AfectandoComplementoEnElSistema(FilaFallida.Item("PerteneceAlHorario").ToString) & "</td>"
            Tabla += "</tr><tr>"

            Tabla += "<td colspan = 8>" & FilaFallida.Item("APaterno") & "</td>"
            Tabla += "<td colspan = 8>" & FilaFallida.Item("AMaterno") & "</td>"
            Tabla += "<td colspan = 8>" & FilaFallida.Item("Nombre") & "</td>"
            Tabla += "<td colspan = 8>" & FilaFallida.Item("Nombre2") & "</td>"
            ' This cell combines the fields as Nombre, Nombre2 and AMaterno separated by spaces. A
            ' blank Nombre2 leaves two spaces between the others.
            Tabla += "<td colspan = 8>" & FilaFallida.Item("Nombre") & " " & FilaFallida.Item("Nombre2") & " " & FilaFallida.Item("AMaterno") & "</td>"
            Tabla += "</tr><tr>"

            Tabla += "<td colspan = 8>" & FilaFallida.Item("PerteneceAlHorario") & "</td>"
            Tabla += "<td colspan = 8>" & FilaFallida.Item("AfectaComerEnSitio") & "</td>"
            Tabla += "<td colspan = 8>" & FilaFallida.Item("HoraDeLlegada") & "</td>"
            Tabla += "</tr><tr>"

            ' Observaciones is not written as-is; its text is passed through
            ' ConvierteHacia_aaaa_mm_dd_HHmmss first.
            Tabla += "<td colspan = 8>" & ConvierteHacia_aaaa_mm_dd_HHmmss(FilaFallida.Item("Observaciones").ToString) & "</td>"
            Tabla += "</tr><tr>"

            Tabla += "<td colspan = 8>" & FilaFallida.Item("FaltasPermitidasEnElAnio") & "</td>"
            Tabla += "<td colspan = 8>" & FilaFallida.Item("TipoTrabajador") & "</td>"
            Tabla += "</tr>"

            Tabla += "<tr>"
            Tabla += "</tr>"
            Tabla += "<tr></tr>"

        Next

        Tabla += "</tbody></table>"

        ' The string passed here is the markup built above. A return value above zero is treated
        ' as success.
        If Ejecutar_Afectacion(Tabla, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "ImportacionEmpleados.MostrarRegistrosFallidos", False) > 0 Then

            MsgBox("Se afectó la siguiente tabla con los registros fallidos" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Proceso Exitoso")

        Else

            MsgBox("No se pudo generar el documento" & vbCrLf, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Imposible Exportar")

        End If


    End Sub

    ''' <summary>
    ''' Uses the same quote doubling as Validaciones, and also takes the company id from gl_Ad at
    ''' call time. The result is returned untyped.
    ''' </summary>
    Private Function AfectandoComplementoEnElSistema(ByVal NombreHorario As String)

        Return Ejecutar_AfectacionDevuelveString("Select * from V_INC_Horarios Where IdEmpresaRegistrada = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " And NombreDelHorario = '" & NombreHorario.Replace("'", "''") & "'", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "NombreDelHorario")

    End Function

End Class
End Namespace
