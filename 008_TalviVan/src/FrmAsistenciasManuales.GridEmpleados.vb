' Fills the employee grid from the first table of _dataSet and provides the status-bar hints and
' lookup handlers for the manual attendance form. LlenarGrid_Empleados copies the rows that match
' a filter into a new table with display column names, binds it through a BindingSource, shows the
' row count and recolors both grids. The hint handlers write guidance into tsslMensaje, and two of
' them send Escape instead when their grid is empty. Three lookup handlers run the same
' ConsultaF3F4F5 query and move the employee grid to the position it returns. The Color import
' lets White and Lavender be named without qualification.
Imports System.Drawing.Color

Namespace TalviVan
Partial Public Class FrmAsistenciasManuales
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The filter uses DataTable.Select syntax, so an empty filter returns every row and a
    ''' malformed one throws before the grid is rebound.
    ''' </summary>
    Public Sub LlenarGrid_Empleados(ByVal pFiltro As String)

        Dim dtGrid As DataTable = New DataTable
        Dim drNew As DataRow, drEmp As DataRow


        dtGrid.Columns.Clear()
        dtGrid.Columns.Add(New DataColumn("Numero", GetType(String)))
        dtGrid.Columns.Add(New DataColumn("Nombre(s)", GetType(String)))
        dtGrid.Columns.Add(New DataColumn("Apellido Paterno", GetType(String)))
        dtGrid.Columns.Add(New DataColumn("Apellido Materno", GetType(String)))
        ' Puesto is typed Integer, so each source puesto value must convert to an integer when it
        ' is assigned in the loop below.
        dtGrid.Columns.Add(New DataColumn("Puesto", GetType(Integer)))
        dtGrid.Columns.Add(New DataColumn("Departamento", GetType(String)))
        dtGrid.Columns.Add(New DataColumn("Descripcion Puesto", GetType(String)))

        dtGrid.Rows.Clear()

        For Each drEmp In _dataSet.Tables(0).Select(pFiltro)


            drNew = dtGrid.NewRow
            drNew.Item("Numero") = drEmp.Item("codigo_empleado")
            drNew.Item("Nombre(s)") = drEmp.Item("origen_nombre")
            drNew.Item("Apellido Paterno") = drEmp.Item("origen_ap_paterno")
            drNew.Item("Apellido Materno") = drEmp.Item("origen_ap_materno")
            drNew.Item("Puesto") = drEmp.Item("puesto")
            drNew.Item("Departamento") = drEmp.Item("departamento")
            drNew.Item("Descripcion Puesto") = drEmp.Item("descripcion_puesto")
            dtGrid.Rows.Add(drNew)
        Next


        Dim bs As New BindingSource

        bs.DataSource = dtGrid

        ' Each call binds a new table and BindingSource, which replaces the previous binding
        ' instead of updating it.
        dgvEmpleados.DataSource = bs
        tsslNumEmpleadosRegs.Text = "0" 'Para que salga la cantidad de empleados

        If dgvEmpleados.RowCount > 0 Then
            tsslNumEmpleadosRegs.Text = CStr(dgvEmpleados.RowCount) 'Para que salga la cantidad de empleados

        End If

        modFunciones.ColorearGRILLA(dgvEmpleados, White, Lavender)
        modFunciones.ColorearGRILLA(dgvEventosManualesPorEmpleado, White, Lavender)

        ' ColorizeRows runs after the alternating colors are set, so its coloring of the events
        ' grid is applied last.
        ColorizeRows(dgvEventosManualesPorEmpleado)


    End Sub


    Private Sub ResetEmployeeStatus(ByVal sender As Object, ByVal e As EventArgs)
        ' With no employees to act on, Escape is sent to the focused control and the message is
        ' left unchanged.
        If dgvEmpleados.RowCount = 0 Then
            SendKeys.Send("{ESC}")
            Exit Sub
        End If
        tsslMensaje.Text = String.Empty
    End Sub
    Private Sub ReportEventsGridStatus(ByVal sender As Object, ByVal e As EventArgs)
        If dgvEventosManualesPorEmpleado.RowCount = 0 Then
            SendKeys.Send("{ESC}")
            Exit Sub
        End If
        tsslMensaje.Text = "Si desea borrar un evento presione la tecla Suprimir"
    End Sub

    Private Sub ShowEventsHint(ByVal sender As Object, ByVal e As EventArgs)
        tsslMensaje.Text = "Ingrese el texto de la nueva falta presionando la tecla F2"
    End Sub
    Private Sub SelectObservationsText(ByVal sender As Object, ByVal e As EventArgs)
        txtObservaciones.SelectAll()

        tsslMensaje.Text = "El cursor se ubica en el area de observaciones para que se capturen"
    End Sub
    Private Sub ShowHintMessage(ByVal sender As Object, ByVal e As EventArgs)
        tsslMensaje.Text = "Campo de descripciones"
    End Sub
    Private Sub SendNavigationKeys(ByVal sender As Object, ByVal e As EventArgs)
        SendKeys.Send("{ESC}")
    End Sub
    Private Sub FocusEmployeeFromLookup(ByVal sender As Object, ByVal e As EventArgs)
        Dim pos As Integer = modFunciones.ConsultaF3F4F5(Me, "origen_nombre", True, " A.fecha ")

        ' A result of -999 is treated as no selection, and any other value is passed on as the
        ' grid position.
        If pos <> -999 Then
            modFunciones.EnfocarEmpleadoEnGrid(dgvEmpleados, pos)
        End If
    End Sub
    ''' <summary>
    ''' This runs the same lookup as FocusEmployeeFromLookup, with identical arguments.
    ''' </summary>
    Private Sub FocusEmployeeFromSearch(ByVal sender As Object, ByVal e As EventArgs)
        Dim pos As Integer = modFunciones.ConsultaF3F4F5(Me, "origen_nombre", True, " A.fecha ")
        If pos <> -999 Then
            modFunciones.EnfocarEmpleadoEnGrid(dgvEmpleados, pos)
        End If

    End Sub
    Private Sub FocusEmployeeFromQuery(ByVal sender As Object, ByVal e As EventArgs)
        Dim pos As Integer = modFunciones.ConsultaF3F4F5(Me, "origen_nombre", True, " A.fecha ")
        If pos <> -999 Then
            modFunciones.EnfocarEmpleadoEnGrid(dgvEmpleados, pos)
        End If
    End Sub
End Class
End Namespace
