' Shows the active dining-hall schedules from TblHorarioComedor in a grid, lets the user narrow
' them by description, and hands the chosen schedule back to the caller. A single click or the
' Enter key copies the current row into the public string fields. The Grabar button or a double
' click copies every selected row into the Seleccionados table. The form caption acts as a flag:
' setting it to "Grabar_Realizado" before closing makes FormClosing report OK, and any other
' caption reports Cancel and clears the fields.
Namespace TalviVan
Public Class FrmGrabarComedor
    ''' <summary>
    ''' Holds the initial query result; the grid is bound to its first table.
    ''' </summary>
    Private ds As DataSet

    Public Descripcion As String
    Public HoraInicial As String
    Public HoraFinal As String
    Public IdHorarioComedor As String
    Public Seleccionados As DataTable

    Public Sub IniciarForma()
        Dim sql As String = String.Empty

        sql = sql + modLMDs.SELECT_Extraccion("TblComedor", "TblHorarioComedor.*", "TblHorarioComedor", ini_Ad.NombreDelSistemaChecador)
        ' Only schedules whose Estatus is '1' are listed when the form opens.
        sql = sql + " WHERE TblHorarioComedor.Estatus='1' "
        ds = modLMDs.Obtener_dsDeSQL(sql, gc_NombreBaseTempoMantenimiento, gc_TempoMantenimiento, gc_TempoMantenimiento, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        'configuracion Grilla
        dgvBuscarHorarios.DataSource = ds.Tables(0)
        ' Grid layout is applied after binding, so it runs against the columns the new DataSource
        ' produced.
        modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvBuscarHorarios, "FrmGrabarComedor")
        dgvBuscarHorarios.Refresh()
        dgvBuscarHorarios.Update()
    End Sub
    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click


        Try

            ' The caption is set before Close so that FormClosing sees it and returns OK.
            Me.Text = "Grabar_Realizado"

            ' Crea el datatable donde se almacenarán los datos seleccionados
            Seleccionados = New DataTable

            ' Creamos la estructura del datatable. Necesitamos un nombre para cada columna
            crearEstructuratabla()


            ' Añade los datos seleccionados al datatable
            For Each rowView As DataGridViewRow In dgvBuscarHorarios.SelectedRows
                ' Grid cells are reordered to match crearEstructuratabla: cell 0 is the id, 2 the
                ' start hour, 3 the end hour and 1 the description.
                Seleccionados.Rows.Add(rowView.Cells(0).Value.ToString(), rowView.Cells(2).Value.ToString(), rowView.Cells(3).Value.ToString(), rowView.Cells(1).Value.ToString())
            Next
            TxtBuscarH.Clear()

            ' Close raises FormClosing, which reads the caption set above.
            Me.Close()

        Catch ex As Exception

        End Try


    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
        ' Cancel is set again explicitly and the fields are cleared, whatever FormClosing decided.
        Me.Text = "Cancelar_Realizado"
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        LimpiarCampos()
    End Sub

    Private Sub FrmGrabarComedor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Only the "Grabar_Realizado" caption yields OK; every other close path clears the
            ' public fields.
            If Me.Text = "Grabar_Realizado" Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                LimpiarCampos()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmGrabarComedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IniciarForma()
        ' Search text is forced to upper case before it feeds the LIKE filter.
        TxtBuscarH.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub TxtBuscarH_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarH.TextChanged
        Try

            ' Filtro runs twice, once to count and once to bind; when nothing matches, the grid
            ' keeps its previous rows instead of going empty.
            If Filtro(TxtBuscarH.Text).Tables(0).Rows.Count > 0 Then

                dgvBuscarHorarios.DataSource = Filtro(TxtBuscarH.Text).Tables(0)
                'configuracion Grilla
                modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvBuscarHorarios, "FrmGrabarComedor")
                dgvBuscarHorarios.Refresh()
                dgvBuscarHorarios.Update()

            End If

        Catch ex As Exception
        End Try
    End Sub
    Public Function Filtro(ByVal busqueda As String) As DataSet

        Dim ds As New DataSet
        ' Unlike the opening query, this one filters by company rather than Estatus. Quotes are
        ' doubled, so O'BRIEN becomes O''BRIEN and stays inside the literal. An empty search gives
        ' LIKE '%%', which matches every description for the company.
        Dim Sql As String = "SELECT * FROM TblHorarioComedor  WHERE TblHorarioComedor.FK_IdEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " AND (TblHorarioComedor.Descripcion LIKE '%" + Replace(busqueda, "'", "''") + "%') ORDER BY Descripcion ASC"
        ds = modLMDs.Obtener_dsDeSQL(Sql, gc_NombreBaseTempoMantenimiento, gc_TempoMantenimiento, gc_TempoMantenimiento, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        Return ds

    End Function


    Private Sub dgvBuscarHorarios_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvBuscarHorarios.CellClick
        Try
            ' Convert.ToString turns a DBNull or Nothing cell into an empty string instead of
            ' throwing.
            Descripcion = Convert.ToString(dgvBuscarHorarios.CurrentRow.Cells(1).Value)
            HoraInicial = Convert.ToString(dgvBuscarHorarios.CurrentRow.Cells(2).Value)
            HoraFinal = Convert.ToString(dgvBuscarHorarios.CurrentRow.Cells(3).Value)
            IdHorarioComedor = Convert.ToString(dgvBuscarHorarios.CurrentRow.Cells(0).Value)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvBuscarHorarios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvBuscarHorarios.CellDoubleClick

        Try
            Me.Text = "Grabar_Realizado"

            ' Crea el datatable donde se almacenarán los datos seleccionados
            Seleccionados = New DataTable

            ' Creamos la estructura del datatable. Necesitamos un nombre para cada columna

            crearEstructuratabla()


            ' Añade los datos seleccionados al datatable
            For Each rowView As DataGridViewRow In dgvBuscarHorarios.SelectedRows
                ' Same copy as the Grabar button, producing the same column order.
                Seleccionados.Rows.Add(rowView.Cells(0).Value.ToString(), rowView.Cells(2).Value.ToString(), rowView.Cells(3).Value.ToString(), rowView.Cells(1).Value.ToString())
            Next
            TxtBuscarH.Clear()

            Me.Close()


        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvBuscarHorarios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvBuscarHorarios.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ' Marking the key handled keeps the grid from also processing Enter. This path fills
            ' the fields but leaves Seleccionados untouched.
            e.Handled = True
            Descripcion = Convert.ToString(dgvBuscarHorarios.CurrentRow.Cells(1).Value)
            HoraInicial = Convert.ToString(dgvBuscarHorarios.CurrentRow.Cells(2).Value)
            HoraFinal = Convert.ToString(dgvBuscarHorarios.CurrentRow.Cells(3).Value)
            IdHorarioComedor = Convert.ToString(dgvBuscarHorarios.CurrentRow.Cells(0).Value)
            Me.Text = "Grabar_Realizado"
            TxtBuscarH.Clear()
            Me.Close()

        End If
    End Sub
    Public Sub LimpiarCampos()
        Descripcion = String.Empty
        HoraInicial = String.Empty
        HoraFinal = String.Empty
        IdHorarioComedor = String.Empty

        ' Clearing the box raises TextChanged when it held text, which reruns Filtro with an empty
        ' search.
        TxtBuscarH.Clear()
    End Sub

    Private Sub TabPage1_Enter(sender As Object, e As EventArgs)
        modFunciones.ColorearGRILLA(dgvBuscarHorarios, System.Drawing.Color.White, System.Drawing.Color.Lavender)
    End Sub

    ''' <summary>
    ''' Column order must match the Rows.Add argument order. This must be called on a fresh table,
    ''' because adding an existing column name throws.
    ''' </summary>
    Public Sub crearEstructuratabla()
        Seleccionados.Columns.Add("IdHorarioComedor", Type.GetType("System.String"))
        Seleccionados.Columns.Add("HoraInicial", Type.GetType("System.String"))
        Seleccionados.Columns.Add("HoraFinal", Type.GetType("System.String"))
        Seleccionados.Columns.Add("Descripcion", Type.GetType("System.String"))

    End Sub
End Class
End Namespace
