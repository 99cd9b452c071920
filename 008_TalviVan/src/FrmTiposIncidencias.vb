Imports TempoMantenimiento
Imports VariablesDeIniciacion.modVariables
Namespace TalviVan

''' <summary>
''' Maintenance form for incident types: a grid shows the stored rows, and the text boxes above it
''' mirror the selected row. The toolbar switches between browsing and editing, writes changes with
''' SQL built from the boxes, and reloads the grid after every successful change.
''' </summary>
Public Class FrmTiposIncidencias
    ''' <summary>
    ''' Filled by CargarDatos on every reload; its first table is the grid's data source.
    ''' </summary>
    Dim dsTiposIncidencias As DataSet
    ''' <summary>
    ''' Holds "Nuevo", "Modificar", "Eliminar" or empty. Limpiar, val_Datos and grabar read it to
    ''' decide whether to clear the boxes, which row to skip in duplicate checks, and whether to
    ''' INSERT or UPDATE.
    ''' </summary>
    Dim Operacion As String

    Private Sub dgvTiposIncidencias_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTiposIncidencias.CellEnter

        ' AccessibleDescription serves as a flag. In this code it is set to "0" only in the
        ' Activated handler, so the boxes follow the current row only once the form has been
        ' activated.
        If dgvTiposIncidencias.AccessibleDescription = "0" And dgvTiposIncidencias.CurrentRow IsNot Nothing Then

            With dgvTiposIncidencias.CurrentRow
                lblMnemonic.Text = .Cells("litTemId").Value.ToString.Trim
                txtMnemonico.Text = .Cells("litTemMnemonico").Value.ToString.Trim
                txtAlias.Text = .Cells("litTemAlias").Value.ToString.Trim
                txtNombre.Text = .Cells("litTemNombre").Value.ToString.Trim

                ' The stored type code is turned into its display text for both the read-only box
                ' and the combo. That way, switching to edit mode shows the same value in the
                ' combo.
                txtTipos.Text = TipoIncidencia(.Cells("litTemTipo").Value.ToString.Trim)
                cmbTipos.Text = TipoIncidencia(.Cells("litTemTipo").Value.ToString.Trim)

            End With
        End If
    End Sub
    ''' <summary>
    ''' Maps a stored code to its label, for example "P" gives "Permisos". The match is
    ''' case-sensitive: "t" is the code for "Tiempo dentro de la Jornada", so "T" or any unknown
    ''' code gives an empty string.
    ''' </summary>
    Private Function TipoIncidencia(ByVal pTipo As String) As String
        TipoIncidencia = String.Empty
        Select Case pTipo
            Case "t" : TipoIncidencia = "Tiempo dentro de la Jornada"
            Case "P" : TipoIncidencia = "Permisos"
            Case "E" : TipoIncidencia = "Efectividad"
        End Select
    End Function
    Private Sub TiposIncidencias_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try

            ' Turns on the row-to-box sync in CellEnter each time the form gains focus.
            dgvTiposIncidencias.AccessibleDescription = "0"
            If dgvTiposIncidencias.Rows.Count > 0 Then
                dgvTiposIncidencias.Select()
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' pModo True is browse mode: the grid is shown and the Nuevo, Modificar and Eliminar buttons
    ''' are enabled. False is edit mode: the grid is hidden, the status label is shown, and only
    ''' Grabar and Cancelar are enabled.
    ''' </summary>
    Private Sub Modo(ByVal pModo As Boolean)
        dgvTiposIncidencias.Visible = pModo
        lblStatus.Visible = Not pModo
        tsbNuevo.Enabled = pModo
        ' With an empty grid there is no current row to modify or delete, so those buttons stay
        ' disabled in either mode.
        If dgvTiposIncidencias.Rows.Count = 0 Then
            tsbModificar.Enabled = False
            tsbEliminar.Enabled = False
        Else
            tsbModificar.Enabled = pModo
            tsbEliminar.Enabled = pModo
        End If
        tsbgrabar.Enabled = Not pModo
        tsbCancelar.Enabled = Not pModo
        tsbAumentar.Visible = False
        tsbAumentar.Visible = False
        ' When this gl_Ad flag is 1, the manual create, edit and delete buttons are hidden. Only
        ' tsbAumentar stays visible, so types are created through the remote call instead.
        If gl_Ad.PerteneceANorrivo = 1 Then
            tsbAumentar.Visible = True
            tsbAumentar.Visible = True
            tsbModificar.Visible = False
            tsbEliminar.Visible = False
            tsbNuevo.Visible = False
            tsbgrabar.Visible = False
            tsbCancelar.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' pModo True makes the masked boxes read-only and shows the plain type box. False makes them
    ''' editable and shows the combo. Only controls placed directly on the form are visited, not
    ''' those nested inside containers.
    ''' </summary>
    Private Sub Limpiar(ByVal pModo As Boolean)
        For Each c As Control In Me.Controls
            If TypeOf (c) Is MaskedTextBox Then
                DirectCast(c, MaskedTextBox).ReadOnly = pModo
                ' Text is cleared only for a new record, so Modificar keeps the values copied from
                ' the selected row.
                If Operacion = "Nuevo" Then c.Text = ""
            End If
        Next c
        cmbTipos.Enabled = Not pModo
        cmbTipos.Visible = Not pModo
        txtTipos.Visible = pModo
        txtTipos.Enabled = pModo
    End Sub
    Private Sub TiposIncidencias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarDatos()
    End Sub
    Private Sub CargarDatos()

        Dim stQuery As String = String.Empty
        ' The query is limited to the selected company and ordered by name before a second SELECT
        ' is appended to the same batch. Both table names are passed to Obtener_dsDeSQL, but only
        ' Tables(0) is bound below.
        stQuery &= SELECT_Extraccion("Select * From TiposIncidencias", " Where liTemIdEmpresa=" & gl_Ad.IdEmpresaRegistradaSeleccionada & " Order by liTemNombre ", " Where liTemNombre not like ", ini_Ad.NombreDelSistemaChecador)
        stQuery &= " Select * From Departamentos"
        dsTiposIncidencias = Obtener_dsDeSQL(stQuery, "TiposIncidencias", "Departamentos", "dato3", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        Me.dgvTiposIncidencias.DataSource = dsTiposIncidencias.Tables(0)
        dgvTiposIncidencias.Refresh()
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvTiposIncidencias, "TiposIncidencias")
        ' The total shown is the number of grid rows after binding.
        tslTotalTiposIncidencias.Text = dgvTiposIncidencias.Rows.Count
        ' Every reload ends in browse mode, which is why callers do not need to restore the
        ' buttons themselves.
        Modo(True)
    End Sub

    ''' <summary>
    ''' Pairs a label with its box by the name from the fourth character on. For example,
    ''' lblMnemonico gives "Mnemonico", which matches txtMnemonico, so clicking the label focuses
    ''' that box.
    ''' </summary>
    Private Sub EnfocaTexto(sender As Object, ByVal e As EventArgs) Handles lblMnemonico.Click, lblNombre.Click
        For Each c As Control In Me.Controls
            If TypeOf (c) Is MaskedTextBox And Mid(c.Name, 4) = Mid(sender.Name.ToString, 4) Then c.Focus()
        Next c
    End Sub

    Private Sub CambiaLabels(sender As Object, ByVal e As EventArgs) Handles txtMnemonico.TextChanged, txtNombre.TextChanged, txtAlias.TextChanged
        Dim c As Control
        For Each c In Me.Controls
            ' Each label acts as a placeholder: it is visible only while its same-suffix box is
            ' empty. lblMnemonic, which shows the row id, has the suffix "Mnemonic" and never
            ' matches "Mnemonico", so it is not hidden.
            If TypeOf (c) Is Label And Mid(c.Name, 4) = Mid(DirectCast(sender, MaskedTextBox).Name, 4) Then c.Visible = IIf(DirectCast(sender, MaskedTextBox).Text.Length = 0, True, False)
        Next c
    End Sub
    Private Sub tsbNuevo_Click(sender As Object, e As EventArgs) Handles tsbNuevo.Click

        Modo(False)
        lblStatus.Text = "Ingrese la información y presione grabar ó cancelar"
        Operacion = "Nuevo"
        Limpiar(False)

    End Sub

    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click
        Operacion = "Eliminar"

        ' The name shown in the prompt comes from the current row, so the confirmation names the
        ' record that will be deleted.
        If MsgBox("Confirma la eliminación del tipo de incidencia: " & dgvTiposIncidencias.CurrentRow.Cells("litTemNombre").Value & " ?", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, MsgBoxStyle), "Mantenimiento Tipos de incidencias") = MsgBoxResult.Yes Then

            Dim result As Integer = modLMDs.Ejecutar_Afectacion("Delete From TiposIncidencias Where liTemId=" & dgvTiposIncidencias.CurrentRow.Cells("liTemId").Value & "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "", False)

            ' A positive result means rows were removed and the grid is reloaded. 0 means no row
            ' matched that id. -1 is reported as a failure that may come from linked records.
            If result > 0 Then
                MsgBox("El tipo de incidencia fué eliminado con éxito.", MsgBoxStyle.Information, "Mantenimiento Tipos de Incidencia")
                CargarDatos()
            ElseIf result = 0 Then
                MsgBox("El registro a eliminar ya no se encuentra en la base de datos.", MsgBoxStyle.Exclamation, "Mantenimiento Tipos de Incidencia")
            ElseIf result = -1 Then
                MsgBox("Error de operación:" & vbCr & "El sistema no pudo eliminar el registro." & vbCr & "Posibles causas: el registro ya tiene movimientos vinculados.", MsgBoxStyle.Critical, "Mantenimiento Tipos de Incidencia")
            End If

        End If
    End Sub

    Private Sub tsbModificar_Click(sender As Object, e As EventArgs) Handles tsbModificar.Click
        Modo(False)
        lblStatus.Text = "Verifique o modifique el registro y presione grabar ó cancelar"
        Operacion = "Modificar"
        Limpiar(False)
    End Sub

    Private Sub tsbgrabar_Click(sender As Object, e As EventArgs) Handles tsbgrabar.Click
        ' Validation runs first, and nothing is written if it reports any problem.
        If val_Datos() Then
            If grabar() Then
                MsgBox("La información fué grabada con éxito.", _
                       MsgBoxStyle.Information, "Mantenimiento Tipos de Incidencias")
                CargarDatos()
                ' After the reload, this clears Operacion and locks the boxes again.
                CancelarOperacion()
            Else
                MsgBox("No se grabó la información debido a un error en la operación." & vbCr & "Verifique la información y vuelva a intentarlo", MsgBoxStyle.Exclamation, "Mantenimiento Tipos de Incidencias")
            End If
        End If
    End Sub
    Private Sub CancelarOperacion() Handles tsbCancelar.Click
        ' Operacion is emptied before Limpiar runs, so cancelling never clears the boxes.
        Operacion = String.Empty
        Modo(True)
        Limpiar(True)
        dgvTiposIncidencias.Select()
    End Sub
    ''' <summary>
    ''' The reverse of TipoIncidencia(pTipo): it reads the combo text and returns the code to store.
    ''' Any text outside the three labels yields an empty string.
    ''' </summary>
    Private Function TipoIncidencia() As String
        TipoIncidencia = String.Empty
        Select Case cmbTipos.Text.Trim
            Case "Tiempo dentro de la Jornada" : TipoIncidencia = "t"
            Case "Permisos" : TipoIncidencia = "P"
            Case "Efectividad" : TipoIncidencia = "E"
        End Select
    End Function
    Private Function grabar() As Boolean
        grabar = False
        Dim query As String = String.Empty
        If Operacion = "Nuevo" Then
            query &= "Insert into TiposIncidencias (liTemIdEmpresa, litemMnemonico, litemAlias, litemNombre, litemTipo)"
            ' Single quotes are doubled so a value such as O'Neil stays inside its SQL literal.
            query &= " Values(" & gl_Ad.IdEmpresaRegistradaSeleccionada & ",'" & txtMnemonico.Text.Trim.Replace("'", "''") & "', '" & txtAlias.Text.Trim.Replace("'", "''") & "','" & txtNombre.Text.Trim.Replace("'", "''") & "','" & TipoIncidencia() & "')"
        ElseIf Operacion = "Modificar" Then

            query &= "Update TiposIncidencias set litemMnemonico= '" & txtMnemonico.Text.Trim.Replace("'", "''") & "', litemAlias = '" & txtAlias.Text.Trim.Replace("'", "''") & "', liTemTipo ='" & TipoIncidencia() & "'"
            ' The row id comes from the grid's current row, and the last-update column is set by
            ' the server's getdate().
            query += ", litemNombre = '" & txtNombre.Text.Trim.Replace("'", "''") & "', litemFechaUltimaActualizacion=getdate() where liTemId=" & dgvTiposIncidencias.CurrentRow.Cells("liTemId").Value & ""
        End If

        ' Success means at least one affected row; any other result leaves grabar False.
        If Ejecutar_Afectacion(query, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "", False) > 0 Then
            grabar = True
        End If
    End Function

    Private Function val_Datos() As Boolean
        val_Datos = False

        Dim msg As String = String.Empty
        ' Each problem appends a fragment to msg, and the fragments are joined into one message at
        ' the end.
        If txtMnemonico.Text.Trim.Length = 0 Then msg &= "Mnemónico, "
        If txtAlias.Text.Trim.Length = 0 Then msg &= "Alias, "
        If txtNombre.Text.Trim.Length = 0 Then msg &= "Nombre, "

        For Each fila As DataGridViewRow In dgvTiposIncidencias.Rows
            ' During Modificar, the row being edited is excluded, so keeping its own mnemonic is
            ' not a duplicate. During Nuevo, the IIf yields True, so a match against any row
            ' counts.
            If fila.Cells("litTemMnemonico").Value.ToString.Trim = txtMnemonico.Text.Trim And IIf(Operacion = "Modificar", fila.Index <> dgvTiposIncidencias.CurrentRow.Index, True) Then
                msg &= "Mnemónico del tipo de incidencia repetido, "
            End If
            If fila.Cells("litTemAlias").Value.ToString.Trim = txtAlias.Text.Trim And IIf(Operacion = "Modificar", fila.Index <> dgvTiposIncidencias.CurrentRow.Index, True) Then
                msg &= "Alias del tipo de incidencia repetido, "
            End If
            If fila.Cells("litTemAlias").Value.ToString.Trim = txtAlias.Text.Trim And IIf(Operacion = "Modificar", fila.Index <> dgvTiposIncidencias.CurrentRow.Index, True) Then
                msg &= "Ya existe una incidencia con ese nombre, "
            End If
            If fila.Cells("litTemNombre").Value.ToString.Trim = txtNombre.Text.Trim And IIf(Operacion = "Modificar", fila.Index <> dgvTiposIncidencias.CurrentRow.Index, True) Then
                msg &= "Ya existe una incidencia con ese nombre, "
            End If
        Next
        ' Choosing "Efectividad" always adds a message, so records of that type can never pass
        ' validation.
        If cmbTipos.Text.Trim = "Efectividad" Then msg &= "No se permite la creación de estas incidencias sino anexa."
        If msg.Length = 0 Then
            val_Datos = True
        Else
            msg = "Los siguientes datos son obligatorios o incorrectos: " & msg
            MsgBox(msg, MsgBoxStyle.Exclamation, "Mantenimiento Tipos de Incidencias")
        End If
    End Function
    Private Sub dgvTiposIncidencias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTiposIncidencias.KeyDown
        ' Alt+Shift with the grid focused shows Nuevo, Eliminar and the mnemonic controls, even
        ' where Modo hid them.
        If e.Alt And e.Shift Then
            tsbNuevo.Visible = True : tsbEliminar.Visible = True
            txtMnemonico.Visible = True : txtMnemonico.ReadOnly = False : txtMnemonico.Enabled = True
            lblMnemonico.Visible = True
        End If
    End Sub


    Private Sub tsbAumentar_Click(sender As Object, e As EventArgs) Handles tsbAumentar.Click
        Dim CreatedTypeId As String = String.Empty
        Try
            ' The async call runs inside Task.Run and is waited on from the UI thread, which stays
            ' blocked until it finishes. Because the Await has no UI context to return to, the
            ' Wait does not deadlock. A failure surfaces from Wait as an AggregateException, which
            ' the Catch handles.
            Task.Run(Async Function()
                         CreatedTypeId = Await FunNorrivo_TiposIncidencias.CrearTiposIncidenciaAsync(iniMANTExt.tokenAut, iniMANTExt.InstanceID, iniMANTExt.Base_address, iniMANTExt.Primary_key, CStr(gl_Ad.IdEmpresaRegistradaSeleccionada))
                     End Function).Wait()
            MsgBox("Se actualizaron los Tipos de Incidencia ", MsgBoxStyle.Information, "Mantenimiento Tipos de Incidencias")
            ' The grid is reloaded so that types created remotely appear.
            CargarDatos()
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "")
        End Try
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim c As New RutasTempoAyuda
        ' Help is opened through RutasTempoAyuda, and both branches of the flag check pass empty
        ' arguments.
        If gl_Ad.PerteneceANorrivo = 1 Then
            c.ruta_tempoayuda("", "")
        Else
            c.ruta_tempoayuda("", "")
        End If
    End Sub
End Class
End Namespace
