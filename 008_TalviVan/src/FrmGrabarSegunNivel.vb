Namespace TalviVan
Public Class FrmGrabarSegunNivel
    Dim mIdTurnoBusqueda As Integer
    Dim mReiniciarAlActivar As Boolean

    'Este procedimiento apoyará que la forma se pueda utilizar para grabar según nivel
    'y para actualizar la información en base al turno que se seleccione.

    Public Sub IniciarForma(ByVal pDT As DataTable, ByVal pIdTurno As Integer, ByVal pEmpleado As String)

        'Alimento una variable con el número de turno que se buscará
        mIdTurnoBusqueda = pIdTurno
        mReiniciarAlActivar = True

        'Muestro el nombre del empleado de la pantalla de bases de datos.
        Me.lblEmpleado.Text = pEmpleado

        'Alimento el datagrid
        Me.dgvSeleccionarTurnos.DataSource = pDT
        ' pDT must contain the columns "Fecha", "Dia Descanso" and "IdTurno", or these lookups and
        ' the row search fail.
        Me.dgvSeleccionarTurnos.Columns("Fecha").DefaultCellStyle.Format = "dd/MM/yyyy"
        Me.dgvSeleccionarTurnos.Columns("Dia Descanso").DefaultCellStyle.Format = vbLf & "dddd"
    End Sub

    Private Sub FrmGrabarSegunNivel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This is (screen height - form height) / 2 + 28. For example, 1040 and 507 give 294.5,
        ' which CInt rounds to 294.
        Top = CInt(((Screen.PrimaryScreen.WorkingArea.Height + 28) - Height + 28) / 2)
        Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2)
    End Sub

    ''' <summary>
    ''' Activated fires each time the dialog regains focus, but the title, the "current employee"
    ''' choice and the current shift are reset only on the first one after IniciarForma, so coming
    ''' back to the dialog keeps what the user chose.
    ''' </summary>
    Private Sub FrmGrabarSegunNivel_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not mReiniciarAlActivar Then Exit Sub
        mReiniciarAlActivar = False
        Me.Text = "Grabar según Nivel de Tiempo Extra"
        Me.rbEmpleadoActual.Checked = True
        Call ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvSeleccionarTurnos, "DIAS_INHABILES")

        'Al alimentar el grid lo hago mediante un DataView, así que el renglón activo es 0
        'Ubicando un número de turno en particular, me puedo ubicar en ese renglón
        For Each row As Object In dgvSeleccionarTurnos.Rows
            If dgvSeleccionarTurnos("IdTurno", row.Index).Value = mIdTurnoBusqueda Then
                dgvSeleccionarTurnos.CurrentCell = dgvSeleccionarTurnos.Item("IdTurno", row.Index)
                Exit For
            End If
        Next
        rbEmpleadoActual.Focus()
    End Sub


    ''' <summary>
    ''' The caller learns the choice only from Me.Text: "ok" (Grabar) and "Grabar horario" (Ver
    ''' proyección) both give OK, so it must read Text to tell them apart. Escape, Cancelar and any
    ''' other text give Cancel.
    ''' </summary>
    Private Sub FrmGrabarSegunNivel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Debe de terminar con un resultado Ok o Cancel
        If Me.Text = "ok" Or Me.Text = "Grabar horario" Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.Cancel
        End If

    End Sub


    Private Sub FrmGrabarSegunNivel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
    End Sub


    Private Sub btnVerProyeccionAntesGrabar_Click(sender As System.Object, e As System.EventArgs) Handles btnVerProyeccionAntesGrabar.Click
        Me.Text = "Grabar horario"
        Me.Close()
    End Sub

    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click
        Me.Text = "ok"
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter only moves focus to Grabar; the user still has to press it to save.
    ''' </summary>
    Private Sub rbEmpleadoActual_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbEmpleadoActual.KeyDown, rbTodosLosEmpleados.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.btnGrabar.Focus()
        End If
    End Sub


    Private Sub Button_SeleccionarTodo_Click(sender As System.Object, e As System.EventArgs) Handles Button_SeleccionarTodo.Click
        Me.dgvSeleccionarTurnos.SelectAll()
    End Sub
End Class
End Namespace
