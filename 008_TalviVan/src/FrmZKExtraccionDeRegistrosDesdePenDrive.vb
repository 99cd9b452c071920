Imports System.IO

Namespace TalviVan
Public Class FrmZKExtraccionDeRegistrosDesdePenDrive

    ''' <summary>
    ''' Set by RefrescaDataSet to the number of rows in dvEmpleadosRegistradosEnTerminales. It
    ''' becomes -1 when that count is above ini_Ad.LicNoUsuarios. Because it is public, code outside
    ''' the form can read it after IniciarForma has run.
    ''' </summary>
    Public intCantidadEmpleadosRegistrados As Integer
    ''' <summary>
    ''' One child form instance is kept and reused between calls of LanzarExtraccionNoSincronizada.
    ''' It is created again only when it is Nothing or has been disposed.
    ''' </summary>
    Dim frmFrmExtraccionZKNoSincronizados As FrmZKExtraccionNoEncontrados
    Dim frmFrmEventosGenerados As FrmZKEventosGenerados
    ''' <summary>
    ''' Holds the rows read from the selected file. Its columns are built by CrearEstructuraTabla,
    ''' and every column is String. Rows enter through NewRow and Rows.Add, and AcceptChanges is
    ''' never called, so they stay in the Added state; the views that use DataViewRowState.Added
    ''' depend on this.
    ''' </summary>
    Dim dtRegistrosArchivo As New DataTable
    ''' <summary>
    ''' Filled by RefrescaDataSet. Tables(0) feeds dvEmpleadosRegistradosEnTerminales, and Tables(1)
    ''' is the terminal list walked by VerificarTerminalesHabilitadas, so the query must keep
    ''' returning both tables.
    ''' </summary>
    Dim dsNoEncontrados As DataSet
    ''' <summary>
    ''' The lookup view used by Extraer. Its RowFilter is replaced once per file row and set back to
    ''' Nothing when the pass ends.
    ''' </summary>
    Dim dvEmpleadosRegistradosEnTerminales As DataView
    ''' <summary>
    ''' Refiltered for every grid row in Proceso_Grabado_y_Generacion_Exitosos. A row is written
    ''' only when exactly one log row matches the filter.
    ''' </summary>
    Dim dvlogsEventosTerminalesSQL As DataView
    ''' <summary>
    ''' Set only by IniciarForma. It is compared with looked-up values to pick which SQL fragments
    ''' and which of the two row-building branches are used. It is also passed to
    ''' stringNoRepetirRegistros.
    ''' </summary>
    Dim gl_TipoExtraccion As String
    ''' <summary>
    ''' Full path of the file chosen in Extraer. EliminarRegistrosDeLasTerminales later deletes the
    ''' file at this path and shows it in its prompt.
    ''' </summary>
    Dim gl_Archivo_ASIS_TMP As String
    ''' <summary>
    ''' Taken from the first line of the file that has at least five fields. It is copied into every
    ''' row and tested again while the SQL for each row is built.
    ''' </summary>
    Dim gl_modeloTerminal As String
    ''' <summary>
    ''' Read by LanzarFormaEventosGenerados with CInt. An empty or unset value is replaced by 0
    ''' first, so the later test simply fails instead of throwing.
    ''' </summary>
    Dim gl_rellenarFechaRegistro As String
    ''' <summary>
    ''' Paired with gl_rellenarFechaRegistro. The events form opens only when this value is above
    ''' zero and differs from that one.
    ''' </summary>
    Dim gl_marcacionRellenada As String
#Region "FORMA"
    ''' <summary>
    ''' Entry point that must run before the form is shown. RefrescaDataSet has to come before
    ''' VerificarTerminalesHabilitadas because that method walks dsNoEncontrados.Tables(1).
    ''' CrearEstructuraTabla has to come before the Shown handler triggers Extraer, which calls
    ''' NewRow against these columns.
    ''' </summary>
    Sub IniciarForma(ByVal pTipoExtraccion As String)
        gl_TipoExtraccion = pTipoExtraccion
        CrearEstructuraTabla()
        RefrescaDataSet()
        VerificarTerminalesHabilitadas()
    End Sub
    Private Sub FrmZKExtraccionDeRegistrosDesdePenDrive_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Works out to half the free height plus 28. For example, a working area 1040 high and a
        ' form 600 high give (1040 + 28 - 600 + 28) / 2 = 248, which is 28 pixels below the exact
        ' centre of 220.
        Top = (Screen.PrimaryScreen.WorkingArea.Height + 28 - Height + 28) / 2
        ' Centres the form horizontally. A working area 1920 wide and a form 800 wide give a Left
        ' of 560.
        Left = (Screen.PrimaryScreen.WorkingArea.Width - Width) / 2
    End Sub
    ''' <summary>
    ''' The LIMPIAR state disables every button and the grid while the optional backup prompt and
    ''' the first extraction run. ExtraerDesdePenDrive ends by switching to the EXTRAER state, which
    ''' enables them again.
    ''' </summary>
    Private Sub FrmZKExtraccionDeRegistrosDesdePenDrive_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        tsbSalir.Visible = False
        HabilitarBotones("LIMPIAR")
        cmbQueEmpresas.SelectedIndex = 0
        Dim cantidadTerminales As Integer = CInt(Val(lblCantidadTerminalesHabilitadas.Text))
        ' If the user answers Yes, EjecutaRespaldarRestaurar runs in RESTAURAR mode before any
        ' file is read. Any other answer goes straight to extraction.
        If MsgBox("¿Desea hacer primero un respaldo y restauración de datos del sistema?", vbQuestion + vbYesNo, EmbeddedTextCache.LookupEmbeddedString(1501721852, 628165608, 12991459)) = vbYes Then
            EjecutaRespaldarRestaurar(Me, "RESTAURAR")
        End If
        ' Opens the file dialog right away, so the user does not have to press Extraer the first
        ' time.
        ExtraerDesdePenDrive()

    End Sub
#End Region

