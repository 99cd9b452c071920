' A form that shows two grids, employees and events, built from tables handed in by the caller.
' IniciarForma stores both tables and a mode string, sets up the toolbar button, and then calls
' LanzarEmpleadosEventos. In "VerTodosLosEventos" mode the full tables are shown. In
' "VerEventosEmpleadosSeleccionados" mode each button click swaps between rows marked Seleccion
' and the full tables. Every rebind or sort reconfigures the grid columns and reapplies the
' alternating row colors.
Namespace TalviVan
Public Class FrmRecalcularEventos_VerTodosLosEventos
  Private tblEmpleados As DataTable
  Private tblEventos As DataTable
  ''' <summary>
  ''' Compared only against the two literal mode names; any other value leaves the button as
  ''' designed and makes LanzarEmpleadosEventos do nothing.
  ''' </summary>
  Private pvModo As String = String.Empty

  Public Sub New()
    ' Llamada necesaria para el diseñador.
    InitializeComponent()
    ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
  End Sub

  Public Sub IniciarForma(ByVal pDT_Empleados As DataTable, ByVal pDT_Eventos As DataTable, ByVal pModo As String)
    Me.tblEmpleados = pDT_Empleados
    Me.tblEventos = pDT_Eventos
    Me.pvModo = pModo

    ' The button text is set to "Con Eventos" so the call below takes the filtered branch first
    ' and flips the text to "Sin Eventos".
    If pModo = "VerEventosEmpleadosSeleccionados" Then
      Me.tsbVerEmpleadosEventos.Text = "Ver Empleados Con Eventos"
      Me.tsbVerEmpleadosEventos.Visible = True
      Me.tsbVerEmpleadosEventos.Enabled = True
      Me.sepVerEmpleadosSeleccionados.Visible = True

    ElseIf pModo = "VerTodosLosEventos" Then
      Me.tsbVerEmpleadosEventos.Text = String.Empty
      Me.tsbVerEmpleadosEventos.Visible = False
      Me.tsbVerEmpleadosEventos.Enabled = False
      Me.sepVerEmpleadosSeleccionados.Visible = False
    End If

    Call Me.LanzarEmpleadosEventos()
  End Sub

  Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    'Se centra la forma en el área de trabajo de la pantalla
    '**************************************************************
    Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2)
    Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
  End Sub

  Private Sub Me_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
    Me.tsbSalir.Visible = False
    Me.tsbAyuda.Visible = False

    'Colorea alternadamente varios renglones del dgv para darle formato
    '**************************************************************
    Call ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
    Call ColorearGRILLA(dgvEventosRegistrados, Color.White, Color.Lavender)
  End Sub

  Private Sub tsbVerEmpleadosEventos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVerEmpleadosEventos.Click
    Call Me.LanzarEmpleadosEventos()
  End Sub

  Public Sub LanzarEmpleadosEventos()
    If Me.pvModo = "VerEventosEmpleadosSeleccionados" Then
      ' The button text holds the toggle state: it names the view the click will show, and each
      ' branch rewrites it to the opposite view.
      If Me.tsbVerEmpleadosEventos.Text = "Ver Empleados Sin Eventos" Then
        Call Me.VerTodosLosEventos()
        Me.tsbVerEmpleadosEventos.Text = "Ver Empleados Con Eventos"

      ElseIf Me.tsbVerEmpleadosEventos.Text = "Ver Empleados Con Eventos" Then
        Call Me.VerSeleccionados()
        Me.tsbVerEmpleadosEventos.Text = "Ver Empleados Sin Eventos"
      End If

    ElseIf Me.pvModo = "VerTodosLosEventos" Then
      Call Me.VerTodosLosEventos()
    End If
  End Sub

  Private Sub tsbVerTodosLosEventos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Call Me.VerTodosLosEventos()
  End Sub

  Public Sub VerSeleccionados()
    Me.lblEmpleados.Text = "Empleados con Eventos Registrados"
    ' Keeps only current rows whose Seleccion column is True, ordered by Clave and then Nombre.
    Me.dgvEmpleados.DataSource = New DataView(Me.tblEmpleados, "Seleccion = True", "Clave, Nombre", DataViewRowState.CurrentRows)
    Call ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvEmpleados, "COLUMNAS_VISIBLES_Y_ORDEN_DEL_DGV_Empleados")
    ' The "###" pattern prints nothing for zero, so an empty view leaves the counter blank.
    Me.tsslNumeroDeEmpleados.Text = Format(Me.dgvEmpleados.RowCount, "###")
    Call ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)

    Me.lblEventos.Text = "Eventos Registrados"
    ' Same Seleccion filter for events, ordered by Fecha.
    Me.dgvEventosRegistrados.DataSource = New DataView(Me.tblEventos, "Seleccion = True", "Fecha", DataViewRowState.CurrentRows)
    Call ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvEventosRegistrados, "COLUMNAS_VISIBLES_Y_ORDEN_DEL_DGV_Eventos")
    Me.tsslNumeroDeEventos.Text = Format(Me.dgvEventosRegistrados.RowCount, "###")
    Call ColorearGRILLA(dgvEventosRegistrados, Color.White, Color.Lavender)
  End Sub

  Public Sub VerTodosLosEventos()
    Me.lblEmpleados.Text = "Empleados con/sin Eventos"
    ' Binds the whole table with no filter, undoing the view set by VerSeleccionados.
    Me.dgvEmpleados.DataSource = Me.tblEmpleados
    Call ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvEmpleados, "COLUMNAS_VISIBLES_Y_ORDEN_DEL_DGV_Empleados")
    Me.tsslNumeroDeEmpleados.Text = Format(Me.dgvEmpleados.RowCount, "###")
    Call ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)

    Me.lblEventos.Text = "Eventos de la Temporada"
    Me.dgvEventosRegistrados.DataSource = Me.tblEventos
    Call ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvEventosRegistrados, "COLUMNAS_VISIBLES_Y_ORDEN_DEL_DGV_Eventos")
    Me.tsslNumeroDeEventos.Text = Format(Me.dgvEventosRegistrados.RowCount, "###")
    Call ColorearGRILLA(dgvEventosRegistrados, Color.White, Color.Lavender)
  End Sub

  ''' <summary>
  ''' Sorting moves the rows, so the alternating colors must be painted again.
  ''' </summary>
  Private Sub dgvEmpleados_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEmpleados.Sorted
    Call ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
  End Sub

  Private Sub dgvEventosRegistrados_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEventosRegistrados.Sorted
    Call ColorearGRILLA(dgvEventosRegistrados, Color.White, Color.Lavender)
  End Sub
End Class
End Namespace
