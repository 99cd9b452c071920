' Shows the employees of the selected registered company in a grid, for setting their dining-room
' schedules, and keeps the grid's data in two shared fields. Each of the three refresh methods
' builds a query with SELECT_Extraccion, loads it through Obtener_dsDeSQL and rebinds the grid.
' They differ in the extra columns they request and in the layout key passed to ConfiguraDgv.
' IniciarForma runs the basic refresh first, then prepares the combo and schedules, and finally
' selects the first combo entry.
Namespace TalviVan
Partial Public Class FrmAjustesComedor
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbempleadoshorarios As System.Windows.Forms.ComboBox
    Friend WithEvents dgvEmpleadosRegistrados As System.Windows.Forms.DataGridView
    Friend WithEvents Hora_F As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Incluir_H As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Lbladvertencia As System.Windows.Forms.Label
    Friend WithEvents lblSinHorarios As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBusquedaPINF5 As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaCodigoF3 As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaNombreF4 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusHuella As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbCambioIncidencias As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' The view and the dataset are replaced together on every refresh, and the view always wraps
    ''' the dataset's first table, so the grid never points at an older result.
    ''' </summary>
    Private _employeeView As DataView
    Private _employeeDataSet As DataSet

    Sub IniciarForma()
        Try

            Call RefrescaDataset()
            Call InicializarCombos()

            Call HorariosComedor()

            ' If the combo has no items, setting index 0 raises an exception, which the Catch
            ' hands to LanzarFormaDeExcepciones along with the method name.
            cmbempleadoshorarios.SelectedIndex = 0

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "IniciarForma")
        End Try
    End Sub

    Sub RefrescaDataset()
        Dim sSQL As String = String.Empty

        ' The company id is joined directly to the text of gl_Ad.QueryEmpleados. The "Clave,
        ' Nombre," literal spans two lines, so it carries a line break and indentation, which SQL
        ' treats as whitespace.
        sSQL += SELECT_Extraccion("NumeroEmpleado, ",
                                   " " & gl_Ad.IdEmpresaRegistradaSeleccionada & gl_Ad.QueryEmpleados, "Clave,
                                   Nombre,",
                                   ini_Ad.NombreDelSistemaChecador)

        ' This ordering only fixes the row order in the DataTable, because the DataView below
        ' re-sorts the rows for display.
        sSQL += " ORDER BY NumeroEmpleado " & vbCrLf

        _employeeDataSet = Obtener_dsDeSQL(sSQL, "Empleados32", "Empleados32", "Empleados32", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' The empty filter keeps every current row, and sorting by Nombre sets the display order.
        ' For example, employee 5 "Ana" shows above employee 2 "Luis" even though the query
        ' returned 2 first.
        _employeeView = New DataView(_employeeDataSet.Tables(0), "", "Nombre", DataViewRowState.CurrentRows)
        dgvEmpleadosRegistrados.DataSource = _employeeView
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleadosRegistrados, "Empleados")
        ColorearGRILLA(dgvEmpleadosRegistrados, Color.White, Color.Lavender)
        ' This runs after the new view is bound, so it works on the freshly loaded rows.
        ObtenerHorariosSegunEmpleadoSeleccionado()
        ' The format adds thousands separators, so 1234 rows show as "1,234" and an empty result
        ' shows "0".
        tsslNumeroDeRegistros.Text = Format(dgvEmpleadosRegistrados.Rows.Count, "##,##0")

    End Sub

    Sub RefrescaDatasetConHorarios()
        Dim sSQL As String = String.Empty

        ' Same employee query as RefrescaDataset, plus the RC.Hora_F and
        ' RC.IncluirEnReporteComedor columns. This variant does not update the record count or
        ' reload schedules.
        sSQL += SELECT_Extraccion("RC.Hora_F,
                                   RC.IncluirEnReporteComedor,
                                   NumeroEmpleado, ",
                                   " " & gl_Ad.IdEmpresaRegistradaSeleccionada & gl_Ad.QueryEmpleados, "Clave,
                                   Nombre,",
                                   ini_Ad.NombreDelSistemaChecador)

        sSQL += " ORDER BY NumeroEmpleado " & vbCrLf

        _employeeDataSet = Obtener_dsDeSQL(sSQL, "Empleados32", "Empleados32", "Empleados32", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        _employeeView = New DataView(_employeeDataSet.Tables(0), "", "Nombre", DataViewRowState.CurrentRows)
        dgvEmpleadosRegistrados.DataSource = _employeeView
        ' The "Empleados_Con_Horarios" key lets ConfiguraDgv apply a layout that includes the two
        ' extra columns.
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleadosRegistrados, "Empleados_Con_Horarios")
        ColorearGRILLA(dgvEmpleadosRegistrados, Color.White, Color.Lavender)

    End Sub


    Sub RefrescaDatasetSinHorarios()
        Dim sSQL As String = String.Empty

        ' The IS NULL test yields a true/false SinHorario flag for each employee, which is true
        ' when the HC side has no Numero_Empleado for that employee. Unlike the other refreshes,
        ' this one applies no row colouring.
        sSQL += SELECT_Extraccion("HC.Numero_Empleado IS NULL AS [SinHorario], NumeroEmpleado, ",
                                   " " & gl_Ad.IdEmpresaRegistradaSeleccionada & gl_Ad.QueryEmpleados, "Clave,
                                   Nombre,",
                                   ini_Ad.NombreDelSistemaChecador)

        sSQL += " ORDER BY NumeroEmpleado " & vbCrLf

        _employeeDataSet = Obtener_dsDeSQL(sSQL, "Empleados32", "Empleados32", "Empleados32", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        _employeeView = New DataView(_employeeDataSet.Tables(0), "", "Nombre", DataViewRowState.CurrentRows)
        dgvEmpleadosRegistrados.DataSource = _employeeView
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleadosRegistrados, "Empleados_Sin_Horarios")

    End Sub

    Sub HorariosComedor()


    End Sub

    Sub InicializarCombos()


    End Sub

End Class
End Namespace
