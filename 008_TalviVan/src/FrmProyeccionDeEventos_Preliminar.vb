' Shows a preliminary view of projected shift events per employee: a grid of employees, and beside
' it the projection rows of the selected employee narrowed by rotating profile and by weekday.
' IniciarForma receives both tables and the profile count, and it must run before the form is
' shown, because Load counts the projection rows and Shown draws the first filtered view. The
' weekday labels hold the selection state in their BackColor, where LightSteelBlue means on, and
' the incremental button's BackColor holds the selection mode. ColorearDias updates that state,
' EjecutarFiltro turns it into an IN list, and DesplegarProyeccionesDelEmpleado applies it as the
' BindingSource filter. Changing employee, changing profile and pressing the day shortcuts all end
' in that same chain.
Imports System.Windows.Forms

Namespace TalviVan
Public Class FrmProyeccionDeEventos_Preliminar

#Region "    Declaraciones"

    Dim formAyuda As New FrmVisorDeConsultas

    Public intIdEmpleadoRegistrado As Integer = -1
    ''' <summary>
    ''' Holds the zero-based SelectedIndex of the profile combo seen on the last ColorearDias call,
    ''' so that method can tell a replay after a profile change from a user click. It starts at 1
    ''' while the combo starts at index 0, so the first call for LblTodos is never skipped.
    ''' </summary>
    Dim intPerfilRotativoAnterior As Integer = 1

    Public strNombreVentana As String

    Dim dsMain As DataSet
    Dim dvMain As DataView
    Dim dtEmpleados As DataTable
    ''' <summary>
    ''' Its DataSource is the projection table given to IniciarForma. Its Filter is rebuilt on every
    ''' display, and it is bound to dgvProyeccionDeEventos.
    ''' </summary>
    Dim bsProyeccionDeEventos As New BindingSource

#End Region


#Region "    Eventos de la forma - Teclas, Cargar, Mostrar"

    ''' <summary>
    ''' Must be called before the form is shown. Profiles are filled before the employee grid
    ''' because DesplegarProyeccionesDelEmpleado, reached through the grid's CellEnter, reads
    ''' tscbPerfilRotativo.SelectedItem. With a single profile the combo and its button stay hidden,
    ''' and every filter uses cPerfil = 1.
    ''' </summary>
    Public Sub IniciarForma(p_dtProyeccionDeEventos As DataTable, p_Empleados As DataTable, pPerfilesRotativos As Integer)

        '   Con cual información se va a trabajar
        bsProyeccionDeEventos.DataSource = p_dtProyeccionDeEventos
        dtEmpleados = p_Empleados

        LlenarPerfilesRotativos(pPerfilesRotativos)

        '   Llenar el Grid de Empleados
        LlenarElGridDeEmpleadosRegistrados()

        If pPerfilesRotativos = 1 Then
            tscbPerfilRotativo.Visible = False
            bPerfilRotativo.Visible = False
            sPerfilRotativo.Visible = False
        Else
            tscbPerfilRotativo.Visible = True
            bPerfilRotativo.Visible = True
            sPerfilRotativo.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Adds the numbers 1 to pPerfilesRotativos, so for 3 the items are 1, 2 and 3, and each item
    ''' equals SelectedIndex + 1. The count must be at least 1, since SelectedIndex = 0 needs an
    ''' item. Setting it raises SelectedIndexChanged, whose handler replays ColorearDias for any lit
    ''' day label.
    ''' </summary>
    Private Sub LlenarPerfilesRotativos(pPerfilesRotativos As Integer)
        tscbPerfilRotativo.Items.Clear()
        For i As Integer = 1 To pPerfilesRotativos
            tscbPerfilRotativo.Items.Add(i)
        Next
        tscbPerfilRotativo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The vertical formula reduces to (WorkingArea.Height - Height + 54) / 2, which places the
    ''' form 27 pixels below true center: for a working height of 1040 and a form height of 600, Top
    ''' is 247. Clearing the filter first makes Count cover every row of the projection table. The
    ''' label reports that count in red, or shows a blue message when the table is empty.
    ''' </summary>
    Private Sub FrmDetalleDeProyeccionDeEventos_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        '   Centrar la forma en la pantalla vertical y horizontalmente
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2

        bsProyeccionDeEventos.Filter = String.Empty


        lblMensajeErroneas.Visible = False
        If bsProyeccionDeEventos.Count > 0 Then
            lblMensajeErroneas.ForeColor = Color.Red
            lblMensajeErroneas.Text = CStr(bsProyeccionDeEventos.Count) & " EMPLEADO(S) CON INCONSISTENCIA DE TURNOS:"
        Else
            lblMensajeErroneas.ForeColor = Color.Blue
            lblMensajeErroneas.Text = "SIN INCONSISTENCIA DE TURNOS:"
        End If
        lblMensajeErroneas.Visible = True

    End Sub

    ''' <summary>
    ''' Relies on IniciarForma having filled the profile combo and the employee grid. Clearing
    ''' AccessibleDescription lets CellEnter refilter again. ColorearDias(LblTodos) starts in the
    ''' all-days state and disables inversion. The last call shows the current employee's rows with
    ''' no weekday condition, since "0" does not start with "IN".
    ''' </summary>
    Private Sub FrmDetalleDeProyeccionDeEventos_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        tsbSalir.Visible = False

        dgvEmpleadosRegistrados.AccessibleDescription = String.Empty

        dgvEmpleadosRegistrados.Focus()

        '   Colorear el la forma, le llego el Grid, color base de columna, color de filas alternadas
        ModFunciones.ColorearGRILLA(dgvEmpleadosRegistrados, Color.White, Color.Lavender)

        ColorearDias(LblTodos)

        DesplegarProyeccionesDelEmpleado("0")

    End Sub

    ''' <summary>
    ''' F3, F4 and F5 act only while their buttons are enabled and visible. ConsultaF3F4F5 returns
    ''' -999 when no employee was chosen; otherwise the id is focused through the ModFunciones
    ''' version of EnfocarEmpleadoEnGrid, not the one on this form. Alt with 0 to 7, on the top row
    ''' or the keypad, acts like clicking LblTodos or Monday through Sunday.
    ''' </summary>
    Private Sub FrmDetalleDeProyeccionDeEventos_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F3 AndAlso btnBusquedaCodigoF3.Enabled And btnBusquedaCodigoF3.Visible Then '   F3
            Dim intResultadoF3F4F5 As Integer
            intResultadoF3F4F5 = modFunciones.ConsultaF3F4F5(Me, " Número de empleado ", True, "Número de empleado")
            If intResultadoF3F4F5 <> -999 Then
                ModFunciones.EnfocarEmpleadoEnGrid(dgvEmpleadosRegistrados, intResultadoF3F4F5)
            End If
        End If

        If e.KeyCode = Keys.F4 AndAlso btnBusquedaNombreF4.Enabled And btnBusquedaNombreF4.Visible Then   '   F4
            Dim intResultadoF3F4F5 As Integer
            intResultadoF3F4F5 = modFunciones.ConsultaF3F4F5(Me, " Nombre del empleado ", True, "Número de empleado")
            If intResultadoF3F4F5 <> -999 Then
                ModFunciones.EnfocarEmpleadoEnGrid(dgvEmpleadosRegistrados, intResultadoF3F4F5)
            End If
        End If

        If e.KeyCode = Keys.F5 AndAlso btnBusquedaPINF5.Enabled And btnBusquedaPINF5.Visible Then   '   F5
            Dim intResultadoF3F4F5 As Integer
            intResultadoF3F4F5 = modFunciones.ConsultaF3F4F5(Me, " Pin del empleado ", True, "Número de empleado")
            If intResultadoF3F4F5 <> -999 Then
                ModFunciones.EnfocarEmpleadoEnGrid(dgvEmpleadosRegistrados, intResultadoF3F4F5)
            End If
        End If

        If e.KeyCode = Keys.Add Then
            Incremental()
            ' Suppressing the key press keeps the KeyPress handler from seeing '+' for the same
            ' keystroke and toggling the incremental mode straight back.
            e.SuppressKeyPress = True

            Exit Sub
        End If

        '   Si se presiona las teclas...
        If (e.Alt And e.KeyCode = Keys.D0) Or (e.Alt And e.KeyCode = Keys.NumPad0) Then
            ColorearDias(LblTodos)
        End If

        If (e.Alt And e.KeyCode = Keys.D1) Or (e.Alt And e.KeyCode = Keys.NumPad1) Then
            ColorearDias(LblLunes)
        End If

        If (e.Alt And e.KeyCode = Keys.D2) Or (e.Alt And e.KeyCode = Keys.NumPad2) Then
            ColorearDias(LblMartes)
        End If

        If (e.Alt And e.KeyCode = Keys.D3) Or (e.Alt And e.KeyCode = Keys.NumPad3) Then
            ColorearDias(LblMiercoles)
        End If

        If (e.Alt And e.KeyCode = Keys.D4) Or (e.Alt And e.KeyCode = Keys.NumPad4) Then
            ColorearDias(LblJueves)
        End If

        If (e.Alt And e.KeyCode = Keys.D5) Or (e.Alt And e.KeyCode = Keys.NumPad5) Then
            ColorearDias(LblViernes)
        End If

        If (e.Alt And e.KeyCode = Keys.D6) Or (e.Alt And e.KeyCode = Keys.NumPad6) Then
            ColorearDias(LblSabado)
        End If

        If (e.Alt And e.KeyCode = Keys.D7) Or (e.Alt And e.KeyCode = Keys.NumPad7) Then
            ColorearDias(LblDomingo)
        End If

    End Sub

    ''' <summary>
    ''' Handles the character forms of the shortcuts: '*' inverts the weekday selection and '+'
    ''' toggles incremental mode, each only while its toolbar button is visible. The keypad plus
    ''' never reaches here, because KeyDown suppresses it.
    ''' </summary>
    Private Sub FrmDetalleDeProyeccionDeEventos_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    
        If e.KeyChar = "*"c AndAlso tsbInvertirSeleccion.Visible Then
            InvertirSeleccion()
        End If

        If e.KeyChar = "+"c AndAlso tsbSeleccionIncremental.Visible Then
            Incremental()
        End If

    End Sub

