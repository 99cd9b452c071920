' Downloads attendance records from each terminal selected in dgvTerminales and merges them into
' the shared _registrosTable. For each row, the reader object is chosen by model key and asked for
' the records. Unless the licence type is 11 or 12, the terminal's enabling code is verified
' first, and a failed check stops the whole run. Merged rows are trimmed to the date range and to
' TIPO values listed in _excludedKeys. Afterwards each row gets its terminal id and name from
' _registrosView, the records grid is bound, and _bitacoraText is shown through LanzarBitacora.
Imports Modelo.Acceso.DAL
Imports System.Runtime.InteropServices
Imports Modelo.Entidades
Imports ExcelDataReader
Imports Newtonsoft.Json
Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales
    Inherits System.Windows.Forms.Form

    Public Sub ExtraerRegistrosDesdeTerminales()
        ' The Do block runs once because of the Exit Do at its end; it only gives the GoTo a
        ' single exit point.
        Do
            Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor paint before the blocking terminal calls start.
            My.Application.DoEvents()
            Dim lector As New Object
            Dim key As String = String.Empty
            _bitacoraText = String.Empty
            ' Records from any earlier run are cleared, so each run shows only this extraction.
            _registrosTable.Rows.Clear()
            dgvRegistros.DataSource = Nothing

            Dim dtx As New DataTable
            For Each row In dgvTerminales.SelectedRows
                key = dgvTerminales.Item("ColKeyModeloTerminal", row.index).Value.ToString.Trim
                ' Model keys other than the three checked below keep ZK_BYN as the reader.
                lector = ZK_BYN
                'habilita zk_byn
                If key = "K40" Then
                    lector = ZK_BYN
                ElseIf key = "IFACE" Then
                    lector = ZK_TFT
                ElseIf key = "InBio260" Then
                    lector = ZK_IFA
                End If
                HabilitarShowWindow("Extrayendo los registros de la terminal " & dgvTerminales.Item("ColLabelNombrePc", row.index).Value, Color.White, Color.Blue, False, "Exportando")
                Dim cade As String = lector.DescargarRegistrosDeLaTerminal1("Registros", dgvTerminales.Item("ColLabelNombrePc", row.index).Value, dgvTerminales.Item("ColKeyIpp", row.index).Value, dgvTerminales.Item("ColValueNumTerminal", row.index).Value)
                ' The reply is cut to the length of the success message, so a reply that starts
                ' with that message and carries trailing text still counts as success. The failure
                ' branch below matches only when the whole reply equals that shorter message.
                cade = Mid(cade, 1, Len("EL PROCESO SE REALIZO CORRECTAMENTE"))
                '<<verificando que funciono la descargar de la extraccion de registro
                If cade = "EL PROCESO SE REALIZO CORRECTAMENTE" Then
                    '<<verificando que el producto autorizado sea la de un cliente
                    If Not (ini_Ad.LicTipoLicencia.Equals("11") Or ini_Ad.LicTipoLicencia.Equals("12")) Then
                        '<<verificando has sido habilitado para esta maquina en la terminal
                        Dim hskey As String = lector.ConsultaConfiguracion(CInt(row.Cells("ColValueNumTerminal").Value)).GeneralHashId.ToString.Trim
                        ' A blank hash is replaced by "-" before it is verified.
                        hskey = IIf(Trim(hskey).Length = 0, "-", hskey)
                        Dim cliente As String = lector.ConsultaConfiguracion(CInt(row.Cells("ColValueNumTerminal").Value))
                        ' When verification fails, record creation is switched off on that
                        ' terminal and the run jumps to salir. The remaining terminals and the
                        ' grid binding are skipped, but the log is still shown.
                        If (VerificarCodigoHabilitacion(False, False, hskey, cliente, row.Cells("ColVersion").Value) = False) Then
                            _bitacoraText = "Terminal sin licencia de uso activa, no se aceptaron registros."
                            InhabilitarShowWindow()
                            MsgBox("Notificación importante!" & vbCrLf & vbCrLf &
                                   "El sistema ha detectado una serlial afirmativa para aceptar registros" & vbCrLf &
                                   "pero, no se logra identificar una licencia de uso activa de TALVIVAN." & vbCrLf & vbCrLf &
                                   "TEMPO CONTORL no creará, podrá o pondrá los registros" & vbCrLf &
                                   "en la tabla de verificar registros.", MsgBoxStyle.Exclamation, "Información")
                            lector.ModificarConfiguracion("DesactivarCreacionDeRegistros", dgvTerminales.Item("ColLabelNombrePc", row.index).Value, dgvTerminales.Item("ColKeyIpp", row.index).Value, dgvTerminales.Item("ColValueNumTerminal", row.index).Value)
                            Cursor = Cursors.Default
                            GoTo salir
                        End If
                    End If
                    '>>fin de verificacion


                    '<<obteniendo informacion de los regisros 
                    dtx = lector.ExtraerRegistrosDesdeTerminalDt(dgvTerminales.Item("ColKeyIpp", row.index).Value, CInt(dgvTerminales.Item("ColValueNumTerminal", row.index).Value))
                    '>>fin de obtencion de informacion


                    '<<depositando la informacion en un solo datatable
                    _registrosTable.Merge(dtx, True, MissingSchemaAction.Add)
                    ' Merged rows are committed so their state is Unchanged. Delete on an Added
                    ' row removes it from the collection at once, which would break the For Each
                    ' below. On an Unchanged row it only marks the row as Deleted.
                    _registrosTable.AcceptChanges()
                    '>>fin de almacenamiento de la informacion

                    '<< se eliminan las tablas registros que no estan contenidos en el rango de fecha selecionado 
                    For Each dw As DataRow In _registrosTable.Rows
                        ' The whole table is filtered again on each pass, including rows from
                        ' earlier terminals. Rows kept before still pass, because the range is the
                        ' same. The end is exclusive: an end date of the 10th keeps times before
                        ' midnight starting the 11th.
                        If (CDate(dw.Item("DateTime")) < CDate(_fechaInicial).Date Or CDate(dw.Item("DateTime")) >= CDate(_endDate).Date.AddDays(1)) Then
                            dw.Delete()
                        Else
                            ' A row is kept only when its TIPO appears in _excludedKeys in the
                            ' form ", X, ". For example, with ", 1, 3, ", TIPO 3 stays and TIPO 2
                            ' is deleted.
                            If Not _excludedKeys.Contains(", " & dw.Item("TIPO") & ", ") Then
                                dw.Delete()
                            End If
                        End If
                    Next
                    '>>fin de eliminacion 

                    '<<aceptando cambios 
                    _registrosTable.AcceptChanges()
                    '>>fin de aceptacion de cambios 

                    '<<obteniendo las terminales que no contienen ningun registros 
                    If _registrosTable.Rows.Count > 0 Then
                        dgvRegistros.DataSource = Nothing
                        ' Both branches log the last three characters of the terminal name.
                        ' Prefixing "" turns a null cell into text.
                        _bitacoraText &= "El proceso se genero sin problema para la terminal: " & Strings.Right("" & dgvTerminales.Item("ColLabelNombrePc", row.index).Value, 3) & vbCrLf
                    Else
                        _bitacoraText &= "El proceso se genero sin problema para la terminal: " & Strings.Right("" & dgvTerminales.Item("ColLabelNombrePc", row.index).Value, 3) & vbCrLf

                    End If
                    '>>fin de obtencion

                    cade = lector.ModificarConfiguracion("DesactivarCreacionDeRegistros", dgvTerminales.Item("ColLabelNombrePc", row.index).Value, dgvTerminales.Item("ColKeyIpp", row.index).Value, dgvTerminales.Item("ColValueNumTerminal", row.index).Value)

                ElseIf cade = "NO SE PUDO EXTRAER LOS REGISTROS" Then
                    ' Replies that match neither message add no log line for that terminal.
                    _bitacoraText &= "No se pudo realizar la extracción para la terminal : " & Strings.Right("" & dgvTerminales.Item("ColLabelNombrePc", row.index).Value, 3) & vbCrLf
                End If
                '>>fin de verificacion
                InhabilitarShowWindow()
            Next

            If _registrosTable.Rows.Count > 0 Then
                For i As Integer = 0 To _registrosTable.Rows.Count - 1  'obteniendo los nombres de las terminales
                    _registrosView.RowFilter = Nothing
                    ' The TIPO value goes into the filter unquoted, so it is compared as a number
                    ' against KEY_MODELO_TERMINAL.
                    _registrosView.RowFilter = "KEY_MODELO_TERMINAL =" & _registrosTable.Rows(i).Item("TIPO")
                    If _registrosView.Count > 0 Then
                        ' Only the first matching terminal supplies PK_TERMINAL and
                        ' LABEL_NOMBRE_PC. Rows with no match keep their existing values.
                        _registrosTable.Rows(i).Item("TERMINAL") = _registrosView(0).Item("PK_TERMINAL")
                        _registrosTable.Rows(i).Item("TERMINAL_NOMBRE") = _registrosView(0).Item("LABEL_NOMBRE_PC")
                    End If
                Next
                ' Clearing the filter lets other code see every terminal in the view again.
                _registrosView.RowFilter = Nothing 'quitando filtro de la tabla de terminales
                If dgvTerminales.SelectedRows.Count = 1 Then ' si se selecciono 1 terminal mostrar los registros 1 por 1
                    ' With one terminal selected, only rows whose TIPO equals that terminal's IP
                    ' key are shown, sorted by DateTime.
                    dgvRegistros.DataSource = New DataView(_registrosTable, "TIPO = '" & dgvTerminales.Item("ColKeyIpp", dgvTerminales.CurrentRow.Index).Value & "'", "DateTime", DataViewRowState.CurrentRows)
                    ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvRegistros, "E0004")
                    lblRegistrosDeLasTerminales.Text = "Registros de la terminal " & dgvTerminales.Item("ColLabelNombrePc", dgvTerminales.CurrentRow.Index).Value
                ElseIf (dgvTerminales.SelectedRows.Count > 1) Then ' si se seleccionaron mas de un terminal mostrar todos los registros 
                    ' With several terminals selected, the view keeps rows whose Nombre compares
                    ' greater than a single space.
                    dgvRegistros.DataSource = New DataView(_registrosTable, "Nombre>'" & "" & " '", "DateTime", DataViewRowState.CurrentRows)
                    ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvRegistros, "E0016")
                    lblRegistrosDeLasTerminales.Text = "Registros de todas las Terminales"
                End If
                dgvRegistros.Visible = True
                ' The count is formatted with thousands separators, e.g. 1234 becomes "1,234".
                tsslNumRegistrosTodasTerminales.Text = Format(_registrosTable.Rows.Count, "###,###")
                dgvRegistros.Focus()
            Else
                dgvTerminales.Focus()
            End If
            My.Application.DoEvents()
            Cursor = Cursors.Default
salir:
            ' The log is shown on both paths: after the normal flow and after the jump on a failed
            ' licence check.
            If (dgvTerminales.SelectedRows.Count = 1) Then
                LanzarBitacora(Me, _bitacoraText, "Terminal configurada para no aceptar el prefactor de registro")
            ElseIf (dgvTerminales.SelectedRows.Count > 1) Then
                LanzarBitacora(Me, _bitacoraText, "Terminales configuradas para no aceptar el prefactor de registro")
            End If
            Exit Do
        Loop
    End Sub
End Class
End Namespace
