' Shows permit records in a grid, filtered by employee, date range and status. Leaving either date
' picker keeps the start no later than the end, then calls LoadPermisos. LoadPermisos builds a
' filter string, runs a stored query, copies selected columns into a form-level table and rebinds
' the grid. The toolbar opens a help topic and a modal entry form.
Namespace TalviVan
Partial Public Class FrmPermisosHoraConsulta
    Inherits System.Windows.Forms.Form

    Private Sub OnAyudaClick(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim RutasTempoAyuda As New RutasTempoAyuda
        RutasTempoAyuda.ruta_tempoayuda(Nothing, "7204")
    End Sub

    Private Sub OnOpenPermisosClick(sender As Object, e As EventArgs) Handles tsbAgregar.Click
        Dim Frm As New FrmPermisos
        ' IniciaForma runs before ShowDialog so the dialog opens already set up; Dispose is needed
        ' because a form shown with ShowDialog is not disposed when it closes.
        Frm.IniciaForma()
        Frm.ShowDialog()
        Frm.Dispose()

    End Sub


    Private Sub dtpFechaInicial_Leave(sender As DateTimePicker, e As EventArgs) Handles dtpFechaInicial.Leave

        ' When the start passes the end, the end is moved to match and the grid is reloaded.
        If dtpFechaInicial.Value > dtpFechaFinal.Value Then

            dtpFechaFinal.Value = dtpFechaInicial.Value
            LoadPermisos()

        Else

            LoadPermisos()

        End If

    End Sub

    Private Sub dtpFechaFinal_Leave(sender As Object, e As EventArgs) Handles dtpFechaFinal.Leave

        ' When the end falls before the start, the start is moved to match and the grid is
        ' reloaded.
        If dtpFechaFinal.Value < dtpFechaInicial.Value Then

            dtpFechaInicial.Value = dtpFechaFinal.Value
            LoadPermisos()

        Else

            LoadPermisos()

        End If

    End Sub

    Private Sub LoadPermisos()

        ' The shared table is cleared first, so each reload replaces the grid's rows instead of
        ' appending to them.
        _permisosTable.Rows.Clear()

        ' The three filter fragments are joined in this order and put in place of the
        ' [FILTRO_CADENA] placeholder in the stored query; only the first result table is read.
        For Each dr_row As DataRow In modLMDs.EjecutaConsulta(
            modLMDs.SeleccionaQuery("PMC_000").Replace("[FILTRO_CADENA]", BuildEmployeeQuery() + BuildDateRangeText() + BuildPermitStatusFilter()),
            Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan).Tables(0).Rows

            ' NewRow takes _permisosTable's schema, so every column copied below must exist in
            ' both that table and the query result.
            Dim dr_nrow As DataRow = _permisosTable.NewRow

            dr_nrow("SolMoti") = dr_row("SolMoti")
            dr_nrow("BrigasNom") = dr_row("BrigasNom")
            dr_nrow("EmpNombre") = dr_row("EmpNombre")
            dr_nrow("EmpApeP") = dr_row("EmpApeP")
            dr_nrow("EmpApeM") = dr_row("EmpApeM")
            dr_nrow("Puesto") = dr_row("Puesto")
            dr_nrow("Status") = dr_row("Status")
            dr_nrow("Autorizo") = dr_row("Autorizo")
            dr_nrow("FchYHrCap") = dr_row("FchYHrCap")
            dr_nrow("FchYHrAut") = dr_row("FchYHrAut")
            dr_nrow("MOTIVO_CANCELACION") = dr_row("MOTIVO_CANCELACION")
            dr_nrow("AclaracionesSoli") = dr_row("AclaracionesSoli")

            _permisosTable.Rows.Add(dr_nrow)

        Next

        dgvPermisos.DataSource = _permisosTable
        dgvPermisos.Columns("FchYHrCap").DefaultCellStyle.Format = "dd/MM/yyyy HH:mm:ss"
        dgvPermisos.Columns("FchYHrAut").DefaultCellStyle.Format = "dd/MM/yyyy HH:mm:ss"
        ' The saved grid layout is applied after binding, so the columns it configures already
        ' exist.
        modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvPermisos, NombreConfiguracionDgv)

    End Sub

End Class
End Namespace
