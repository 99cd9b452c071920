Namespace TalviVan
''' <summary>
''' The projection of events of a saved schedule: the windows (entry, meal, exit...) generated for
''' each employee of the master schedule intIdHorarioMaestro, or only of its detail
''' intIdHorarioDetalle and of employee intIdEmpleadoRegistrado when they are not -1. The rows are
''' read from tbProyeccionDeEventos, the table whose structure modProyeccionEventos builds for the
''' preliminary projection, and are shown with the screen of FrmProyeccionDeEventos_Preliminar
''' (employees, days of the week, rotation profiles).
''' </summary>
Public Class FrmProyeccionDeEventos

    Public intIdHorarioMaestro As Integer = -1
    Public intIdHorarioDetalle As Integer = -1

    Private _eventosEncimados As Integer

    Private Const cConsulta As String =
        "SELECT P.*, EMP.NombreLargo AS NombreEmpleado" &
        " FROM tbProyeccionDeEventos P" &
        " LEFT JOIN Empleados EMP ON EMP.IdEmpleado = P.idEmpleadoRegistrado" &
        " WHERE P.idEmpresaRegistrada = @IdEmpresaRegistrada" &
        " AND P.idHorarioMaestro = @IdHorarioMaestro" &
        " AND (@IdHorarioDetalle = -1 OR P.idHorarioDetalle = @IdHorarioDetalle)" &
        " AND (@IdEmpleadoRegistrado = -1 OR P.idEmpleadoRegistrado = @IdEmpleadoRegistrado)" &
        " ORDER BY P.idEmpleadoRegistrado, P.FechaHoraInicia"

    ''' <summary>
    ''' The number of employees with a projection, as the preliminary screen counts them.
    ''' </summary>
    Friend ReadOnly Property tsslNumeroDeEmpleados As ToolStripStatusLabel
        Get
            Return tsslNumeroDeRegistros
        End Get
    End Property

    ''' <summary>
    ''' Reads the projection of the schedule and fills the screen. pPerfilesRotativos is the number
    ''' of rotation profiles of the schedule; the profile selector needs at least one.
    ''' </summary>
    Public Overloads Sub IniciarForma(ByVal pPerfilesRotativos As Integer)
        Dim lParametros As New List(Of SqlClient.SqlParameter) From {
            New SqlClient.SqlParameter("@IdEmpresaRegistrada", gl_Ad.IdEmpresaRegistradaSeleccionada),
            New SqlClient.SqlParameter("@IdHorarioMaestro", intIdHorarioMaestro),
            New SqlClient.SqlParameter("@IdHorarioDetalle", intIdHorarioDetalle),
            New SqlClient.SqlParameter("@IdEmpleadoRegistrado", intIdEmpleadoRegistrado)}
        Dim dsProyeccion As DataSet = EjecutaConsulta(cConsulta, lParametros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

        Dim dtProyeccion As DataTable
        If dsProyeccion.Tables.Count > 0 Then
            dtProyeccion = dsProyeccion.Tables(0)
        Else
            dtProyeccion = CrearEstructura_tbProyeccionDeEventos()
            dtProyeccion.Columns.Add("NombreEmpleado", GetType(String))
        End If

        Dim dtVisor As DataTable = TablaParaVisor(dtProyeccion)
        _eventosEncimados = dtVisor.Select("cCancelado = 'Si'").Length

        Me.Text = "Proyección de eventos - " & strNombreVentana
        MyBase.IniciarForma(dtVisor, EmpleadosDeLaProyeccion(dtProyeccion), Math.Max(1, pPerfilesRotativos))
    End Sub

    ''' <summary>
    ''' The projection with the columns the preliminary screen filters and colours by: the
    ''' employee (cFolioEmpleadoEnClase), the rotation profile (cPerfil, 1 when none) and
    ''' cCancelado, "Si" for the windows the verifier marked as overlapping (RDC).
    ''' </summary>
    Friend Shared Function TablaParaVisor(ByVal pProyeccion As DataTable) As DataTable
        Dim dtVisor As DataTable = pProyeccion.Copy
        dtVisor.Columns.Add("cFolioEmpleadoEnClase", GetType(Integer))
        dtVisor.Columns.Add("cPerfil", GetType(Integer))
        dtVisor.Columns.Add("cCancelado", GetType(String))
        For Each drFila As DataRow In dtVisor.Rows
            drFila("cFolioEmpleadoEnClase") = drFila(gl_key_idEmpleadoRegistrado)
            drFila("cPerfil") = If(IsDBNull(drFila(gl_key_PerfilRotativo_idHorarioMaestro)), 1, drFila(gl_key_PerfilRotativo_idHorarioMaestro))
            drFila("cCancelado") = If(drFila(gl_key_ConcurrenciaDeEventos).ToString.Trim = "RDC", "Si", "No")
        Next
        Return dtVisor
    End Function

    ''' <summary>
    ''' One row per employee of the projection, in order of first appearance, with the columns the
    ''' preliminary screen's employee grid uses.
    ''' </summary>
    Friend Shared Function EmpleadosDeLaProyeccion(ByVal pProyeccion As DataTable) As DataTable
        Dim dtEmpleados As New DataTable("Empleados")
        dtEmpleados.Columns.Add("00_IdEmpleadoRegistrado", GetType(Integer))
        dtEmpleados.Columns.Add("Nombre", GetType(String))
        Dim lVistos As New HashSet(Of Integer)
        For Each drFila As DataRow In pProyeccion.Rows
            Dim iIdEmpleado As Integer = CInt(drFila(gl_key_idEmpleadoRegistrado))
            If lVistos.Add(iIdEmpleado) Then
                Dim sNombre As String = If(pProyeccion.Columns.Contains("NombreEmpleado"), drFila("NombreEmpleado").ToString.Trim, String.Empty)
                dtEmpleados.Rows.Add(iIdEmpleado, sNombre)
            End If
        Next
        Return dtEmpleados
    End Function

    ''' <summary>
    ''' Runs after the preliminary screen's own Load: here the message counts the overlapping
    ''' windows, not every row.
    ''' </summary>
    Private Sub FrmProyeccionDeEventos_Load(sender As Object, e As EventArgs) Handles Me.Load
        If _eventosEncimados > 0 Then
            lblMensajeErroneas.ForeColor = Color.Red
            lblMensajeErroneas.Text = CStr(_eventosEncimados) & " EVENTO(S) CON INCONSISTENCIA DE TURNOS:"
        Else
            lblMensajeErroneas.ForeColor = Color.Blue
            lblMensajeErroneas.Text = "SIN INCONSISTENCIA DE TURNOS:"
        End If
    End Sub

End Class
End Namespace
