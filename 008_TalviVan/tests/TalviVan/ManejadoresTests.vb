''' <summary>
''' One test per form whose events were joined to their handlers, through the handler that does the
''' form's work: the canteen incident change opened from the canteen settings, the count of
''' rotating schedules and the copy of Monday's second break in a new normal schedule. The permit
''' query's Agregar opens FrmPermisos, whose IniciaForma stops at its first query (the name it
''' passes as the extraction replaces its SQL), so it has none here.
''' </summary>
<Xunit.Collection("BaseDeDatos")>
Public Class ManejadoresTests

    Private ReadOnly _bd As BaseDeDatosDePrueba

    Public Sub New(ByVal pBd As BaseDeDatosDePrueba)
        _bd = pBd
    End Sub

    ''' <summary>
    ''' The incident change lists the canteen schedules of the company and user that are not
    ''' deleted.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElCambioDeIncidenciasListaLosHorariosDeComedorVigentes()
        For Each oHorario As Object() In {New Object() {57, "7", "COMIDA", 0}, New Object() {57, "7", "CENA", 1},
                                          New Object() {57, "8", "DESAYUNO", 0}, New Object() {58, "7", "ALMUERZO", 0}}
            _bd.Ejecutar("INSERT INTO EhorariosComedor (IdEmpresaRegistrada, IdUsuario, Nombre, Borrado) VALUES (@Empresa, @Usuario, @Nombre, @Borrado)",
                         "@Empresa", oHorario(0), "@Usuario", oHorario(1), "@Nombre", oHorario(2), "@Borrado", oHorario(3))
        Next
        TalviVan.modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada = 57
        Dim sUsuario As String = TalviVan.modVariables.gl_Ad.idUsuario
        Dim arHorarios() As String = Nothing
        Try
            TalviVan.modVariables.gl_Ad.idUsuario = "7"
            Using frmAjustes As New TalviVan.FrmAjustesComedor, reloj As New System.Windows.Forms.Timer With {.Interval = 50}
                ' The change is a modal dialog: its schedules are read once it has loaded them, then it closes.
                AddHandler reloj.Tick, Sub()
                                           Dim frmCambio = System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmCambioIncidenciasComedor).FirstOrDefault
                                           If frmCambio Is Nothing OrElse frmCambio.dgvHorariosComedor.DataSource Is Nothing Then Return
                                           arHorarios = frmCambio.dgvHorariosComedor.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) CStr(r.Cells("Nombre").Value)).ToArray
                                           frmCambio.Close()
                                       End Sub
                reloj.Start()
                frmAjustes.Show()
                frmAjustes.tsbCambioIncidencias.PerformClick()
            End Using
        Finally
            TalviVan.modVariables.gl_Ad.idUsuario = sUsuario
        End Try
        Xunit.Assert.Equal({"COMIDA"}, arHorarios)
    End Sub

    ''' <summary>
    ''' The preview bar offers one position per schedule to rotate; fewer schedules pull it back.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaVistaPreviaSigueElNumeroDeHorariosARotar()
        Using frmRotativos As New TalviVan.FrmHorariosRotativos
            frmRotativos.bHorarioSeleccionado.Value = 10
            frmRotativos.nupHorariosRotar.Value = 4
            Xunit.Assert.Equal(4, frmRotativos.bHorarioSeleccionado.Maximum)
            Xunit.Assert.Equal(4, frmRotativos.bHorarioSeleccionado.Value)
        End Using
    End Sub

    ''' <summary>
    ''' A rotating schedule with no days on the server still binds the grid, empty.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnHorarioRotativoSinDiasSeMuestraVacio()
        Using frmRotativos As New TalviVan.FrmHorariosRotativos
            GetType(TalviVan.FrmHorariosRotativos).GetField("_ctrlHorariosData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                SetValue(frmRotativos, New DataView(New DataTable))
            frmRotativos.PoblarTablaDelServidor()
            Xunit.Assert.Equal(0, CType(frmRotativos.dgvHorariosRotativos.DataSource, DataView).Count)
        End Using
    End Sub

    ''' <summary>
    ''' Leaving Monday's second-break start copies it to the rest of the week, Sunday included.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElInicioDelBreak2DelLunesSeCopiaHastaElDomingo()
        Using frmNuevo As New TalviVan.FrmHorarioNormalNuevo(-1)
            frmNuevo.dtpLunesBreak2Entrada.Value = New DateTime(1900, 1, 1, 10, 0, 0)
            GetType(System.Windows.Forms.Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(frmNuevo.dtpLunesBreak2Entrada, {EventArgs.Empty})
            Xunit.Assert.Equal(New DateTime(1900, 1, 7, 10, 0, 0), frmNuevo.dtpDomingoBreak2Entrada.Value)
        End Using
    End Sub

    ''' <summary>
    ''' Leaving Monday's second-break start keeps the second-break return already copied to Sunday.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElRegresoDelBreak2DelDomingoSeConservaAlSalirDelInicioDelLunes()
        Dim alSalir As Reflection.MethodInfo = GetType(System.Windows.Forms.Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using frmNuevo As New TalviVan.FrmHorarioNormalNuevo(-1)
            frmNuevo.dtpLunesBreak2Salida.Value = New DateTime(1900, 1, 1, 10, 30, 0)
            alSalir.Invoke(frmNuevo.dtpLunesBreak2Salida, {EventArgs.Empty})
            alSalir.Invoke(frmNuevo.dtpLunesBreak2Entrada, {EventArgs.Empty})
            Xunit.Assert.Equal(New DateTime(1900, 1, 7, 10, 30, 0), frmNuevo.dtpDomingoBreak2Salida.Value)
        End Using
    End Sub

End Class

