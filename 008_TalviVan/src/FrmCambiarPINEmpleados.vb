' Loads the active employees of the checker system into an editable grid, lets the user change
' PINs, marks clashing PINs in red and saves the changed rows through a stored procedure. The
' constructor runs Inicializar, which binds the grid and fills the autocomplete sources of the
' three search boxes. Entering the PIN column opens the grid for editing. Each finished edit
' reruns the duplicate check in dgvEmpleadosTodos_Seleccion, which sets mvarlistoCambiarPIN.
' tsbGrabar_Click reruns that check and saves only when the flag is still true, then reloads the
' grid.
Imports System.Data.SqlClient
Imports TalviVan.modVariables
Imports TalviVan.modFunciones

Imports TalviVan.modZK_Funciones


Namespace TalviVan
Public Class FrmCambiarPINEmpleados
    ''' <summary>
    ''' Set from the PIN cell whenever editing starts on column 6, or 0 when that cell is null or
    ''' blank.
    ''' </summary>
    Dim mvarPinIni As Integer = 0
    Dim mvarPinIniSel As Integer = -2

    ''' <summary>
    ''' Number of employees the last save affected. It is reset to 0 before each save, so 0 means
    ''' either no changed row was sent or the procedure changed nothing.
    ''' </summary>
    Public intAfectacion As Integer = 0
    ''' <summary>
    ''' Holds the data the grid is bound to. Each Inicializar call replaces it, which drops any
    ''' unsaved edits and colours.
    ''' </summary>
    Dim mvarsdDS As DataSet
    ''' <summary>
    ''' Save gate. The duplicate check sets it to True and then to False on any red row, and
    ''' tsbGrabar_Click only writes when it is True.
    ''' </summary>
    Dim mvarlistoCambiarPIN As Boolean = True
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Inicializar()

        ' All three boxes share one handler, which tells them apart by reference.
        AddHandler txtCodigo.TextChanged, AddressOf txtBuscar_TextChanged
        AddHandler txtNombre.TextChanged, AddressOf txtBuscar_TextChanged
        AddHandler txtPIN.TextChanged, AddressOf txtBuscar_TextChanged
    End Sub


    Private Sub Inicializar()
        ' Lets pending window messages run before the query blocks the UI thread.
        My.Application.DoEvents()

        Dim strSelect As String = String.Empty

        ' Only employees with Activo = 'S' are loaded, sorted by Codigo.
        strSelect &= SELECT_Extraccion(tabla_o_vista:="Empleados", campos:="*", filtro:="Activo = 'S'", nombresDeSistema:=ini_Ad.NombreDelSistemaChecador)
        strSelect &= " order by Codigo "

        mvarsdDS = Obtener_dsDeSQL(strSelect, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        dgvEmpleadosTodos.DataSource = mvarsdDS.Tables(0)

        ' Suggestions come from table columns 1, 2 and 4 by position. txtBuscar_TextChanged
        ' compares the grid cells at the same indexes, so the column order must stay aligned.
        txtCodigo.AutoCompleteCustomSource = ConvierteColumnaEnFuente(mvarsdDS.Tables(0), 1)
        txtNombre.AutoCompleteCustomSource = ConvierteColumnaEnFuente(mvarsdDS.Tables(0), 2)
        txtPIN.AutoCompleteCustomSource = ConvierteColumnaEnFuente(mvarsdDS.Tables(0), 4)

        ' Layout and colouring are applied after binding because they act on the columns the
        ' binding creates.
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleadosTodos, "dgvEmpleadosTodos")

        ColorearGRILLA(Me.dgvEmpleadosTodos, Color.White, Color.Lavender)

        tsslEmpleados.Text = dgvEmpleadosTodos.RowCount

    End Sub
    
    ''' <summary>
    ''' Handles selection changes, double clicks and cell entry alike. Only column index 6 opens the
    ''' grid for editing and starts an edit, and any other column makes the whole grid read-only
    ''' again. The length limit is applied through the column named "PIN", so index 6 has to be that
    ''' column.
    ''' </summary>
    Private Sub dgvEmpleadosTodos_CellEnter() Handles dgvEmpleadosTodos.SelectionChanged, dgvEmpleadosTodos.DoubleClick, dgvEmpleadosTodos.CellEnter
        Dim pNumCaracteresEnPIN As Integer = 6
        Try
            If Not dgvEmpleadosTodos.CurrentCell Is Nothing Then

                If dgvEmpleadosTodos.CurrentCell.ColumnIndex = 6 Then
                    If Not dgvEmpleadosTodos.CurrentCell.Value Is Nothing Then
                        CType(dgvEmpleadosTodos.Columns("PIN"), DataGridViewTextBoxColumn).MaxInputLength = pNumCaracteresEnPIN
                        If dgvEmpleadosTodos.CurrentCell.Value.ToString <> "" Then
                            ' The cell value is converted to Integer implicitly. A non-numeric
                            ' value throws here, and the Catch reports it.
                            mvarPinIni = dgvEmpleadosTodos.CurrentCell.Value
                        Else
                            mvarPinIni = 0
                        End If
                    Else
                        mvarPinIni = 0
                    End If
                    dgvEmpleadosTodos.ReadOnly = False
                    dgvEmpleadosTodos.BeginEdit(True)
                Else
                    dgvEmpleadosTodos.ReadOnly = True

                End If

            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "FrmCambiarPIN_CellEnter:")
        End Try

    End Sub

    Private Function BuscaColumnaPorValor(pColumna As String, pValor As String) As Integer

        ' Returns -1 when no row matches or when an exception is caught. A blank or whitespace
        ' cell is compared as the word "VACIO", so passing "VACIO" finds the first empty cell.
        ' Other values are compared untrimmed, so "12" matches "12" but not " 12".
        BuscaColumnaPorValor = -1
        Try

            For Each xFila As DataGridViewRow In dgvEmpleadosTodos.Rows
                If Not xFila.Cells(pColumna).Value Is Nothing Then
                    If CStr(IIf(xFila.Cells(pColumna).Value.ToString.Trim = "", "VACIO", xFila.Cells(pColumna).Value)) = pValor Then
                        BuscaColumnaPorValor = xFila.Index
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "BuscaColumnaPorValor:")
        End Try

    End Function

    Private Sub FrmCambiarPIN_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Acts as a flag that dgvEmpleadosTodos_Seleccion requires before it runs its check.
        dgvEmpleadosTodos.AccessibleDescription = "Fila"
        ColorearGRILLA(Me.dgvEmpleadosTodos, Color.White, Color.Lavender)
        Privilegios()

    End Sub

    ''' <summary>
    ''' Sorting reorders the rows, so the alternating colours are redone and the red marks are
    ''' recomputed.
    ''' </summary>
    Private Sub dgvEmpleadosTodos_Sorted(sender As Object, e As EventArgs) Handles dgvEmpleadosTodos.Sorted
        ColorearGRILLA(Me.dgvEmpleadosTodos, Color.White, Color.Lavender)
        dgvEmpleadosTodos_Seleccion()

    End Sub

    ''' <summary>
    ''' Counts the rows whose PIN text equals pValor exactly, giving 0 when there is none.
    ''' </summary>
    Private Function BuscarPIN(pValor As String) As Integer
        BuscarPIN = 0
        For Each xRowx As DataGridViewRow In dgvEmpleadosTodos.Rows
            If xRowx.Cells("PIN").Value.ToString = pValor Then
                BuscarPIN += 1
            End If
        Next
    End Function
    ''' <summary>
    ''' Runs on CellEndEdit and is also called after sorting, saving and syncing. It works only
    ''' while tsmiRevisarPins is checked.
    ''' </summary>
    Private Sub dgvEmpleadosTodos_Seleccion() Handles dgvEmpleadosTodos.CellEndEdit
        Try
            If tsmiRevisarPins.Checked Then
                If Not dgvEmpleadosTodos.CurrentRow Is Nothing And dgvEmpleadosTodos.AccessibleDescription = "Fila" Then
                    If Not dgvEmpleadosTodos.CurrentRow.Cells("PIN").Value Is Nothing Then
                        mvarlistoCambiarPIN = True
                        'Valida si la celda es numero entero
                        If Not IsNumeric(dgvEmpleadosTodos.CurrentRow.Cells("PIN").Value) Then
                            dgvEmpleadosTodos.CurrentRow.Cells("PIN").Value = ""
                        Else
                            If dgvEmpleadosTodos.CurrentRow.Cells("PIN").Value <= 0 Then
                                dgvEmpleadosTodos.CurrentRow.Cells("PIN").Value = ""
                            Else
                                dgvEmpleadosTodos.CurrentRow.Cells("PIN").Value = dgvEmpleadosTodos.CurrentRow.Cells("PIN").Value.ToString.Replace(" ", "")
                            End If

                        End If
                        ' These three lists are strings of ",'value'" entries searched with
                        ' Contains, and the quotes keep '1' from matching '12'. strMsgPins
                        ' collects changed PINs the first time they appear. strBaja collects any
                        ' later row whose PIN is already in strMsgPins. strAlta collects the
                        ' original PIN of every row that is unchanged or blank.
                        Dim strMsgPins As String = String.Empty
                        Dim strBaja As String = String.Empty
                        Dim strAlta As String = String.Empty
                        For Each xFila As DataGridViewRow In dgvEmpleadosTodos.Rows
                            If strMsgPins.Contains(",'" & xFila.Cells("PIN").Value.ToString & "'") And xFila.Cells("PIN").Value.ToString.Length > 0 Then
                                strBaja &= ",'" & xFila.Cells("PIN").Value.ToString & "'"
                            ElseIf xFila.Cells("PIN").Value.ToString <> xFila.Cells("PinOriginal").Value.ToString And xFila.Cells("PIN").Value.ToString.Length > 0 Then
                                strMsgPins &= ",'" & xFila.Cells("PIN").Value.ToString & "'"
                            End If
                            If xFila.Cells("PIN").Value.ToString = xFila.Cells("PinOriginal").Value.ToString Or xFila.Cells("PIN").Value.ToString.Length = 0 Then
                                strAlta &= ",'" & xFila.Cells("PinOriginal").Value.ToString & "'"
                            End If
                        Next
                        For Each xFila As DataGridViewRow In dgvEmpleadosTodos.Rows
                            If strBaja.Contains(",'" & xFila.Cells("PIN").Value.ToString & "'") Then
                                xFila.DefaultCellStyle.ForeColor = Color.Red
                                mvarlistoCambiarPIN = False
                            Else
                                ' Catches a new PIN that equals another row's untouched PIN.
                                ' Example: A goes from 10 to 30, while B keeps 30. If B comes
                                ' first, strAlta gets '30' and strMsgPins gets '30', so both rows
                                ' turn red. If A comes first, B lands in strBaja instead.
                                If (strMsgPins.Contains(",'" & xFila.Cells("PIN").Value.ToString & "'") Or strMsgPins.Contains(",'" & xFila.Cells("PinOriginal").Value.ToString & "'")) And (strAlta.Contains(",'" & xFila.Cells("PIN").Value.ToString & "'") Or strAlta.Contains(",'" & xFila.Cells("NombreOriginal").Value.ToString & "'")) Then
                                    xFila.DefaultCellStyle.ForeColor = Color.Red
                                    mvarlistoCambiarPIN = False
                                Else
                                    xFila.DefaultCellStyle.ForeColor = Color.Black
                                End If
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "dgvEmpleadosTodos_Seleccion:")
        End Try

    End Sub
    Private Sub tsbGrabar_Click(sender As System.Object, e As System.EventArgs) Handles tsbGrabar.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            tsbGrabar.Enabled = False
            ' Forces the duplicate check on, so unchecking the menu cannot bypass it. The item
            ' stays checked afterwards.
            tsmiRevisarPins.Checked = True
            dgvEmpleadosTodos_Seleccion()
            If mvarlistoCambiarPIN Then
                Dim strCodigo As String = String.Empty
                Dim strNombre As String = String.Empty

                For Each xFila As DataGridViewRow In dgvEmpleadosTodos.Rows
                    ' Only rows with a non-blank PIN that differs from PinOriginal are sent. Their
                    ' codes and names are joined with commas in grid order.
                    If xFila.Cells("PIN").Value.ToString <> "" And xFila.Cells("PIN").Value.ToString <> xFila.Cells("PinOriginal").Value.ToString Then
                        If strCodigo.Length = 0 Then
                            strCodigo &= xFila.Cells("Codigo").Value.ToString
                        Else
                            strCodigo &= "," & xFila.Cells("Codigo").Value.ToString
                        End If
                        If strNombre.Length = 0 Then
                            strNombre &= xFila.Cells("Nombre").Value.ToString
                        Else
                            strNombre &= "," & xFila.Cells("Nombre").Value.ToString
                        End If
                    End If
                Next
                Dim strModificaEMpleado As String = String.Empty

                ' Single quotes are doubled so the lists stay inside their SQL literals. Example:
                ' codes 5 and 7 give "exec APIControl_Cambia_TODOS_PIN '5,7','A,B',0", where the
                ' last argument is 1 when tsmiCambiatTodas is checked. The new PIN values
                ' themselves are not part of the statement.
                strModificaEMpleado += "exec APIControl_Cambia_TODOS_PIN '" & strCodigo.Replace("'", "''") & "','" & strNombre.Replace("'", "''") & "'," & IIf(tsmiCambiatTodas.Checked, 1, 0) & ""

                intAfectacion = 0
                If strCodigo.Length > 0 And strNombre.Length > 0 Then
                    intAfectacion = Ejecutar_Afectacion(strModificaEMpleado, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "tsbGrabar_Click:", True)
                End If
                If intAfectacion = 0 Then
                    MsgBox("No se grabaron las huellas.", MsgBoxStyle.Information, "Afectación de huellas.")
                ElseIf intAfectacion > 0 Then
                    ' Reloading the grid makes PinOriginal match the saved values and clears the
                    ' red marks.
                    Inicializar()
                    MsgBox("Se manipularon " & intAfectacion & " empleado(s).", MsgBoxStyle.Information, "¡Información!")


                End If

            Else
                MsgBox("No se guardaron cambios porque existen PIN repetidos en los empleados.", MsgBoxStyle.Exclamation, "CUIDADO")
            End If


            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LanzarFormaDeExcepciones(ex, "tsbGrabar_Click:")

        End Try
        ' Runs after both the success and the error path, so the button is never left disabled.
        tsbGrabar.Enabled = True
    End Sub

    Private Sub BuscarPor(pBuscarPor As String)


        ' -999 is the value that means no row was chosen. Any other value is a grid row index to
        ' focus.
        Dim intRenglon As Integer = ConsultaF3F4F5(Me, pBuscarPor, False, "")

        If intRenglon <> -999 Then

            EnfocarEmpleadoEnGrid(dgvEmpleadosTodos, intRenglon)
        End If

    End Sub

    ''' <summary>
    ''' Typing in the code, name or PIN box moves to the employee whose value in the same column
    ''' the box takes its suggestions from (1, 2 and 4) equals the text, ignoring case and outer
    ''' blanks. Text that matches no employee leaves the selection as it is.
    ''' </summary>
    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs)
        Dim caja As TextBox = CType(sender, TextBox)
        Dim columna As Integer = If(caja Is txtCodigo, 1, If(caja Is txtNombre, 2, 4))
        Dim buscado As String = caja.Text.Trim.ToUpper
        If buscado.Length = 0 Then Exit Sub
        For Each fila As DataGridViewRow In dgvEmpleadosTodos.Rows
            If CStr(fila.Cells(columna).Value & "").Trim.ToUpper = buscado Then
                dgvEmpleadosTodos.ClearSelection()
                SeleccionarFila(fila.Index)
                Exit For
            End If
        Next
    End Sub

    Private Sub FrmCambiarPIN_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        'Cuando no se pone KeyPreview el espaciador no entra
        Select Case True
            ' F3 searches by code, F4 by name and F5 by PIN.
            Case e.KeyCode = Keys.F3
                BuscarPor("Codigo")

            Case e.KeyCode = Keys.F4
                BuscarPor("Nombre")
            Case e.KeyCode = Keys.F5
                BuscarPor("PIN")
            Case Else

        End Select

    End Sub

    Private Sub SincronizarPIN()
        Dim strHuellaUno As String = ""
        Dim strMensajeBitacora As String = ""

        Dim intSinCambio As Integer = 0

        ' Only selected rows are handled. intSinCambio counts and logs the rows left as they were,
        ' either with no numeric PIN or with a device number already equal to the PIN. Rows that
        ' get updated are neither counted nor listed.
        For Each fila As DataGridViewRow In dgvEmpleadosTodos.SelectedRows

            Dim strPinEnTempo As String = fila.Cells("PIN").Value
            Dim intPinEnHuella As Integer = Convert.ToInt32(fila.Cells("NumUsrDispositivo").Value)

            If Not IsNumeric(strPinEnTempo) Then
                intSinCambio += 1
                strMensajeBitacora += " " & fila.Cells("Codigo").Value & " - " & "" & "" & fila.Cells("Nombre").Value & " sin PIN"
                strMensajeBitacora &= ", "
            Else
                ' Implicit conversion of the PIN text. Example: PIN "123" with device number 45
                ' sets the device cell to "123", while a device number of 123 is counted as
                ' unchanged.
                Dim intPinEnTempo As Integer = strPinEnTempo
                If intPinEnTempo = intPinEnHuella Then
                    intSinCambio += 1
                    strMensajeBitacora += " " & fila.Cells("Codigo").Value & " - " & "" & "" & fila.Cells("Nombre").Value & " con PIN TalviVan"
                    strMensajeBitacora &= ", "
                Else
                    ' Only the bound cell changes here. The save statement in tsbGrabar_Click
                    ' sends just codes and names.
                    fila.Cells("NumUsrDispositivo").Value = intPinEnTempo.ToString
                End If
            End If

        Next
        ' The duplicate marks are recomputed after the device numbers change.
        dgvEmpleadosTodos_Seleccion()

        If intSinCambio > 0 Then
            ' The log entry starts with the unchanged count, followed by the list of those rows.
            strHuellaUno = "," & intSinCambio & " COLABORADOR(ES) SELECCIONAD(O/S) , "
            LanzarBitacora(Me, strHuellaUno & strMensajeBitacora, "Se cambio PIN de empleados en HUELLAS PIN TalviVan")
        End If


    End Sub

    ''' <summary>
    ''' Setting CurrentCell to column 2 also fires the CellEnter handler, which makes the grid
    ''' read-only because 2 is not 6.
    ''' </summary>
    Private Sub SeleccionarFila(pFila As Integer)
        dgvEmpleadosTodos.Rows(pFila).Selected = True
        dgvEmpleadosTodos.CurrentCell = dgvEmpleadosTodos.Rows(pFila).Cells(2)
    End Sub

    Private Sub tsmiSincronizarPIN_Click(sender As Object, e As EventArgs) Handles tsmiSincronizarPIN.Click
        SincronizarPIN()
    End Sub

    ''' <summary>
    ''' Enables the sync menu only when the user's rights for this form include the menu text below.
    ''' </summary>
    Sub Privilegios()
        Dim strMenuEnListaPrivilegios As String = "Sincronizar PIN de empleados seleccionados"
        If Not modPrivilegios.RevisarMenuUsuario("FrmCambiarPINEmpleados", strMenuEnListaPrivilegios) Then tsmiSincronizarPIN.Enabled = False Else tsmiSincronizarPIN.Enabled = True
    End Sub
End Class
End Namespace
