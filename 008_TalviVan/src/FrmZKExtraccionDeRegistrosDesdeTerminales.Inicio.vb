' Sets up the form that extracts records from attendance terminals. IniciarForma chooses one of
' two paths by terminal type: a local path that loads employee and record data, checks the enabled
' terminals and fills the terminal grid, or a cloud path that only stores the type and loads cloud
' data. RefrescaDataSet builds a filtered, sorted employee view from one of two databases, then
' sends a single batched query to the instance database and exposes its second result table as the
' records view. The records view's row count is checked against the licensed user limit.
Imports TalviVan.modBotones
Imports TalviVan.modFechas
Imports TalviVan.modFunciones
Imports TalviVan.modHerramientasParaImportarAExcel
Imports TalviVan.modLMDs
Imports System.Data.SqlClient

Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On the local path the data is loaded before the terminal checks and grid filling run.
    ''' _tipoTerminal is assigned only on the other path, so the local path leaves its previous
    ''' value in place.
    ''' </summary>
    Public Sub IniciarForma(ByVal pTipoTerminal As String)
        dgvTerminales.AccessibleDescription = ResourceStringBank.GetDecodedText(1866053023, 1694175872, 1081720520)
        If pTipoTerminal <> ResourceStringBank.GetDecodedText(1982525705, 1694175864, 1081720534) Then
            RefrescaDataSet(pTipoTerminal)
            VerificarTerminalesHabilitadas()
            LlenarElGridDeTerminales() 'Grid con las terminales disponibles

        Else
            Me._tipoTerminal = pTipoTerminal
            RefrescaDataSet_Nube(pTipoTerminal)
        End If
    End Sub
    Private Sub CenterForm(sender As Object, e As EventArgs)
        ' The expression works out to (H - h) / 2 + 28, so the form sits 28 pixels below true
        ' vertical centre; for a 1040-pixel working area and a 600-pixel form it gives 248 instead
        ' of 220. The Double result is rounded on assignment.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub
    Private Sub ShowInitialState(sender As Object, e As EventArgs)
        tsbSalir.Visible = False
        dgvTerminales.AccessibleDescription = ResourceStringBank.GetDecodedText(1909453096, 1694176602, 1081720532)
        HabilitarBotones(ResourceStringBank.GetDecodedText(874220705, 1694176574, 1081720514))
        ColorearGRILLA(dgvTerminales, Color.White, Color.Lavender)
        ColorearGRILLA(dgvRegistros, Color.White, Color.Lavender)
        ' The status label must hold integer text here, because CInt raises an exception on empty
        ' or non-numeric text; the message is shown only when the count is exactly zero.
        If CInt(tsslNumeroDeTerminales.Text) = 0 Then MsgBox(ResourceStringBank.GetDecodedText(1848266631, 1694175914, 1081720394), vbInformation, ResourceStringBank.GetDecodedText(407274619, 1694175898, 1081720526))
    End Sub
    ''' <summary>
    ''' Sorting reorders the rows, so the same two colours used at startup are applied again.
    ''' </summary>
    Private Sub dgvRegistros_Sorted(sender As Object, e As EventArgs) Handles dgvRegistros.Sorted
        ColorearGRILLA(dgvRegistros, Color.White, Color.Lavender)
    End Sub
    Public Sub RefrescaDataSet(ByVal pTipoTerminal As String)
        Me.Cursor = Cursors.WaitCursor
        Dim strModificador As String
        ' The modifier chosen here is used only by the first SELECT_Extraccion fragment below.
        If pTipoTerminal = ResourceStringBank.GetDecodedText(877129373, 1694176842, 1081720520) Then
            strModificador = ResourceStringBank.GetDecodedText(1566204195, 1694176788, 1081720556)
        Else
            strModificador = ResourceStringBank.GetDecodedText(598680081, 1694177254, 1081720556)
        End If
        'Llena DS con registros de empleados en Contpaq
        If gl_Ad.PerteneceAContpaq Then
            ' The employee source depends on the company setting: the payroll system database when
            ' PerteneceAContpaq is true, otherwise the attendance system. Both read the selected
            ' company database, and the view keeps only current rows of the first table, with a
            ' filter and sort applied.
            _cloudDataView = New DataView(Obtener_dsDeSQL(ResourceStringBank.GetDecodedText(1661147280, 1694177254, 1081720542),
                                         ResourceStringBank.GetDecodedText(1802205628, 1694177238, 1081720526),
                                         ResourceStringBank.GetDecodedText(2003020192, 1694177238, 1081720542),
                                         ResourceStringBank.GetDecodedText(782791886, 1694177238, 1081720542),
                                         ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0),
                                         ResourceStringBank.GetDecodedText(115941424, 1694177238, 1081720542),
                                         ResourceStringBank.GetDecodedText(415695489, 1694177238, 1081720542),
                                         DataViewRowState.CurrentRows)
        Else
            ' The selected company id is concatenated straight into the query text between two
            ' fixed pieces.
            _cloudDataView = New DataView(Obtener_dsDeSQL(ResourceStringBank.GetDecodedText(980436841, 1694177238, 1081720542),
                                         ResourceStringBank.GetDecodedText(722199434, 1694177216, 1081720524),
                                         ResourceStringBank.GetDecodedText(491548634, 1694177164, 1081720554) &
                                         gl_Ad.IdEmpresaRegistradaSeleccionada &
                                         ResourceStringBank.GetDecodedText(1623252891, 1694177120, 1081720562),
                                         ResourceStringBank.GetDecodedText(1492424810, 1694177120, 1081720542),
                                         ini_Ad.NombreDelSistemaChecador,
                                         gl_Ad.BaseDeDatosSeleccionada, True).Tables(0),
                                         ResourceStringBank.GetDecodedText(1321461969, 1694177120, 1081720542),
                                         ResourceStringBank.GetDecodedText(1379405760, 1694177120, 1081720542),
                                         DataViewRowState.CurrentRows)
        End If
        'Llena DS con registros de empleados del checador
        Dim stQuery As String
        stQuery = ""
        ' Two SELECT_Extraccion fragments, their separators and a closing piece are joined into
        ' one batch. Each statement returns its own table, so the order of the statements decides
        ' which index holds the records read below.
        stQuery &= SELECT_Extraccion(ResourceStringBank.GetDecodedText(1400745982, 1694177084, 1081720570), strModificador,
                                      ResourceStringBank.GetDecodedText(648719760, 1694177060, 1081720518), ini_Ad.NombreDelSistemaChecador)
        stQuery &= ResourceStringBank.GetDecodedText(1633180433, 1694177058, 1081720536)
        stQuery &= SELECT_Extraccion(ResourceStringBank.GetDecodedText(593967728, 1694176462, 1081720458),
                                      ResourceStringBank.GetDecodedText(349987992, 1694176432, 1081720516),
                                      ResourceStringBank.GetDecodedText(173484512, 1694176422, 1081720528), ini_Ad.NombreDelSistemaChecador)
        stQuery &= ResourceStringBank.GetDecodedText(1189126648, 1694176412, 1081720536)

        stQuery &= ResourceStringBank.GetDecodedText(2024953216, 1694176608, 1081720802)
        ' This query runs against the TalviVan instance database. The employee views above use
        ' the selected company database instead.
        _dataSet = Obtener_dsDeSQL(stQuery,
                                    ResourceStringBank.GetDecodedText(2129691019, 1694176608, 1081720542),
                                    ResourceStringBank.GetDecodedText(1284721671, 1694176608, 1081720542),
                                    ResourceStringBank.GetDecodedText(1779172841, 1694176608, 1081720542),
                                    ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        'Llena DV con registros turnos de empleados del checador
        _registrosView = New DataView(_dataSet.Tables(1),
                                      ResourceStringBank.GetDecodedText(1991080434, 1694176608, 1081720542),
                                      ResourceStringBank.GetDecodedText(1867108532, 1694176608, 1081720542),
                                      DataViewRowState.CurrentRows)
        ' The count comes from the filtered view, not the whole table. With a limit of 50, a view
        ' of 51 rows gives -1, while 50 rows keep the value 50.
        intCantidadEmpleadosRegistrados = _registrosView.Count
        If intCantidadEmpleadosRegistrados > ini_Ad.LicNoUsuarios Then
            intCantidadEmpleadosRegistrados = -1
        End If
        Me.Cursor = Cursors.Default
    End Sub

End Class
End Namespace