#End Region


#Region "    Llenar el grid de Empleados"

    ''' <summary>
    ''' Binds the employee table directly. The Nombre column is widened to the whole grid before
    ''' ConfiguraDgv applies the stored layout. The row count is shown with four digits, so 7
    ''' becomes "0007".
    ''' </summary>
    Sub LlenarElGridDeEmpleadosRegistrados()

        dgvEmpleadosRegistrados.DataSource = dtEmpleados

        dgvEmpleadosRegistrados.Columns("Nombre").Width = dgvEmpleadosRegistrados.Width

        modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleadosRegistrados, "dgv")

        Me.tsslNumeroDeRegistros.Text = Format(dgvEmpleadosRegistrados.Rows.Count, "0000")

    End Sub

    ''' <summary>
    ''' Each move to another cell refilters the projections for the row that is now current. This is
    ''' how selecting an employee, by mouse or through EnfocarEmpleadoEnGrid, updates the projection
    ''' grid. The step is skipped while the grid's AccessibleDescription is "Ordenar".
    ''' </summary>
    Private Sub dgvEmpleadosRegistrados_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEmpleadosRegistrados.CellEnter

        If dgvEmpleadosRegistrados.AccessibleDescription <> "Ordenar" Then
            If Not dgvEmpleadosRegistrados.CurrentCell Is Nothing Then
                EjecutarFiltro()
            End If
        End If

    End Sub

    ''' <summary>
    ''' pFiltro is either an IN list from EjecutarFiltro or any text not starting with "IN", such as
    ''' "0" or empty, which drops the weekday condition. Employee 15 with "IN (1, 3)" and profile 2
    ''' gives cFolioEmpleadoEnClase = 15 AND, on the column named by gl_key_NumeroDeDiaSemana, IN
    ''' (1, 3) AND cPerfil = 2. The employee grid must have a current row, and the profile is the
    ''' one-based combo item.
    ''' </summary>
    Sub DesplegarProyeccionesDelEmpleado(ByVal pFiltro As String)
        '   Filtra las proyecciones del empleado seleccionado
        bsProyeccionDeEventos.Filter = "cFolioEmpleadoEnClase = " & dgvEmpleadosRegistrados.Item("00_IdEmpleadoRegistrado", dgvEmpleadosRegistrados.CurrentRow.Index).Value & If(pFiltro.StartsWith("IN"), " AND " & gl_key_NumeroDeDiaSemana & " " & pFiltro, String.Empty) & " AND cPerfil = " & tscbPerfilRotativo.SelectedItem.ToString

        dgvProyeccionDeEventos.DataSource = bsProyeccionDeEventos

        ModConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvProyeccionDeEventos, "dgv")
        tsslNumeroDeProyecciones.Text = Format(dgvProyeccionDeEventos.RowCount, "0000")

        ' The count is read back from the status label text. When no rows match, the placeholder
        ' label takes the grid's place.
        If CInt(tsslNumeroDeProyecciones.Text) = 0 Then
            LblBackDgvDetallePorDia.Visible = True
            dgvProyeccionDeEventos.Visible = False
        Else
            LblBackDgvDetallePorDia.Visible = False
            dgvProyeccionDeEventos.Visible = True
        End If

    End Sub

#End Region


#Region "    Accion de Botones"

    ''' <summary>
    ''' The three search buttons mirror F3, F4 and F5, but they focus the result through this form's
    ''' own EnfocarEmpleadoEnGrid.
    ''' </summary>
    Private Sub BusquedaCodigoF3_Click(sender As Object, e As EventArgs) Handles btnBusquedaCodigoF3.Click
        Dim intResultadoF3F4F5 As Integer
        intResultadoF3F4F5 = modFunciones.ConsultaF3F4F5(Me, " Número de empleado", True, "Número de empleado")
        If intResultadoF3F4F5 <> -999 Then
            EnfocarEmpleadoEnGrid(intResultadoF3F4F5)
        End If
    End Sub

    Private Sub BusquedaNombreF4_Click(sender As Object, e As EventArgs) Handles btnBusquedaNombreF4.Click
        Dim intResultadoF3F4F5 As Integer
        intResultadoF3F4F5 = modFunciones.ConsultaF3F4F5(Me, " Nombre del empleado ", True, "Número de empleado")
        If intResultadoF3F4F5 <> -999 Then
            EnfocarEmpleadoEnGrid(intResultadoF3F4F5)
        End If
    End Sub

    Private Sub btnBusquedaPINF5_Click(sender As Object, e As EventArgs) Handles btnBusquedaPINF5.Click
        Dim intResultadoF3F4F5 As Integer
        intResultadoF3F4F5 = modFunciones.ConsultaF3F4F5(Me, " Pin del empleado ", True, "Número de empleado")
        If intResultadoF3F4F5 <> -999 Then
            EnfocarEmpleadoEnGrid(intResultadoF3F4F5)
        End If
    End Sub

    ''' <summary>
    ''' Moves the current cell to the employee with the given id, which raises CellEnter and so
    ''' refilters the projections. The id 99999 instead selects the row with the highest value in
    ''' 00_IdEmpleadoRegistrado: with ids 4, 9 and 7 it picks row 1 and lands on its third column.
    ''' An id not in the grid falls back to the first row, and an empty grid leaves everything
    ''' unchanged.
    ''' </summary>
    Sub EnfocarEmpleadoEnGrid(ByVal pIdEmpleadoRegistrado As Integer)

        '   Si el Grid de empleados tiene filas (uno o más)
        If dgvEmpleadosRegistrados.RowCount > 0 Then

            Dim blnEncontrado As Boolean
            blnEncontrado = False
            Dim MayorValorPin As Integer = -1
            Dim intRenglonUltimoEmpleado As Integer = -1

            '   Recorrer el grid en las filas 
            For i As Integer = 0 To dgvEmpleadosRegistrados.RowCount - 1

                '   Si el que llega se pasa de todos los incluidos, va al ultimo
                If pIdEmpleadoRegistrado = 99999 Then
                    If dgvEmpleadosRegistrados.Item("00_IdEmpleadoRegistrado", i).Value > MayorValorPin Then
                        MayorValorPin = dgvEmpleadosRegistrados.Item(0, i).Value
                        intRenglonUltimoEmpleado = i
                    End If

                ElseIf dgvEmpleadosRegistrados.Item("00_IdEmpleadoRegistrado", i).Value = pIdEmpleadoRegistrado Then
                    blnEncontrado = True
                    '   Enfoca el renglon donde encontró el empleado
                    dgvEmpleadosRegistrados.CurrentCell = dgvEmpleadosRegistrados.Item(0, i)
                    Exit For

                End If
            Next

            If pIdEmpleadoRegistrado = 99999 Then
                dgvEmpleadosRegistrados.CurrentCell = dgvEmpleadosRegistrados.Item(2, intRenglonUltimoEmpleado)
            Else
                If blnEncontrado = False Then
                    '   Si no lo encuentra, pone el foco en el primer renglón del Grid de empleados registrados
                    dgvEmpleadosRegistrados.CurrentCell = dgvEmpleadosRegistrados.Item(0, 0)
                End If
            End If

            dgvEmpleadosRegistrados.Focus()

        End If

    End Sub

    Private Sub tsbInvertirSeleccion_Click(sender As Object, e As System.EventArgs) Handles tsbInvertirSeleccion.Click
        InvertirSeleccion()
    End Sub

    ''' <summary>
    ''' Works only while enabled, and ColorearDias turns it off in the all-days state. Each weekday
    ''' label flips between on and off, and LblTodos is left as it is. For example, Monday and
    ''' Tuesday on becomes Wednesday through Sunday on, filtered as IN (3, 4, 5, 6, 7).
    ''' </summary>
    Sub InvertirSeleccion()
        If tsbInvertirSeleccion.Enabled Then
            LblLunes.BackColor = IIf(LblLunes.BackColor = Color.LightSteelBlue, Color.White, Color.LightSteelBlue)
            LblMartes.BackColor = IIf(LblMartes.BackColor = Color.LightSteelBlue, Color.White, Color.LightSteelBlue)
            LblMiercoles.BackColor = IIf(LblMiercoles.BackColor = Color.LightSteelBlue, Color.White, Color.LightSteelBlue)
            LblJueves.BackColor = IIf(LblJueves.BackColor = Color.LightSteelBlue, Color.White, Color.LightSteelBlue)
            LblViernes.BackColor = IIf(LblViernes.BackColor = Color.LightSteelBlue, Color.White, Color.LightSteelBlue)
            LblSabado.BackColor = IIf(LblSabado.BackColor = Color.LightSteelBlue, Color.White, Color.LightSteelBlue)
            LblDomingo.BackColor = IIf(LblDomingo.BackColor = Color.LightSteelBlue, Color.White, Color.LightSteelBlue)
            EjecutarFiltro()
        End If
    End Sub

    Private Sub tsbSeleccionIncremental_Click(sender As System.Object, e As System.EventArgs) Handles tsbSeleccionIncremental.Click
        Incremental()
    End Sub

    ''' <summary>
    ''' The button's BackColor is the mode flag that ColorearDias reads. LightSteelBlue means
    ''' clicked days add to the selection, and White means a click keeps only the clicked day.
    ''' ForeColor is set to the same color as BackColor. Any BackColor other than LightSteelBlue
    ''' makes the next call turn the mode on.
    ''' </summary>
    Sub Incremental()

        If tsbSeleccionIncremental.BackColor = Color.LightSteelBlue Then
            tsbSeleccionIncremental.BackColor = Color.White
            tsbSeleccionIncremental.ForeColor = Color.White
        Else

            tsbSeleccionIncremental.BackColor = Color.LightSteelBlue
            tsbSeleccionIncremental.ForeColor = Color.LightSteelBlue
        End If

    End Sub


    Private Sub dgvProyeccionDeEventos_CellEnter(ByVal sender As Object, ByVal e As EventArgs)
        dgvProyeccionDeEventos.Focus()
    End Sub

    Private Sub dgvProyeccionDeEventos_CellDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        dgvProyeccionDeEventos.Focus()
    End Sub


    Private Sub dgvProyeccionDeEventos_DataError(ByVal sender As Object, ByVal e As EventArgs)
        dgvProyeccionDeEventos.Focus()
    End Sub

    Private Sub dgvProyeccionDeEventos_CellContentClick(ByVal sender As Object, ByVal e As EventArgs)
        dgvProyeccionDeEventos.Focus()
    End Sub

    Private Sub dgvProyeccionDeEventos_CellClick(ByVal sender As Object, ByVal e As EventArgs)
        dgvProyeccionDeEventos.Focus()
    End Sub

    Private Sub dgvProyeccionDeEventos_Click(ByVal sender As Object, ByVal e As EventArgs)
        dgvProyeccionDeEventos.Focus()
    End Sub


    ''' <summary>
    ''' Shared click handler for LblTodos and the seven weekday labels, so sender is one of those
    ''' labels.
    ''' </summary>
    Private Sub LblDia_Click(sender As Object, e As System.EventArgs) Handles LblTodos.Click, LblTodos.Click, LblDomingo.Click, LblSabado.Click, LblMartes.Click, LblLunes.Click, LblViernes.Click, LblJueves.Click, LblMiercoles.Click
        ColorearDias(CType(sender, System.Windows.Forms.Label))
    End Sub

    ''' <summary>
    ''' Applies a click on a day label to the selection state and then refilters; an invisible label
    ''' does nothing. LblTodos sets the all-days state, and the call is skipped when it is already
    ''' on for the same profile index. A weekday label is toggled first. If no day remains on, it is
    ''' lit again and nothing is refiltered. If all seven are on in incremental mode, the all-days
    ''' state returns. Outside incremental mode, only the clicked day stays on.
    ''' </summary>
    Public Sub ColorearDias(pSender As Label)

        '   Cambia el cursor
        Me.Cursor = Cursors.WaitCursor

        '   Si el día "on-click" esta visible
        If pSender.Visible Then

            '   Si presiona TODOS
            If pSender.Text.ToString.ToUpper = "TODOS" Then

                '   Si ya estA en Todos, omitir la acción
                If LblTodos.BackColor = Color.LightSteelBlue And intPerfilRotativoAnterior = tscbPerfilRotativo.SelectedIndex Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                '   Inicializar la variable
                intPerfilRotativoAnterior = tscbPerfilRotativo.SelectedIndex

                '   Colorear todo el background de cada Label
                LblTodos.BackColor = Color.LightSteelBlue
                LblLunes.BackColor = Color.White
                LblMartes.BackColor = Color.White
                LblMiercoles.BackColor = Color.White
                LblJueves.BackColor = Color.White
                LblViernes.BackColor = Color.White
                LblSabado.BackColor = Color.White
                LblDomingo.BackColor = Color.White

                '   Desactivar la propiedad de invertir seleccion
                tsbInvertirSeleccion.Enabled = False

            Else
                ' When the profile index differs from intPerfilRotativoAnterior, every count below
                ' succeeds and cuenta becomes 7. That happens on the replay from
                ' SelectedIndexChanged: the replayed day has just been toggled off here, and the
                ' forced 7 stops the zero-days exit. With incremental mode off, only that day is
                ' lit again; with it on, as when Monday and Tuesday are both lit, the selection
                ' resets to all days.
                LblTodos.BackColor = Color.White

                '   Activar la propiedad de invertir seleccion
                tsbInvertirSeleccion.Enabled = True

                '   Cambiar el background del día seleccionado por el usuario
                If pSender.BackColor = Color.LightSteelBlue Then
                    pSender.BackColor = Color.White

                Else
                    pSender.BackColor = Color.LightSteelBlue

                End If

                '   Iniciar la bandera de cada dia
                Dim cuenta As Integer = 0

                '   Leer el estatus ON/OFF de los label relacionados, para determinar si mandar a filtrar los días o cuando los siete dias (label) se encuentran habilitados borrar el filtro
                If LblLunes.BackColor = Color.LightSteelBlue Or intPerfilRotativoAnterior <> tscbPerfilRotativo.SelectedIndex Then cuenta += 1
                If LblMartes.BackColor = Color.LightSteelBlue Or intPerfilRotativoAnterior <> tscbPerfilRotativo.SelectedIndex Then cuenta += 1
                If LblMiercoles.BackColor = Color.LightSteelBlue Or intPerfilRotativoAnterior <> tscbPerfilRotativo.SelectedIndex Then cuenta += 1
                If LblJueves.BackColor = Color.LightSteelBlue Or intPerfilRotativoAnterior <> tscbPerfilRotativo.SelectedIndex Then cuenta += 1
                If LblViernes.BackColor = Color.LightSteelBlue Or intPerfilRotativoAnterior <> tscbPerfilRotativo.SelectedIndex Then cuenta += 1
                If LblSabado.BackColor = Color.LightSteelBlue Or intPerfilRotativoAnterior <> tscbPerfilRotativo.SelectedIndex Then cuenta += 1
                If LblDomingo.BackColor = Color.LightSteelBlue Or intPerfilRotativoAnterior <> tscbPerfilRotativo.SelectedIndex Then cuenta += 1

                '   Inicializar variable del perfil rotativo seleccionado
                intPerfilRotativoAnterior = tscbPerfilRotativo.SelectedIndex

                '   Si no queda ningún día seleccionado
                If cuenta = 0 Then
                    ' Keeps at least one day on: turning off the last lit day is undone, and the
                    ' current filter stays as it was.
                    pSender.BackColor = Color.LightSteelBlue

                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                '   Si TODOS los días están seleccionados (encendidos o on) y además la selección incremental está activa, dejar solo el día seleccionado
                If cuenta = 7 And tsbSeleccionIncremental.BackColor = Color.LightSteelBlue Then

                    '   Colorear todo el background de cada Label
                    LblTodos.BackColor = Color.LightSteelBlue
                    LblLunes.BackColor = Color.White
                    LblMartes.BackColor = Color.White
                    LblMiercoles.BackColor = Color.White
                    LblJueves.BackColor = Color.White
                    LblViernes.BackColor = Color.White
                    LblSabado.BackColor = Color.White
                    LblDomingo.BackColor = Color.White


                    '   Filtrar para mostrar todos los días
                    DesplegarProyeccionesDelEmpleado("0")

                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                '   Si no esta activa la selección incremental
                If tsbSeleccionIncremental.BackColor = Color.White Then

                    '   Colorear todo el background de cada Label
                    LblTodos.BackColor = Color.White
                    LblLunes.BackColor = Color.White
                    LblMartes.BackColor = Color.White
                    LblMiercoles.BackColor = Color.White
                    LblJueves.BackColor = Color.White
                    LblViernes.BackColor = Color.White
                    LblSabado.BackColor = Color.White
                    LblDomingo.BackColor = Color.White

                    pSender.BackColor = Color.LightSteelBlue

                End If

            End If

            ' The all-days branch and the weekday branches both end here. With every weekday off,
            ' EjecutarFiltro yields an empty string, which shows all days.
            EjecutarFiltro()

        End If

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds the weekday condition from the lit labels in order from Monday = 1 to Sunday = 7, so
    ''' Monday and Wednesday give "IN (1, 3)". No lit day gives an empty string, which
    ''' DesplegarProyeccionesDelEmpleado treats as no weekday condition.
    ''' </summary>
    Public Sub EjecutarFiltro()

        Dim Filtro As String = String.Empty

        '   Leer el estatus ON/OFF de los Labels relacionados, para determinar el orden de los filtros

        If LblLunes.BackColor = Color.LightSteelBlue Then
            If Filtro.Length > 0 Then Filtro &= ", " Else Filtro &= "IN ("
            Filtro &= "1"
        End If

        If LblMartes.BackColor = Color.LightSteelBlue Then
            If Filtro.Length > 0 Then Filtro &= ", " Else Filtro &= "IN ("
            Filtro &= "2"
        End If

        If LblMiercoles.BackColor = Color.LightSteelBlue Then
            If Filtro.Length > 0 Then Filtro &= ", " Else Filtro &= "IN ("
            Filtro &= "3"
        End If

        If LblJueves.BackColor = Color.LightSteelBlue Then
            If Filtro.Length > 0 Then Filtro &= ", " Else Filtro &= "IN ("
            Filtro &= "4"
        End If

        If LblViernes.BackColor = Color.LightSteelBlue Then
            If Filtro.Length > 0 Then Filtro &= ", " Else Filtro &= "IN ("
            Filtro &= "5"
        End If

        If LblSabado.BackColor = Color.LightSteelBlue Then
            If Filtro.Length > 0 Then Filtro &= ", " Else Filtro &= "IN ("
            Filtro &= "6"
        End If

        If LblDomingo.BackColor = Color.LightSteelBlue Then
            If Filtro.Length > 0 Then Filtro &= ", " Else Filtro &= "IN ("
            Filtro &= "7"
        End If

        '   si tiene el String con información
        If Filtro.Length > 0 Then Filtro &= ")"
        DesplegarProyeccionesDelEmpleado(Filtro)

    End Sub



    ''' <summary>
    ''' Sorting reorders the rows, so the alternating row colors are applied again.
    ''' </summary>
    Private Sub dgvEmpleadosRegistrados_Sorted(sender As Object, e As EventArgs) Handles dgvEmpleadosRegistrados.Sorted
        ModFunciones.ColorearGRILLA(dgvEmpleadosRegistrados, Color.White, Color.Lavender)
    End Sub

    ''' <summary>
    ''' Runs for every batch of added rows and recolors the whole grid each time, because a new
    ''' binding or filter replaces all rows.
    ''' </summary>
    Private Sub dgvProyeccionDeEventos_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles dgvProyeccionDeEventos.RowsAdded
        ColorearDGV()
    End Sub

    ''' <summary>
    ''' Alternates Window and Lavender by row position. Rows whose cCancelado is "Si" are shown in
    ''' red and the rest in black, so the projection table must have a cCancelado column.
    ''' </summary>
    Sub ColorearDGV()
        Dim s As String = "Off"
        For Each row In dgvProyeccionDeEventos.Rows
            If s = "Off" Then
                dgvProyeccionDeEventos.Rows(row.Index).DefaultCellStyle.BackColor = SystemColors.Window
                s = "On"
            Else
                dgvProyeccionDeEventos.Rows(row.Index).DefaultCellStyle.BackColor = Color.Lavender
                s = "Off"
            End If

            If dgvProyeccionDeEventos.Rows(row.Index).Cells("cCancelado").Value.ToString = "Si" Then
                dgvProyeccionDeEventos.Rows(row.Index).DefaultCellStyle.ForeColor = Color.Red
            Else
                dgvProyeccionDeEventos.Rows(row.Index).DefaultCellStyle.ForeColor = Color.Black
            End If
        Next
    End Sub

