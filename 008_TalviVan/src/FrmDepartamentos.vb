Imports TalviVan.modVariables
Imports Tempo_API_Contpaq
Imports VariablesDeIniciacion.modVariables
Namespace TalviVan
''' <summary>
''' Lists the selected company's departments in a grid and lets the user add, edit or soft-delete
''' them with SQL strings built in code, plus an external load button. Preparacion_del_Formulario
''' fills dsDatos and binds the grid, then puts the form in consult mode. The Nuevo and Modificar
''' buttons switch to edit mode and set the status field, which grabar_el_departamento later reads
''' to choose INSERT or UPDATE. After a save, delete or external load, the grid is rebuilt from the
''' database. CellEnter copies the current row into the text boxes only after the Load handler has
''' flagged the grid with "I".
''' </summary>
Public Class FrmDepartamentos
    'Objeto dataset que almacena las tablas de SQL
    Dim dsDatos As DataSet = New DataSet
    ''' <summary>
    ''' "True" means a new record, "False" means modify (delete also sets it), and empty means
    ''' consult mode; save and validation branch on these exact strings, so an empty status builds
    ''' no SQL.
    ''' </summary>
    Dim status As String = String.Empty
    'Se llama en la carga del formulario
    Sub New()
        'Aqui carga los componentes
        InitializeComponent()
        'Carga configuraciones visuales
        Preparacion_del_Formulario()
    End Sub
    ''' <summary>
    ''' Pairs a label with its box by comparing names from the fourth character on, so
    ''' lblNumeroDepto and txtNumeroDepto both yield "NumeroDepto" and clicking the label focuses
    ''' the box.
    ''' </summary>
    Private Sub habilita_cajas_texto(sender As Object, e As System.EventArgs) Handles lblNumeroDepto.Click, lblDepartamento.Click
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is MaskedTextBox _
            And Mid(ctrl.Name, 4) = Mid(sender.Name.ToString, 4) Then ctrl.Focus()
        Next
    End Sub
    Private Sub Preparacion_del_Formulario()
        'Prepara el dataset que conectará al Grid
        'Aumentado - 20200215 - Consulta extraida para personas
        Dim consulta As String = String.Empty
        ' The query is filtered by the selected company and rebuilt in full on every call, which
        ' is why saves, deletes and the external load all call this method to refresh.
        consulta = consulta & modLMDs.SELECT_Extraccion("v_Persona_Departamento",
                                                        " where 1=1  AND cve_cia = " & gl_Ad.IdEmpresaRegistradaSeleccionada,
                                                        "cl_Active_B",
                                                       ini_Ad.NombreDelSistemaChecador)
        'Acompaña con el orden
        consulta = consulta & " ORDER BY cl_Departamento_N ASC"

        'Preparación del dataset para consumo del grid
        dsDatos = Obtener_dsDeSQL(consulta,
                                    "cl_Departamento_N",
                                    "cl_Departamento_V",
                                    "cl_Active_B",
                                    ini_Ad.NombreDelSistemaChecador,
                                    ini_Ad.BaseDatosInstanciaTalviVan,
                                    True)
        'Carga del grid
        dgvDepartamentos.DataSource = dsDatos.Tables(0)
        dgvDepartamentos.Refresh()
        'Configuración del grid
        ConfiguraDgv(
                ini_Ad.NombreDelSistemaChecador,
                dgvDepartamentos,
                "v_Persona_Departamento"
                )

        ' The total label takes its count from the grid rows rather than from the dataset table.
        tslTotalDepartamentos.Text = dgvDepartamentos.Rows.Count
        'Modo consulta
        Me.actualiza_los_controles_con_estado_modo_edicion(True)

        If dgvDepartamentos.RowCount > 0 Then
            ' Setting CurrentCell raises CellEnter, which fills the text boxes only once the Load
            ' handler has set the grid's "I" flag.
            dgvDepartamentos.CurrentCell = dgvDepartamentos.Rows(0).Cells("cl_Departamento_V")
        Else
            ' With no rows there is no current row to show, so the boxes are cleared; otherwise
            ' text from a last deleted record would remain.
            txtDepartamento.Text = String.Empty
            txtNumeroDepto.Text = String.Empty

        End If
    End Sub

    ''' <summary>
    ''' Uses the same name pairing as the label click handler, so each label works as a placeholder
    ''' that shows only while its box is empty.
    ''' </summary>
    Private Sub mostrar_etiquetas_por_nombre(sender As Object, e As System.EventArgs) Handles txtNumeroDepto.TextChanged, txtDepartamento.TextChanged
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is Label _
            And Mid(ctrl.Name, 4) = Mid(sender.Name.ToString, 4) Then ctrl.Visible = IIf(sender.Text.ToString.Length = 0, True, False)
        Next
    End Sub
    Private Sub detecta_el_departamento(sender As Object,
                                     e As DataGridViewCellEventArgs) Handles dgvDepartamentos.CellEnter
        ' The "I" flag set in Load keeps the handler from filling boxes before the form is shown,
        ' and the CurrentRow check avoids reading cells when nothing is selected.
        If Me.dgvDepartamentos.AccessibleDescription = "I" _
                And Me.dgvDepartamentos.CurrentRow IsNot Nothing Then

            With Me.dgvDepartamentos.CurrentRow

                Me.txtNumeroDepto.Text = .Cells("cl_Departamento_N").Value.ToString.Trim
                Me.txtDepartamento.Text = .Cells("cl_Departamento_V").Value.ToString.Trim

            End With

        End If


    End Sub
    Private Sub detecta_el_formulario_en_modo_edicion(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.dgvDepartamentos.AccessibleDescription = "I"

        If Me.dgvDepartamentos.Rows.Count > 0 Then
            Me.dgvDepartamentos.Select()
        End If

    End Sub

    ''' <summary>
    ''' True is consult mode: grid shown, edit buttons enabled, save and cancel disabled. False is
    ''' the reverse. Modify and delete stay disabled on an empty grid because both read CurrentRow.
    ''' When PerteneceANorrivo is 1, only tsbAumentar is visible among these buttons, whatever the
    ''' mode.
    ''' </summary>
    Private Sub actualiza_los_controles_con_estado_modo_edicion(pModo As Boolean)

        'Visibilidad del grid
        Me.dgvDepartamentos.Visible = pModo

        Me.lblStatus.Visible = Not pModo
        'Visibilidad de los botones del toolstrip
        Me.tsbNuevo.Enabled = pModo
        If Me.dgvDepartamentos.Rows.Count = 0 Then
            Me.tsbModificar.Enabled = False
            Me.tsbEliminar.Enabled = False
        Else
            Me.tsbModificar.Enabled = pModo
            Me.tsbEliminar.Enabled = pModo

        End If

        Me.tsbgrabar.Enabled = Not pModo
        Me.tsbCancelar.Enabled = Not pModo

        Me.tsbAumentar.Visible = False
        If gl_Ad.PerteneceANorrivo = 1 Then
            Me.tsbAumentar.Visible = True
            Me.tsbModificar.Visible = False
            Me.tsbEliminar.Visible = False
            Me.tsbNuevo.Visible = False
            Me.tsbgrabar.Visible = False
            Me.tsbCancelar.Visible = False
        End If


    End Sub
    ''' <summary>
    ''' Boxes are cleared only in new-record mode, so a new entry starts blank while modify mode
    ''' keeps the values CellEnter loaded from the row.
    ''' </summary>
    Private Sub actualiza_los_controles_con_estado_read_only(pModo As Boolean)

        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is MaskedTextBox Then

                CType(ctrl, MaskedTextBox).ReadOnly = pModo

                If Me.status = "True" Then
                    ctrl.Text = String.Empty
                End If

            End If
        Next
    End Sub

    Private Sub nuevo_click(sender As Object, e As System.EventArgs) Handles tsbNuevo.Click
        Me.actualiza_los_controles_con_estado_modo_edicion(False)

        Me.lblStatus.Text = "EN MODO EDICION/NUEVO"
        Me.status = "True"

        Me.actualiza_los_controles_con_estado_read_only(False)
        Me.txtNumeroDepto.Focus()

    End Sub
    Private Sub eliminar_click(sender As Object, e As System.EventArgs) Handles tsbEliminar.Click

        Me.status = "False"

        ' Style 52 is Exclamation (48) plus YesNo (4); only a Yes answer proceeds.
        If MsgBox("¿Desea eliminar el registro:" & Me.dgvDepartamentos.CurrentRow.Cells("cl_Departamento_V").Value & "?", 52, "Aviso") = (MsgBoxResult.Yes) Then

            ' Soft delete: the row is kept with id_Active_B set to 0, matched by department number
            ' and company. The branches below read a positive count as success, 0 as no change and
            ' -1 as an error.
            Dim nrows As Integer = modLMDs.Ejecutar_Afectacion("UPDATE cat_Departamento SET id_Active_B = 0 WHERE id_Departamento_N = " & Me.dgvDepartamentos.CurrentRow.Cells("cl_Departamento_N").Value & " AND cve_cia = " & gl_Ad.IdEmpresaRegistradaSeleccionada, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "UPDATE", False)

            If nrows > 0 Then
                MsgBox("El Registro ha sido eliminado satisfactoriamente", MsgBoxStyle.Information, "Aviso")
                Preparacion_del_Formulario()

            ElseIf nrows = 0 Then
                MsgBox("El Registro no ha sido eliminado, intente de nuevo", MsgBoxStyle.Exclamation, "Aviso")

            ElseIf nrows = -1 Then
                MsgBox("Ocurrió un inconveniente" & vbNewLine &
            "Contacte a soporte técnico", MsgBoxStyle.Critical, "Aviso")

            End If

        End If


    End Sub

    Private Sub modificar_click(sender As Object, e As System.EventArgs) Handles tsbModificar.Click
        Me.actualiza_los_controles_con_estado_modo_edicion(False)

        Me.lblStatus.Text = "EN MODO EDICION/MODIFICAR"
        Me.status = "False"
        Me.actualiza_los_controles_con_estado_read_only(False)

    End Sub

    Private Sub grabar_click(sender As Object, e As System.EventArgs) Handles tsbgrabar.Click
        ' Order matters: validate first, then save, reload the grid, and only then reset to
        ' consult mode through deshacer_click.
        If validacion_de_controles() Then
            If grabar_el_departamento() Then
                MsgBox("El registro ha sido guardado satisfactoriamente", MsgBoxStyle.Information, "Aviso")
                Preparacion_del_Formulario()
                deshacer_click()
            Else
                MsgBox("El registro No ha sido guardado, intente de nuevo" & vbNewLine &
           "Puede ser que ya exista", MsgBoxStyle.Exclamation, "Aviso")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Also called directly by grabar_click after a successful save; it resets status to empty so a
    ''' later save cannot reuse the previous mode.
    ''' </summary>
    Private Sub deshacer_click() Handles tsbCancelar.Click
        'Estatus settings y modo edición de grid
        Me.status = String.Empty 'modo consulta
        Me.actualiza_los_controles_con_estado_modo_edicion(True)

        Me.actualiza_los_controles_con_estado_read_only(True)

        '20181001 Limpieza de los controles
        Me.txtDepartamento.Text = String.Empty
        Me.txtNumeroDepto.Text = String.Empty

        Me.dgvDepartamentos.Select()
    End Sub

    Private Function grabar_el_departamento() As Boolean
        'Grabara el registro nuevo o editado

        Dim res As Boolean = False
        Dim strConsulta As String = String.Empty
        'Si el es nuevo
        If Me.status = "True" Then 'Insert
            ' The number is inserted as an unquoted numeric literal. The description has its
            ' single quotes doubled, so O'Neil becomes 'O''Neil'. The record starts active, with
            ' creation time from the server's getdate().
            strConsulta = strConsulta & "INSERT INTO cat_Departamento (cve_cia,id_Departamento_N,cl_Departamento_V,id_Active_B,Fch_creacion_D,Fch_actualizacion_D)"
            strConsulta = strConsulta & " VALUES (" & gl_Ad.IdEmpresaRegistradaSeleccionada & "," &
                Me.txtNumeroDepto.Text.Trim & ",'" & Me.txtDepartamento.Text.Trim.Replace("'", "''") & "',1,getdate(),NULL)"

            'si esta en modo de editar
        ElseIf Me.status = "False" Then ' Update
            'Tu idea es buena
            'Solo que tiene mucha concatenación y debe ser cuidadosa de los datos
            strConsulta = strConsulta & "UPDATE cat_Departamento SET id_Departamento_N = " & Me.txtNumeroDepto.Text.Trim
            ' The number itself can change, so the WHERE clause uses the original number from the
            ' grid's current row. Changing 5 to 7 gives SET id_Departamento_N = 7 ... WHERE
            ' id_Departamento_N = 5.
            strConsulta += "," & " cl_Departamento_V = '" & Me.txtDepartamento.Text.Trim.Replace("'", "''") & "'," &
                " Fch_actualizacion_D = getdate()" &
                " WHERE id_Departamento_N = " & Me.dgvDepartamentos.CurrentRow.Cells("cl_Departamento_N").Value &
                " AND cve_cia = " & gl_Ad.IdEmpresaRegistradaSeleccionada

        End If

        'Actualizado - 20180403
        If modLMDs.Ejecutar_Afectacion(strConsulta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "UPDATE", False) > 0 Then
            'aqui si fue exitoso'
            Return True
        End If

        ' res never changes, so a count of 0 or -1 returns False, which grabar_click reports as a
        ' possible duplicate.
        Return res

    End Function

    ''' <summary>
    ''' Collects every problem into one message instead of stopping at the first, and checks
    ''' duplicates only against the rows loaded in the grid, not the database.
    ''' </summary>
    Private Function validacion_de_controles() As Boolean

        'Para controlar variables
        Dim res As Boolean = False
        Dim condiciones As String = String.Empty

        'Lógica de los controles en relación con lo que se necesita en sql o sea que esten en formato de letras/numeros.

        If Me.txtNumeroDepto.Text.Trim.Length = 0 Then
            condiciones += vbNewLine & "Número obligatorio"
        End If
        If Me.txtDepartamento.Text.Trim.Length = 0 Then
            condiciones += vbNewLine & "Descripcioón obligatoria"

        End If

        'Validación de repetidos
        For Each ro As DataGridViewRow In dgvDepartamentos.Rows

            ' In modify mode the row being edited is skipped, so saving a record with its own
            ' unchanged number or name is not a duplicate. In new mode every row counts.
            If ro.Cells("cl_Departamento_N").Value.ToString.Trim = Me.txtNumeroDepto.Text.Trim And IIf(Me.status = "False", Not (ro.Index = Me.dgvDepartamentos.CurrentRow.Index), True) Then condiciones += vbNewLine & "Número Duplicado"
            If ro.Cells("cl_Departamento_V").Value.ToString.Trim = Me.txtDepartamento.Text.Trim And IIf(Me.status = "False", Not (ro.Index = Me.dgvDepartamentos.CurrentRow.Index), True) Then condiciones += vbNewLine & "Descripción Duplicada"

        Next

        If condiciones.Length = 0 Then

            Return True
        Else
            ' Any failure shows one box listing all collected problems and returns res, which is
            ' still False.
            condiciones = "Si desea continuar, revisar los siguientes datos: " & condiciones
            MsgBox(condiciones, MsgBoxStyle.Exclamation, "Aviso")

        End If

        Return res

    End Function

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim ayuda As RutasTempoAyuda = New RutasTempoAyuda()
        If gl_Ad.PerteneceANorrivo = 1 Then
            ayuda.ruta_tempoayuda("", "")
        Else
            ayuda.ruta_tempoayuda("", "")
        End If
    End Sub

    ''' <summary>
    ''' Consumo de contpaq
    ''' Botón con autorización FUN_Norrivo SEP
    ''' 2020-09-6
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub tsbAumentar_Click(sender As Object, e As EventArgs) Handles tsbAumentar.Click
        Dim strBase64 As String = String.Empty

        Try
        ' The async call runs on the thread pool and the UI thread blocks on Wait until it
        ' finishes, which avoids awaiting on the form's synchronization context. Errors arrive
        ' wrapped and are caught by the general Catch below.
        Task.Run(Async Function()
                     strBase64 = Await FunNorrivo_Departamentos.ObtenerDepasInicioAsync(
                                                                                         iniMANTExt.tokenAut,
                                                                                         iniMANTExt.InstanceID,
                                                                                         iniMANTExt.Base_address,
                                                                                         iniMANTExt.Primary_key,
                                                                                         gl_Ad.IdEmpresaRegistradaSeleccionada
                                                                                         )
                 End Function
                 ).Wait()
        Catch ex As Exception
            MsgBox("Ocurrió un inconveniente" & vbNewLine &
                   "Contacte a soporte técnico", MsgBoxStyle.Critical, "Aviso")
            ' Returning here skips the success message and the grid reload when the external call
            ' fails.
            Return
        End Try
        'Si necesito decir que se actualizó
        MsgBox("Cargue exitoso de depas en Persona" & vbNewLine &
               "Por favor, valide en Persona que estén los depas", MsgBoxStyle.Information, "Aviso")

        'Refresco data
        Preparacion_del_Formulario()

    End Sub


End Class
End Namespace
