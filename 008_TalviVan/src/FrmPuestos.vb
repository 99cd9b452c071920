' Shows the positions stored in temppuestos for the selected company in a grid, and lets the user
' add, change or delete them. When gl_Ad.PerteneceANorrivo is 1, the user can instead fetch them
' through FunNorrivo_Puestos. SELECT_Puestos reloads the grid and runs again after every
' successful write. The grid's CellEnter copies the current row into the two masked text boxes.
' pMode steers LlenaBloqueCampos, Validacion and Afectar, so a toolbar button must set it before
' Save is pressed. HabilitaModo switches between browsing (grid visible) and editing (status label
' visible, Save and Cancel enabled).
Option Explicit On
Option Infer Off

Namespace TalviVan
Public Class FrmPuestos

    ''' <summary>
    ''' Replaced on every reload, and the grid is bound to its first table, so edits go through SQL
    ''' rather than through this DataSet.
    ''' </summary>
    Private ds As New DataSet
    ''' <summary>
    ''' Holds "NUEVO", "UPDATE", "BORRAR" or empty; Afectar builds SQL only for the first two.
    ''' </summary>
    Private pMode As String = String.Empty


    Public Sub New()

        ' Llamada obligatoria por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        SELECT_Puestos()

    End Sub

    ''' <summary>
    ''' Mid(Name, 4) drops the three-letter prefix, so lblNumeroPuesto and txtNumeroPuesto both
    ''' yield "NumeroPuesto" and the click focuses the matching box; only direct children of the
    ''' form are searched.
    ''' </summary>
    Private Sub TextBoxes_enter_sender(sender As Object, e As EventArgs) Handles lblNumeroPuesto.Click, lblPuesto.Click
        Dim Ctrl As Control
        For Each Ctrl In Controls
            If TypeOf Ctrl Is MaskedTextBox And Mid(Ctrl.Name, 4) = Mid(sender.Name.ToString, 4) Then
                Ctrl.Focus()
            End If
        Next
    End Sub

    Private Sub SELECT_Puestos()

        Dim myselect As String = String.Empty

        ' The column list comes from SELECT_Extraccion, filtered to the selected company and
        ' excluding rows whose pClave is '*'.
        myselect += SELECT_Extraccion("temppuestos", "Clave =" & gl_Ad.IdEmpresaRegistradaSeleccionada & " AND pClave <> '*' ", "pNumero, pPuesto", ini_Ad.NombreDelSistemaChecador)


        ' Every row gets the constant Status 'Activo', so the ordering effectively falls to
        ' pPuesto ascending.
        myselect += ", 'Activo' as Status from temppuestos order by Status DESC, pPuesto asc"

        ds = Obtener_dsDeSQL(myselect, "temppuestos", "tempo_puestos", "UltimaSeleccion", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        dgvPuestos.DataSource = ds.Tables(0)
        dgvPuestos.Refresh()

        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvPuestos, "temppuestos")
        tslTotalPuestos.Text = dgvPuestos.Rows.Count

        HabilitaModo(True)

        ' Setting CurrentCell raises CellEnter, which fills the text boxes; an empty grid has no
        ' row to copy, so the boxes are cleared here instead.
        If dgvPuestos.RowCount > 0 Then
            dgvPuestos.CurrentCell = dgvPuestos.Rows(0).Cells("pNumero")
        Else
            txtNumeroPuesto.Text = String.Empty
            txtPuesto.Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Each label acts as a placeholder for the box whose name matches from the fourth character
    ''' on: it is visible only while that box is empty.
    ''' </summary>
    Private Sub TextBoxes_TextChanged(sender As Object, e As EventArgs) Handles txtNumeroPuesto.TextChanged, txtPuesto.TextChanged
        Dim Ctrl As Control
        For Each Ctrl In Controls
            If TypeOf Ctrl Is Label And Mid(Ctrl.Name, 4) = Mid(sender.Name.ToString, 4) Then
                Ctrl.Visible = IIf(sender.Text.ToString.Length = 0, True, False)
            End If
        Next
    End Sub

    Private Sub dgvPuestos_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPuestos.CellEnter
        ' AccessibleDescription serves as a marker set in Load; until then, or with no current
        ' row, the boxes receive "0" and "Sin puestos" instead of row values.
        If dgvPuestos.AccessibleDescription = "txtNumeroPuesto.Focus" And Not dgvPuestos.CurrentRow Is Nothing Then

            Dim selectedRow As DataGridViewRow = dgvPuestos.CurrentRow

            txtNumeroPuesto.Text = selectedRow.Cells("pNumero").Value
            txtPuesto.Text = selectedRow.Cells("pPuesto").Value

            selectedRow = Nothing

        Else
            Dim selectedRow As DataGridViewRow = dgvPuestos.CurrentRow
            txtNumeroPuesto.Text = "0"
            txtPuesto.Text = "Sin puestos"

        End If
    End Sub

    Private Sub FrmPuestos_Load(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The constructor has already loaded the grid, so this marker only affects cell entries
        ' from now on.
        dgvPuestos.AccessibleDescription = "txtNumeroPuesto.Focus"

        If dgvPuestos.Rows.Count > 0 Then
            dgvPuestos.Select()
        End If
    End Sub

    ''' <summary>
    ''' True means browsing, False means editing; Modify and Delete stay disabled whenever the grid
    ''' has no rows, whatever the mode.
    ''' </summary>
    Private Sub HabilitaModo(ByVal pModo As Boolean)
        dgvPuestos.Visible = pModo
        lblStatus.Visible = Not pModo
        tsbNuevo.Enabled = pModo


        If dgvPuestos.Rows.Count = 0 Then
            tsbModificar.Enabled = False
            tsbEliminar.Enabled = False
        Else
            tsbModificar.Enabled = pModo
            tsbEliminar.Enabled = pModo
        End If

        tsbAumentar.Visible = False

        ' With the flag at 1, only the fetch button is left visible among the editing buttons; the
        ' Enabled settings below still run but apply to hidden buttons.
        If gl_Ad.PerteneceANorrivo = 1 Then
            tsbAumentar.Visible = True
            tsbModificar.Visible = False
            tsbEliminar.Visible = False
            tsbNuevo.Visible = False
            tsbgrabar.Visible = False
            tsbCancelar.Visible = False
        End If
        tsbgrabar.Enabled = Not pModo
        tsbCancelar.Enabled = Not pModo

    End Sub

    ''' <summary>
    ''' Sets ReadOnly on every masked text box to pModo, and clears them only when pMode is "NUEVO",
    ''' so callers must set pMode first.
    ''' </summary>
    Private Sub LlenaBloqueCampos(ByVal pModo As Boolean)
        Dim ctrl As Control

        For Each ctrl In Controls
            If TypeOf ctrl Is MaskedTextBox Then
                CType(ctrl, MaskedTextBox).ReadOnly = pModo
                If pMode = "NUEVO" Then
                    ctrl.Text = String.Empty
                End If
            End If
        Next

    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        HabilitaModo(False)
        lblStatus.Text = "Agregar nuevo puesto"
        pMode = "NUEVO"

        LlenaBloqueCampos(False)

    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click

        Dim iResultado As Integer

        pMode = "BORRAR"
        If Not dgvPuestos.CurrentRow Is Nothing Then
            If MsgBox("¿Eliminar  " & dgvPuestos.CurrentRow.Cells("pPuesto").Value & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                ' The result is read as rows affected: above zero reloads the grid, zero means
                ' nothing matched, and -1 is treated as an error such as a related-table
                ' reference.
                iResultado = Ejecutar_Afectacion("Delete FROM temppuestos WHERE pNumero = " & dgvPuestos.CurrentRow.Cells("pNumero").Value & "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Delete", False)
                If iResultado > 0 Then
                    SELECT_Puestos()
                    MsgBox("Puesto eliminado con éxito!!", MsgBoxStyle.Information, Me.Text)
                ElseIf iResultado = 0 Then
                    MsgBox("El puesto escogido no tuvo ningún efecto.", MsgBoxStyle.Exclamation, Me.Text)
                ElseIf iResultado = -1 Then
                    MsgBox("Ocurrió un ERROR AL INTENTAR eliminar el puesto." & vbNewLine & _
                        "Probablemente está siendo usado por alguna tabla relacionada." & vbNewLine & _
                        "Por favor, revise y reintente el procedimiento.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If
        End If
    End Sub

    Private Sub tsbModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbModificar.Click

        HabilitaModo(False)
        lblStatus.Text = "Modificar información de quincena"
        pMode = "UPDATE"
        LlenaBloqueCampos(False)

    End Sub

    ''' <summary>
    ''' The grid is reloaded before Cancel runs, so the boxes end at "0" and browse mode comes back
    ''' only after a successful write.
    ''' </summary>
    Private Sub tsbgrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbgrabar.Click
        If Validacion() Then
            If Afectar() Then
                SELECT_Puestos()
                tsbCancelar_Click()
                MsgBox("Operación satisfactoria.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("No se llevó a cabo el proceso.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no parameters, which Handles allows; it is also called directly from Save.
    ''' </summary>
    Private Sub tsbCancelar_Click() Handles tsbCancelar.Click

        pMode = String.Empty
        HabilitaModo(True)
        LlenaBloqueCampos(True)

        txtNumeroPuesto.Text = "0"
        txtPuesto.Text = "0"
        dgvPuestos.Select()

    End Sub

    ''' <summary>
    ''' Returns True only when Ejecutar_Afectacion reports more than zero affected rows.
    ''' </summary>
    Private Function Afectar() As Boolean
        Afectar = False
        Dim sSql As String = String.Empty

        If pMode = "NUEVO" Then
            sSql += "INSERT INTO temppuestos ([Clave], [pNumero] ,[pPuesto]) "
            ' The description's apostrophes are doubled for the SQL literal. The number goes in as
            ' typed, and the "000000" mask allows up to six digits.
            sSql = sSql & "VALUES(" & gl_Ad.IdEmpresaRegistradaSeleccionada & "," & txtNumeroPuesto.Text.Trim & ",'" & txtPuesto.Text.Trim.Replace("'", "''") & "')"
        Else
            If pMode = "UPDATE" Then
                ' The WHERE uses the pNumero still shown in the grid's current row, so the number
                ' itself can be changed in the same statement.
                sSql += "UPDATE temppuestos SET pNumero= " & txtNumeroPuesto.Text.Trim
                sSql += ", pPuesto= '" & txtPuesto.Text.Trim.Replace("'", "''") & "'" + " WHERE pNumero= " & dgvPuestos.CurrentRow.Cells("pNumero").Value & ""
            End If
        End If

        If Ejecutar_Afectacion(sSql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Update/Insert", False) > 0 Then
            Afectar = True
        End If

    End Function

    Private Function Validacion() As Boolean
        ' Nothing becomes False for a Boolean, so any failure returns False after one combined
        ' message.
        Validacion = Nothing
        Dim msgError As String
        msgError = String.Empty

        If txtNumeroPuesto.Text.Trim.Length = 0 Then
            msgError += vbNewLine + " El número "
        End If

        If txtPuesto.Text.Trim.Length = 0 Then
            msgError += vbNewLine + " El descripción de puesto "
        End If

        Dim drdg As DataGridViewRow
        ' For example, with rows 1 "Chofer" and 2 "Ayudante", editing row 2 to number 1 hits the
        ' first check; in UPDATE mode the row being edited is skipped so saving unchanged values
        ' passes, and each matching row adds its own line.
        For Each drdg In dgvPuestos.Rows
            'esto para que no valide informacion contra igual
            If (drdg.Cells("pNumero").Value.ToString.Trim = txtNumeroPuesto.Text.Trim And IIf(pMode = "UPDATE", Not drdg.Index = dgvPuestos.CurrentRow.Index, True)) Then
                msgError += vbNewLine + " Este puesto ya ha sido registrado."
            End If

            If (drdg.Cells("pPuesto").Value.ToString.Trim = txtPuesto.Text.Trim And IIf(pMode = "UPDATE", Not drdg.Index = dgvPuestos.CurrentRow.Index, True)) Then
                msgError += vbNewLine + " Esta clave ya ha sido registrada,"
            End If

        Next

        If msgError.Length = 0 Then
            Validacion = True
        Else
            msgError = "No es posible continuar, los siguientes conceptos no se han cumplido:" & msgError
            MsgBox(msgError, MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Function


    Private Sub tsbAumentar_Click(sender As Object, e As EventArgs) Handles tsbAumentar.Click

        Dim _positionsJson As String = String.Empty

        ' Blocks until the remote call finishes, so the reload below shows the imported positions.
        ' A failure comes out of Wait as an AggregateException; it is shown in the error form and
        ' the success message is not shown.
        Try
            ' Passes the connection values from iniMANTExt and the selected company id as text to
            ' the remote call.
            Task.Run(Async Function()
                         _positionsJson = Await FunNorrivo_Puestos.ObtenerPuestosInicioAsync(VariablesDeIniciacion.modVariables.iniMANTExt.tokenAut, VariablesDeIniciacion.modVariables.iniMANTExt.InstanceID, VariablesDeIniciacion.modVariables.iniMANTExt.Base_address, VariablesDeIniciacion.modVariables.iniMANTExt.Primary_key, CStr(gl_Ad.IdEmpresaRegistradaSeleccionada))
                     End Function).Wait()

            MsgBox("Puestos extraidos con exito", vbInformation, Me.Text)
            SELECT_Puestos()
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "")
        End Try

    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim ayuda As New RutasTempoAyuda
        If gl_Ad.PerteneceANorrivo = 1 Then
            ayuda.ruta_tempoayuda("", "")
        Else
            ayuda.ruta_tempoayuda("", "")
        End If
    End Sub
End Class
End Namespace
