' Windows form for keeping the period types of the selected registered company in
' MELNENIX_TIPOS_DE_PERIODO. It lists them in a grid and lets the user add, edit and delete them.
' Actualizasgv and PreparaControles switch the form between browse mode (grid shown, boxes
' read-only) and edit mode (grid hidden, Grabar and Cancelar enabled). mstrTipoDeOperacion holds
' the pending operation, and ValidarDatos and GrabarDatos branch on it, so a toolbar handler must
' set it before they run. When gl_Ad.PerteneceANorrivo is 1, only the Aumentar button stays
' visible; it loads period types through an async service call and then reloads the list.
Namespace TalviVan
Public Class FrmTiposPeriodos
    ''' <summary>
    ''' Last loaded result set; the grid is bound to its first table.
    ''' </summary>
    Private dsResultado As DataSet
    ''' <summary>
    ''' Pending operation: "NUEVO", "ACTUALIZAR", "ELIMINAR" or empty after cancel or save.
    ''' </summary>
    Private mstrTipoDeOperacion As String

#Region "Rutinas generales"

    ''' <summary>
    ''' Reloads the grid from the database, filtered by the selected company and ordered by
    ''' TIPO_PERIODO, then returns the form to browse mode. It runs on load and after every delete,
    ''' save or Aumentar.
    ''' </summary>
    Private Sub ObtenerListado()
        Dim mstrComando As String = String.Empty

        mstrComando = mstrComando &
            SELECT_Extraccion("FROM_MELNENIX_TIPOS_DE_PERIODO",
                              "IdEmpresaRegistrada = " & gl_Ad.IdEmpresaRegistradaSeleccionada,
                              "ORDER BY TIPO_PERIODO",
                              ini_Ad.NombreDelSistemaChecador)

        mstrComando = mstrComando & ";"

        dsResultado = Obtener_dsDeSQL(mstrComando,
                                      "Obtener el listado de tipos de periodos de cierre",
                                      "FrmTiposPeriodos", "ObtenerListado",
                                      ini_Ad.NombreDelSistemaChecador,
                                      ini_Ad.BaseDatosInstanciaTalviVan,
                                      True)

        ' Assumes the query returns at least one table; an empty table still binds and gives zero
        ' rows.
        dgvTiposPeriodos.DataSource = dsResultado.Tables(0)
        dgvTiposPeriodos.Refresh()

        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvTiposPeriodos, "FROM_MELNENIX_TIPOS_DE_PERIODO")

        ' The row count is converted to text implicitly for the status label.
        tslTotalTiposPeriodos.Text = dgvTiposPeriodos.Rows.Count()

        ' Runs after binding so the Modificar/Eliminar enabling sees the new row count.
        Actualizasgv(True)
    End Sub

#End Region

#Region "Rutinas de Eventos"

    Private Sub FrmTiposPeriodos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ObtenerListado()
    End Sub

    ''' <summary>
    ''' Clicking a label focuses the masked box whose name matches from the fourth character on,
    ''' e.g. lblTipoPeriodo and txtTipoPeriodo both give "TipoPeriodo".
    ''' </summary>
    Private Sub lblTextoObligatorio_Click(sender As Object, e As EventArgs) Handles lblNumeroDiasPeriodo.Click, lblTipoPeriodo.Click
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is MaskedTextBox And Mid(ctl.Name, 4) = Mid(sender.Name.ToString, 4) Then
                ctl.Focus()
            End If
        Next
    End Sub

    ''' <summary>
    ''' The matching label serves as a placeholder: it is hidden while the box has text and shown
    ''' again when the box is emptied.
    ''' </summary>
    Private Sub txtTextoObligatorio_TextChanged(sender As Object, e As EventArgs) Handles txtTipoPeriodo.TextChanged, txtNumeroDiasPeriodo.TextChanged
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is Label And Mid(ctl.Name, 4) = Mid(sender.Name.ToString, 4) Then
                ctl.Visible = IIf(sender.Text.ToString.Length = 0, True, False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the entered row into the edit boxes only after the "NoNavega" flag has been set, so
    ''' Modificar starts from the selected row's values.
    ''' </summary>
    Private Sub dgvTiposPeriodos_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTiposPeriodos.CellEnter
        If dgvTiposPeriodos.AccessibleDescription = "NoNavega" And Not dgvTiposPeriodos.CurrentRow Is Nothing Then
            With dgvTiposPeriodos.CurrentRow
                txtNumeroDiasPeriodo.Text = .Cells("NUMERO_DIAS_PERIODO").Value
                txtTipoPeriodo.Text = .Cells("TIPO_PERIODO").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Sets the flag that dgvTiposPeriodos_CellEnter checks before copying row values.
    ''' </summary>
    Private Sub dgvTiposPeriodos_Enter(sender As Object, e As EventArgs)
        dgvTiposPeriodos.AccessibleDescription = "NoNavega"
        If dgvTiposPeriodos.Rows.Count > 0 Then
            dgvTiposPeriodos.Select()
        End If
    End Sub