#Region "DATASET"
    ''' <summary>
    ''' Loads two data sources. The first is the event-log view used when saving. The second is the
    ''' employee/terminal DataSet used while extracting and when counting terminals.
    ''' </summary>
    Sub RefrescaDataSet()
        Me.Cursor = Cursors.WaitCursor

        ' A gl_Ad flag decides which system name the log query runs against:
        ' ini_Ad.NombreDelSistemaDeNominas or ini_Ad.NombreDelSistemaChecador. Both branches read
        ' the same base, gl_Ad.BaseDeDatosSeleccionada, and build the view from Tables(0) with a
        ' looked-up filter and sort.
        If gl_Ad.PerteneceAContpaq Then
            dvlogsEventosTerminalesSQL = New DataView(modLMDs.Obtener_dsDeSQL(EmbeddedTextCache.LookupEmbeddedString(1996303208, 628164080, 12991475), EmbeddedTextCache.LookupEmbeddedString(1556275155, 628164032, 12991459), EmbeddedTextCache.LookupEmbeddedString(1312153777, 628164032, 12991475), EmbeddedTextCache.LookupEmbeddedString(1971624193, 628164032, 12991475), ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0), EmbeddedTextCache.LookupEmbeddedString(434612349, 628164032, 12991475), EmbeddedTextCache.LookupEmbeddedString(1614979993, 628164032, 12991475), DataViewRowState.CurrentRows)

        Else
            dvlogsEventosTerminalesSQL = New DataView(modLMDs.Obtener_dsDeSQL(EmbeddedTextCache.LookupEmbeddedString(1254568070, 628164032, 12991475), EmbeddedTextCache.LookupEmbeddedString(432289822, 628164062, 12991457), EmbeddedTextCache.LookupEmbeddedString(1672035934, 628164062, 12991475), EmbeddedTextCache.LookupEmbeddedString(258320837, 628164062, 12991475), ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0), EmbeddedTextCache.LookupEmbeddedString(235853865, 628164062, 12991475), EmbeddedTextCache.LookupEmbeddedString(1938004669, 628164062, 12991475), DataViewRowState.CurrentRows)
        End If
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim sSelect_Actual As String = String.Empty

        ' Builds one statement from two SELECT_Extraccion parts. The first part is restricted by
        ' gl_Ad.IdEmpresaRegistradaSeleccionada; the second is joined on by the looked-up
        ' separator appended next. The result is then read as Tables(0) and Tables(1).
        sSelect_Actual += modLMDs.SELECT_Extraccion(EmbeddedTextCache.LookupEmbeddedString(2092546090, 628163962, 12991383), EmbeddedTextCache.LookupEmbeddedString(725777227, 628163758, 12991455) & gl_Ad.IdEmpresaRegistradaSeleccionada & EmbeddedTextCache.LookupEmbeddedString(888977270, 628163722, 12991447), EmbeddedTextCache.LookupEmbeddedString(102003989, 628163834, 12991427), ini_Ad.NombreDelSistemaChecador)

        sSelect_Actual += EmbeddedTextCache.LookupEmbeddedString(129834783, 628163780, 12991477)
        sSelect_Actual += modLMDs.SELECT_Extraccion(EmbeddedTextCache.LookupEmbeddedString(390976752, 628163792, 12991463), EmbeddedTextCache.LookupEmbeddedString(1471486528, 628163638, 12991465), EmbeddedTextCache.LookupEmbeddedString(671885584, 628163598, 12991467), ini_Ad.NombreDelSistemaChecador)

        ' This query runs against ini_Ad.BaseDatosInstanciaTalviVan. The log query above runs
        ' against the selected company base.
        dsNoEncontrados = modLMDs.Obtener_dsDeSQL(sSelect_Actual, EmbeddedTextCache.LookupEmbeddedString(1887505687, 628163598, 12991475), EmbeddedTextCache.LookupEmbeddedString(426505276, 628163598, 12991475), EmbeddedTextCache.LookupEmbeddedString(105059756, 628163598, 12991475), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        '-------------------------------------------------------------
        dvEmpleadosRegistradosEnTerminales = New DataView(dsNoEncontrados.Tables(0), EmbeddedTextCache.LookupEmbeddedString(942796557, 628163598, 12991475), EmbeddedTextCache.LookupEmbeddedString(1816167916, 628163598, 12991475), DataViewRowState.CurrentRows)
        'Cargamos en la variable global a cantidad de empleados registrados
        intCantidadEmpleadosRegistrados = dvEmpleadosRegistradosEnTerminales.Count
        ' The comparison is strictly greater. With a limit of 100, a count of 100 is kept and a
        ' count of 101 becomes -1.
        If intCantidadEmpleadosRegistrados > ini_Ad.LicNoUsuarios Then
            'mandamos a imprimir un mensaje metiendo un valor -1 para que no imprima
            intCantidadEmpleadosRegistrados = -1
        End If

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Funciones y Procedimientos Generales"
    ''' <summary>
    ''' The alternating White/Lavender colours are tied to row positions, so they are applied again
    ''' after every user sort.
    ''' </summary>
    Private Sub dgvRegistros_Sorted(sender As Object, e As EventArgs) Handles dgvRegistros.Sorted
        'Este se usa cuando se ordena el dgvfechas
        ColorearGRILLA(dgvRegistros, Color.White, Color.Lavender)
    End Sub

    ''' <summary>
    ''' Runs VerificarCodigoHabilitacion for each terminal row using three of its columns. Rows that
    ''' fail get a looked-up value written into one column. The label then shows how many rows have
    ''' Habilitada = 1.
    ''' </summary>
    Sub VerificarTerminalesHabilitadas()

        For Each Fila As Object In dsNoEncontrados.Tables(1).Rows
            ' Fila is typed As Object, so the column reads and the write below are late-bound
            ' calls on the underlying DataRow.
            If Not VerificarCodigoHabilitacion(False, True, Fila(EmbeddedTextCache.LookupEmbeddedString(1800432412, 628164176, 12991487)), Fila(EmbeddedTextCache.LookupEmbeddedString(2126072268, 628164010, 12991461)), Fila(EmbeddedTextCache.LookupEmbeddedString(1056256510, 628163970, 12991467))) Then
                Fila(EmbeddedTextCache.LookupEmbeddedString(814082818, 628163990, 12991487)) = EmbeddedTextCache.LookupEmbeddedString(1685200525, 628163986, 12991479)
            End If
        Next
        'Calcular la cantidad de terminales habilitadas
        Dim dgvDatosTerminales As New DataGridView
        ' The DataGridView is created only to hold this view, and it is never placed on the form.
        ' The count comes from the DataView after it applies the Habilitada = 1 filter.
        dgvDatosTerminales.DataSource = New DataView(dsNoEncontrados.Tables(1), "Habilitada = 1", EmbeddedTextCache.LookupEmbeddedString(302098551, 628164072, 12991475), DataViewRowState.CurrentRows)
        'Imprimir en pantalla
        lblCantidadTerminalesHabilitadas.Text = Format(CType(dgvDatosTerminales.DataSource, DataView).Count, "0 Terminales")
    End Sub

    ''' <summary>
    ''' Runs the same sequence the Shown handler starts: file dialog, load, colour, dialog for
    ''' unsynchronised rows, then button state.
    ''' </summary>
    Private Sub tsbExtraer_Click(sender As Object, e As EventArgs) Handles tsbExtraer.Click
        ExtraerDesdePenDrive()
    End Sub

    ''' <summary>
    ''' The order matters here. The EXTRAER state at the end calls LimpiarVentana, which empties
    ''' dtRegistrosArchivo and unbinds the grid. Anything that needs the loaded rows therefore has
    ''' to run before that call, as LanzarExtraccionNoSincronizada does.
    ''' </summary>
    Public Sub ExtraerDesdePenDrive()
        Extraer()
        ColorearGRILLA(dgvRegistros, Color.White, Color.Lavender)
        LanzarExtraccionNoSincronizada()
        HabilitarBotones("EXTRAER")
    End Sub

    ''' <summary>
    ''' Reads a tab-separated text file chosen by the user into dtRegistrosArchivo, one row per data
    ''' line. It then fills two extra columns from the first matching employee in
    ''' dvEmpleadosRegistradosEnTerminales. Finally it binds the rows to the grid sorted by
    ''' idEmpleado.
    ''' </summary>
    Public Sub Extraer()
        ' This one word is used three times: in the dialog title, in the suggested file name, and
        ' as the text the chosen path must contain.
        Dim strMensaje As String = "Tarjetas_ZK"

        ofdPenDrive.Title = "CARGAR " & strMensaje
        ofdPenDrive.Multiselect = False
        ofdPenDrive.CheckFileExists = True
        ofdPenDrive.CheckPathExists = True
        ' The default extension is only a dialog hint. The file is read below as plain text with
        ' StreamReader, not as a spreadsheet.
        ofdPenDrive.DefaultExt = "xls"

        ofdPenDrive.FileName = EmbeddedTextCache.LookupEmbeddedString(1849635820, 628162994, 12991473) & strMensaje
        ofdPenDrive.InitialDirectory = EmbeddedTextCache.LookupEmbeddedString(1328191986, 628163004, 12991477)

        ' If the user cancels, nothing is read or cleared. Only the cursor reset at the end runs.
        If ofdPenDrive.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Defino los agentes de paciencia
            Dim filaRevisada As Integer = 0
            ' These counters appear in the two message boxes in the Catch block. They show how far
            ' the read loop and the lookup loop got before an error.
            Dim lineasLeidas As Integer = 0
            Dim lecturasDelModelo As Integer = 0
            Try
                'Verificar que sea el que estoy esperando, que tenga alguna parte de la palabra 
                If InStr(ofdPenDrive.FileName, strMensaje, CompareMethod.Text) = 0 Then
                    MsgBox("El archivo seleccionado, No contiene la información del sistema requerido." & vbCrLf & vbCrLf & "Busco: " & strMensaje, MsgBoxStyle.Critical, EmbeddedTextCache.LookupEmbeddedString(1802821663, 628162850, 12991459))
                    Exit Try
                End If

                Me.Cursor = Cursors.WaitCursor

                Dim lineaEnTurno As String
                ' Kept in the field so EliminarRegistrosDeLasTerminales can delete the same file
                ' after a successful save.
                gl_Archivo_ASIS_TMP = ofdPenDrive.FileName

                Using srFile As New StreamReader(gl_Archivo_ASIS_TMP)
                Dim Campos As Collections.ArrayList

                lineaEnTurno = "."
                Campos = New Collections.ArrayList()

                'Limpiamos Datatable 
                dtRegistrosArchivo.Rows.Clear()
                'Dejamos Limpia la Grid
                dgvRegistros.DataSource = Nothing
                ' The table, grid and counter are cleared only after a valid file has been chosen.
                ' A rejected or cancelled choice leaves the previous rows in place.
                tsslNumRegistros.Text = "0"


                'Creamos el Datarow para asignar valores antes de pasarlos al datatable 
                Dim drdatosTarjetaZKTMP As DataRow
                Dim var As String = String.Empty

                ' The loop ends on the ReadLine check below, when ReadLine returns Nothing at end
                ' of file. The Until test only repeats that condition.
                Do
                    lineasLeidas += 1

                    lineaEnTurno = srFile.ReadLine()
                    ' Without this check, the Split on the next lines would be called on Nothing
                    ' and throw at end of file.
                    If lineaEnTurno Is Nothing Then Exit Do 'Esto sin esta Se muere la aplicacion

                    Dim TarjetasZK() As String
                    ' Fields are separated by tabs. Fields 0, 1, 2 and 4 are used, and field 3 is
                    ' ignored.
                    TarjetasZK = lineaEnTurno.Split(vbTab)
                    ' Blank lines and short lines are skipped without any message. A blank line
                    ' splits into a single field.
                    If TarjetasZK.Length < 5 Then Continue Do

                    Dim id As String = TarjetasZK(0).Trim()
                    Dim fecha As String = TarjetasZK(1).Trim()
                    Dim idMarcacionPreparada As String = TarjetasZK(2).Trim
                    Dim idMarcacionOriginal As String = TarjetasZK(4).Trim
                    ' This runs before the header test below. If the file starts with a header
                    ' line of at least five fields, the model is taken from that header's third
                    ' field.
                    If lecturasDelModelo = 0 Then
                        gl_modeloTerminal = ObtenerModelo_Terminal(idMarcacionPreparada)
                        lecturasDelModelo += 1
                    End If

                    ' Skips the header line, which is recognised by its first field being Codigo.
                    If id <> "Codigo" Then
                        ' NewRow uses the schema from CrearEstructuraTabla. If IniciarForma has
                        ' not run, the named columns do not exist and the assignments below throw.
                        drdatosTarjetaZKTMP = dtRegistrosArchivo.NewRow
                        drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(3862357, 628162876, 12991477)) = id
                        drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(1404359095, 628162828, 12991459)) = EmbeddedTextCache.LookupEmbeddedString(1442359535, 628162828, 12991475)

                        var = idMarcacionOriginal

                        ' Maps the original code in field 4 to a value for one column. For the
                        ' first case the result also depends on gl_modeloTerminal. Any code not
                        ' listed goes to Case Else.
                        Select Case var
                            Case EmbeddedTextCache.LookupEmbeddedString(618954372, 628162826, 12991473)
                                If gl_modeloTerminal = EmbeddedTextCache.LookupEmbeddedString(887360713, 628162912, 12991481) Then
                                    drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(26734584, 628162936, 12991467)) = EmbeddedTextCache.LookupEmbeddedString(1732366018, 628162740, 12991431)
                                ElseIf gl_modeloTerminal = EmbeddedTextCache.LookupEmbeddedString(908568008, 628162744, 12991487) Then
                                    drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(1448584021, 628162704, 12991467)) = EmbeddedTextCache.LookupEmbeddedString(528944976, 628162762, 12991429)
                                Else
                                    drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(363359887, 628162594, 12991467)) = EmbeddedTextCache.LookupEmbeddedString(666125361, 628162610, 12991459)
                                End If
                            Case EmbeddedTextCache.LookupEmbeddedString(1273338900, 628162824, 12991473)
                                drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(914502903, 628162570, 12991467)) = EmbeddedTextCache.LookupEmbeddedString(1399108936, 628162590, 12991487)
                            Case EmbeddedTextCache.LookupEmbeddedString(219709000, 628162838, 12991473)
                                drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(1362904883, 628162678, 12991467)) = EmbeddedTextCache.LookupEmbeddedString(1972470150, 628162680, 12991485)
                            Case EmbeddedTextCache.LookupEmbeddedString(595143528, 628162836, 12991473)
                                drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(2101829822, 628162640, 12991467)) = EmbeddedTextCache.LookupEmbeddedString(1107544489, 628164512, 12991459)
                            Case EmbeddedTextCache.LookupEmbeddedString(1423334948, 628162834, 12991473)
                                drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(166409974, 628164536, 12991467)) = EmbeddedTextCache.LookupEmbeddedString(160501617, 628164490, 12991485)
                            Case EmbeddedTextCache.LookupEmbeddedString(2015085063, 628162846, 12991479)
                                drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(1448537024, 628164578, 12991467)) = EmbeddedTextCache.LookupEmbeddedString(942334704, 628164598, 12991487)
                            Case EmbeddedTextCache.LookupEmbeddedString(1451359307, 628162842, 12991479)
                                drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(2073088519, 628164558, 12991467)) = EmbeddedTextCache.LookupEmbeddedString(793789264, 628164564, 12991481)
                            Case Else
                                drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(1944801476, 628164396, 12991467)) = EmbeddedTextCache.LookupEmbeddedString(281500899, 628164410, 12991457)
                        End Select

                        ' The date is stored exactly as read. The CDate on the next line parses
                        ' the same text using the current culture.
                        drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(1942813943, 628164368, 12991465)) = fecha
                        ' Builds the first two letters of the weekday name returned for the parsed
                        ' date, uppercased, then a separator, then the raw date text. If the
                        ' helper returned miercoles, the prefix would be MI. Text that cannot be
                        ' parsed as a date throws here and ends the whole read in the Catch block.
                        drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(261796185, 628164448, 12991459)) = Mid(DiaDeNumeroHaciaLetraSinAcento(CDate(fecha)), 1, 2).ToUpper() & EmbeddedTextCache.LookupEmbeddedString(846313476, 628164458, 12991477) & fecha
                        drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(1602935968, 628164420, 12991461)) = EmbeddedTextCache.LookupEmbeddedString(1097827174, 628164420, 12991475)
                        ' The original code is kept unchanged, alongside the mapped value set in
                        ' the Select Case.
                        drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(1483956273, 628164256, 12991447)) = var
                        ' Every row carries the same model value, the one found on the first
                        ' qualifying line.
                        drdatosTarjetaZKTMP(EmbeddedTextCache.LookupEmbeddedString(581256071, 628164238, 12991441)) = gl_modeloTerminal


                        ' Adding the row leaves it in the Added state, which the Added-only views
                        ' rely on.
                        dtRegistrosArchivo.Rows.Add(drdatosTarjetaZKTMP)
                    End If
                Loop Until lineaEnTurno Is Nothing
                srFile.Close()
                End Using

                ' Second pass over the loaded rows. Each row's id is put after a looked-up filter
                ' prefix, and when at least one employee matches, two columns are copied from the
                ' first match. Rows with no match keep those two columns empty.
                If dtRegistrosArchivo.Rows.Count > 0 Then
                    For indiceFila As Integer = 0 To dtRegistrosArchivo.Rows.Count - 1
                        ' Records the row index so the Catch block can report which row failed.
                        filaRevisada = indiceFila
                        dvEmpleadosRegistradosEnTerminales.RowFilter = Nothing
                        dvEmpleadosRegistradosEnTerminales.RowFilter = EmbeddedTextCache.LookupEmbeddedString(135338963, 628164336, 12991453) & dtRegistrosArchivo.Rows(indiceFila).Item(EmbeddedTextCache.LookupEmbeddedString(370376175, 628164346, 12991477))
                        'Recorrer dv para buscar la primer maracíon
                        If dvEmpleadosRegistradosEnTerminales.Count > 0 Then
                            dtRegistrosArchivo.Rows(indiceFila).Item(EmbeddedTextCache.LookupEmbeddedString(1795245150, 628164298, 12991459)) = dvEmpleadosRegistradosEnTerminales(0).Item(EmbeddedTextCache.LookupEmbeddedString(844524901, 628164314, 12991459))
                            dtRegistrosArchivo.Rows(indiceFila).Item(EmbeddedTextCache.LookupEmbeddedString(1655258280, 628164148, 12991461)) = dvEmpleadosRegistradosEnTerminales(0).Item(EmbeddedTextCache.LookupEmbeddedString(257831531, 628164110, 12991461))
                        End If
                    Next
                    ' Clears the filter so later users of the view see every employee again.
                    dvEmpleadosRegistradosEnTerminales.RowFilter = Nothing

                    'Que pasa con los que sí se encontraron en el catálogo de tarjetas 
                    dgvRegistros.DataSource = New DataView(dtRegistrosArchivo,
                                     "",
                                     "idEmpleado",
                                     DataViewRowState.Added)
                    'Imprimir en pantalla
                    tsslNumRegistros.Text = dgvRegistros.Rows.Count
                End If


            Catch ex As Exception
                ' Shows the two counters before the general exception form. The row index is
                ' meaningful only if the failure happened in the lookup pass; otherwise it is
                ' still 0.
                MsgBox(filaRevisada.ToString())
                MsgBox(lineasLeidas.ToString())
                LanzarFormaDeExcepciones(ex, "Extracción_Marcas")
            End Try
        End If

        ' Runs on every path, including cancel, a rejected file name and exceptions.
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Passes the loaded rows, sorted by Idempleado, to FrmZKExtraccionNoEncontrados with the mode
    ''' text Cambio_idEnArchivoTXT, and waits for that dialog to close. DoEvents first lets pending
    ''' repaints finish before the wait cursor appears.
    ''' </summary>
    Sub LanzarExtraccionNoSincronizada()
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        ' With no loaded rows, for example after a cancelled dialog, the child form is not opened.
        If dtRegistrosArchivo.Rows.Count <> 0 Then
            Dim dvAPoderImportar As New DataView(dtRegistrosArchivo, "", "Idempleado", DataViewRowState.Added)
            If dvAPoderImportar.Count <> 0 Then
                tsslNumRegistrosNoSincronizados.Text = Format(dvAPoderImportar.Count, "0")
                ' A form shown with ShowDialog is hidden rather than disposed when it closes. That
                ' is why the same instance can be found again here and reused.
                If frmFrmExtraccionZKNoSincronizados Is Nothing OrElse frmFrmExtraccionZKNoSincronizados.IsDisposed Then
                    frmFrmExtraccionZKNoSincronizados = New FrmZKExtraccionNoEncontrados
                Else
                    frmFrmExtraccionZKNoSincronizados.BringToFront()
                End If
                ' IniciarForma must receive the view before ShowDialog, because the dialog blocks
                ' this method until it closes.
                frmFrmExtraccionZKNoSincronizados.IniciarForma(dvAPoderImportar, "Cambio_idEnArchivoTXT")
                frmFrmExtraccionZKNoSincronizados.ShowDialog()
                frmFrmExtraccionZKNoSincronizados.Close()

            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Creates the eight String columns that Extraer fills and that the save routine reads through
    ''' the grid. The existing columns are cleared first, so a second call to IniciarForma does not
    ''' try to add duplicate column names.
    ''' </summary>
    Sub CrearEstructuraTabla()

        dtRegistrosArchivo.Columns.Clear()

        dtRegistrosArchivo.Columns.Add(New DataColumn(EmbeddedTextCache.LookupEmbeddedString(1219486576, 628163374, 12991477), GetType(String)))
        dtRegistrosArchivo.Columns.Add(New DataColumn(EmbeddedTextCache.LookupEmbeddedString(1537676113, 628163390, 12991459), GetType(String)))
        dtRegistrosArchivo.Columns.Add(New DataColumn(EmbeddedTextCache.LookupEmbeddedString(700987505, 628163350, 12991467), GetType(String)))
        dtRegistrosArchivo.Columns.Add(New DataColumn(EmbeddedTextCache.LookupEmbeddedString(24998696, 628163436, 12991465), GetType(String)))
        dtRegistrosArchivo.Columns.Add(New DataColumn(EmbeddedTextCache.LookupEmbeddedString(1648226956, 628163452, 12991459), GetType(String)))
        dtRegistrosArchivo.Columns.Add(New DataColumn(EmbeddedTextCache.LookupEmbeddedString(1520172651, 628163414, 12991461), GetType(String)))
        dtRegistrosArchivo.Columns.Add(New DataColumn(EmbeddedTextCache.LookupEmbeddedString(838461382, 628163250, 12991447), GetType(String)))
        dtRegistrosArchivo.Columns.Add(New DataColumn(EmbeddedTextCache.LookupEmbeddedString(1661061048, 628163216, 12991441), GetType(String)))

        ' Any rows left from before are removed together with the old schema.
        dtRegistrosArchivo.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Passes BaseDeDatosControl as the target text placed into every row's SQL. A successful save
    ''' leads to the prompt to delete the source file. A failed save re-enables Grabar and Volver so
    ''' the user can try again.
    ''' </summary>
    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        'Verificar que sí hay algo que grabar '
        If dgvRegistros.Rows.Count > 0 Then
            If Proceso_Grabado_y_Generacion_Exitosos("BaseDeDatosControl") Then
                EliminarRegistrosDeLasTerminales()
            Else
                HabilitarBotones("GUARDAR_TERMINALES")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns each grid row into SQL and sends it in batches of up to 500 rows. Grid rows whose
    ''' employee and date match no log row, or more than one, are written only to the log. It
    ''' returns True when the last server reply was not empty, and it always ends by showing the log
    ''' through LanzarBitacora.
    ''' </summary>
    Function Proceso_Grabado_y_Generacion_Exitosos(ByVal pGrabarEnBaseA As String) As Boolean
        ' The return value stays False if the loop sends nothing or if an exception occurs,
        ' because True is assigned only as the last step inside Try.
        Proceso_Grabado_y_Generacion_Exitosos = False
        Me.Cursor = Cursors.WaitCursor
        ' Disables every button and the grid while saving. The caller decides the next state from
        ' the return value.
        HabilitarBotones("LIMPIAR")
        InhabilitarShowWindow()
        Dim sDescripcionMovimiento As String = String.Empty
        Dim sLOGErrores As String = String.Empty
        Dim sResultadoSQL As String = String.Empty
        Dim iMovientos_GRABADOS As Integer = 0
        Dim iMovientos_ERRORES As Integer = 0
        Dim sIdEmpleadoRegistro As String = String.Empty
        Dim iAnioMarcacion As Integer = 0
        Dim anioBD2017AtrasUnoAtras As Integer = 0
        Dim pidEmpleado_Mayor As Integer = 0

        'Preparando String Principal
        Dim sSQL_update_Append_EncabezadoTERMINALES As String = String.Empty
        ' Left empty until the first fully matched row. Its length is used as a flag so that the
        ' header extension and the footer are built only once.
        Dim sSQL_Append_PieTERMINALES As String = String.Empty

        Try
            Dim dmlSQL_Coordinador As String = String.Empty
            Dim filasNPTot As Integer = 0
            ' Batch size. filasNPTot counts rows toward this limit, including rows that only
            ' produced log lines.
            Dim iFilaNPTot As Integer = 500
            ' True while dmlSQL_Coordinador holds a header but no footer. The check after the loop
            ' uses it to send a last batch that no row closed.
            Dim bLoteAbierto As Boolean = False

            ' The fixed start of the header. More fragments are added later, chosen by
            ' gl_TipoExtraccion, when the first fully matched row is met.
            sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(625176567, 628171396, 12991455)
            sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(195731773, 628171514, 12991433)
            sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1093187433, 628171286, 12991399)
            sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(296655792, 628171170, 12991399)
            sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1074824915, 628171214, 12991383)
            sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1839999999, 628171114, 12991383)
            sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1404405013, 628170902, 12991383)
            sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1643414598, 628170802, 12991383)

            'PROCESO de LANZAMIENTO MasterDetail
            For Each drFilaActiva As Object In dgvRegistros.Rows
                ' Shows the 1-based row number in the progress window. Row index 0 is shown as 1.
                HabilitarShowWindow("Pasando datos a TALVIVAN" & vbCrLf & drFilaActiva.Index + 1, Color.White, Color.Blue, False, EmbeddedTextCache.LookupEmbeddedString(753646520, 628172676, 12991437))
                sDescripcionMovimiento = EmbeddedTextCache.LookupEmbeddedString(1478838692, 628172672, 12991479)
                sIdEmpleadoRegistro = dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1673309058, 628172698, 12991461), CInt(drFilaActiva.Index)).Value.ToString()
                iAnioMarcacion = CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(229540681, 628172742, 12991465), CInt(drFilaActiva.Index)).Value).Year
                'Modificamos la tabla memoria para enlazar
                dvlogsEventosTerminalesSQL.RowFilter = Nothing
                ' Filters the log view by the row's employee id and two dates taken from grid
                ' columns, each converted with FechaHaciaANSI. Only the count of matches decides
                ' whether the row is written.
                dvlogsEventosTerminalesSQL.RowFilter = EmbeddedTextCache.LookupEmbeddedString(751954564, 628172590, 12991469) & sIdEmpleadoRegistro & EmbeddedTextCache.LookupEmbeddedString(954449115, 628172572, 12991425) & FechaHaciaANSI(CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1659343411, 628172658, 12991465), CInt(drFilaActiva.Index)).Value)) & EmbeddedTextCache.LookupEmbeddedString(1271153544, 628172462, 12991449) & FechaHaciaANSI(CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1912594618, 628172420, 12991465), CInt(drFilaActiva.Index)).Value))
                ' With no match, a log line is added. Strings.Right keeps the last four characters
                ' of a looked-up prefix followed by the row number. Row 7 therefore shows the
                ' prefix's last three characters, then 7.
                If dvlogsEventosTerminalesSQL.Count = 0 Then
                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(665477219, 628172516, 12991461) & Strings.Right(EmbeddedTextCache.LookupEmbeddedString(1724100105, 628172524, 12991483) & (drFilaActiva.Index + 1).ToString(), 4) & EmbeddedTextCache.LookupEmbeddedString(20582077, 628172374, 12991343) & Format(CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1643054843, 628172204, 12991465), CInt(drFilaActiva.Index)).Value), EmbeddedTextCache.LookupEmbeddedString(1760862692, 628172174, 12991463)) & EmbeddedTextCache.LookupEmbeddedString(938159568, 628172278, 12991451) & dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(23666092, 628172230, 12991459), CInt(drFilaActiva.Index)).Value & EmbeddedTextCache.LookupEmbeddedString(320353754, 628172254, 12991485) & dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(910363550, 628172248, 12991477), CInt(drFilaActiva.Index)).Value & EmbeddedTextCache.LookupEmbeddedString(2065472043, 628172076, 12991473) & EmbeddedTextCache.LookupEmbeddedString(15573640, 628172072, 12991479)
                    ' The counter goes up even though nothing is added to the SQL. These rows
                    ' still count toward the 500-row limit, but a batch is sent only from a
                    ' matched row.
                    filasNPTot += 1
                ElseIf dvlogsEventosTerminalesSQL.Count > 1 Then
                    ' More than one match is treated as ambiguous. It gets a log line in the same
                    ' layout, and no SQL is built for the row.
                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(2010831191, 628172034, 12991461) & Strings.Right(EmbeddedTextCache.LookupEmbeddedString(1939110330, 628172042, 12991483) & (drFilaActiva.Index + 1).ToString(), 4) & EmbeddedTextCache.LookupEmbeddedString(762418557, 628171938, 12991421) & Format(CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(2131032002, 628171960, 12991465), CInt(drFilaActiva.Index)).Value), EmbeddedTextCache.LookupEmbeddedString(357465232, 628171930, 12991463)) & EmbeddedTextCache.LookupEmbeddedString(1686329762, 628171824, 12991401) & dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1236092725, 628171776, 12991459), CInt(drFilaActiva.Index)).Value & EmbeddedTextCache.LookupEmbeddedString(1235762831, 628171800, 12991485) & dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(659081638, 628171874, 12991477), CInt(drFilaActiva.Index)).Value & EmbeddedTextCache.LookupEmbeddedString(1157370566, 628171894, 12991473) & EmbeddedTextCache.LookupEmbeddedString(834460560, 628171890, 12991479)
                    filasNPTot += 1
                Else
                    ' Exactly one match. Two integer columns from that log row are copied into the
                    ' SQL below, one after the other.
                    anioBD2017AtrasUnoAtras = CInt(dvlogsEventosTerminalesSQL(0)(EmbeddedTextCache.LookupEmbeddedString(2099243086, 628171840, 12991457)))
                    pidEmpleado_Mayor = CInt(dvlogsEventosTerminalesSQL(0)(EmbeddedTextCache.LookupEmbeddedString(99027021, 628173734, 12991465)))

                    'Saber Si ya existe Este código en las diferentes Base de datos
                    Dim dsRegCreados As DataSet
                    ' Runs one query per matched row for the selected company.
                    ' SiExisteAnteriormente ends up with the flag from the last returned row, and
                    ' it stays False if the query returns no rows.
                    dsRegCreados = modLMDs.Obtener_dsDeSQL(EmbeddedTextCache.LookupEmbeddedString(993622635, 628173570, 12991319) & gl_Ad.IdEmpresaRegistradaSeleccionada, EmbeddedTextCache.LookupEmbeddedString(434023276, 628173570, 12991475), EmbeddedTextCache.LookupEmbeddedString(483545791, 628173570, 12991475), EmbeddedTextCache.LookupEmbeddedString(1914780966, 628173570, 12991475), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    Dim SiExisteAnteriormente As Boolean = False

                    For Each datosBDTMP As DataRow In dsRegCreados.Tables(0).Rows
                        SiExisteAnteriormente = datosBDTMP(EmbeddedTextCache.LookupEmbeddedString(406871821, 628173684, 12991453))
                    Next
                    ' This fragment is appended before the batch check below. If that check opens
                    ' a new batch, it empties dmlSQL_Coordinador first.
                    If SiExisteAnteriormente And gl_TipoExtraccion = EmbeddedTextCache.LookupEmbeddedString(28288156, 628173638, 12991485) Then
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(873223726, 628173350, 12991315)
                    End If

                    ' Runs once per call, on the first matched row. It adds the type-specific
                    ' ending to the header and builds the footer that closes each batch.
                    If sSQL_Append_PieTERMINALES.Length = 0 Then
                    If gl_TipoExtraccion = EmbeddedTextCache.LookupEmbeddedString(1859328729, 628173352, 12991485) Then
                        sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(378465816, 628173282, 12991301)
                    Else
                        sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(684420280, 628173130, 12991323)
                    End If
                    sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1640970038, 628172846, 12991343)
                    If gl_TipoExtraccion = EmbeddedTextCache.LookupEmbeddedString(492020333, 628172848, 12991485) Then
                        sSQL_Append_PieTERMINALES += EmbeddedTextCache.LookupEmbeddedString(234157010, 628174824, 12991307)
                    Else
                        sSQL_Append_PieTERMINALES += EmbeddedTextCache.LookupEmbeddedString(564469267, 628174686, 12991321)
                    End If
                    sSQL_Append_PieTERMINALES += EmbeddedTextCache.LookupEmbeddedString(938328819, 628174384, 12991341)
                    sSQL_Append_PieTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1561982614, 628174330, 12991285)
                    sSQL_Append_PieTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1384671484, 628173956, 12991285)
                    sSQL_Append_PieTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1565183623, 628167566, 12991221)
                    End If
                    ' Starts a new batch with the completed header. The same header is reused for
                    ' every batch in this call.
                    If Not bLoteAbierto Then
                        bLoteAbierto = True
                        dmlSQL_Coordinador = String.Empty
                        dmlSQL_Coordinador += sSQL_update_Append_EncabezadoTERMINALES
                    End If

                    ' Two branches build the same sequence of pieces from different looked-up
                    ' fragments. Only the first adds an extra fragment when SiExisteAnteriormente
                    ' is True. If gl_TipoExtraccion matches neither value, no SQL is added for the
                    ' row, and the counters and batch handling below do not run.
                    If gl_TipoExtraccion = EmbeddedTextCache.LookupEmbeddedString(1946775209, 628167568, 12991485) Then
                        ' Each row's SQL starts with the fragment from stringNoRepetirRegistros,
                        ' built from the row's employee id and formatted date.
                        dmlSQL_Coordinador += stringNoRepetirRegistros(CInt(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1680049617, 628167578, 12991477), CInt(drFilaActiva.Index)).Value), Format(CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1283611147, 628167622, 12991465), CInt(drFilaActiva.Index)).Value), EmbeddedTextCache.LookupEmbeddedString(1679012356, 628167466, 12991441)), gl_TipoExtraccion)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(950004810, 628167502, 12991407)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1584906523, 628167244, 12991217)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1669116471, 628167262, 12991485)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1971739663, 628167256, 12991477)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(495681405, 628167072, 12991483)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1609076506, 628167084, 12991479) & dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(4823414, 628167094, 12991477), CInt(drFilaActiva.Index)).Value
                        ' The default authorization value is the first character of a grid column.
                        ' The tests below may replace it.
                        Dim sIdAutorizacion As String = Mid(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1577412896, 628167060, 12991467), CInt(drFilaActiva.Index)).Value.ToString(), 1, 1)
                        ' The tests run in order. The two model-specific cases apply when the code
                        ' column is 0. After them come the cases 2 or 4 and 25. Any other code
                        ' uses its first character, so 31 would give 3.
                        If gl_modeloTerminal = EmbeddedTextCache.LookupEmbeddedString(932391575, 628167136, 12991481) And dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(85052194, 628167116, 12991447), CInt(drFilaActiva.Index)).Value = 0 Then
                            sIdAutorizacion = EmbeddedTextCache.LookupEmbeddedString(855837283, 628167134, 12991479)
                            dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1958390001, 628167128, 12991477) & sIdAutorizacion & EmbeddedTextCache.LookupEmbeddedString(134801230, 628166950, 12991473)
                        ElseIf gl_modeloTerminal = EmbeddedTextCache.LookupEmbeddedString(1153062645, 628166954, 12991487) And dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1043521867, 628166934, 12991447), CInt(drFilaActiva.Index)).Value = 0 Then
                            sIdAutorizacion = EmbeddedTextCache.LookupEmbeddedString(1863582861, 628166936, 12991479)
                            dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1509371826, 628167010, 12991477) & sIdAutorizacion & EmbeddedTextCache.LookupEmbeddedString(2108966162, 628167008, 12991473)
                        ElseIf dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1200490795, 628166988, 12991447), CInt(drFilaActiva.Index)).Value = 2 Or dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(533044145, 628166846, 12991447), CInt(drFilaActiva.Index)).Value = 4 Then
                            sIdAutorizacion = EmbeddedTextCache.LookupEmbeddedString(1170410835, 628166784, 12991479)
                            dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(617655123, 628166794, 12991477) & sIdAutorizacion & EmbeddedTextCache.LookupEmbeddedString(1410674806, 628166792, 12991473)
                        ElseIf dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(2072924821, 628166900, 12991447), CInt(drFilaActiva.Index)).Value = 25 Then
                            sIdAutorizacion = EmbeddedTextCache.LookupEmbeddedString(321365476, 628166854, 12991479)
                            dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(2135259060, 628166848, 12991477) & sIdAutorizacion & EmbeddedTextCache.LookupEmbeddedString(902357886, 628166862, 12991473)
                        Else
                            dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1172261039, 628166870, 12991483) & Mid(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(747636505, 628166702, 12991467), CInt(drFilaActiva.Index)).Value.ToString(), 1, 1) & EmbeddedTextCache.LookupEmbeddedString(1499311161, 628166706, 12991473)
                        End If
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1299774222, 628166714, 12991483)
                        ' The date is written with a looked-up format pattern. The Format call
                        ' will not accept a cell that cannot be converted to a date.
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(592462327, 628166752, 12991449) & Format(CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(2018144291, 628166726, 12991465), CInt(drFilaActiva.Index)).Value), EmbeddedTextCache.LookupEmbeddedString(997386394, 628168618, 12991441)) & EmbeddedTextCache.LookupEmbeddedString(904527328, 628168630, 12991479)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1547406179, 628168634, 12991487)
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(2002541966, 628168582, 12991479) & gl_Ad.idUsuario
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1646018474, 628168592, 12991461)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(2028369194, 628168676, 12991487)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(565213949, 628168672, 12991479)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1753849402, 628168480, 12991411)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(4511553, 628168494, 12991473) & dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(934378960, 628168488, 12991477), CInt(drFilaActiva.Index)).Value
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(59047561, 628168504, 12991477) & Format(CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(2054264472, 628168478, 12991465), CInt(drFilaActiva.Index)).Value), EmbeddedTextCache.LookupEmbeddedString(728942879, 628168514, 12991441)) & EmbeddedTextCache.LookupEmbeddedString(760692242, 628168512, 12991473)
                        ' Appends the two values taken from the matching log row, then the
                        ' employee id, the year of the marking, the user id, the description and
                        ' pGrabarEnBaseA, each after its own looked-up separator.
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1867057443, 628168524, 12991479) & anioBD2017AtrasUnoAtras
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(177830758, 628168534, 12991477) & sIdEmpleadoRegistro & EmbeddedTextCache.LookupEmbeddedString(584569332, 628168532, 12991473)
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1479084735, 628168528, 12991479) & iAnioMarcacion
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1032305826, 628168540, 12991479) & pidEmpleado_Mayor
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(971854497, 628168536, 12991479) & gl_Ad.idUsuario
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1459168664, 628168354, 12991477) & sDescripcionMovimiento & EmbeddedTextCache.LookupEmbeddedString(874624285, 628168352, 12991473)
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1557866966, 628168362, 12991477) & pGrabarEnBaseA & EmbeddedTextCache.LookupEmbeddedString(990564469, 628168360, 12991473)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1268547763, 628168382, 12991481)
                        If SiExisteAnteriormente Then
                            dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1992303304, 628168222, 12991315)
                        End If

                        'Punto para grabar las lineas que se han ido agregando
                        filasNPTot += 1
                        ' Sends the batch when this is the last grid row or when the counter
                        ' reaches 500. With 1203 rows that all match, batches go out after rows
                        ' 500, 1000 and 1203. If the last grid row does not match, no batch is
                        ' sent here, and the check after the loop sends it.
                        If drFilaActiva.Index + 1 = dgvRegistros.Rows.Count Or filasNPTot >= iFilaNPTot Then
                            ' Resets the counter, marks the batch closed and adds the footer
                            ' before sending, so the next matched row starts a new header.
                            filasNPTot = 0
                            bLoteAbierto = False
                            dmlSQL_Coordinador += sSQL_Append_PieTERMINALES
                            HabilitarShowWindow("Pasando datos a TalviVan.", Color.White, Color.Blue, False, "Ejecutando Operaciones en el Servidor SQL.")

                            ' The looked-up last argument differs between the two branches. The
                            ' code after the loop repeats the same pairing.
                            sResultadoSQL = modLMDs.Ejecutar_AfectacionDevuelveString(dmlSQL_Coordinador, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedTextCache.LookupEmbeddedString(1290162912, 628168136, 12991479))
                            If sResultadoSQL.Length > 0 Then
                                ' The reply is read as two numbers around an equals sign. For
                                ' 37=2, Res is 3, Mid gives 37 and 2, and the totals grow by 37
                                ' saved and 2 errors. A reply without an equals sign makes Res 0,
                                ' Mid is called with a length of -1, and the ArgumentException
                                ' falls into the Catch block.
                                Dim Res As Integer = InStr(sResultadoSQL, "=", CompareMethod.Text)
                                iMovientos_GRABADOS += CInt(Mid(sResultadoSQL, 1, Res - 1))
                                iMovientos_ERRORES += CInt(Mid(sResultadoSQL, Res + 1))

                                ' The check uses the running totals, not just this batch. The
                                ' explanation that names ini_Ad.NombreDelSistemaChecador is added
                                ' only while nothing has been counted at all.
                                If iMovientos_GRABADOS + iMovientos_ERRORES = 0 Then
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(1943258417, 628168146, 12991479)
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(2095282708, 628167844, 12991357)
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(1385681708, 628167840, 12991479)
                                    sLOGErrores = sLOGErrores & EmbeddedTextCache.LookupEmbeddedString(668314467, 628167934, 12991393) & ini_Ad.NombreDelSistemaChecador
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(783918591, 628167930, 12991479)
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(1335739525, 628167744, 12991353)
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(1208868397, 628167756, 12991479)
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(1553250036, 628167752, 12991479)
                                End If
                            End If
                        End If
                    ElseIf gl_TipoExtraccion = EmbeddedTextCache.LookupEmbeddedString(839380031, 628169634, 12991461) Then
                        ' Same layout as the first branch, built from its own looked-up fragments.
                        ' It has no extra fragment for SiExisteAnteriormente.
                        dmlSQL_Coordinador += stringNoRepetirRegistros(CInt(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1426498640, 628169644, 12991477), CInt(drFilaActiva.Index)).Value), Format(CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1743936031, 628169608, 12991465), CInt(drFilaActiva.Index)).Value), EmbeddedTextCache.LookupEmbeddedString(292074697, 628169724, 12991441)), gl_TipoExtraccion)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1908852805, 628169486, 12991421)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1137650383, 628169228, 12991217)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(453382741, 628169246, 12991485)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1583143540, 628169240, 12991477)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(53434922, 628169312, 12991483)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1336775677, 628169324, 12991479) & dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1810330494, 628169334, 12991477), CInt(drFilaActiva.Index)).Value
                        Dim sIdAutorizacion As String = Mid(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1472947092, 628169300, 12991467), CInt(drFilaActiva.Index)).Value.ToString(), 1, 1)
                        ' The same ordered tests as in the first branch: the model cases when the
                        ' code is 0, then 2 or 4, then 25, otherwise the first character.
                        If gl_modeloTerminal = EmbeddedTextCache.LookupEmbeddedString(611989481, 628169120, 12991481) And dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1180893795, 628169100, 12991447), CInt(drFilaActiva.Index)).Value = 0 Then
                            sIdAutorizacion = EmbeddedTextCache.LookupEmbeddedString(1620661362, 628169104, 12991473)
                            dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1588736207, 628169114, 12991477) & sIdAutorizacion & EmbeddedTextCache.LookupEmbeddedString(2067434335, 628169112, 12991473)
                        ElseIf gl_modeloTerminal = EmbeddedTextCache.LookupEmbeddedString(904953020, 628169196, 12991487) And dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(895800119, 628169160, 12991447), CInt(drFilaActiva.Index)).Value = 0 Then
                            sIdAutorizacion = EmbeddedTextCache.LookupEmbeddedString(1604689428, 628169180, 12991473)
                            dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(729238092, 628168998, 12991477) & sIdAutorizacion & EmbeddedTextCache.LookupEmbeddedString(1883110783, 628168996, 12991473)
                        ElseIf dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1322579136, 628168960, 12991447), CInt(drFilaActiva.Index)).Value = 2 Or dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1831920818, 628169074, 12991447), CInt(drFilaActiva.Index)).Value = 4 Then
                            sIdAutorizacion = EmbeddedTextCache.LookupEmbeddedString(1391355087, 628169030, 12991473)
                            dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1673231632, 628169024, 12991477) & sIdAutorizacion & EmbeddedTextCache.LookupEmbeddedString(209775011, 628169038, 12991473)
                        ElseIf dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(826520912, 628168874, 12991447), CInt(drFilaActiva.Index)).Value = 25 Then
                            sIdAutorizacion = EmbeddedTextCache.LookupEmbeddedString(943123936, 628168894, 12991473)
                            dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1121004380, 628168888, 12991477) & sIdAutorizacion & EmbeddedTextCache.LookupEmbeddedString(1839518885, 628168838, 12991473)
                        Else
                            dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(209769480, 628168832, 12991477) & Mid(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1978225330, 628168856, 12991467), CInt(drFilaActiva.Index)).Value.ToString(), 1, 1) & EmbeddedTextCache.LookupEmbeddedString(989047531, 628168940, 12991473)
                        End If
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1797993042, 628168948, 12991483)
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1949412362, 628168922, 12991449) & Format(CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1398186275, 628168752, 12991465), CInt(drFilaActiva.Index)).Value), EmbeddedTextCache.LookupEmbeddedString(210401390, 628168804, 12991441)) & EmbeddedTextCache.LookupEmbeddedString(1104267019, 628168800, 12991479)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1879113162, 628168820, 12991487)
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(2085063063, 628168816, 12991479) & gl_Ad.idUsuario
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(509254230, 628168778, 12991461)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(2055291415, 628168798, 12991487)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1621439715, 628168794, 12991479)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(524146372, 628170730, 12991395)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(654269071, 628170728, 12991473) & dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1546406924, 628170738, 12991477), CInt(drFilaActiva.Index)).Value
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(519556312, 628170690, 12991477) & Format(CDate(dgvRegistros(EmbeddedTextCache.LookupEmbeddedString(1589282952, 628170712, 12991465), CInt(drFilaActiva.Index)).Value), EmbeddedTextCache.LookupEmbeddedString(423853156, 628170508, 12991441)) & EmbeddedTextCache.LookupEmbeddedString(677913616, 628170506, 12991473)
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(950371450, 628170518, 12991479) & anioBD2017AtrasUnoAtras
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1324191074, 628170512, 12991477) & sIdEmpleadoRegistro & EmbeddedTextCache.LookupEmbeddedString(1682456802, 628170526, 12991473)
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(514004356, 628170522, 12991479) & iAnioMarcacion
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1303985560, 628170598, 12991479) & pidEmpleado_Mayor
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(82369305, 628170594, 12991479) & gl_Ad.idUsuario
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1246861400, 628170604, 12991477) & sDescripcionMovimiento & EmbeddedTextCache.LookupEmbeddedString(1947219161, 628170602, 12991473)
                        dmlSQL_Coordinador = dmlSQL_Coordinador & EmbeddedTextCache.LookupEmbeddedString(1650297629, 628170612, 12991477) & pGrabarEnBaseA & EmbeddedTextCache.LookupEmbeddedString(1358208646, 628170610, 12991473)
                        dmlSQL_Coordinador += EmbeddedTextCache.LookupEmbeddedString(1001756524, 628170618, 12991483)

                        filasNPTot += 1
                        ' The same flush rule as the first branch: the last grid row or 500
                        ' counted rows.
                        If drFilaActiva.Index + 1 = dgvRegistros.Rows.Count Or filasNPTot >= iFilaNPTot Then
                            filasNPTot = 0
                            bLoteAbierto = False
                            dmlSQL_Coordinador += sSQL_Append_PieTERMINALES
                            HabilitarShowWindow("Pasando datos a TalviVan.", Color.White, Color.Blue, False, "Ejecutando Operaciones en el Servidor SQL.")

                            sResultadoSQL = modLMDs.Ejecutar_AfectacionDevuelveString(dmlSQL_Coordinador, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedTextCache.LookupEmbeddedString(826155102, 628170292, 12991479))
                            If sResultadoSQL.Length > 0 Then
                                Dim Res As Integer = InStr(sResultadoSQL, "=", CompareMethod.Text)
                                iMovientos_GRABADOS += CInt(Mid(sResultadoSQL, 1, Res - 1))
                                iMovientos_ERRORES += CInt(Mid(sResultadoSQL, Res + 1))

                                If iMovientos_GRABADOS + iMovientos_ERRORES = 0 Then
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(503737291, 628170302, 12991479)
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(696570867, 628170112, 12991357)
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(1854381005, 628170124, 12991479)
                                    sLOGErrores = sLOGErrores & EmbeddedTextCache.LookupEmbeddedString(126709827, 628170202, 12991393) & ini_Ad.NombreDelSistemaChecador
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(1892120187, 628170022, 12991479)
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(1178822674, 628169900, 12991353)
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(480928575, 628169896, 12991479)
                                    sLOGErrores += EmbeddedTextCache.LookupEmbeddedString(382575828, 628169908, 12991479)
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            ' Covers a batch that is still open after the loop, for example when the last grid
            ' rows were unmatched. It adds the footer and sends the batch with the same looked-up
            ' argument that the matching branch uses for its type.
            If bLoteAbierto Then
                dmlSQL_Coordinador += sSQL_Append_PieTERMINALES
                If gl_TipoExtraccion = EmbeddedTextCache.LookupEmbeddedString(1946775209, 628167568, 12991485) Then
                    sResultadoSQL = modLMDs.Ejecutar_AfectacionDevuelveString(dmlSQL_Coordinador, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedTextCache.LookupEmbeddedString(1290162912, 628168136, 12991479))
                Else
                    sResultadoSQL = modLMDs.Ejecutar_AfectacionDevuelveString(dmlSQL_Coordinador, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedTextCache.LookupEmbeddedString(826155102, 628170292, 12991479))
                End If
                ' Parsed the same way as inside the loop, so a reply without an equals sign fails
                ' in the same way.
                If sResultadoSQL.Length > 0 Then
                    Dim Res As Integer = InStr(sResultadoSQL, "=", CompareMethod.Text)
                    iMovientos_GRABADOS += CInt(Mid(sResultadoSQL, 1, Res - 1))
                    iMovientos_ERRORES += CInt(Mid(sResultadoSQL, Res + 1))
                End If
            End If

            ' When anything was counted, the log is rebuilt. A summary with the system name and
            ' the saved and error totals, each right-aligned to five characters through
            ' Strings.Right, comes first, followed by the earlier log lines.
            If iMovientos_GRABADOS + iMovientos_ERRORES > 0 Then
                Dim sLOGProgre As String = String.Empty
                sLOGErrores = EmbeddedTextCache.LookupEmbeddedString(1227198444, 628169734, 12991435) & ini_Ad.NombreDelSistemaChecador & EmbeddedTextCache.LookupEmbeddedString(1287397799, 628169730, 12991479) & Strings.Right(EmbeddedTextCache.LookupEmbeddedString(77182804, 628169736, 12991481) & iMovientos_GRABADOS, 5) & EmbeddedTextCache.LookupEmbeddedString(503738950, 628169748, 12991479) & EmbeddedTextCache.LookupEmbeddedString(1755540626, 628163502, 12991397) & Strings.Right(EmbeddedTextCache.LookupEmbeddedString(893826658, 628163508, 12991481) & iMovientos_ERRORES, 5) & EmbeddedTextCache.LookupEmbeddedString(1196913860, 628163504, 12991479) & EmbeddedTextCache.LookupEmbeddedString(379813942, 628163516, 12991479) & sLOGErrores
            End If

            'Si se obtuvo respuesta del servidor, el grabado fue exitoso
            If sResultadoSQL.Length > 0 Then
                ' Success depends only on the last reply not being empty. A run with error counts
                ' still returns True, and a run where no row matched returns False.
                Proceso_Grabado_y_Generacion_Exitosos = True
            End If
        Catch ex As Exception
            ' Adds the message and stack trace to the log, which is still shown below. The return
            ' value stays False.
            sLOGErrores += Chr(13) & Chr(13) & "Ocurrió del error de: Proceso_Grabado_y_Generacion_Exitosos" & Chr(13) & Chr(13) & ex.Message & Chr(13) & Chr(13) & ex.StackTrace.Trim & Chr(13)
        End Try

        ' Runs after both success and failure, so the progress window is closed and the log is
        ' shown either way.
        InhabilitarShowWindow()
        Me.Cursor = Cursors.Default
        'FINALIZA EL PROCESO DE FILTRADO por GRABADO
        LanzarBitacora(Me, sLOGErrores, EmbeddedTextCache.LookupEmbeddedString(2096911254, 628163564, 12991427))
    End Function

    ''' <summary>
    ''' Builds a SQL fragment from fixed looked-up pieces around the employee id, with the date text
    ''' inserted four times. tipoTerminal, which receives gl_TipoExtraccion, selects one of two
    ''' middle pieces. The caller places the result at the start of each row's SQL.
    ''' </summary>
    Function stringNoRepetirRegistros(ByVal pIdEmpleadoRegistrado As Integer, ByVal pFecha As String, ByVal tipoTerminal As String) As String
        stringNoRepetirRegistros = String.Empty

        Dim sSQL_update_Append_EncabezadoTERMINALES As String = String.Empty
        sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(866564334, 628177054, 12991485)
        sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(525082006, 628176942, 12991395)
        sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(823912045, 628176948, 12991481)

        If tipoTerminal = EmbeddedTextCache.LookupEmbeddedString(433599671, 628176902, 12991485) Then
            sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(17191630, 628176962, 12991415)
        Else
            sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(766645794, 628178876, 12991429)
        End If

        sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1608294750, 628178816, 12991487)
        sSQL_update_Append_EncabezadoTERMINALES = sSQL_update_Append_EncabezadoTERMINALES & EmbeddedTextCache.LookupEmbeddedString(218700555, 628178928, 12991427) & pIdEmpleadoRegistrado
        sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1579854526, 628178936, 12991483)
        sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(62907743, 628178272, 12990875)
        sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(913353606, 628178284, 12991479)
        ' pFecha is inserted as given, already formatted by the caller with its looked-up pattern,
        ' between four separators.
        sSQL_update_Append_EncabezadoTERMINALES = sSQL_update_Append_EncabezadoTERMINALES & EmbeddedTextCache.LookupEmbeddedString(139868334, 628178098, 12991417) & pFecha & EmbeddedTextCache.LookupEmbeddedString(932209410, 628177982, 12991351) & pFecha & EmbeddedTextCache.LookupEmbeddedString(1038343248, 628171706, 12991351) & pFecha & EmbeddedTextCache.LookupEmbeddedString(1837097992, 628171526, 12991351) & pFecha & EmbeddedTextCache.LookupEmbeddedString(1354284745, 628171532, 12991481)
        sSQL_update_Append_EncabezadoTERMINALES += EmbeddedTextCache.LookupEmbeddedString(1012146571, 628171642, 12991425)

        stringNoRepetirRegistros = sSQL_update_Append_EncabezadoTERMINALES
    End Function

    ''' <summary>
    ''' Opens FrmZKEventosGenerados with previously recorded markings for the range given by the two
    ''' fields, but only when the test below holds and the query returns rows.
    ''' </summary>
    Public Sub LanzarFormaEventosGenerados()
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        ' Len of Nothing is 0, so an unset field becomes "0" and the CInt calls below read 0.
        If Len(gl_marcacionRellenada) = 0 Then gl_marcacionRellenada = 0
        If Len(gl_rellenarFechaRegistro) = 0 Then gl_rellenarFechaRegistro = 0

        ' With marking 12 and fill 15, 12 is above 0 and 15 - 12 = 3 is not 0, so the query runs.
        ' With 12 and 12, or with a marking of 0, nothing happens. A value that is not numeric
        ' makes CInt throw, and this method does not catch it.
        If CInt(gl_marcacionRellenada) > 0 And CInt(gl_rellenarFechaRegistro) - CInt(gl_marcacionRellenada) <> 0 Then
            Dim dsCalendario As DataSet
            Dim sSelect_Actual As String = String.Empty

            sSelect_Actual += EmbeddedTextCache.LookupEmbeddedString(1944118235, 628177436, 12991421)
            ' The two field values are placed between looked-up fragments of the filter passed to
            ' SELECT_Extraccion.
            sSelect_Actual += modLMDs.SELECT_Extraccion(EmbeddedTextCache.LookupEmbeddedString(1842118859, 628177490, 12991433), EmbeddedTextCache.LookupEmbeddedString(233037917, 628177286, 12991455) & gl_marcacionRellenada & EmbeddedTextCache.LookupEmbeddedString(1363323342, 628177392, 12991429) & gl_rellenarFechaRegistro, EmbeddedTextCache.LookupEmbeddedString(969555649, 628177188, 12991455), ini_Ad.NombreDelSistemaChecador)

            dsCalendario = modLMDs.Obtener_dsDeSQL(sSelect_Actual, EmbeddedTextCache.LookupEmbeddedString(887644430, 628177188, 12991475), EmbeddedTextCache.LookupEmbeddedString(1754037534, 628177188, 12991475), EmbeddedTextCache.LookupEmbeddedString(1341557053, 628177188, 12991475), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
            ' The view applies a looked-up filter and sort to the result.
            Dim dv As DataView = New DataView(dsCalendario.Tables(0), EmbeddedTextCache.LookupEmbeddedString(1806673572, 628177188, 12991475), EmbeddedTextCache.LookupEmbeddedString(1078298337, 628177188, 12991475), DataViewRowState.CurrentRows)

            'Que dv.Count no sea Cero
            If dsCalendario.Tables(0).Rows.Count <> 0 Then
                ' Reused when still alive. A modally shown form is hidden, not disposed, when it
                ' closes.
                If frmFrmEventosGenerados Is Nothing OrElse frmFrmEventosGenerados.IsDisposed Then
                    frmFrmEventosGenerados = New FrmZKEventosGenerados
                Else
                    frmFrmEventosGenerados.BringToFront()
                End If
                frmFrmEventosGenerados.Text = "MARCACIONES YA GRABADAS"
                frmFrmEventosGenerados.IniciarForma(dv)
                frmFrmEventosGenerados.ShowDialog()
                frmFrmEventosGenerados.Close()

            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets which toolbar buttons are enabled for a given step of the flow. Ayuda, Salir and the
    ''' grid are enabled first and then adjusted by the matching case. An unknown action text
    ''' changes only those three.
    ''' </summary>
    Sub HabilitarBotones(ByVal pAccion As String)
        tsbAyuda.Enabled = True
        tsbSalir.Enabled = True
        dgvRegistros.Enabled = True

        Select Case pAccion

            ' After extraction only Extraer is enabled. LimpiarVentana also empties the loaded
            ' rows and the grid.
            Case "EXTRAER"
                tsbExtraer.Enabled = True
                tsbGrabar.Enabled = False
                tsbVolver.Enabled = False
                tsbEliminar.Enabled = False
                LimpiarVentana()
                dgvRegistros.Focus()

            ' Grabar and Volver are enabled only when the grid has rows; otherwise Extraer is
            ' enabled again. Eliminar stays off in both cases.
            Case "GUARDAR_TERMINALES"
                If dgvRegistros.Rows.Count > 0 Then
                    tsbExtraer.Enabled = False
                    tsbGrabar.Enabled = True
                    tsbVolver.Enabled = True
                Else
                    tsbExtraer.Enabled = True
                    tsbGrabar.Enabled = False
                    tsbVolver.Enabled = False
                End If

                tsbEliminar.Enabled = False
                dgvRegistros.Focus()

            ' After a save attempt reaches the delete prompt, only Volver and Eliminar are
            ' available.
            Case "TERMINALES_GUARDADO"
                tsbExtraer.Enabled = False
                tsbGrabar.Enabled = False
                tsbVolver.Enabled = True
                tsbEliminar.Enabled = True
                dgvRegistros.Focus()

            ' Also turns off the three controls enabled at the top of this method, so nothing on
            ' the form can be used.
            Case "LIMPIAR"
                tsbExtraer.Enabled = False
                tsbGrabar.Enabled = False
                tsbVolver.Enabled = False
                tsbEliminar.Enabled = False
                tsbAyuda.Enabled = False
                tsbSalir.Enabled = False
                dgvRegistros.Enabled = False

        End Select
    End Sub

    ''' <summary>
    ''' Clears the loaded rows, unbinds the grid and resets both counters. dtRegistrosArchivo keeps
    ''' its columns.
    ''' </summary>
    Sub LimpiarVentana()

        dtRegistrosArchivo.Rows.Clear()
        dgvRegistros.DataSource = Nothing

        tsslNumRegistros.Text = "0"
        tsslNumRegistrosNoSincronizados.Text = "0"
    End Sub

    ''' <summary>
    ''' Goes back to the save state. Grabar is enabled again if the grid still has rows.
    ''' </summary>
    Private Sub tsbVolver_Click(sender As Object, e As EventArgs) Handles tsbVolver.Click
        HabilitarBotones("GUARDAR_TERMINALES")
    End Sub

    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click
        EliminarRegistrosDeLasTerminales()
    End Sub

    ''' <summary>
    ''' Asks for confirmation and deletes the file recorded in gl_Archivo_ASIS_TMP. Both answers
    ''' leave the buttons in the TERMINALES_GUARDADO state. This method does not handle exceptions
    ''' from DeleteFile.
    ''' </summary>
    Sub EliminarRegistrosDeLasTerminales()
        Dim sMensaje As String = String.Empty

        ' vbDefaultButton2 makes No the default button, so pressing Enter does not delete the
        ' file.
        If MsgBox("¿Está seguro de eliminar el archivo " & vbCrLf & gl_Archivo_ASIS_TMP & " ? ", vbQuestion + vbYesNo + vbDefaultButton2, EmbeddedTextCache.LookupEmbeddedString(636308357, 628177884, 12991459)) = vbYes Then
            HabilitarBotones("TERMINALES_GUARDADO")

            Me.Cursor = Cursors.WaitCursor

            My.Computer.FileSystem.DeleteFile(gl_Archivo_ASIS_TMP)

            Me.Cursor = Cursors.Default
        Else
            HabilitarBotones("TERMINALES_GUARDADO")
            MsgBox("No se ha eliminado el archivo", MsgBoxStyle.Information, EmbeddedTextCache.LookupEmbeddedString(1909576783, 628177754, 12991459))
        End If
    End Sub


#End Region

#Region "Controlers"

    ''' <summary>
    ''' Opens help through RutasTempoAyuda with two looked-up arguments.
    ''' </summary>
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rutaAyuda As New RutasTempoAyuda
        rutaAyuda.ruta_tempoayuda(EmbeddedTextCache.LookupEmbeddedString(2138546058, 628175940, 12991415), EmbeddedTextCache.LookupEmbeddedString(1516609027, 628177836, 12991451))
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the open-door image while the pointer is over Salir. The MouseLeave handler below
    ''' restores the closed image.
    ''' </summary>
    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

#End Region

End Class
End Namespace
