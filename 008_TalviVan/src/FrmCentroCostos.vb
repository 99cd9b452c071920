Namespace TalviVan
Public Class FrmCentroCostos
    Private ds As DataSet 'Datset que encapsula los resultados de diferentes consultas
    Protected TipoDeOperacion As String = "" 'Indica el tipo de operacion que se esta realizando, nuevo, modificacion
    ' The catalogue kept in this window: its name in the messages and the grid columns of its
    ' number and name. FrmAreas keeps the areas in the same window with its own.
    Protected Catalogo As String = "Centro de Costos"
    Protected ColNumero As String = "NumeroCentroCostos"
    Protected ColNombre As String = "CentroCostos"

    Private Sub lblCatalogos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNumeroCentroCostos.Click, lblCentroCostos.Click
        Dim ctl As Control
        For Each ctl In Me.Controls
            If TypeOf (ctl) Is MaskedTextBox And Mid(ctl.Name, 4) = Mid(sender.ToString, 4) Then
                ctl.Focus()
            End If
        Next
    End Sub

    '-------------------------------------------------------------------------------
    'Cargando la informacion que se mostrara en el grid
    'y si es que esta tiene elementos insertados
    '-------------------------------------------------------------------------------
    Private Sub CargaCatalogo()
        'Mostrando los registros del grid
        ds = ConsultarCatalogo()
        dgvCentroCostos.DataSource = ds.Tables(0)
        dgvCentroCostos.Refresh() 'Refrescando el dgviewer, asiendo que este muestre los nuevos datos insertados

        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvCentroCostos, Name)

        tslTotalCentroCostos.Text = CStr(dgvCentroCostos.Rows.Count)

        'Volviendo a los controles su apariencia orginal
        Call HabilitarControles_Catalogos(True)
        If dgvCentroCostos.RowCount > 0 Then
            dgvCentroCostos.CurrentCell = dgvCentroCostos.Rows(0).Cells(ColNombre)
        Else 'Limpiar las cajas de texto
            txtCentroCostos.Text = String.Empty
            txtNumeroCentroCostos.Text = String.Empty
        End If
    End Sub

    Protected Overridable Function ConsultarCatalogo() As DataSet
        Dim strCentroCostos As String = String.Empty

        strCentroCostos &= modLMDs.SELECT_Extraccion(tabla_o_vista:="CATALOGO_CENTRO_COSTOS", campos:="NumeroCentroCostos, Nombre AS CentroCostos", filtro:=" WHERE IdEmpresa =" & gl_Ad.IdEmpresaRegistradaSeleccionada & " ", nombresDeSistema:=ini_Ad.NombreDelSistemaChecador)
        strCentroCostos &= " ORDER BY Nombre ASC"

        Return modLMDs.Obtener_dsDeSQL(strCentroCostos, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
    End Function

    Private Sub txtCatalogos_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                     Handles txtNumeroCentroCostos.TextChanged, txtCentroCostos.TextChanged
        Dim ctl As Control
        For Each ctl In Me.Controls
            If TypeOf (ctl) Is Label And Mid(ctl.Name, 4) = Mid(sender.ToString, 4) Then
                ctl.Visible = IIf(sender.ToString.Length = 0, True, False)
            End If
        Next
    End Sub

    Private Sub dgvCentroCostos_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles dgvCentroCostos.CellEnter
        If dgvCentroCostos.AccessibleDescription = "Ready" And dgvCentroCostos.CurrentRow Is Nothing = False Then
            With dgvCentroCostos.CurrentRow
                txtNumeroCentroCostos.Text = .Cells(ColNumero).Value.ToString.Trim
                txtCentroCostos.Text = .Cells(ColNombre).Value.ToString.Trim
            End With
        End If
    End Sub

    Private Sub FrmCentroCostos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CargaCatalogo()
        dgvCentroCostos.AccessibleDescription = "Ready"
        If dgvCentroCostos.Rows.Count > 0 Then
            dgvCentroCostos.Select()
        End If
    End Sub

    '-------------------------------------------------------------------------------
    'Controla si los botones estaran habilitados o deshabilitados
    'Modo = True -> Modo de Botones inicio de sistema
    '-------------------------------------------------------------------------------
    Private Sub HabilitarControles_Catalogos(ByVal pModo As Boolean)
        dgvCentroCostos.Visible = pModo
        lblStatus.Visible = Not pModo

        tsbNuevo.Enabled = pModo

        If dgvCentroCostos.Rows.Count = 0 Then
            tsbModificar.Enabled = False
            tsbEliminar.Enabled = False
        Else
            tsbModificar.Enabled = pModo
            tsbEliminar.Enabled = pModo
        End If

        tsbgrabar.Enabled = Not pModo
        tsbCancelar.Enabled = Not pModo
    End Sub

    '-------------------------------------------------------------------------------
    'Modo True: Activamos los campos para poder escribir en ellos
    '-------------------------------------------------------------------------------
    Private Sub txt_ReadOnly_Txt_Catalogos(ByVal pModo As Boolean)
        Dim ctl As Control
        For Each ctl In Me.Controls
            If TypeOf (ctl) Is MaskedTextBox Then
                CType(ctl, MaskedTextBox).ReadOnly = pModo 'Activa la edicion del control
                If TipoDeOperacion = "N" Then
                    ctl.Text = ""
                End If
            End If
        Next
    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        HabilitarControles_Catalogos(False) 'Desactivando los botones del toolstrip
        lblStatus.Text = "Nuevo " & Catalogo

        TipoDeOperacion = "N"
        txt_ReadOnly_Txt_Catalogos(False) 'Teniendo activados los controles para insertar datos

        txtNumeroCentroCostos.Focus()
    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        TipoDeOperacion = "E"
        If MsgBox("¿Realmente desea Eliminar el " & Catalogo & " " & Me.dgvCentroCostos.CurrentRow.Cells(ColNombre).Value & "?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Reconfirmación") = MsgBoxResult.Yes Then
            Dim Resultado As Integer

            Resultado = Eliminar()
            If Resultado > 0 Then 'Donde Resultado es el numero de registros afectados, debe de ser mayor a 0
                MsgBox("Registro Eliminado correctamente", MsgBoxStyle.Information, "Confirmación")
                CargaCatalogo()
            ElseIf Resultado = 0 Then
                MsgBox("El " & Catalogo & " no Existe", MsgBoxStyle.Exclamation, "Verificación")
            ElseIf Resultado = -1 Then 'Sucedio una Excepción
                MsgBox("No se ha podido Eliminar el Registro.  Posiblemente este siendo utilizado en el sistema, verifique por su seguridad.", MsgBoxStyle.Critical, "Alerta")
            End If
        End If
    End Sub

    Protected Overridable Function Eliminar() As Integer
        Return Ejecutar_Afectacion("DELETE FROM CATALOGO_CENTRO_COSTOS WHERE NumeroCentroCostos = " & Me.dgvCentroCostos.CurrentRow.Cells("NumeroCentroCostos").Value & " AND IdEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " ",
                                   ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "", False)
    End Function

    Private Sub tsbModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbModificar.Click
        HabilitarControles_Catalogos(False) 'Desactivando los botones del toolstrip
        lblStatus.Text = "Modificando Registro"
        TipoDeOperacion = "M"
        txt_ReadOnly_Txt_Catalogos(False) 'Teniendo activados los controles para poder insertar datos
    End Sub

    Private Sub tsbgrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbgrabar.Click
        If Validar() Then
            If Grabar() Then
                MsgBox("Registro Guardado correctamente", MsgBoxStyle.Information, "Confirmación")
                Call CargaCatalogo()
                Call Cancelar()
            Else
                MsgBox("La Operación no podrá ser completada.  Posiblemente algún dato de los registros condice con el utilizado por este Sistema, verifique por su seguridad.", MsgBoxStyle.Exclamation, "Alerta")
            End If
        End If
    End Sub

    Private Sub Cancelar() Handles tsbCancelar.Click
        TipoDeOperacion = String.Empty 'Reiniciando el tipo de operacion

        Call HabilitarControles_Catalogos(True) 'Mostrando los botones del toolstrip
        Call txt_ReadOnly_Txt_Catalogos(True) 'Desabilitando la escritura de texto

        'Limpiando las cajas de texto
        txtCentroCostos.Text = "    "
        txtNumeroCentroCostos.Text = "    "

        dgvCentroCostos.Select()
    End Sub

    '-------------------------------------------------------------------------------
    'Grabando informacion a la tabla catalogo_centro_costos
    '-------------------------------------------------------------------------------
    Protected Overridable Function Grabar() As Boolean
        Dim Resultado As Boolean = False
        Dim miSQL As String = String.Empty

        If TipoDeOperacion = "N" Then
            miSQL &= "INSERT INTO CATALOGO_CENTRO_COSTOS(IdEmpresa, NumeroCentroCostos, Nombre) "
            miSQL &= "VALUES(" & gl_Ad.IdEmpresaRegistradaSeleccionada & ", " & txtNumeroCentroCostos.Text.Trim & ", '" & txtCentroCostos.Text.Trim.Replace("'", "''") & "') "
        ElseIf TipoDeOperacion = "M" Then
            miSQL &= "UPDATE CATALOGO_CENTRO_COSTOS SET NumeroCentroCostos= " & txtNumeroCentroCostos.Text.Trim
            miSQL += ", Nombre= '" & txtCentroCostos.Text.Trim.Replace("'", "''") & "' WHERE NumeroCentroCostos = " & dgvCentroCostos.CurrentRow.Cells("NumeroCentroCostos").Value & " AND IdEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " "
        End If
        If Ejecutar_Afectacion(miSQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "", False) > 0 Then
            Resultado = True
        End If
        Return Resultado
    End Function

    Private Function Validar() As Boolean
        Dim Resultado As Boolean
        Dim Mensaje As String = String.Empty
        'Validando que la descripcion no venga vacia
        If txtNumeroCentroCostos.Text.Trim.Length = 0 Then Mensaje &= "-Indique el Número de " & Catalogo & vbNewLine
        If txtCentroCostos.Text.Trim.Length = 0 Then Mensaje &= "-Indique el " & Catalogo & vbNewLine

        'Validando que el nombre del centro de costos y numero no este ya dado de alta
        'Si el tipo de operacion es Nuevo o Modificacion, entonces validar de una forma, sino de otra
        For Each regDgv As DataGridViewRow In dgvCentroCostos.Rows
            If regDgv.Cells(ColNumero).Value.ToString.Trim = txtNumeroCentroCostos.Text.Trim And IIf(TipoDeOperacion = "M", regDgv.Index <> dgvCentroCostos.CurrentRow.Index, True) Then
                Mensaje += "-El Número de " & Catalogo & " ya existe en el catálogo" & vbNewLine
            End If
            If regDgv.Cells(ColNombre).Value.ToString.Trim = txtCentroCostos.Text.Trim And IIf(TipoDeOperacion = "M", regDgv.Index <> dgvCentroCostos.CurrentRow.Index, True) Then
                Mensaje += "-El Nombre de " & Catalogo & " ya existe en el catálogo" & vbNewLine
            End If
        Next
        If Mensaje.Length = 0 Then
            Resultado = True
        Else
            Mensaje = "Los siguientes problemas se generaron durante la validación de la información: " & vbNewLine & vbNewLine & Mensaje
            MsgBox(Mensaje, MsgBoxStyle.Exclamation, "Validación de Información")
        End If
        Return Resultado
    End Function

    Private Sub tsbAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim Ayuda As New RutasTempoAyuda
        Ayuda.ruta_tempoayuda("", "")
    End Sub

End Class
End Namespace
