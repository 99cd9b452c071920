Imports System.ComponentModel
Imports System.Reflection

Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales
    Inherits Form

    ''' <summary>
    ''' Shows the period dialog and acts only on OK. It stores the chosen start and end dates, shows
    ''' them in the labels, keeps the period type in upper case, then runs the employee filter and a
    ''' new extraction. On cancel nothing changes, and the dialog is disposed either way.
    ''' </summary>
    Private Sub OpenPeriodFilter(sender As Object, e As EventArgs) Handles tsmiFechasSegunPeriodo.Click
        Dim frmFiltroPeriodos As FrmFiltraPeriodos

        frmFiltroPeriodos = New FrmFiltraPeriodos
        frmFiltroPeriodos.IniciaForma()
        frmFiltroPeriodos.ShowDialog()

        If frmFiltroPeriodos.DialogResult = Windows.Forms.DialogResult.OK Then
            _fechaInicial = CDate(frmFiltroPeriodos.strDesde)
            _endDate = CDate(frmFiltroPeriodos.strHasta)
            lblFechaInicial.Text = Format(_fechaInicial, ResourceStringBank.GetDecodedText(764478656, 1694193096, 1081720522))
            lblFechaFinal.Text = Format(_endDate, ResourceStringBank.GetDecodedText(1008366213, 1694193076, 1081720522))
            ' The period type must be stored before ApplyEmployeeFilter runs, because that method
            ' fills the employee dialog from _employeeFilter.TipoPeriodo.
            _employeeFilter.TipoPeriodo = frmFiltroPeriodos.strTipoPeriodo.ToUpper()
            ' Passing True disables the period-type button in the employee dialog, so the period
            ' just picked cannot be changed there.
            ApplyEmployeeFilter(True)
            ' The extraction starts even if the employee dialog was cancelled, and then it uses
            ' the _excludedKeys text from before.
            StartExtraction()
        End If
        frmFiltroPeriodos.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the employee dialog from the current filter values and copies them back only on OK.
    ''' The status is forced to "1" in both directions and its button is disabled, so it cannot
    ''' change. On OK the stored procedure runs with the filter text, and the key list is rebuilt
    ''' from its result. On cancel the filter and the key list stay as they were.
    ''' </summary>
    Private Sub ApplyEmployeeFilter(Optional pPorPeriodo As Boolean = False)
        Dim frmFiltroEmpleados As FrmFiltraEmpleados

        frmFiltroEmpleados = New FrmFiltraEmpleados
        frmFiltroEmpleados.strTipoPeriodo = _employeeFilter.TipoPeriodo
        frmFiltroEmpleados.strArea = _employeeFilter.Area
        frmFiltroEmpleados.strCentroCosto = _employeeFilter.CentroCosto
        frmFiltroEmpleados.strDepartamento = _employeeFilter.Departamento
        frmFiltroEmpleados.strPuesto = _employeeFilter.Puesto
        frmFiltroEmpleados.strTiposDeHorario = _employeeFilter.TipoHorario
        frmFiltroEmpleados.strHorario = _employeeFilter.Horario
        frmFiltroEmpleados.strTipoEmpleado = _employeeFilter.TipoEmpleado
        frmFiltroEmpleados.strEstado = "1"

        ' ### CONFIGURA ####
        frmFiltroEmpleados.tsbEstado.Enabled = False
        If pPorPeriodo Then
            frmFiltroEmpleados.tsbTipoPeriodo.Enabled = False
        End If
        ' ### CONFIGURA ####

        frmFiltroEmpleados.IniciarForma()
        frmFiltroEmpleados.ShowDialog()

        If frmFiltroEmpleados.DialogResult = Windows.Forms.DialogResult.OK Then
            _employeeFilter.TipoPeriodo = frmFiltroEmpleados.strTipoPeriodo
            _employeeFilter.Area = frmFiltroEmpleados.strArea
            _employeeFilter.CentroCosto = frmFiltroEmpleados.strCentroCosto
            _employeeFilter.Departamento = frmFiltroEmpleados.strDepartamento
            _employeeFilter.Puesto = frmFiltroEmpleados.strPuesto
            _employeeFilter.TipoEmpleado = frmFiltroEmpleados.strTipoEmpleado
            _employeeFilter.TipoHorario = frmFiltroEmpleados.strTiposDeHorario
            _employeeFilter.Horario = frmFiltroEmpleados.strHorario

            _employeeFilter.Status = "1"

            ' Turns the dialog's mixed-case command words into their upper-case forms; for example
            ' "IncluirTodos" becomes "INCLUIR". The named words share no text with one another, so
            ' the order of these replacements does not change the result.
            _employeeFilter.Filtro = frmFiltroEmpleados.strFiltro.Replace("IncluirTodos", "INCLUIR").Replace("QuitarTodos", "QUITAR").Replace("IncluirFiltrados", "INCLUIRFILTRADOS").Replace("QuitarFiltrados", "QUITARFILTRADOS").Replace("InvertirInclusion", "INVERTIR").Replace(ResourceStringBank.GetDecodedText(578737599, 1694193544, 1081720522), ResourceStringBank.GetDecodedText(982100206, 1694193506, 1081720564))

            ' The filter text follows the procedure name as its arguments, and only the first
            ' result table is kept.
            _filteredRecords = modLMDs.Obtener_dsDeSQL("EXEC reportesSP " & _employeeFilter.Filtro, "CHECADOR01", "CHECADOR01", "CHECADOR01", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, False).Tables(0)

            ' Cleared first so keys from an earlier filter do not stay; an OK that returns no rows
            ' leaves it empty.
            _excludedKeys = String.Empty

            ' Each IDEMPLEADO is appended after a fixed prefix and followed by a comma. The
            ' extraction later searches this text for each row's TIPO as a substring.
            For Each rDTa As DataRow In _filteredRecords.Rows
                _excludedKeys += ResourceStringBank.GetDecodedText(606553495, 1694192648, 1081720540) & rDTa("IDEMPLEADO") & ","
            Next

        End If
        frmFiltroEmpleados.Dispose()
    End Sub

    ''' <summary>
    ''' Fetches the client's terminals for _clientSeries using the session token and turns the list
    ''' into a table. It adds a copy of that table to _cloudDataSet, then drops the local terminals
    ''' that are missing from it. The return value is always 1.
    ''' </summary>
    Public Function CargarTerminales_Nube() As Integer

        Dim _TCCF As New TCC_FuncionesGenerales
        Dim _FTPS As New Funciones_Terminales

        Dim _Token As String
        Dim _IdCte As String
        Dim _Filters As Integer

        _Token = modVariables.Api_Resources.jwtoken
        _IdCte = modVariables.Api_Resources.model_Cliente_Dto.id
        _Filters = 0

        Dim _Lst As List(Of CTCTerminales) = _FTPS.ObtenerTerminales_TalviVan_Series_TokenCliente(_Token, _clientSeries, _Filters)

        _cloudTerminalTable.Clear()
        ' Copy gives _cloudTerminalTable its own table, apart from the converter's result.
        _cloudTerminalTable = _TCCF.toDatatable_CTCTerminales(_Lst).Copy

        ' A further copy goes into the dataset, so the rows compared below do not share rows with
        ' _cloudTerminalTable. ComparacionTerminales_NubeTalviVan reads Tables(0) of this dataset.
        Me._cloudDataSet.Tables.Add(_cloudTerminalTable.Copy)

        Me.ComparacionTerminales_NubeTalviVan()

        Return 1

    End Function

    ''' <summary>
    ''' Marks for deletion each local terminal whose trimmed numserie matches no trimmed Serial in
    ''' the first cloud table. If any were marked, it then shows one message.
    ''' </summary>
    Public Sub ComparacionTerminales_NubeTalviVan()

        Dim _sCadena_TC As String = String.Empty
        Dim _sCadena_Nube As String = String.Empty

        Dim _Acumulador As Integer = 0
        Dim _iNoEliminados As Integer = 0
        Dim _numSerie As String = String.Empty

        ' For example, local serials A and B checked against cloud serial A: B counts 0 and is
        ' deleted. A serial listed twice in the cloud counts 2 and is kept.
        For Each _Terminal As DataRow In _dataSet.Tables(0).Rows

            _Acumulador = 0
            _sCadena_TC = Trim(_Terminal("numserie"))

            For Each _Terminal_Nube As Object In Me._cloudDataSet.Tables(0).Rows
                _sCadena_Nube = Trim(_Terminal_Nube("Serial"))

                If _sCadena_TC = _sCadena_Nube Then
                    _Acumulador += 1
                End If
            Next

            If _Acumulador = 0 Then
                'Si existe pero No En Nube.
                _Terminal.Delete()
                ' Despite its name, this counts the terminals that were deleted.
                _iNoEliminados += 1
            End If
        Next

        If _iNoEliminados > 0 Then
            MsgBox(ResourceStringBank.GetDecodedText(1919655789, 1694189866, 1081720782), MsgBoxStyle.Information, "Información")
        End If

    End Sub

    'Toda Traducción siempre será 'Del Formato origen al Formato Destino'.
    'DataTable='Toda tabla de datos SIEMPRE tendrá Rows y Columns (Encabezados).
    Public Function toDatatable(ByVal list As List(Of CTCTerminales)) As DataTable

        ' Builds a table named after CTCTerminales, with one column per public instance property
        ' and one row per list item, reading the values by reflection.
        Dim _dt As New DataTable(GetType(CTCTerminales).Name)

        Dim props As PropertyInfo() = GetType(CTCTerminales).GetProperties(BindingFlags.Public Or BindingFlags.Instance)

        For Each prop As PropertyInfo In props

            Dim propertyType As Type = prop.PropertyType

            ' A DataColumn cannot have a Nullable type, so an Integer? property becomes an Integer
            ' column.
            If propertyType.IsGenericType AndAlso propertyType.GetGenericTypeDefinition.Equals(GetType(Nullable(Of ))) Then
                propertyType = (New NullableConverter(propertyType)).UnderlyingType
            End If

            _dt.Columns.Add(prop.Name, propertyType)

        Next

        For Each item As CTCTerminales In list

            ' values(i) pairs with props(i), which is also the order the columns were added in, so
            ' each value lands in its own column.
            Dim values(props.Length - 1) As Object

            For i As Integer = 0 To props.Length - 1
                values(i) = props(i).GetValue(item, Nothing)
            Next

            _dt.Rows.Add(values)

        Next


        Return _dt
    End Function

End Class

End Namespace
