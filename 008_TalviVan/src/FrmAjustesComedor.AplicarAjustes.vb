' Sets the PensionadosAlmuerzo value in Usuarios to zero for employees picked in the
' dgvEmpleadosRegistrados grid and records each change as a row in Ajustes_AlmuerzoComedor.
' ApplyAdjustments works in two passes: first over every selected row, then over the grid's
' current row. Each pass reads the stored value, runs a MERGE update and inserts an adjustment
' row. Every SQL statement is assembled in the shared _affectationCommand string, which is emptied
' around each statement so no text carries into the next one. The result of the last statement run
' decides the message shown and whether the form is cleared and reloaded.
Namespace TalviVan
Partial Public Class FrmAjustesComedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Employee number for the step in progress; when ApplyAdjustments finishes it holds the number
    ''' of the grid's current row, not that of the last selected row.
    ''' </summary>
    Dim _selectedEmployeeId As Integer

    ''' <summary>
    ''' res keeps the result of the most recent Ejecutar_Afectacion call across both passes, so the
    ''' final check reflects only the last statement run.
    ''' </summary>
    Private Sub ApplyAdjustments(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim res As Integer
        Dim DatasetListaAsistencia As DataSet
        Dim pensionadosAlmuerzo As Integer

        ' An empty grid skips all database work and only shows the instruction message; the count
        ' label is still refreshed at the end.
        If dgvEmpleadosRegistrados.Rows.Count > 0 Then

            ' First pass: each selected row is handled on its own, with the employee number taken
            ' from the sixth cell (index 5).
            For Each r As DataGridViewRow In dgvEmpleadosRegistrados.SelectedRows
                _selectedEmployeeId = r.Cells(5).Value
                _affectationCommand = String.Empty
                ' The employee number is concatenated directly into the SQL text, so for employee
                ' 1234 the query ends with WHERE Numemp = 1234;.
                _affectationCommand += "SELECT PensionadosAlmuerzo FROM Usuarios 
                        WHERE Numemp = " & _selectedEmployeeId & ";"
                DatasetListaAsistencia = Obtener_dsDeSQL(_affectationCommand, "Usuarios", "Usuarios", "Usuarios",
                                             ini_Ad.NombreDelSistemaChecador,
                                             ini_Ad.BaseDatosInstanciaTalviVan, True)
                _affectationCommand = String.Empty
                ' When Usuarios has no row for this employee, only the MERGE below runs and no
                ' adjustment row is logged for it.
                If DatasetListaAsistencia.Tables(0).Rows.Count = 0 Then
                    pensionadosAlmuerzo = 0
                    _affectationCommand = String.Empty
                    ' The MERGE has only a WHEN MATCHED clause, so it updates an existing Usuarios
                    ' row and never inserts one; for employee 1234 the text becomes MERGE INTO
                    ' Usuarios AS t USING ( VALUES (1234) ) AS s (NUMEMP) ON t.NUMEMP = s.NUMEMP
                    ' WHEN MATCHED Then UPDATE SET PensionadosAlmuerzo = 0;.
                    _affectationCommand += "MERGE INTO Usuarios  AS t "
                    _affectationCommand += "USING "
                    _affectationCommand += "( "
                    _affectationCommand += "VALUES "
                    _affectationCommand += "(" & _selectedEmployeeId
                    _affectationCommand += ") ) AS s (NUMEMP) "
                    _affectationCommand += "ON t.NUMEMP = s.NUMEMP "
                    _affectationCommand += "WHEN MATCHED Then "
                    _affectationCommand += "UPDATE SET PensionadosAlmuerzo = 0;"
                    res = Ejecutar_Afectacion(_affectationCommand,
                                       ini_Ad.NombreDelSistemaChecador,
                                       ini_Ad.BaseDatosInstanciaTalviVan,
                                       "SE ACTUALIZO SU POLITICA DE COMEDOR", False)
                    _affectationCommand = String.Empty
                Else
                    ' One MERGE runs for each returned row; the appends start from an empty string
                    ' because _affectationCommand was cleared right after the query.
                    For Each DrPend As DataRow In DatasetListaAsistencia.Tables(0).Rows
                        pensionadosAlmuerzo = DrPend.Item("PensionadosAlmuerzo")
                        _affectationCommand += "MERGE INTO Usuarios  AS t "
                        _affectationCommand += "USING "
                        _affectationCommand += "( "
                        _affectationCommand += "VALUES "
                        _affectationCommand += "(" & _selectedEmployeeId
                        _affectationCommand += ") ) AS s (NUMEMP) "
                        _affectationCommand += "ON t.NUMEMP = s.NUMEMP "
                        _affectationCommand += "WHEN MATCHED Then "
                        _affectationCommand += "UPDATE SET PensionadosAlmuerzo = 0;"
                        res = Ejecutar_Afectacion(_affectationCommand,
                                       ini_Ad.NombreDelSistemaChecador,
                                       ini_Ad.BaseDatosInstanciaTalviVan,
                                       "SE ACTUALIZO SU POLITICA DE COMEDOR", False)
                        _affectationCommand = String.Empty
                    Next

                    ' After the per-row loop the same MERGE runs once more for the employee, so in
                    ' this branch res ends with the result of the INSERT that follows.
                    _affectationCommand += "MERGE INTO Usuarios  AS t "
                    _affectationCommand += "USING "
                    _affectationCommand += "( "
                    _affectationCommand += "VALUES "
                    _affectationCommand += "(" & _selectedEmployeeId
                    _affectationCommand += ") ) AS s (NUMEMP) "
                    _affectationCommand += "ON t.NUMEMP = s.NUMEMP "
                    _affectationCommand += "WHEN MATCHED Then "
                    _affectationCommand += "UPDATE SET PensionadosAlmuerzo = 0;"
                    res = Ejecutar_Afectacion(_affectationCommand,
                                       ini_Ad.NombreDelSistemaChecador,
                                       ini_Ad.BaseDatosInstanciaTalviVan,
                                       "SE ACTUALIZO SU POLITICA DE COMEDOR", False)
                    _affectationCommand = String.Empty

                    ' Logs the adjustment for a selected row with VAR 1 and VAL 0; the current-row
                    ' pass logs VAR 0 instead, so a current row that is also selected receives
                    ' both entries.
                    _affectationCommand += "INSERT INTO Ajustes_AlmuerzoComedor "
                    _affectationCommand += "(NUMEMP, VAR, VAL) "
                    _affectationCommand += "VALUES (" & _selectedEmployeeId & ", "
                    _affectationCommand += "1, "
                    _affectationCommand += "0"
                    _affectationCommand += ");"
                    res = Ejecutar_Afectacion(_affectationCommand,
                                       ini_Ad.NombreDelSistemaChecador,
                                       ini_Ad.BaseDatosInstanciaTalviVan,
                                       "SE ACTUALIZO SU POLITICA DE COMEDOR", False)
                    _affectationCommand = String.Empty
                End If
            Next

            ' Second pass: the current row is read by the NUMEMP column name rather than by cell
            ' index, and its value replaces _selectedEmployeeId; this relies on CurrentRow being
            ' set whenever the grid has rows.
            _selectedEmployeeId = dgvEmpleadosRegistrados.Item("NUMEMP", dgvEmpleadosRegistrados.CurrentRow.Index).Value
            _affectationCommand = String.Empty
            _affectationCommand += "SELECT PensionadosAlmuerzo FROM Usuarios 
                        WHERE Numemp = " & _selectedEmployeeId & ";"
            DatasetListaAsistencia = Obtener_dsDeSQL(_affectationCommand, "Usuarios", "Usuarios", "Usuarios",
                                             ini_Ad.NombreDelSistemaChecador,
                                             ini_Ad.BaseDatosInstanciaTalviVan, True)
            _affectationCommand = String.Empty
            ' With no Usuarios row, nothing runs here and res keeps the value the first pass left;
            ' if no rows were selected either, res is still 0 and the failure message appears.
            If DatasetListaAsistencia.Tables(0).Rows.Count = 0 Then
                pensionadosAlmuerzo = 0
            Else
                For Each DrPend As DataRow In DatasetListaAsistencia.Tables(0).Rows
                    pensionadosAlmuerzo = DrPend.Item("PensionadosAlmuerzo")
                    _affectationCommand += "MERGE INTO Usuarios  AS t "
                    _affectationCommand += "USING "
                    _affectationCommand += "( "
                    _affectationCommand += "VALUES "
                    _affectationCommand += "(" & _selectedEmployeeId
                    _affectationCommand += ") ) AS s (NUMEMP) "
                    _affectationCommand += "ON t.NUMEMP = s.NUMEMP "
                    _affectationCommand += "WHEN MATCHED Then "
                    _affectationCommand += "UPDATE SET PensionadosAlmuerzo = 0;"
                    res = Ejecutar_Afectacion(_affectationCommand,
                                       ini_Ad.NombreDelSistemaChecador,
                                       ini_Ad.BaseDatosInstanciaTalviVan,
                                       "SE ACTUALIZO SU POLITICA DE COMEDOR", False)
                    _affectationCommand = String.Empty
                Next

                ' Here the INSERT comes before the repeated MERGE, the reverse of the first pass,
                ' so res ends with the MERGE result.
                _affectationCommand += "INSERT INTO Ajustes_AlmuerzoComedor "
                _affectationCommand += "(NUMEMP, VAR, VAL) "
                _affectationCommand += "VALUES (" & _selectedEmployeeId & ", "
                _affectationCommand += "0, "
                _affectationCommand += "0"
                _affectationCommand += ");"
                res = Ejecutar_Afectacion(_affectationCommand,
                                       ini_Ad.NombreDelSistemaChecador,
                                       ini_Ad.BaseDatosInstanciaTalviVan,
                                       "SE ACTUALIZO SU POLITICA DE COMEDOR", False)
                _affectationCommand = String.Empty

                _affectationCommand += "MERGE INTO Usuarios  AS t "
                _affectationCommand += "USING "
                _affectationCommand += "( "
                _affectationCommand += "VALUES "
                _affectationCommand += "(" & _selectedEmployeeId
                _affectationCommand += ") ) AS s (NUMEMP) "
                _affectationCommand += "ON t.NUMEMP = s.NUMEMP "
                _affectationCommand += "WHEN MATCHED Then "
                _affectationCommand += "UPDATE SET PensionadosAlmuerzo = 0;"
                res = Ejecutar_Afectacion(_affectationCommand,
                                       ini_Ad.NombreDelSistemaChecador,
                                       ini_Ad.BaseDatosInstanciaTalviVan,
                                       "SE ACTUALIZO SU POLITICA DE COMEDOR", False)
                _affectationCommand = String.Empty
            End If

            ' Only the result of the last statement run is tested; a value above zero counts as
            ' success, after which the inputs are cleared and the data reloaded.
            If res > 0 Then
                MsgBox("REGISTRO ACTUALIZADO CORRECTAMENTE", MsgBoxStyle.Information, "VALIDACION")
                _affectationCommand = String.Empty
                LimpiarCampos()
                RefrescaDataset()
            Else
                MsgBox("NO FUE POSIBLE ACTUALIZAR EN LA BASE DE DATOS", MsgBoxStyle.Information, "VALIDACION")
            End If

        Else
            MsgBox("SELECCIONE LA FILA CON CLICK IZQUIERDO Y PRESIONE LA TECLA SUPR PARA BORRARLA", MsgBoxStyle.Information, "VALIDACION")
        End If
        ' The row count is padded to four digits, so a grid with 7 rows shows 0007.
        tsslNumeroDeRegistros.Text = Format(dgvEmpleadosRegistrados.Rows.Count, "0000")
    End Sub
End Class
End Namespace
