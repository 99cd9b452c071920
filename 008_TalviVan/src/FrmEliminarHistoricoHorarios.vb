' Shows how many historical hour records exist, either for the selected dates or in total, and
' deletes them after the user confirms. IniciarForma loads dsValores through RefrescaDataSet, and
' ProyectarCantidades then reads counts from it into labels, choosing the tables according to
' rbUna or rbTodas. tsbEliminar_Click checks the count, offers a backup, and asks for confirmation
' before calling EliminarHorariosHistoricos, which runs a stored procedure and reports how many
' rows it removed. A successful delete reloads the dataset so the labels show the new counts.
Namespace TalviVan
Public Class FrmEliminarHistoricoHorarios
    ''' <summary>
    ''' Result sets from the count query; ProyectarCantidades expects at least fourteen tables, each
    ''' with a row in position 0.
    ''' </summary>
    Dim dsValores As DataSet
    ''' <summary>
    ''' Must run before the user changes a radio button, because ProyectarCantidades reads dsValores
    ''' and neither Load handler fills it.
    ''' </summary>
    Public Sub IniciarForma()
        Me.Cursor = Cursors.WaitCursor
        RefrescaDataSet()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmEliminarHistoricoHorarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The two +27 terms add 54 before halving, so the form sits 27 pixels below true centre;
        ' with a 1000 working height and a 600 form, Top is (1000+27-600+27)/2 = 227 rather than
        ' 200.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Both Load handlers run for the same event; emptying AccessibleDescription turns on the
    ''' recalculation in the two CheckedChanged handlers.
    ''' </summary>
    Private Sub BusquedaEvento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tsbSalir.Visible = False
        rbUna.AccessibleDescription = String.Empty
        rbTodas.AccessibleDescription = String.Empty

    End Sub

    Sub RefrescaDataSet()
        dsValores = Nothing
        Dim strSQL As String = String.Empty

        Me.Cursor = Cursors.WaitCursor

        ' strSQL starts empty, so this += acts as a plain assignment.
        strSQL += modLMDs.SELECT_Extraccion("SCG_HorasTrabajadas", "0", "2", ini_Ad.NombreDelSistemaChecador)

        dsValores = modLMDs.Obtener_dsDeSQL(strSQL, "0", "2", "SCG_HorasTrabajadas", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        Me.Cursor = Cursors.Default
        ' Refills the labels for whichever scope is checked now, so the counts match the new data.
        ProyectarCantidades()
    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Dim Mensaje As String = String.Empty
        If rbUna.Checked Then
            ' Only the HT_Horas count in lbl_HH decides whether there is anything to delete; CInt
            ' reads the formatted text back, so "1,234" becomes 1234.
            If CInt(lbl_HH.Text) = 0 Then
                MsgBox("No hay registros que eliminar, consulte el intervalo de fechas a eliminar, verifique e inténtelo de nuevo.", MsgBoxStyle.Information, "Requerimientos de eliminación")
                Exit Sub
            End If
            Mensaje = "¿Está seguro de eliminar los horarios en el intervalo de fechas consultadas?"
        ElseIf rbTodas.Checked Then
            If CInt(lbl_HH.Text) = 0 Then
                MsgBox("No hay registros que eliminar, consulte el intervalo de fechas a eliminar, verifique e inténtelo de nuevo.", MsgBoxStyle.Information, "Requerimientos de eliminación")
                Exit Sub
            End If
            Mensaje = "¿Está seguro de eliminar la totalidad de los horarios?"
        End If
        ' The backup is only offered; answering No still leads on to the deletion prompt.
        If MsgBox("En aras de la integridad de datos, favor de tomar un respaldo de datos de la instancia de trabajo." & vbCr & _
                  "Está a punto de ejecutar una acción de borrado de registros, se sugiere que presente este evento cuando" & vbCr & _
                  "los responsables de la operación del sistema se encuentren disponibles, ya que será necesario  volver" & vbCr & _
                  "a capturar algunos de los registros borrados." & vbCr & "¿Desea hacer una copia de seguridad de la base de datos?", _
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Requerimiento de seguridad") = MsgBoxResult.Yes Then
            EjecutaRespaldarRestaurar(Me, "Respaldar")
        End If

        ' DefaultButton2 makes No the default, so pressing Enter cancels; the dataset is reloaded
        ' only when the delete reports success.
        If MsgBox(Mensaje & vbCr & "La siguiente acción NO podrá ser revertida, asegúrese de estar solo, que todos los sistemas están cerrados, que su POS no está operando, ya que necesita sacarlos del sistema y si el sistema se aguanta es posible que tenga que modificar componentes del mismo poniendo en riesgo la integridad de datos.", _
               MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Requerimiento") = MsgBoxResult.Yes Then
            If EliminarHorariosHistoricos() Then
                RefrescaDataSet()
            End If
        Else
            MsgBox("Ha decidido no eliminar los horarios, evento cancelado", MsgBoxStyle.Information, "Cancelar eliminar")
        End If
    End Sub

    Function EliminarHorariosHistoricos() As Boolean
        EliminarHorariosHistoricos = False
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim EjecutadoConExito As String = String.Empty
            If rbUna.Checked Then
                ' The per-date option appends the selected company id to the procedure call, while
                ' the delete-all call takes no argument.
                EjecutadoConExito = modLMDs.Ejecutar_AfectacionDevuelveString("HorasTrabajadas_EliminarHistoricos_Por_Empresa_Desde_Hasta " & gl_Ad.IdEmpresaRegistradaSeleccionada, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "HT_Eliminar")
            ElseIf rbTodas.Checked Then
                EjecutadoConExito = modLMDs.Ejecutar_AfectacionDevuelveString("HorasTrabajadas_EliminarTodosLosRegistrosHistoricos", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "HT_Eliminar_Todo")
            End If

            Me.Cursor = Cursors.Default
            ' An empty reply means nothing was deleted, -999 signals a failure, and any other
            ' value is the number of deleted rows, e.g. "1500" is shown as 1,500.
            If Len(EjecutadoConExito) > 0 Then
                If CInt(EjecutadoConExito) = -999 Then
                    MsgBox("Error crítico al ejecutar la acción solicitada, intente de nuevo más tarde.", MsgBoxStyle.Information, "¡ATENCIÓN!")
                Else
                    MsgBox("El sistema ha logrado eliminar " & Format(CInt(EjecutadoConExito.ToString.Trim), "###,###,###") & " horarios históricos.", MsgBoxStyle.Information, "Aviso general")
                    EliminarHorariosHistoricos = True
                End If
            Else
                MsgBox("No hay horarios que eliminar en el periodo de fechas solicitado, verifique e inténtelo de nuevo.", MsgBoxStyle.Information, "Requerimientos de eliminación")
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LanzarFormaDeExcepciones(ex, "Eliminar horarios")
        End Try
        ' This runs after both the normal path and the Catch path, so the cursor is always
        ' restored.
        Me.Cursor = Cursors.Default
    End Function

    Private Sub rbUna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUna.CheckedChanged
        ' Switching options fires both handlers, one for the button being cleared and one for the
        ' button being checked, so the counts are projected twice with the same result.
        If Len(rbUna.AccessibleDescription) = 0 Then
            ProyectarCantidades()
        End If
    End Sub

    Private Sub rbTodas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTodas.CheckedChanged
        If Len(rbTodas.AccessibleDescription) = 0 Then
            ProyectarCantidades()
        End If
    End Sub

    Sub ProyectarCantidades()
        ' Tables 0–6 hold the counts for the selected dates and tables 7–13 hold the totals, in
        ' the same column order. If neither button is checked, the labels keep their values and
        ' only the sum is recalculated.
        If rbUna.Checked Then
            lbl_HH.Text = Format(dsValores.Tables(0).Rows(0).Item("HT_Horas"), "###,###,##0")
            lbl_HD.Text = Format(dsValores.Tables(1).Rows(0).Item("HD_Horas"), "###,###,##0")
            lbl_HA.Text = Format(dsValores.Tables(2).Rows(0).Item("HA_Horas"), "###,###,##0")
            lbl_HE.Text = Format(dsValores.Tables(3).Rows(0).Item("HE_Horas"), "###,###,##0")
            lbl_HT.Text = Format(dsValores.Tables(4).Rows(0).Item("HT_Horas"), "###,###,##0")
            lbl_HP.Text = Format(dsValores.Tables(5).Rows(0).Item("HP_Horas"), "###,###,##0")
            lbl_Rot.Text = Format(dsValores.Tables(6).Rows(0).Item("Rot_Horas"), "###,###,##0")
        ElseIf rbTodas.Checked Then
            lbl_HH.Text = Format(dsValores.Tables(7).Rows(0).Item("HT_Horas"), "###,###,##0")
            lbl_HD.Text = Format(dsValores.Tables(8).Rows(0).Item("HD_Horas"), "###,###,##0")
            lbl_HA.Text = Format(dsValores.Tables(9).Rows(0).Item("HA_Horas"), "###,###,##0")
            lbl_HE.Text = Format(dsValores.Tables(10).Rows(0).Item("HE_Horas"), "###,###,##0")
            lbl_HT.Text = Format(dsValores.Tables(11).Rows(0).Item("HT_Horas"), "###,###,##0")
            lbl_HP.Text = Format(dsValores.Tables(12).Rows(0).Item("HP_Horas"), "###,###,##0")
            lbl_Rot.Text = Format(dsValores.Tables(13).Rows(0).Item("Rot_Horas"), "###,###,##0")
        End If
        ' The sum leaves out lbl_HH; for example, counts of 10, 20, 30, 40, 50 and 60 in HD, HA,
        ' HE, HT, HP and Rot give 210.
        lbl_Suma.Text = Format(CInt(lbl_HD.Text) + CInt(lbl_HA.Text) + CInt(lbl_HE.Text) + CInt(lbl_HT.Text) + CInt(lbl_HP.Text) + CInt(lbl_Rot.Text), "###,###,##0")
    End Sub

    Private Sub tsbAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim AbrirAyuda As New RutasTempoAyuda
        ' Opens the help entry for this form under the "Horario" topic.
        AbrirAyuda.ruta_tempoayuda("frmEliminarHorariosHistoricos", "Horario")
    End Sub

    Private Sub tsbSalir_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        ' Shows an open-door icon while the pointer is over the exit button; MouseLeave puts the
        ' closed-door icon back.
        tsbSalir.Image = My.Resources.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.Resources.door
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

End Class
End Namespace