#End Region


#Region "    Accion de Botones del ToolStrip"

    ''' <summary>
    ''' Opens help by passing the topic key and the page key to RutasTempoAyuda.
    ''' </summary>
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rutas As New RutasTempoAyuda 'acceso a la clase con las rutas de ayuda
        rutas.ruta_tempoayuda("Detalle_de_proyeccion_de_eventos", "Detalle_proyeccion")
    End Sub

    ''' <summary>
    ''' Shows the open-door icon while the pointer is over the exit button; MouseLeave puts the
    ''' closed door back.
    ''' </summary>
    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tscbPerfilRotativo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tscbPerfilRotativo.SelectedIndexChanged

        If LblTodos.BackColor = Color.LightSteelBlue Then ColorearDias(LblTodos)
        If LblLunes.BackColor = Color.LightSteelBlue Then ColorearDias(LblLunes)
        If LblMartes.BackColor = Color.LightSteelBlue Then ColorearDias(LblMartes)
        If LblMiercoles.BackColor = Color.LightSteelBlue Then ColorearDias(LblMiercoles)
        If LblJueves.BackColor = Color.LightSteelBlue Then ColorearDias(LblJueves)
        If LblViernes.BackColor = Color.LightSteelBlue Then ColorearDias(LblViernes)
        If LblSabado.BackColor = Color.LightSteelBlue Then ColorearDias(LblSabado)
        If LblDomingo.BackColor = Color.LightSteelBlue Then ColorearDias(LblDomingo)

    End Sub

    ''' <summary>
    ''' The button only moves focus to the profile combo.
    ''' </summary>
    Private Sub bPerfilRotativo_Click(sender As Object, e As EventArgs) Handles bPerfilRotativo.Click
        tscbPerfilRotativo.Focus()
    End Sub

#End Region


End Class
End Namespace
