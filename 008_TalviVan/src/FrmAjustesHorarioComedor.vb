Namespace TalviVan
''' <summary>
''' Settings of one canteen schedule of FrmComedor: whether each consumption record of the
''' schedule makes its own incidence (the Incidencia_Por_Registro column of HORARIO_COMEDOR, the
''' hidden column 6 of the schedule grid).
''' </summary>
Public Class FrmAjustesHorarioComedor

    ''' <summary>
    ''' Stays -1 until IniciarForma sets it, so IniciarForma must run before the form is shown: both
    ''' Load and the save read this id.
    ''' </summary>
    Private _idHorarioComedor As Integer = -1

    ''' <summary>
    ''' pIncidenciaPorRegistro is the schedule's current setting and pIdHorarioComedor its
    ''' Id_Horario_Comedor.
    ''' </summary>
    Public Sub IniciarForma(ByVal pIncidenciaPorRegistro As Boolean, ByVal pIdHorarioComedor As Integer)
        _idHorarioComedor = pIdHorarioComedor
        chkIncidenciaPorRegistro.Checked = pIncidenciaPorRegistro
    End Sub

    ''' <summary>
    ''' Builds the heading from the schedule's row. For example, "Comida" from 13:00 to 14:00 shows
    ''' as "Comida  (13:00 - 14:00)". With no matching row, lblHorario keeps its designer text.
    ''' </summary>
    Private Sub FrmAjustesHorarioComedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lParametros As New List(Of SqlClient.SqlParameter) From {
            New SqlClient.SqlParameter("@IdHorarioComedor", _idHorarioComedor)}
        Dim dsHorario As DataSet = EjecutaConsulta("SELECT Descripcion, HoraInicial, HoraFinal FROM HORARIO_COMEDOR WHERE Id_Horario_Comedor = @IdHorarioComedor",
                                                   lParametros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        If dsHorario.Tables.Count > 0 AndAlso dsHorario.Tables(0).Rows.Count > 0 Then
            Dim drHorario As DataRow = dsHorario.Tables(0).Rows(0)
            lblHorario.Text = drHorario("Descripcion").ToString.Trim
            ' The time range is added only when both values read as dates, so a null or non-date
            ' value never reaches CDate.
            If IsDate(drHorario("HoraInicial")) AndAlso IsDate(drHorario("HoraFinal")) Then
                lblHorario.Text &= "  (" & Format(CDate(drHorario("HoraInicial")), "HH:mm") & " - " & Format(CDate(drHorario("HoraFinal")), "HH:mm") & ")"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The company condition limits the update to schedules of the selected company. The count of
    ''' changed rows picks the message shown.
    ''' </summary>
    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        Dim iAfectados As Integer = 0
        Try
            Using cnn As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
                Using cmd As New SqlClient.SqlCommand("UPDATE HORARIO_COMEDOR SET Incidencia_Por_Registro = @IncidenciaPorRegistro WHERE Id_Horario_Comedor = @IdHorarioComedor AND ID_EMPRESA = @IdEmpresa", cnn)
                    ' The checkbox is stored as 1 or 0.
                    cmd.Parameters.AddWithValue("@IncidenciaPorRegistro", If(chkIncidenciaPorRegistro.Checked, 1, 0))
                    cmd.Parameters.AddWithValue("@IdHorarioComedor", _idHorarioComedor)
                    cmd.Parameters.AddWithValue("@IdEmpresa", gl_Ad.IdEmpresaRegistradaSeleccionada)
                    cnn.Open()
                    iAfectados = cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' On failure the error is reported and the form stays open with nothing saved, so no
            ' success or not-found message follows.
            LanzarFormaDeExcepciones(ex, "FrmAjustesHorarioComedor: Procedimiento 'Grabar'")
            Exit Sub
        End Try

        ' Zero rows means no schedule with this id belongs to the selected company. The form then
        ' stays open so the user can leave with Salir.
        If iAfectados > 0 Then
            MsgBox("Ajustes del horario guardados.", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        Else
            MsgBox("No se encontró el horario de comedor en la empresa seleccionada.", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
