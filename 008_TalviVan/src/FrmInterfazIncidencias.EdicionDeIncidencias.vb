' Handles the incidence-editing side of the form: moving the cursor to an employee's row in
' dgvInterfaz, the toolbar buttons, and what happens when an edit ends in a cell that holds a
' comma-separated list of incidences such as "2.5HE,1FA". When an edit ends,
' OnIncidenciaCellChanged first checks the value with ValidateCurrentIncidence. It then compares
' the typed items with the rows of dgvIncidenciasSegunEventos and calls InsertarIncidenciaGenerada
' for items that have no counterpart, splitting each item with ParseLeadingNumber and
' ExtractIncidenciaText and getting its catalog value from LookupIncidenciaName. The InSeleccion
' column of dgvIncidenciasSegunEventos is the shared state, and JoinActiveIncidencias rebuilds the
' edited cell from the rows marked "S".
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

#Region "Funcionalidades generales"

    ''' <summary>
    ''' Moves the current cell to the IdAfectacion column of the row whose idempleado equals the
    ''' argument, or to row 0 when no row matches. The value 99999 instead selects the row picked by
    ''' a running maximum. An empty grid is left untouched and does not get focus.
    ''' </summary>
    Public Sub EnfocarEmpleadoEnGrid(ByVal pIdEmpleadoRegistrado As Integer)
        'Inicia el manejo de seleccionar los datos
        If (dgvInterfaz.RowCount > 0) Then
            Dim lb_SeEncontro As Boolean = False
            Dim li_IdMayor As Integer = -1
            Dim li_IndiceRegMayor As Integer = -1
            ' With 99999 every row is scanned; otherwise the loop stops at the first match, so
            ' when employee ids repeat the earliest row wins.
            For li_s1 = 0 To dgvInterfaz.RowCount - 1
                If (pIdEmpleadoRegistrado = 99999) Then
                    If (dgvInterfaz("idempleado", li_s1).Value > li_IdMayor) Then
                        li_IdMayor = CInt(dgvInterfaz(0, li_s1).Value)
                        li_IndiceRegMayor = li_s1
                    End If
                Else
                    If dgvInterfaz("idempleado", li_s1).Value = pIdEmpleadoRegistrado Then
                        lb_SeEncontro = True
                        Me.dgvInterfaz.CurrentCell = dgvInterfaz("IdAfectacion", li_s1)
                        Exit For
                    End If
                End If
            Next
            If (pIdEmpleadoRegistrado = 99999) Then
                'Cuando se quiere mandar un valor de 99999 es para seleccionar el último registro
                Me.dgvInterfaz.CurrentCell = dgvInterfaz("IdAfectacion", li_IndiceRegMayor)
            Else
                If (lb_SeEncontro = False) Then
                    ' An unknown id still moves the cursor, to the first row, rather than keeping
                    ' the previous selection.
                    Me.dgvInterfaz.CurrentCell = dgvInterfaz("IdAfectacion", 0)
                End If
            End If
            ' Focus goes back to the grid so keyboard input reaches the cell that was just set.
            Me.dgvInterfaz.Focus()
        End If
    End Sub
#End Region
#Region "Botones"

    Private Sub CopyGridToMemory(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCopiarAlPortapapeles.Click
        ' All the copying work is done by EnviarDGV_aMemoria; this handler only passes it the form
        ' and both grids.
        EnviarDGV_aMemoria(Me, dgvInterfaz, dgvCopiar, "")
    End Sub

    Private Sub ShowHelpRoute(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim l_Rutas As New RutasTempoAyuda()
        If gl_Ad.PerteneceANorrivo = 1 Then
            l_Rutas.ruta_tempoayuda("", "")
        Else
            l_Rutas.ruta_tempoayuda("", "")
        End If
    End Sub

    '*************************************************************************************************************************
    ' Nombre del procedimiento : CloseForm
    ' Fecha de creación        : 10/08/2009
    ' Fecha de modificación    : 
    ' Tablas modificadas       : NA
    ' Procedimientos ocupados  : NA
    ' Funciones ocupadas       : NA
    '*************************************************************************************************************************    
    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    '*************************************************************************************************************************
    ' Nombre del procedimiento : OnExitButtonMouseEnter
    ' Fecha de creación        : 17/06/2011
    ' Fecha de modificación    : 
    ' Tablas modificadas       : NA
    ' Procedimientos ocupados  : NA
    ' Funciones ocupadas       : NA
    ' Descripicion             : Cambia la imagen del botón 
    '*************************************************************************************************************************    
    Private Sub OnExitButtonMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        ' This runs on MouseMove rather than MouseEnter, so the open-door image is reassigned on
        ' every pointer move over the button until MouseLeave restores the closed one.
        Me.tsbSalir.Image = My.Resources.door_open
    End Sub

    '*************************************************************************************************************************
    ' Nombre del procedimiento : OnExitButtonMouseLeave
    ' Fecha de creación        : 17/06/2011
    ' Fecha de modificación    : 
    ' Tablas modificadas       : NA
    ' Procedimientos ocupados  : NA
    ' Funciones ocupadas       : NA
    ' Descripicion             : Regresa la imagen original del botón 
    '*************************************************************************************************************************    
    Private Sub OnExitButtonMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        Me.tsbSalir.Image = My.Resources.door
    End Sub
#End Region
#Region "Eventos del grid"

    '*************************************************************************************************************************
    ' Nombre del procedimiento : OnIncidenciaCellChanged
    ' Fecha de creación        : 03/11/2019
    ' Fecha de modificación    : 
    ' Tablas modificadas       : NA
    ' Procedimientos ocupados  : NA
    ' Funciones ocupadas       : NA
    ' Descripicion             : Valida las incidencias capturadas en el grid y genera o cancela las incidencias correspondientes
    '*************************************************************************************************************************
    Private Sub OnIncidenciaCellChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInterfaz.CellEndEdit
        ' Becomes True only when the comparison passes below find an item with no counterpart, and
        ' it gates the rebuild of the cell after the Select.
        Dim lb_tiene As Boolean
        Try
            ' Code 0 means the edited value passed validation. Every other code shows its own
            ' warning and the pending edit is then cancelled after the Select.
            Dim li_CodigoSalida As Integer = ValidateCurrentIncidence()
            Select Case li_CodigoSalida
                Case 0
                    ' The value is split twice: items in l_gridIncidencias are blanked as they get
                    ' matched, while l_gridIncidenciasValidacion stays intact for the final
                    ' selection pass. For example, "2HE,1FA" gives {"2HE","1FA"}.
                    Dim l_gridIncidencias = dgvInterfaz.CurrentCell.Value.ToString.Split(",")
                    Dim l_gridIncidenciasValidacion = dgvInterfaz.CurrentCell.Value.ToString.Split(",")
                    ' Holds one slot per row of dgvIncidenciasSegunEventos (indices 0 to 20). A
                    ' grid with more rows raises IndexOutOfRangeException in the fill loop, which
                    ' is reported through LanzarFormaDeExcepciones. Slots of rows not marked "N"
                    ' stay Nothing.
                    Dim l_Arreglo = New String(20) {}
                    lb_tiene = False
                    Dim lb_Elmineelmento As Boolean = False
                    ' _incidenciasList is split the same way, but only its first item is consulted
                    ' below.
                    Dim l_Incidencia() = _incidenciasList.Split(",")
                    Dim variableValidacion As String = String.Empty

                    ' The typed list is checked row by row before anything is generated only when
                    ' cell editing is on and inserting or deleting incidences is not allowed.
                    If _cellEditingEnabled = True And _canInsertDeleteIncidences = False Then
                        For lextra = 0 To dgvIncidenciasSegunEventos.Rows.Count - 1
                            If (l_Incidencia.Length > 0 And l_gridIncidencias(0).Length) = 0 Or (l_Incidencia(0).Length = 0 And l_gridIncidencias(0).Length = 0) Then
                                ' When the blocking condition holds, the edit is rejected,
                                ' ActivarInactivarIncidencias is told the call comes from an event
                                ' cancellation, and the handler returns before any insert or
                                ' selection change.
                                MsgBox("ESTE EMPLEADO YA TIENE UN CORTE, IMPOSIBLE DE MODIFICAR", vbInformation, "Atención...")

                                Call ActivarInactivarIncidencias("VIENE DE CANCELACION DE EVENTO.")

                                Exit Sub
                            Else
                                ' Items are paired with rows by position: typed item i is compared
                                ' with row i, so rows past the number of typed items are left
                                ' alone in this pass.
                                If l_gridIncidencias.Length > lextra Then
                                    If dgvIncidenciasSegunEventos.Rows(lextra).Cells("InSeleccion").Value = 1 Then
                                        dgvIncidenciasSegunEventos.Rows(lextra).Cells("N_Seleccion").Value = "N"
                                    End If
                                    ' For a row with IN_IdIncidencia "S", a non-empty typed item
                                    ' at the same position that differs from the row's
                                    ' IN_Incidencia clears InSeleccion. The fill loop below then
                                    ' treats that row as unselected.
                                    If dgvIncidenciasSegunEventos.Rows(lextra).Cells("IN_IdIncidencia").Value = "S" AndAlso l_gridIncidencias(lextra).Length > 0 Then
                                        variableValidacion = l_gridIncidencias(lextra)
                                        If dgvIncidenciasSegunEventos.Rows(lextra).Cells("IN_Incidencia").Value <> variableValidacion Then
                                            dgvIncidenciasSegunEventos.Rows(lextra).Cells("InSeleccion").Value = "N"
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Copies the trimmed IN_Incidencia of each row marked "N" into the slot with
                    ' the same index as the row.
                    For l4 = 0 To dgvIncidenciasSegunEventos.Rows.Count - 1
                        If dgvIncidenciasSegunEventos.Rows(l4).Cells("InSeleccion").Value = "N" Then
                            l_Arreglo(l4) = Trim(dgvIncidenciasSegunEventos.Rows(l4).Cells("IN_Incidencia").Value)
                        End If
                    Next

                    ' First pass: each slot consumes at most one equal typed item and blanks it,
                    ' so two equal slots cannot both match the same item.
                    For i As Integer = 0 To l_Arreglo.Length - 1
                        lb_Elmineelmento = False
                        For l2 As Integer = 0 To l_gridIncidencias.Length - 1
                            If Trim(l_Arreglo(i)) = Trim(l_gridIncidencias(l2)) Then
                                lb_Elmineelmento = True
                                l_gridIncidencias(l2) = String.Empty
                                Exit For 'se acaba el incidencia es true
                            End If
                        Next

                        ' Trim of an empty slot gives "", which VB treats as equal to Nothing, so
                        ' empty slots never reach the insert.
                        If lb_Elmineelmento = False And Trim(l_Arreglo(i)) <> Nothing Then
                            ' If a row's IN_Incidencia equals the slot, that row gets N_Seleccion
                            ' "S" and the GoTo skips the insert for this slot.
                            For Each rGrid As DataGridViewRow In dgvIncidenciasSegunEventos.Rows
                                If l_Arreglo(i) = rGrid.Cells("IN_Incidencia").Value Then
                                    rGrid.Cells("N_Seleccion").Value = "S"
                                    GoTo Noaccion
                                End If
                            Next
                            ' Worked example: "2.5HE" gives dev 2.5, le "HE", and wf set to the
                            ' catalog value for "HE", or "0" when the catalog has no entry for it.
                            Dim dev = ParseLeadingNumber(l_Arreglo(i))
                            Dim le = ExtractIncidenciaText(l_Arreglo(i))
                            Dim wf = LookupIncidenciaName(le)
                            ' Only a positive leading number produces an insert. An item such as
                            ' "HE", whose leading number parses as 0, still sets lb_tiene.
                            If dev > 0 Then

                                ' The third argument is the part of the column name after its
                                ' first line break. InStr is 1-based, so for "Lun" & NewLine &
                                ' "05/11" it returns 4 and Substring(5) gives "05/11". A name with
                                ' no break gives InStr 0, and the first character is dropped. This
                                ' pass flags the insert "NO" and records the administrator name
                                ' and the current date and time.
                                Call InsertarIncidenciaGenerada(CInt(dgvInterfaz.CurrentRow.Cells("idempleado").Value),
                                            CInt(dgvInterfaz.CurrentRow.Cells("idafectacion").Value),
                                             dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name, System.Environment.NewLine) + 1),
                                            dev, le, wf, "NO", "Captura hecha por " & strNombreUsuarioAdministrador & " en la fecha " & Date.Now.ToShortDateString & ", hora " & Format(Date.Now.ToLocalTime, "HH:mm:ss"), 1)
                            End If
                            lb_tiene = True
                            Me.dgvIncidenciasSegunEventos.Focus()
                            Me.dgvInterfaz.Focus()
                        End If
Noaccion:
                    Next
                    ' Second pass, the mirror of the first: each typed item that no slot consumes
                    ' is inserted with "SI". Matched slots are blanked so one slot cannot absorb
                    ' two equal items.
                    For l2 As Integer = 0 To l_gridIncidencias.Length - 1
                        lb_Elmineelmento = False
                        For i As Integer = 0 To l_Arreglo.Length - 1
                            ' Blanked or empty items compare equal to a Nothing slot (VB treats
                            ' Nothing as ""), so they are absorbed there instead of being parsed,
                            ' as long as such a slot remains.
                            If Trim(l_gridIncidencias(l2)) = l_Arreglo(i) Then
                                lb_Elmineelmento = True
                                l_Arreglo(i) = ""
                                Exit For 'se acaba el incidencia es true
                            End If
                        Next

                        If lb_Elmineelmento = False Then
                            Dim dev = ParseLeadingNumber(l_gridIncidencias(l2))
                            Dim le = ExtractIncidenciaText(l_gridIncidencias(l2))
                            Dim wf = LookupIncidenciaName(le)
                            If dev > 0 Then
                                Call InsertarIncidenciaGenerada(CInt(dgvInterfaz.CurrentRow.Cells("idempleado").Value),
                                              CInt(dgvInterfaz.CurrentRow.Cells("idafectacion").Value),
                                                 dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name, System.Environment.NewLine) + 1),
                                            dev, le, wf, "SI", "Captura hecha por " & strNombreUsuarioAdministrador & " en la fecha " & Date.Now.ToShortDateString & ", hora " & Format(Date.Now.ToLocalTime, "HH:mm:ss"), 1)
                            End If
                            lb_tiene = True
                            Me.dgvIncidenciasSegunEventos.Focus()
                            Me.dgvInterfaz.Focus()
                        End If
                    Next

                    ' Final pass: any row whose IN_Incidencia is not exactly (untrimmed) one of
                    ' the originally typed items is set to "N", so the selection follows the text
                    ' in the cell.
                    Dim l_SeEncontroIncidenciaGrid As Boolean = False
                    For li_indiceIncidenciaGrid = 0 To dgvIncidenciasSegunEventos.Rows.Count - 1
                        'valida que solo exista una seleccion para cada evento
                        For li_indice As Integer = 0 To l_gridIncidenciasValidacion.Length - 1
                            If l_gridIncidenciasValidacion(li_indice) = dgvIncidenciasSegunEventos.Rows(li_indiceIncidenciaGrid).Cells("IN_Incidencia").Value Then
                                l_SeEncontroIncidenciaGrid = True
                            End If
                        Next
                        If l_SeEncontroIncidenciaGrid = False Then
                            dgvIncidenciasSegunEventos.Rows(li_indiceIncidenciaGrid).Cells("InSeleccion").Value = "N"
                        End If
                        l_SeEncontroIncidenciaGrid = False
                    Next
                Case 1
                    MessageBox.Show("LA ALTERNATIVA ESTÁ VACIA." & vbNewLine &
                                    "Solo deberá de agregar la hora de inicio de tiempo que se descontará.  e gr asd", "Atención...", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case 2
                    MessageBox.Show("SE ENCONTÓ UN VALOR FALTANTE." & vbNewLine &
                                    "Favor de revisar que el tipo exista en el catalogo de " & ini_Ad.NombreDelSistemaDeNominas & "." & vbNewLine &
                                    "Si no existe, deberás de dar de alta el tipo en " & ini_Ad.NombreDelSistemaDeNominas & ", de lo contrario no estará reflejado al validar.", "Atención...", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case 3
                    MessageBox.Show("LA LOCALIDAD DESCRITA NO EXISTE." & vbNewLine &
                                    "Favor de validar su información para poder avanzar.", "Atención...", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case 4
                    MessageBox.Show("SE ENCONTRÓ INFORMACIÓN QUE SOBREPASA LA MEJOR INFORMACIÓN." & vbNewLine &
                                    "Favor de revisar su información ya que no concuerda con las características disponibles que se busca.", "Atención...", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case 5
                    MessageBox.Show("SU CAMPO CONTIENE CARACTERES QUE NO SON USABLES," & vbNewLine &
                                    "Favor de revisar su información ya que no concuerda con las características disponibles que se busca.", "Atención...", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    ' After code 5 the cell is overwritten with "NO" before the edit is cancelled
                    ' below.
                    dgvInterfaz.CurrentCell.Value = "NO"
                Case 6
                    MessageBox.Show("VALOR INVÁLIDO." & vbNewLine &
                                    "Favor de introducir un valor en el rango de 07:00:00 a 21:00:00", "Atención...", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case Else
                    MessageBox.Show("ERROR DESCRITO.", "Atención...", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End Select
            If li_CodigoSalida <> 0 Then
                Call dgvInterfaz.CancelEdit()
            End If
            ' The grid is made read-only after every edit, whatever the outcome, and stays so
            ' until other code clears ReadOnly.
            dgvInterfaz.ReadOnly = True
            Call dgvInterfaz.EndEdit()
            ' The cell is rebuilt only when it is non-empty and some item was unmatched. If
            ' ActivarIncidencia returns False for the last row, that row is forced to "S" before
            ' JoinActiveIncidencias rewrites the cell from all "S" rows.
            If dgvInterfaz.CurrentCell.Value.ToString.Length > 0 And lb_tiene Then
                If dgvIncidenciasSegunEventos.RowCount > 0 AndAlso Not ActivarIncidencia(dgvIncidenciasSegunEventos, dgvIncidenciasSegunEventos.RowCount - 1) Then
                    dgvIncidenciasSegunEventos("InSeleccion", dgvIncidenciasSegunEventos.RowCount - 1).Value = "S"
                End If
                Call JoinActiveIncidencias()
                Me.dgvIncidenciasSegunEventos.Focus()
                Me.dgvInterfaz.Focus()
            End If
            dgvInterfaz.Columns(dgvInterfaz.CurrentCellAddress.X).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        Catch ex As ArgumentOutOfRangeException
        Catch ex As Exception
            ' An ArgumentOutOfRangeException ends the handler silently through the empty catch
            ' above; any other exception is reported under the grid event's name.
            LanzarFormaDeExcepciones(ex, "dgvInterfaz_CellEndEdit")
        End Try
    End Sub

    '*************************************************************************************************************************
    ' Nombre del procedimiento : LookupIncidenciaName
    ' Fecha de creación        : 03/11/2019
    ' Fecha de modificación    : 
    ' Tablas modificadas       : NA
    ' Procedimientos ocupados  : NA
    ' Funciones ocupadas       : NA
    ' Descripicion             : Retorna el dato del catálogo que corresponde a la leyenda de la incidencia
    '*************************************************************************************************************************
    Private Function LookupIncidenciaName(ByVal pIncidencia As Object) As String
        ' The function returns "0" when no catalog row matches.
        LookupIncidenciaName = "0"

        ' Filters the current rows of the second table in _dataSet by IN_Incidencia, sorted by
        ' that column.
        Dim resultados As New DataView(_dataSet.Tables(1), "IN_Incidencia = '" & pIncidencia & "'", "IN_Incidencia", DataViewRowState.CurrentRows)

        For l = 0 To resultados.Count - 1
            ' Column 0 is compared exactly again after the filter. When several rows match, the
            ' last one decides the column-4 value returned.
            If pIncidencia = resultados(l).Item(0).ToString Then
                LookupIncidenciaName = resultados(l).Item(4).ToString
            End If
        Next
    End Function

    '*************************************************************************************************************************
    ' Nombre del procedimiento : JoinActiveIncidencias
    ' Fecha de creación        : 20/04/2019
    ' Fecha de modificación    : 
    ' Tablas modificadas       : NA
    ' Procedimientos ocupados  : NA
    ' Funciones ocupadas       : NA
    ' Descripicion             : Cambia el valor de la celda por las incidencias seleccionadas
    '*************************************************************************************************************************
    Private Function JoinActiveIncidencias() As Boolean
        JoinActiveIncidencias = False
        Dim ls_leyenda As String = String.Empty
        ' Joins the trimmed IN_Incidencia of rows marked "S" in grid order, separated by commas,
        ' and uppercases the result. For example, rows "2he" and "1FA" give "2HE,1FA". With no
        ' rows selected the cell becomes empty, and the function returns True in every case.
        For Each row As DataGridViewRow In dgvIncidenciasSegunEventos.Rows
            If row.Cells("InSeleccion").Value = "S" Then
                If ls_leyenda.Length > 0 Then
                    ls_leyenda = ls_leyenda & ","
                End If
                ls_leyenda += Trim(row.Cells("IN_Incidencia").Value)
            End If
        Next
        dgvInterfaz.CurrentCell.Value = ls_leyenda.ToUpper
        JoinActiveIncidencias = True
    End Function


    '*************************************************************************************************************************
    ' Nombre del procedimiento : ParseLeadingNumber
    ' Fecha de creación        : 03/11/2019
    ' Fecha de modificación    : 
    ' Tablas modificadas       : NA
    ' Procedimientos ocupados  : NA
    ' Funciones ocupadas       : NA
    ' Descripicion             : Retorna las horas escritas al inicio de la incidencia
    '*************************************************************************************************************************
    Private Function ParseLeadingNumber(ByVal pIncidencia As String) As Double
        ' Collects the leading digits and dots and parses them with the invariant culture, so "."
        ' is the decimal point in any culture. For example, "2.5HE" gives 2.5.
        ParseLeadingNumber = 0
        Dim ls_hora As String = String.Empty
        For Each letra In pIncidencia.ToCharArray
            ' IsNumeric on a single character accepts one digit. A dot is taken wherever it
            ' appears, so "1.2.3X" or "." makes Double.Parse throw a FormatException.
            If IsNumeric(letra) = True Or letra = "." Then
                ls_hora += letra
            Else
                Exit For
            End If
        Next
        ' Text that starts with a letter yields 0, which the callers treat as "do not insert".
        If ls_hora.Length > 0 Then
            ParseLeadingNumber = Double.Parse(ls_hora, Globalization.CultureInfo.InvariantCulture)
        End If
    End Function

    '*************************************************************************************************************************
    ' Nombre del procedimiento : ExtractIncidenciaText
    ' Fecha de creación        : 03/11/2019
    ' Fecha de modificación    : 
    ' Tablas modificadas       : NA
    ' Procedimientos ocupados  : NA
    ' Funciones ocupadas       : NA
    ' Descripicion             : Retorna la leyenda de la incidencia que sigue a las horas escritas en la incidencia
    '*************************************************************************************************************************
    Private Function ExtractIncidenciaText(ByVal pIncidencia As String) As String
        ' Returns the input from its first character that is neither a digit nor a dot to the end,
        ' or "" when no such character exists. The counter li_Letra follows Mid's 1-based
        ' position: "2.5HE" reaches position 4 and gives "HE".
        ExtractIncidenciaText = String.Empty
        Dim li_Letra As Integer = 1
        For Each letra In pIncidencia.ToCharArray()
            ' Digits after the first letter are kept, so "1H2" gives "H2"; "12" and "" both give
            ' "".
            If (IsNumeric(letra) = False And letra <> ".") Then
                ExtractIncidenciaText = Mid(pIncidencia, li_Letra)
                Exit For
            End If
            li_Letra += 1
        Next
    End Function

#End Region
End Class
End Namespace
