' Shows a table of query results in a grid and lets the user narrow it in memory with a DataView
' row filter built from the current column, an operator and a typed criterion. IniciaForma must
' run first: it loads the table unless the caller already set dtConsulta, binds the grid, fills
' the operator list and sets ParametroDeRetorno to "-999". Entering a cell records the column name
' in txtCampo and its kind in LblTipoDeDatoDelCampo. Typing or changing the operator runs
' ActualizaConsulta, which checks the input with DatosValidos, builds the expression with
' ObtenerFiltro and applies it with EjecutarFiltro, or reloads the data with NuevaConsulta. A
' double-click writes the chosen values into public fields and closes the form, so the caller
' reads them afterwards.
Imports VariablesDeIniciacion
Imports VariablesDeIniciacion.modVariables

Namespace TalviVan
Public Class FrmVisordeConsultaExt
    ''' <summary>
    ''' Created once with the form; CellEnter pushes the current picture to it only after its handle
    ''' exists, that is, after it has been shown.
    ''' </summary>
    Dim mFrmImagenAmpliada As New FrmImagenAmpliada
    ''' <summary>
    ''' A caller may fill this before IniciaForma to skip the database load. Filters act on its
    ''' DefaultView, so filtering only hides rows and never removes them.
    ''' </summary>
    Public dtConsulta As DataTable = Nothing
    ''' <summary>
    ''' Holds the string "-999" after IniciaForma until a double-click on a data row replaces it.
    ''' </summary>
    Public ParametroDeRetorno As String
    Public NombreEmpleadoRetorno As String
    Public strNombreDeLaConsulta As String
    Public strTipoExtraccionSELECT As String
    ''' <summary>
    ''' "Empleados" makes a double-click read columns 0 and 2; any other value makes it read columns
    ''' 3 and 6.
    ''' </summary>
    Public TipoFiltro As String = String.Empty
    Public strFiltroSELECT As String
    Public strSortSELECT As String
    Public intColumnaDelFoco As Integer = -1
    ''' <summary>
    ''' Empty turns the image preview off; otherwise it names a grid column whose value is converted
    ''' with BytesHaciaImagen.
    ''' </summary>
    Public strColumnaImagen As String = String.Empty
    Public strVistaSimple As String = String.Empty
    Private ds As DataSet
    Private dtColumnas As New DataTable
    Private dtt As New DataTable
    Private intColumnaInicial, intColumnaFinal, indice As Integer
    ''' <summary>
    ''' Controls whether a double-click returns a value and closes the form; IniciaForma sets it and
    ''' RetornaId from the same argument.
    ''' </summary>
    Public blnRetornaId As Boolean = False
    Public blnConsultaHorario As Boolean = False
    Public NombreDelSistema As String
    Public BaseDeDatos As String
    Public RetornaId As Boolean = True
    Public ConfiguraDGV As String
    Private blnHuboValorAlValidar As Boolean = False
    Private Sub FrmVisordeConsultaExt_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Only four query names open a help topic; any other name leaves the button without effect.
    ''' </summary>
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim frm As New RutasTempoAyuda

        If Me.strNombreDeLaConsulta = "REGISTROS PATRONALES" Then
            frm.ruta_tempoayuda("REGISTROS PATRONALES", "VISOR RECHAZADOS")
        ElseIf Me.strNombreDeLaConsulta = "ZONAS DE SALARIO MINIMO" Then
            frm.ruta_tempoayuda("ZONAS DE SALARIO MINIMO", "CONSULTA")
        ElseIf Me.strNombreDeLaConsulta = "SALARIOS MINIMOS" Then
            frm.ruta_tempoayuda("SALARIOS MINIMOS", "CONSULTA")
        ElseIf Me.strNombreDeLaConsulta = "COMPLEMENTO DEL REGISTRO DE ATENCIÓN" Then
            frm.ruta_tempoayuda("ENTRENAMIENTO", "INCIDENCIAS")
        End If

    End Sub

    ''' <summary>
    ''' An empty criterion counts as valid because it means no filter. Rejected text is cleared and
    ''' the box turns yellow. Clearing the text raises TextChanged, so ActualizaConsulta runs again,
    ''' nested, with empty text before the yellow is set; the color is applied after that inner run,
    ''' so it stays.
    ''' </summary>
    Public Function DatosValidos() As Boolean

        Dim bln As Boolean = False
        If Me.txtCriterio.TextLength = 0 Then
            bln = True
        Else
            ' With no column kind yet, for example right after IniciaForma clears the label, bln
            ' stays False, so any non-empty criterion is rejected and ActualizaConsulta reloads
            ' the data instead.
            If Me.LblTipoDeDatoDelCampo.Text.Trim.Length <> 0 Then
                Select Case Me.LblTipoDeDatoDelCampo.Text.ToUpper
                    Case "NUMERO"

                        If IsNumeric(Me.txtCriterio.Text) Then
                            bln = True
                        Else
                            Me.txtCriterio.Text = String.Empty
                            Me.txtCriterio.BackColor = Color.Yellow
                        End If

                    Case "FECHA"
                        If IsDate(Me.txtCriterio.Text) Then
                            bln = True
                        Else
                            Me.txtCriterio.Text = String.Empty
                            Me.txtCriterio.BackColor = Color.Yellow
                        End If

                    Case "LOGICO"
                        If IsNumeric(Me.txtCriterio.Text) Then
                            bln = True
                        Else
                            Me.txtCriterio.Text = String.Empty
                            Me.txtCriterio.BackColor = Color.Yellow
                        End If

                    ' Boolean columns are labelled TEXTO, so only "0" and "1" pass; ObtenerFiltro
                    ' turns them into FALSE and TRUE.
                    Case "TEXTO"
                        If Me.txtCriterio.Text <> "0" And Me.txtCriterio.Text <> "1" Then
                            Me.txtCriterio.Text = String.Empty
                            Me.txtCriterio.BackColor = Color.Yellow
                        Else
                            bln = True
                            Exit Select
                        End If

                    ' Other labels are .NET type names such as System.String, and any text is
                    ' accepted for them.
                    Case Else
                        bln = True
                End Select


            End If
        End If

        Return bln

    End Function

    Private Sub txtCriterio_TextChanged(sender As Object, e As EventArgs) Handles txtCriterio.TextChanged
        ActualizaConsulta()

    End Sub

    ''' <summary>
    ''' Does nothing unless incremental search is checked. A valid non-empty criterion filters the
    ''' loaded table; an empty or rejected one reloads from the database, which also drops the
    ''' current filter.
    ''' </summary>
    Public Sub ActualizaConsulta()
        Me.txtCriterio.BackColor = SystemColors.Window

        If Me.chkBusquedaIncremental.Checked Then
            If Me.DatosValidos() And Me.txtCriterio.TextLength > 0 Then
                EjecutarFiltro(Me.ObtenerFiltro("(NINGUNA)"))
                ' Processes pending window messages so the grid repaints between keystrokes.
                My.Application.DoEvents()

            Else
                NuevaConsulta()
            End If

        End If

        ' Restores the cursor that NuevaConsulta and EjecutarFiltro set to wait.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Re-runs the stored SELECT, filter and sort against the stored system and database and
    ''' replaces dtConsulta, so a table the caller supplied is discarded here. Columns are then set
    ''' up with ini_Ad's system name and the SELECT text as the key, unlike IniciaForma, which uses
    ''' pConfiguraDGV.
    ''' </summary>
    Private Sub NuevaConsulta()

        Me.Cursor = Cursors.WaitCursor

        ' The grid is unbound first so it drops its link to the old table before the new one is
        ' loaded.
        Me.dgvConsulta.DataSource = Nothing

        'HASTA PARTE DE LA REINGENIERIA HAY QUE LLAMAR A LA BASE DE DATOS PARA OBTENER
        'EL DATATABLE CON LOS DATOS
        Me.dtConsulta = Obtener_dsDeSQL("tabla", Me.strTipoExtraccionSELECT, Me.strFiltroSELECT, Me.strSortSELECT, Me.NombreDelSistema, Me.BaseDeDatos, True).Tables(0)
        Me.dgvConsulta.DataSource = Me.dtConsulta

        'AQUI SE CARGA LA VARIABLE GLOBAl CON LA CONFIGURACION DEL DGV DE LOS DATOS DEL SISTEMA
        'USUARIO

        modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, Me.dgvConsulta, Me.strTipoExtraccionSELECT)

    End Sub

    ''' <summary>
    ''' Builds a DataColumn expression and records it in the filter list and label. Example: column
    ''' Nombre, criterion "Ana", operator "=": the start "Nombre LIKE 'Ana%'" becomes "Nombre =
    ''' 'Ana'"; with "LIKE" it becomes "Nombre LIKE '%Ana%'". Empty criterion returns an empty
    ''' string.
    ''' </summary>
    Public Function ObtenerFiltro(Optional pAccion As String = "(NINGUNA)") As String


        Dim strFiltro As String = String.Empty

        ' Requires a selected operator; LlenaCombo sets index 0, so IniciaForma must have run.
        Dim str_Operador As String = Me.cmbOperador.Items(Me.cmbOperador.SelectedIndex)
        Dim str_ValorACriterio As String

        str_ValorACriterio = String.Empty
        If Me.txtCriterio.Text.Trim.Length > 0 Then

            Select Case Me.LblTipoDeDatoDelCampo.Text.ToUpper
                Case "NUMERO"
                    ' The number column is converted to text so a prefix match works on digits:
                    ' Clave 123 with criterion "12" gives "CONVERT(Clave, 'System.String') LIKE
                    ' '12%'", which matches. The ">=" branch below compares the raw column
                    ' numerically instead.
                    str_ValorACriterio = "CONVERT(" & Me.txtCampo.Text & ", 'System.String') LIKE '" & Me.txtCriterio.Text.Trim & "%'"
                    If str_Operador = "=" Then
                        str_ValorACriterio = str_ValorACriterio.Replace(" LIKE ", " = ").Replace("%'", "'")
                    End If
                    If str_Operador = "LIKE" Then
                        str_ValorACriterio = str_ValorACriterio.Replace(" LIKE '", " LIKE '%").Replace("'%%", "'%")
                    End If
                    If str_Operador = "<>" Then
                        str_ValorACriterio = str_ValorACriterio.Replace(" LIKE ", " <> ").Replace("%'", "'").Replace("'%", "'")
                    End If
                    If str_Operador = "IS" Then
                        str_ValorACriterio = str_ValorACriterio.Replace(" LIKE '", " IS ").Replace("%'", String.Empty).Replace("'%", String.Empty)
                    End If
                    If str_Operador = "IS NOT" Then
                        str_ValorACriterio = str_ValorACriterio
                    End If
                    If str_Operador = ">=" Then
                        str_ValorACriterio = Me.txtCampo.Text & " >= " & Me.txtCriterio.Text.Trim
                    End If

                Case "FECHA"
                    ' DataView expressions read date literals between # signs, so the date is
                    ' written in invariant month/day/year order. Equality includes the time part,
                    ' so only exact timestamps match.
                    str_ValorACriterio = Me.txtCampo.Text & " = #" & CDate(Me.txtCriterio.Text.Trim).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#"
                Case "LOGICO"
                    ' The criterion is inserted unquoted, so it must already be a number, which
                    ' DatosValidos checks for this kind.
                    str_ValorACriterio = Me.txtCampo.Text & " = " & Me.txtCriterio.Text.Trim
                Case "TEXTO"
                    If Me.txtCriterio.Text = "0" Then
                        str_ValorACriterio = Me.txtCampo.Text & " = FALSE"
                    End If
                    If Me.txtCriterio.Text = "1" Then
                        str_ValorACriterio = Me.txtCampo.Text & " = TRUE"
                    End If

                Case Else
                    ' Single quotes are doubled so they stay inside the literal: O'Neil becomes
                    ' 'O''Neil%'.
                    str_ValorACriterio = Me.txtCampo.Text & " LIKE '" & Me.txtCriterio.Text.Trim.Replace("'", "''") & "%'"
                    If str_Operador = "=" Then
                        str_ValorACriterio = str_ValorACriterio.Replace(" LIKE ", " = ").Replace("%'", "'")
                    End If
                    If str_Operador = "LIKE" Then
                        str_ValorACriterio = str_ValorACriterio.Replace(" LIKE '", " LIKE '%").Replace("'%%", "'%")
                    End If
                    If str_Operador = "<>" Then
                        str_ValorACriterio = str_ValorACriterio.Replace(" LIKE ", " <> ").Replace("%'", "'").Replace("'%", "'")
                    End If
                    If str_Operador = "IS" Then
                        ' Example: criterion "NULL" gives "Nombre LIKE 'NULL%'", then "Nombre IS
                        ' NULL%'", and finally "Nombre IS NULL" once the "%'" is removed.
                        str_ValorACriterio = str_ValorACriterio.Replace(" LIKE '", " IS ").Replace("%'", String.Empty).Replace("'%", String.Empty)
                    End If
                    If str_Operador = "IS NOT" Then
                        str_ValorACriterio = str_ValorACriterio.Replace(" LIKE '", " IS NOT ").Replace("%'", String.Empty).Replace("'%", String.Empty)
                    End If
                    If str_Operador = ">=" Then
                        str_ValorACriterio = str_ValorACriterio.Replace(" LIKE ", " >= ").Replace("%'", "'")
                    End If

            End Select

            ' Writes into the last line of the filter list, so at least one line must exist;
            ' txtCriterio_GotFocus adds one in incremental mode, and IniciaForma empties the list.
            lvwFiltros.Items(lvwFiltros.Items.Count - 1).SubItems(1).Text = str_ValorACriterio


            ' When the add-filter label is visible and not empty, the new condition is OR-joined
            ' to the accumulated ones; otherwise it replaces them.
            If Me.LblAdicionarFiltro.Text.Length > 0 And Me.LblAdicionarFiltro.Visible Then
                LblCadenaDeFiltros.Text &= " OR " & str_ValorACriterio
            Else
                LblCadenaDeFiltros.Text = str_ValorACriterio
            End If

            strFiltro = LblCadenaDeFiltros.Text

            ' Outside incremental mode the box is cleared once the expression is built; the
            ' resulting TextChanged does nothing because ActualizaConsulta needs incremental mode.
            If Me.chkBusquedaIncremental.Checked = False Then
                Me.txtCriterio.Text = String.Empty
            End If

        End If

        Return strFiltro

    End Function


    ''' <summary>
    ''' Shows a hint for the current column kind. In incremental mode each focus adds a filter line,
    ''' and ObtenerFiltro fills only the newest one.
    ''' </summary>
    Private Sub txtCriterio_GotFocus(sender As Object, e As EventArgs) Handles txtCriterio.GotFocus

        If Me.LblTipoDeDatoDelCampo.Text.Trim.Length <> 0 Then
            Select Case Me.LblTipoDeDatoDelCampo.Text.ToUpper
                Case "NUMERO"
                    Me.tsslAyudaAlContexto.Text = "SÓLO NÚMERO, Sin comas, Sin puntos decimales, Sin signo a la izquierda."

                Case "FECHA"
                    Me.tsslAyudaAlContexto.Text = "Valor de AÑO, MES, DÍA (Ejemplo: al buscar por Fecha de Nacimiento " & vbCr & "de un EMPLEADO se debe escribir: 19570731 = 31 DE JULIO DE 1957)."

                Case "LOGICO"
                    Me.tsslAyudaAlContexto.Text = "SÓLO NÚMEROS: If(0) Then En el caso de verificar que en el campo haya algo escrito, " & vbCr & "Else Todo lo demás... (Ver manual de Usuario)."

                Case "TEXTO"
                    Me.tsslAyudaAlContexto.Text = "Ejemplo de Alfanumérico: La clave de un EMPLEADO Ejemplo: M1ABCDE, USUARIO0,SISTEMA."
                Case Else
                    Me.tsslAyudaAlContexto.Text = "Se Recomienda dejar el campo del Criterio de Búsqueda en blanco, " & vbCr & "para poder obtener todos los registros, sin filtro de búsqueda."

            End Select

            If Me.chkBusquedaIncremental.Checked Then AgregarLineaEnFiltros("(NINGUNO)")
        End If


    End Sub

    ''' <summary>
    ''' Adds a checked line with text "S" and three empty columns. "Y" or "OR" adds a fifth column
    ''' holding "Y" or "OR-"; any other value, including the default, adds none.
    ''' </summary>
    Public Sub AgregarLineaEnFiltros(Optional pOperadorUsuario As String = "(NINGUNO)")

        Dim Itm As New ListViewItem("S")

        Itm.SubItems.Add(String.Empty)
        Itm.SubItems.Add(String.Empty)
        Itm.SubItems.Add(String.Empty)

        If pOperadorUsuario.Trim.ToUpper = "Y" Then
            Itm.SubItems.Add("Y")
        End If
        If pOperadorUsuario.Trim.ToUpper = "OR" Then
            Itm.SubItems.Add("OR-")
        End If

        Me.lvwFiltros.Items.Add(Itm).Checked = True

    End Sub

    ''' <summary>
    ''' A DataTable bound to the grid is shown through its DefaultView, so setting RowFilter there
    ''' limits the grid to matching rows; an empty filter shows all rows again.
    ''' </summary>
    Public Sub EjecutarFiltro(ByVal pFiltro As String)

        Me.Cursor = Cursors.WaitCursor

        Dim campoMover As String = Me.txtCampo.Text.Trim

        dtConsulta.DefaultView.RowFilter = pFiltro
        Me.dgvConsulta.DataSource = dtConsulta
        Me.tsslNumeroDeRegistros.Text = Format(Me.dgvConsulta.Rows.Count, "#,##0")

        If Me.dgvConsulta.Rows.Count = 0 Then
            ' With no match, focus returns to the criterion so the user can correct it.
            Me.txtCriterio.Focus()
        Else

            ' In incremental mode focus stays in the text box so typing can go on.
            If Me.chkBusquedaIncremental.Checked = False Then Me.dgvConsulta.Focus()

            ' Moves to the first visible row in the filtered column; txtCampo must name a grid
            ' column.
            Me.dgvConsulta.CurrentCell = Me.dgvConsulta(campoMover, 0)
        End If

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Changing the operator re-applies the filter exactly as typing does.
    ''' </summary>
    Private Sub cmbOperador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOperador.SelectedIndexChanged

        ActualizaConsulta()
    End Sub

    ''' <summary>
    ''' Index -1 marks a header. Values are read from CurrentRow, not e.RowIndex, so they come from
    ''' the row the click made current.
    ''' </summary>
    Private Sub dgvConsulta_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvConsulta.CellDoubleClick

        If Me.dgvConsulta.RowCount > 0 Then
            If e.ColumnIndex <> -1 And e.RowIndex <> -1 Then
                ' "ENTRENAMIENTO" returns the trimmed column 0 and no name. "PRUEBA" returns the
                ' id but no name. Otherwise the id and name come from columns 0 and 2 for
                ' "Empleados" and from 3 and 6 for other filters.
                If Me.TipoFiltro.ToString.Trim = "Empleados" Then

                    If Me.blnRetornaId Then
                        If Me.strNombreDeLaConsulta = "ENTRENAMIENTO" Then
                            Me.ParametroDeRetorno = Me.dgvConsulta.Item(0, Me.dgvConsulta.CurrentRow.Index).Value.ToString.Trim

                        Else
                            Me.ParametroDeRetorno = Me.dgvConsulta.Item(0, Me.dgvConsulta.CurrentRow.Index).Value.ToString
                            If Me.strNombreDeLaConsulta <> "PRUEBA" Then Me.NombreEmpleadoRetorno = Me.dgvConsulta.Item(2, Me.dgvConsulta.CurrentRow.Index).Value.ToString
                        End If
                        Me.Close()

                    End If


                Else
                    If Me.blnRetornaId Then
                        If Me.strNombreDeLaConsulta = "ENTRENAMIENTO" Then
                            Me.ParametroDeRetorno = Me.dgvConsulta.Item(0, Me.dgvConsulta.CurrentRow.Index).Value.ToString.Trim

                        Else
                            Me.ParametroDeRetorno = Me.dgvConsulta.Item(3, Me.dgvConsulta.CurrentRow.Index).Value.ToString
                            If Me.strNombreDeLaConsulta <> "PRUEBA" Then Me.NombreEmpleadoRetorno = Me.dgvConsulta.Item(6, Me.dgvConsulta.CurrentRow.Index).Value.ToString
                        End If

                        Me.Close()
                    End If

                End If

                ' The "Tipo" cell decides which schedule view opens; any other value opens
                ' nothing.
                If Me.blnConsultaHorario Then
                    Cursor = Cursors.WaitCursor

                    Dim frmhr As New FrmHorariosMaestro
                    Select Case Me.dgvConsulta.CurrentRow.Cells("Tipo").Value

                        Case "NORMAL"
                            frmhr.LanzarHorariosNormal("NORMAL", Me.dgvConsulta.CurrentRow.Cells("HorarioNormal").Value)

                        Case "ROTATIVO"
                            frmhr.LanzarHorariosRotativos("ROTATIVO", Me.dgvConsulta.CurrentRow.Cells("HorarioRotativoSEM_1").Value, Me.dgvConsulta.CurrentRow.Cells("HorarioRotativoSEM_2").Value)

                        Case "ABIERTO"
                            ' The open-schedule form is shown modally and disposed when it closes.
                            Dim frmAbierto As New FrmHorarioAbierto("ABIERTO", Me.dgvConsulta.CurrentRow.Cells("HorarioAbiertoId").Value)

                            frmAbierto.ShowDialog()
                            frmAbierto.Dispose()

                        Case "POR-HORAS"
                            frmhr.LanzarHorariosPorHoras("POR-HORAS", Me.dgvConsulta.CurrentRow.Cells("HorarioPorHoras").Value)

                    End Select
                    Cursor = Cursors.Default
                End If


            Else
                ' Header double-clicks only move the current cell: the corner goes to row 0, a row
                ' header goes to that row, both in column 1 because IniciaForma hides column 0; a
                ' column header goes to row 0 of that column.
                If e.ColumnIndex = -1 And e.RowIndex = -1 Then
                    Me.dgvConsulta.CurrentCell = Me.dgvConsulta.Item(1, 0)
                ElseIf e.ColumnIndex = -1 Then
                    Me.dgvConsulta.CurrentCell = Me.dgvConsulta.Item(1, e.RowIndex)
                ElseIf e.RowIndex = -1 Then
                    Me.dgvConsulta.CurrentCell = Me.dgvConsulta.Item(e.ColumnIndex, 0)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs only while the grid has focus, so cell moves made from code while typing, such as in
    ''' EjecutarFiltro in incremental mode, leave txtCampo and the type label unchanged.
    ''' </summary>
    Private Sub dgvConsulta_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvConsulta.CellEnter
        If Me.dgvConsulta.Focused = True Then


            Me.txtCampo.Text = Me.dgvConsulta.Columns(Me.dgvConsulta.CurrentCell.ColumnIndex).Name

            ' Stores NUMERO, FECHA or TEXTO for numeric, date and boolean columns, otherwise the
            ' column's .NET type name, e.g. System.String. DatosValidos, ObtenerFiltro
            ' and txtCriterio_GotFocus branch on this label.
            Me.LblTipoDeDatoDelCampo.Text = TipoDeDatoDelCampo(Me.dgvConsulta.Columns(Me.dgvConsulta.CurrentCell.ColumnIndex).ValueType)

            ' The old image is kept until the new one is set and then disposed, which releases its
            ' resources without leaving the button pointing at a disposed image.
            If Me.strColumnaImagen.Length > 0 Then
                Dim imgAnterior As Image = btnImagenConsulta.BackgroundImage
                If Not IsDBNull(Me.dgvConsulta.Item(Me.strColumnaImagen, Me.dgvConsulta.CurrentRow.Index).Value) Then
                    btnImagenConsulta.BackgroundImage = BytesHaciaImagen(Me.dgvConsulta.Item(Me.strColumnaImagen, Me.dgvConsulta.CurrentRow.Index).Value)
                Else
                    btnImagenConsulta.BackgroundImage = My.Resources.InterrogacionAzul
                End If


                ' The enlarged view is updated only once it has a window handle, that is, after it
                ' has been shown.
                If mFrmImagenAmpliada.IsHandleCreated Then
                    mFrmImagenAmpliada.pbImagenAmpliada.Image = btnImagenConsulta.BackgroundImage
                End If
                If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Example: Int32 gives "NUMERO", DateTime gives "FECHA", Boolean gives "TEXTO", and String
    ''' falls through to "System.String".
    ''' </summary>
    Private Function TipoDeDatoDelCampo(ByVal pTipo As Type) As String
        Select Case Type.GetTypeCode(pTipo)
            Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                Return "NUMERO"
            Case TypeCode.DateTime
                Return "FECHA"
            Case TypeCode.Boolean
                Return "TEXTO"
        End Select
        Return pTipo.ToString
    End Function

    ''' <summary>
    ''' The caller sets strTipoExtraccionSELECT, strFiltroSELECT, strSortSELECT,
    ''' strNombreDeLaConsulta and optionally dtConsulta before calling this and before showing the
    ''' form.
    ''' </summary>
    Friend Sub IniciaForma(ByVal pNombreDelSistema As String, ByVal pBaseDeDatos As String, Optional ByVal pRetornaId As Boolean = True, Optional pConfiguraDGV As String = "")

        blnRetornaId = pRetornaId

        If Not blnRetornaId Then
            tsslSeleccionar.Visible = False
            tsslSeparacionSeleccionar.Visible = False
        End If

        ' With neither a SELECT text nor a preset table there is nothing to show, so the user is
        ' warned and the form closes.
        If strTipoExtraccionSELECT.Length = 0 And dtConsulta Is Nothing Then
            MsgBox("No se Reconoce El SELECT a Ejecutar" & vbCr & "Para Extraer Los Datos .... AVISE AL PROGRAMADOR", vbCritical, "TEMPO")
            Me.Close()

            Exit Sub

        End If

        Me.Cursor = Cursors.WaitCursor

        If dtConsulta Is Nothing Then
            dtConsulta = Obtener_dsDeSQL("tabla", strTipoExtraccionSELECT, strFiltroSELECT, strSortSELECT, pNombreDelSistema, pBaseDeDatos, True).Tables(0)
        End If


        dgvConsulta.DataSource = dtConsulta
        Me.NombreDelSistema = pNombreDelSistema
        Me.BaseDeDatos = pBaseDeDatos
        Me.RetornaId = pRetornaId
        Me.ConfiguraDGV = pConfiguraDGV

        ' The column setup is applied only when a configuration key is passed.
        If pConfiguraDGV.Length > 0 Then
            modConfiguracion.ConfiguraDgv(pNombreDelSistema, Me.dgvConsulta, pConfiguraDGV)
        End If


        Me.LlenaCombo()
        Me.tsslNumeroDeRegistros.Text = Format(Me.dgvConsulta.Rows.Count, "#,##0")

        ' Column 0 is hidden but still read by the double-click as the returned id.
        Me.dgvConsulta.Columns(0).Visible = False

        Me.dgvConsulta.Focus()

        If Me.dgvConsulta.Rows.Count > 0 Then
            ' The keystrokes are queued and handled by the focused grid when the message loop
            ' runs: Home goes to the row's first cell and Shift+Right extends the selection one
            ' column.
            SendKeys.Send("{HOME}")
            SendKeys.Send("+{RIGHT}")
        End If

        ' Clearing the kind makes DatosValidos reject any criterion until a cell is entered.
        Me.LblTipoDeDatoDelCampo.Text = String.Empty


        ' The number is stored as the string "-999", which the caller can compare against.
        Me.ParametroDeRetorno = -999
        Me.Text = " Consulta Extendida de " & Me.strNombreDeLaConsulta

        Me.lvwFiltros.Items.Clear()
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' ObtenerFiltro compares the selected text against these exact strings. Setting index 0 raises
    ''' SelectedIndexChanged, which does nothing unless incremental search is on.
    ''' </summary>
    Sub LlenaCombo()

        Me.cmbOperador.Items.Clear()
        Me.cmbOperador.Items.Add("=")
        Me.cmbOperador.Items.Add("LIKE")
        Me.cmbOperador.Items.Add("<>")
        Me.cmbOperador.Items.Add("IS")
        Me.cmbOperador.Items.Add("IS NOT")
        Me.cmbOperador.Items.Add(">=")
        Me.cmbOperador.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' For four query names, calls the matching service with the values from iniMANTExt and gl_Ad,
    ''' then reloads and rebinds the table; other names do nothing. The await runs inside Task.Run,
    ''' so its continuation resumes on a pool thread while Wait blocks the UI thread. The reload
    ''' does not restore the current row filter or column setup, and the returned Task is Nothing.
    ''' </summary>
    Private Function tsbAumentar_Click(sender As Object, e As EventArgs) As Task Handles tsbAumentar.Click
        Dim Campo As String = String.Empty

        If strNombreDeLaConsulta = "REGISTROS PATRONALES" Then
            Task.Run(Async Function()
                         Campo = Await FunNorrivo_RegPatronal.ObtenerRpatInicioAsync(iniMANTExt.tokenAut, iniMANTExt.InstanceID, iniMANTExt.Base_address, iniMANTExt.Primary_key, CStr(gl_Ad.IdEmpresaRegistradaSeleccionada))
                     End Function).Wait()
            MsgBox("Modificación de Características de la Consulta", vbInformation, "TEMPO")
            dtConsulta = Obtener_dsDeSQL("tabla", strTipoExtraccionSELECT, strFiltroSELECT, strSortSELECT, NombreDelSistema, BaseDeDatos, True).Tables(0)
            dgvConsulta.DataSource = dtConsulta
        ElseIf strNombreDeLaConsulta = "SECTOR DE ACTIVIDAD" Then
            Task.Run(Async Function()
                         Campo = Await FunNorrivo_Turnos.ObtenerturnosInicioAsync(iniMANTExt.tokenAut, iniMANTExt.InstanceID, iniMANTExt.Base_address, iniMANTExt.Primary_key, CStr(gl_Ad.IdEmpresaRegistradaSeleccionada))
                     End Function).Wait()
            MsgBox("Modificación de Características de la Consulta", vbInformation, "TEMPO")
            dtConsulta = Obtener_dsDeSQL("tabla", strTipoExtraccionSELECT, strFiltroSELECT, strSortSELECT, NombreDelSistema, BaseDeDatos, True).Tables(0)
            dgvConsulta.DataSource = dtConsulta
        ElseIf strNombreDeLaConsulta = "CONCEPTOS" Then
            Task.Run(Async Function()
                         Campo = Await FunNorrivo_Conceptos.ObtenerconceptosInicioAsync(iniMANTExt.tokenAut, iniMANTExt.InstanceID, iniMANTExt.Base_address, iniMANTExt.Primary_key, CStr(gl_Ad.IdEmpresaRegistradaSeleccionada))
                     End Function).Wait()
            MsgBox("Modificación de Características de la Consulta", vbInformation, "TEMPO")
            dtConsulta = Obtener_dsDeSQL("tabla", strTipoExtraccionSELECT, strFiltroSELECT, strSortSELECT, NombreDelSistema, BaseDeDatos, True).Tables(0)
            dgvConsulta.DataSource = dtConsulta
        ElseIf strNombreDeLaConsulta = "TIPOS DE ACUMULADOS" Then
            Task.Run(Async Function()
                         Campo = Await FunNorrivo_TiposAcumulados.ObtenerAcumuladosInicioAsync(iniMANTExt.tokenAut, iniMANTExt.InstanceID, iniMANTExt.Base_address, iniMANTExt.Primary_key, CStr(gl_Ad.IdEmpresaRegistradaSeleccionada))
                     End Function).Wait()
            MsgBox("Modificación de Características de la Consulta", vbInformation, "TEMPO")
            dtConsulta = Obtener_dsDeSQL("tabla", strTipoExtraccionSELECT, strFiltroSELECT, strSortSELECT, NombreDelSistema, BaseDeDatos, True).Tables(0)
            dgvConsulta.DataSource = dtConsulta
        End If

        Return Nothing

    End Function
End Class
End Namespace
