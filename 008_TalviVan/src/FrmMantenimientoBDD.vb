' Deletes the selected company's data from the attendance database, grouped into categories chosen
' by checkboxes. The delete button builds one batch of DELETE statements from the checked boxes
' and runs it through Ejecutar_Afectacion. On success it clears the boxes. On failure it shows the
' exception message and keeps the selection. Clicking the descriptive labels shows help text for
' each category through a shared message helper.
Namespace TalviVan
Public Class FrmMantenimientoBDD
    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click
        Dim consulta As String = obtConsulta()
        If consulta IsNot String.Empty Then
            Try
                ' All checked categories go together as one semicolon-separated batch, so a single
                ' call deletes every selected group.
                Ejecutar_Afectacion(consulta,
                                    ini_Ad.NombreDelSistemaChecador,
                                    ini_Ad.BaseDatosInstanciaTalviVan,
                                    gl_UsuarioConectado.Username, True)
                MsgBox("Proceso ejectutado con éxito", MsgBoxStyle.Information, gl_NombreDelSistema)
                ' The boxes are cleared only after the call returns without throwing, so a failed
                ' run keeps the selection for another try.
                LimpiarCheckbox()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, gl_NombreDelSistema)
            End Try
        Else
            MsgBox("Seleccione el tipo de incidencia que desea eliminar", MsgBoxStyle.Information, gl_NombreDelSistema)
        End If
    End Sub

    ''' <summary>
    ''' Appends DELETE statements for each checked category in a fixed order: events, schedules,
    ''' incidents, permits, swaps. Every statement is filtered by
    ''' gl_Ad.IdEmpresaRegistradaSeleccionada, so only the currently selected company's rows are
    ''' targeted. Example: checking Permisos and Permutas yields three statements, one for Permisos
    ''' and two for the swap tables.
    ''' </summary>
    Private Function obtConsulta() As String
        Dim cadena As String = String.Empty
        If cbxEventos.Checked Then
            ' Each statement ends with a semicolon so the concatenated statements stay separate
            ' within one batch.
            cadena &= "DELETE FROM Eventos WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
            cadena &= "DELETE FROM EventosFechas WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
            cadena &= "DELETE FROM EventosPorPeriodos WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
        End If

        ' The schedules group spans six tables, including non-working days and the rule for
        ' removing late marks.
        If cbxHorarios.Checked Then
            cadena &= "DELETE FROM Horarios WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
            cadena &= "DELETE FROM HorariosEntradaSalida WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
            cadena &= "DELETE FROM ParametrosDeHorarios WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
            cadena &= "DELETE FROM ReglaParaQuitarRetardos WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
            cadena &= "DELETE FROM DiasInhabiles WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
            cadena &= "DELETE FROM HorariosSeccion WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
        End If

        If cbxIncidencias.Checked Then
            cadena &= "DELETE FROM IncidenciaspAplicar WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
        End If

        If cbxPermisos.Checked Then
            cadena &= "DELETE FROM Permisos WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
        End If

        If cbxPermutas.Checked Then
            cadena &= "DELETE FROM Permutas WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
            cadena &= "DELETE FROM PermutasRegistradas WHERE idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ";"
        End If

        Return cadena
    End Function

    ''' <summary>
    ''' Called after a successful deletion so the next run starts with nothing selected.
    ''' </summary>
    Private Sub LimpiarCheckbox()
        cbxEventos.Checked = False
        cbxHorarios.Checked = False
        cbxIncidencias.Checked = False
        cbxPermisos.Checked = False
        cbxPermutas.Checked = False

    End Sub

    ''' <summary>
    ''' Shared by the label click handlers to show help text, using the system name as the title.
    ''' </summary>
    Private Sub mostrarMensaje(ByVal mensaje As String)
        MsgBox(mensaje, MsgBoxStyle.Information, gl_NombreDelSistema)
    End Sub

    ''' <summary>
    ''' The label handlers only explain categories; they never change the checkbox selection.
    ''' </summary>
    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        Dim mensaje = "El conjunto de permisos definidos por dia en caso de haber sido definido"
        mostrarMensaje(mensaje)
    End Sub

    Private Sub lblHlpMinsAntesHE_Click(sender As Object, e As EventArgs) Handles lblHlpMinsAntesHE.Click
        Dim mensaje = "Horario de comida asignado por el usuario en caso de haberlo definido"
        mostrarMensaje(mensaje)
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Dim mensaje = "Eventos individuales, fechas festivas, puentes, vacaciones, eventos multiempresa, etc. Todo lo que hace referencia a un evento en calendario y no los eventos por periodos"
        mostrarMensaje(mensaje)
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        Dim mensaje = "Retardo, falta, falta justificada, asistencia a cumpleaños u otra incidencia que afecte el horario"
        mostrarMensaje(mensaje)
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        Dim mensaje = "Eventos por periodos de fechas"
        mostrarMensaje(mensaje)
    End Sub

End Class
End Namespace