#End Region

#Region "Barra de herramientas"

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rutaAyuda As New RutasTempoAyuda

        ' The help topic depends on whether the company uses the Norrivo mode.
        If gl_Ad.PerteneceANorrivo = 1 Then
            rutaAyuda.ruta_tempoayuda("operacion-inteligente", "Operacion inteligente ")
        Else
            rutaAyuda.ruta_tempoayuda("operacion", "Operación ")
        End If
    End Sub

    Private Sub tsbNuevo_Click(sender As Object, e As EventArgs) Handles tsbNuevo.Click
        Actualizasgv(False)
        lblStatus.Text = "Nuevo tipo de periodo"
        mstrTipoDeOperacion = "NUEVO"

        ' mstrTipoDeOperacion must be set first, because PreparaControles clears the boxes only
        ' for "NUEVO".
        PreparaControles(False)

        txtTipoPeriodo.Focus()
    End Sub

    ''' <summary>
    ''' CurrentRow is used without a null check; Actualizasgv disables this button when the grid has
    ''' no rows.
    ''' </summary>
    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click
        Dim mintResultado As Integer

        mstrTipoDeOperacion = "ELIMINAR"
        If MsgBox("¿Desea eliminar el tipo de periodo " & dgvTiposPeriodos.CurrentRow.Cells("TIPO_PERIODO").Value & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Confirmar eliminación") = MsgBoxResult.Yes Then

            ' The row is matched by its period name and company, and the name is escaped through
            ' TextoLiteralSql.
            mintResultado = Ejecutar_Afectacion("DELETE FROM MELNENIX_TIPOS_DE_PERIODO " &
                                                 "WHERE TIPO_PERIODO = '" & TextoLiteralSql(dgvTiposPeriodos.CurrentRow.Cells("TIPO_PERIODO").Value) & "'" &
                                                 " AND IdEmpresaRegistrada = " & gl_Ad.IdEmpresaRegistradaSeleccionada,
                                                 ini_Ad.NombreDelSistemaChecador,
                                                 ini_Ad.BaseDatosInstanciaTalviVan,
                                                 "Eliminar tipo de periodo", False)

            ' Treats a positive result as rows deleted, 0 as nothing deleted and -1 as an error;
            ' any other negative value shows no message.
            Select Case mintResultado
                Case Is > 0
                    MsgBox("El tipo de periodo ha sido eliminado correctamente.", MsgBoxStyle.Information, "Proceso Terminado")
                    ObtenerListado()
                Case 0
                    MsgBox("No ha sido posible eliminar el tipo de periodo, intente nuevamente", MsgBoxStyle.Exclamation, "Error al tratar de eliminar")
                Case -1
                    MsgBox("A ocurrido un error al tratar de eliminar el tipo de periodo" &
                           vbCrLf & vbCrLf &
                           "Si el problema persiste consulte al administrador de la plataforma", MsgBoxStyle.Critical, "Error al tratar de eliminar")
            End Select
        End If
    End Sub


    Private Sub tsbModificar_Click(sender As Object, e As EventArgs) Handles tsbModificar.Click
        Actualizasgv(False)
        lblStatus.Text = "Actualizando..."
        mstrTipoDeOperacion = "ACTUALIZAR"

        ' Unlike NUEVO, ACTUALIZAR keeps the values that CellEnter loaded from the selected row.
        PreparaControles(False)

        txtTipoPeriodo.Focus()
    End Sub

    Private Sub tsbgrabar_Click(sender As Object, e As EventArgs) Handles tsbgrabar.Click
        If ValidarDatos() Then
            ' The list is reloaded before the cancel reset, so Actualizasgv sees the new row
            ' count.
            If GrabarDatos() Then
                MsgBox("Datos guardados correctamente", MsgBoxStyle.Information, "Proceso Terminado")
                ObtenerListado()
                CanceladoDeOperacion()
            Else
                MsgBox("Ha ocurrido un error y no ha sido posible guardar los datos." & vbCrLf & "Intente nuevamente.", MsgBoxStyle.Exclamation, "Error al Guardar")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also runs after a successful save. With the operation empty, PreparaControles makes the
    ''' boxes read-only without clearing them.
    ''' </summary>
    Private Sub CanceladoDeOperacion() Handles tsbCancelar.Click
        mstrTipoDeOperacion = String.Empty

        Actualizasgv(True)
        PreparaControles(True)

        ' Setting non-empty text also hides the placeholder labels through
        ' txtTextoObligatorio_TextChanged.
        txtNumeroDiasPeriodo.Text = "00"
        txtTipoPeriodo.Text = "00"

        dgvTiposPeriodos.Select()
    End Sub

    ''' <summary>
    ''' pModo True is browse mode and False is edit mode. For example, browse mode with zero rows
    ''' enables Nuevo but disables Modificar and Eliminar.
    ''' </summary>
    Private Sub Actualizasgv(ByVal pModo As Boolean)
        dgvTiposPeriodos.Visible = pModo
        lblStatus.Visible = Not pModo

        tsbNuevo.Enabled = pModo
        If (dgvTiposPeriodos.Rows.Count = 0) Then
            tsbModificar.Enabled = False
            tsbEliminar.Enabled = False
        Else
            tsbModificar.Enabled = pModo
            tsbEliminar.Enabled = pModo
        End If
        tsbgrabar.Enabled = Not pModo
        tsbCancelar.Enabled = Not pModo
        '------aumentamiento------
        tsbAumentar.Visible = False
        ' Norrivo companies lose every editing button and keep only Aumentar, whatever pModo is.
        If gl_Ad.PerteneceANorrivo = 1 Then
            tsbAumentar.Visible = True
            tsbModificar.Visible = False
            tsbEliminar.Visible = False
            tsbNuevo.Visible = False
            tsbgrabar.Visible = False
            tsbCancelar.Visible = False
        End If
        '-----------------------
    End Sub

    ''' <summary>
    ''' Only controls placed directly on the form are visited, not those inside nested containers.
    ''' </summary>
    Private Sub PreparaControles(ByVal pModo As Boolean)
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is MaskedTextBox Then
                CType(ctl, MaskedTextBox).ReadOnly = pModo
                ' Only in NUEVO mode is the text cleared. ACTUALIZAR keeps the values loaded from
                ' the selected row.
                If mstrTipoDeOperacion = "NUEVO" Then ctl.Text = String.Empty
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds an INSERT for "NUEVO" or an UPDATE for "ACTUALIZAR" and returns True only when at
    ''' least one row was affected.
    ''' </summary>
    Private Function GrabarDatos() As Boolean
        Dim mintResultado As Integer = 0
        Dim mstrComandoSql As String = String.Empty
        Dim mblnRegresa As Boolean = False

        If mstrTipoDeOperacion = "NUEVO" Then
            'Insertar registro
            mstrComandoSql = mstrComandoSql &
                " INSERT INTO MELNENIX_TIPOS_DE_PERIODO " &
                    "(IDEMPRESAREGISTRADA, TIPO_PERIODO, NUMERO_DIAS_PERIODO)"
            ' NUMERO_DIAS_PERIODO goes in unquoted as a number, relying on the masked box for its
            ' format.
            mstrComandoSql = mstrComandoSql &
                " VALUES ( " &
                    gl_Ad.IdEmpresaRegistradaSeleccionada & ", '" &
                    TextoLiteralSql(txtTipoPeriodo.Text.Trim) & "', " &
                    txtNumeroDiasPeriodo.Text.Trim & ")"

        ElseIf mstrTipoDeOperacion = "ACTUALIZAR" Then
            'Actualizar Registro
            mstrComandoSql = mstrComandoSql & "UPDATE MELNENIX_TIPOS_DE_PERIODO " &
                                    "SET NUMERO_DIAS_PERIODO = " & txtNumeroDiasPeriodo.Text.Trim
            ' The WHERE clause uses the row's original name, so an edit can rename TIPO_PERIODO,
            ' e.g. from "SEMANAL" to "SEMANA".
            mstrComandoSql += ", TIPO_PERIODO = '" & TextoLiteralSql(txtTipoPeriodo.Text.Trim) &
                              "' WHERE TIPO_PERIODO = '" & TextoLiteralSql(dgvTiposPeriodos.CurrentRow.Cells("TIPO_PERIODO").Value) & "'" &
                              " AND IdEmpresaRegistrada = " & gl_Ad.IdEmpresaRegistradaSeleccionada
        End If

        mintResultado = Ejecutar_Afectacion(mstrComandoSql,
                                            ini_Ad.NombreDelSistemaChecador,
                                            ini_Ad.BaseDatosInstanciaTalviVan,
                                            "GRABAR DATOS",
                                            False)

        If mintResultado > 0 Then mblnRegresa = True

        Return mblnRegresa
    End Function

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a SQL string literal, e.g. O'Brien becomes
    ''' O''Brien. Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function TextoLiteralSql(ByVal pValor As Object) As String
        Return Convert.ToString(pValor).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Gathers every problem into one message and shows it once; it returns True only when no
    ''' problem was found.
    ''' </summary>
    Private Function ValidarDatos() As Boolean
        Dim mblnRegresa As Boolean
        Dim mstrError As String = String.Empty

        If txtNumeroDiasPeriodo.Text.Trim.Length = 0 Then
            mstrError = mstrError & "*) Debes ingresar el numero de día." & vbCr

        End If

        If txtTipoPeriodo.Text.Trim.Length = 0 Then
            mstrError = mstrError & "*) Debes ingresar el tipo de periodo a manejar." & vbCr

        End If

        ' Duplicate check on trimmed names. In ACTUALIZAR the edited row itself is skipped: with
        ' rows "SEMANAL" and "QUINCENAL", editing QUINCENAL and keeping its name passes, but
        ' typing SEMANAL fails.
        For Each mdgvr As DataGridViewRow In dgvTiposPeriodos.Rows
            If mdgvr.Cells("TIPO_PERIODO").Value.ToString.Trim = txtTipoPeriodo.Text.Trim _
                And (IIf(mstrTipoDeOperacion = "ACTUALIZAR",
                         Not mdgvr.Index = dgvTiposPeriodos.CurrentRow.Index,
                         True)) Then

                mstrError = mstrError & "*) Ya existe un tipo de periodo registrado con el mismo Tipo de Periodo.." & vbCr
            End If
        Next

        If mstrError.Length = 0 Then
            mblnRegresa = True
        Else
            mstrError = "FAVOR DE CORREGIR LO SIGUIENTE: " & vbCr & mstrError
            MsgBox(mstrError, MsgBoxStyle.Exclamation, "Faltan Datos")
        End If

        Return mblnRegresa
    End Function

#End Region

    ''' <summary>
    ''' Calls the Norrivo period-type service with the token, instance, base address and key from
    ''' iniMANTExt plus the selected company id.
    ''' </summary>
    Private Sub tsbAumentar_Click(sender As Object, e As EventArgs) Handles tsbAumentar.Click
        Dim tipo As String = String.Empty
        ' Task.Run moves the async call off the UI thread, so its Await does not need the UI
        ' thread to resume while Wait blocks it. Any failure surfaces from Wait as an
        ' AggregateException, which is shown in the error form.
        Try
            Task.Run(Async Function() As Task
                         tipo = Await FunNorrivo_TiposPeriodo.ObtenerTiposPeriodosInicioAsync(
                        VariablesDeIniciacion.modVariables.iniMANTExt.tokenAut, VariablesDeIniciacion.modVariables.iniMANTExt.InstanceID, VariablesDeIniciacion.modVariables.iniMANTExt.Base_address, VariablesDeIniciacion.modVariables.iniMANTExt.Primary_key,
                       gl_Ad.IdEmpresaRegistradaSeleccionada)
                     End Function).Wait()
            ' Reached only if Wait returned without an exception, so the success message and
            ' reload follow a completed call.
            MsgBox("Se aumento correctamente", MsgBoxStyle.Information, "Proceso terminado")
            ObtenerListado()
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "")
        End Try
    End Sub
End Class
End Namespace
