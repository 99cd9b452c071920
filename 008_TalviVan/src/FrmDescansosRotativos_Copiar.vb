' Shows a table of employees handed in by the caller in a grid, lets the user jump to an employee
' with the F3, F4 and F5 searches, and closes with an OK result when the apply button is pressed.
' IniciarForma stores the table and fills the grid. The search buttons and the matching function
' keys all call ConsultaF3F4F5, then pass the returned id to EnfocarEmpleadoEnGrid. If the caller
' runs IniciarForma before showing the form, the Load handler colours rows that are already bound.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Data.SqlClient


Namespace TalviVan
Public Class FrmDescansosRotativos_Copiar
    ''' <summary>
    ''' Source table for the grid, set only by IniciarForma; the grid stays empty until that call.
    ''' </summary>
    Dim vlDTDatosDeEmpleados As DataTable
    Dim vlIdDatosDeEmpleados As Integer
    Public Sub IniciarForma(pDT As DataTable)
        vlDTDatosDeEmpleados = pDT
        LlenarElGridDeEmpleados()
    End Sub

    Private Sub FrmDescansosRotativos_Copiar_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' This works out to the centred position plus 27 pixels, e.g. a 1040 high work area and a
        ' 600 high form give (1040+27-600+27)/2 = 247 instead of 220.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    Private Sub FrmDescansosRotativos_Copiar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tsbSalir.Visible = False
        tsbAyuda.Visible = False
        ToolStripSeparator4.Visible = False
        ' Starts with no result, so a close by any path other than tsbAplicar_Click does not
        ' report OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.None
        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
    End Sub

    Public Sub LlenarElGridDeEmpleados()
        ' Binds a new DataView with no filter and no sort over the current rows, so sorting in the
        ' grid leaves the table's own default view alone.
        dgvEmpleados.DataSource = New DataView(vlDTDatosDeEmpleados, "", "", DataViewRowState.CurrentRows)

        ' The first four letters of the apply button's caption pick which saved grid layout is
        ' loaded; any other caption loads none.
        If Mid(tsbAplicar.Text, 1, 4) = "Ocul" Then
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvEmpleados, "ConfigGrid_FrmAltasCaptura_Empleados")
        ElseIf Mid(tsbAplicar.Text, 1, 4) = "Apli" Then
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvEmpleados, "ConfigGrid_FrmAltasCaptura_Empleados_CambiarContpaq")
        End If
        ' Shows the row count with a group separator, e.g. 1234 rows show as 1,234 under the
        ' current culture.
        tsslNumeroDeEmpleados.Text = Format(dgvEmpleados.Rows.Count, "#,##0")
    End Sub

    Private Sub btnBusquedaNumeroF3Empleados_Click(sender As Object, e As EventArgs) Handles btnBusquedaNumeroF3Empleados.Click
        Dim vlIdEmpleadoRegistrado As Integer
        vlIdEmpleadoRegistrado = ConsultaF3F4F5(Me, ResourceStringDecoder052.DecodeString(1232730400, 574389438, 776466995), True, ResourceStringDecoder052.DecodeString(1840662644, 574389438, 776466999))
        ' The code takes -999 from ConsultaF3F4F5 to mean no employee was chosen, so the grid
        ' selection stays as it is.
        If vlIdEmpleadoRegistrado <> -999 Then
            EnfocarEmpleadoEnGrid(vlIdEmpleadoRegistrado)
        End If
    End Sub
    Private Sub btnBusquedaDescripcionF4Empleados_Click(sender As Object, e As EventArgs) Handles btnBusquedaDescripcionF4Empleados.Click
        Dim vlIdEmpleadoRegistrado As Integer
        vlIdEmpleadoRegistrado = ConsultaF3F4F5(Me, ResourceStringDecoder052.DecodeString(2114935872, 574389434, 776466995), True, ResourceStringDecoder052.DecodeString(900897229, 574389434, 776466999))
        If vlIdEmpleadoRegistrado <> -999 Then
            EnfocarEmpleadoEnGrid(vlIdEmpleadoRegistrado)
        End If
    End Sub
    Private Sub btnBusquedaPinF5_Click(sender As Object, e As EventArgs) Handles btnBusquedaPinF5.Click
        Dim vlIdEmpleadoRegistrado As Integer
        vlIdEmpleadoRegistrado = ConsultaF3F4F5(Me, ResourceStringDecoder052.DecodeString(1653710315, 574389430, 776466995), True, ResourceStringDecoder052.DecodeString(1439664742, 574389430, 776466999))
        If vlIdEmpleadoRegistrado <> -999 Then
            EnfocarEmpleadoEnGrid(vlIdEmpleadoRegistrado)
        End If
    End Sub


    ''' <summary>
    ''' Finds the grid row whose first column holds the given id and selects it in a column named by
    ''' a decoded string. When nothing matches, the selection falls back to the first row.
    ''' </summary>
    Public Sub EnfocarEmpleadoEnGrid(ByVal pIdEmpleadoRegistrado As Integer)
        Dim vlSeEncontroFila As Boolean
        Dim vlEmpleadoConIdMayor As Integer
        Dim vlFilaDelIdMayor As Integer
        Dim vlFila As Integer
        If dgvEmpleados.RowCount > 0 Then
            vlSeEncontroFila = False
            vlEmpleadoConIdMayor = -1
            vlFilaDelIdMayor = -1
            For vlFila = 0 To dgvEmpleados.RowCount - 1
                ' 99999 is a special value: instead of a match, the loop tracks the row holding
                ' the largest first-column value. For example, values 5, 12 and 8 select the
                ' second row.
                If pIdEmpleadoRegistrado = 99999 Then 'Para moverse al Ultimo Registro del mismo empleado 9/Julio/2025
                    If dgvEmpleados.Item(0, vlFila).Value > vlEmpleadoConIdMayor Then
                        vlEmpleadoConIdMayor = dgvEmpleados.Item(0, vlFila).Value
                        vlFilaDelIdMayor = vlFila
                    End If
                Else
                    If dgvEmpleados.Item(0, vlFila).Value = pIdEmpleadoRegistrado Then
                        vlSeEncontroFila = True
                        dgvEmpleados.CurrentCell = (dgvEmpleados.Item(ResourceStringDecoder052.DecodeString(911480363, 574389458, 776466983), vlFila))
                        ' Stops at the first match, so when an id appears on more than one row,
                        ' the earliest row wins.
                        Exit For
                    End If
                End If
            Next
            If pIdEmpleadoRegistrado = 99999 Then
                dgvEmpleados.CurrentCell = (dgvEmpleados.Item(ResourceStringDecoder052.DecodeString(927307492, 574389410, 776466983), vlFilaDelIdMayor))
            ElseIf vlSeEncontroFila = False Then
                dgvEmpleados.CurrentCell = (dgvEmpleados.Item(ResourceStringDecoder052.DecodeString(815761392, 574389426, 776466983), 0))
            End If
            ' Focus goes to the grid so the selected row is visible and can be moved with the
            ' keyboard straight away.
            dgvEmpleados.Focus()
        End If

    End Sub

    Private Sub FrmDescansosRotativos_Copiar_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim vlIdEmpleadoRegistrado As Integer
        If e.KeyCode = Keys.F3 Then
            ' A key only runs its search when the matching button is both enabled and visible, so
            ' hiding or disabling a button also turns off its key.
            If btnBusquedaNumeroF3Empleados.Enabled = True And btnBusquedaNumeroF3Empleados.Visible = True Then
                vlIdEmpleadoRegistrado = ConsultaF3F4F5(Me, ResourceStringDecoder052.DecodeString(1308402943, 574389498, 776466995), True, ResourceStringDecoder052.DecodeString(2098009845, 574389498, 776466999))
                If vlIdEmpleadoRegistrado <> -999 Then
                    EnfocarEmpleadoEnGrid(vlIdEmpleadoRegistrado)
                End If
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            If btnBusquedaDescripcionF4Empleados.Enabled = True And btnBusquedaDescripcionF4Empleados.Visible = True Then
                vlIdEmpleadoRegistrado = ConsultaF3F4F5(Me, ResourceStringDecoder052.DecodeString(1675959511, 574389502, 776466995), True, ResourceStringDecoder052.DecodeString(1000134803, 574389502, 776466999))
                If vlIdEmpleadoRegistrado <> -999 Then
                    EnfocarEmpleadoEnGrid(vlIdEmpleadoRegistrado)
                End If
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            If btnBusquedaPinF5.Enabled = True And btnBusquedaPinF5.Visible = True Then
                vlIdEmpleadoRegistrado = ConsultaF3F4F5(Me, ResourceStringDecoder052.DecodeString(185087167, 574389442, 776466995), True, ResourceStringDecoder052.DecodeString(987323671, 574389442, 776466999))
                If vlIdEmpleadoRegistrado <> -999 Then
                    EnfocarEmpleadoEnGrid(vlIdEmpleadoRegistrado)
                End If
            End If
        End If
    End Sub

    Private Sub tsbAplicar_Click(sender As Object, e As EventArgs) Handles tsbAplicar.Click
        ' Setting OK lets the caller that opened the form tell an apply apart from any other
        ' close.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sorting reorders the rows, so the white and lavender colouring is applied again to the new
    ''' order.
    ''' </summary>
    Private Sub dgvEmpleados_Sorted(sender As Object, e As EventArgs) Handles dgvEmpleados.Sorted
        ColorearGRILLA(Me.dgvEmpleados, Color.White, Color.Lavender)
    End Sub
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
    End Sub
    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The exit button shows an open door while the pointer is over it and a closed door once the
    ''' pointer leaves; Load hides this button.
    ''' </summary>
    Private Sub tsbSalir_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        tsbSalir.Image = My.Resources.door_open
    End Sub
    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

End Class
End Namespace
