Imports System.IO
Imports System.Text

Namespace TalviVan
''' <summary>
''' Form that loads a pipe-delimited text file into one of several catalogs chosen by radio button,
''' validating each line and building one batch of SQL text that a BackgroundWorker sends only after
''' every line has passed its checks.
''' </summary>
Public Class FrmImportaciones

    ''' <summary>
    ''' Number of lines the worker has finished. It is written on the worker thread and read by
    ''' bgwProceso_ProgressChanged to work out the percentage label.
    ''' </summary>
    Private contLineas As Integer
    ''' <summary>
    ''' Line count of the chosen file, taken in tsbImportar_Click before the worker starts; it also
    ''' becomes the progress bar Maximum.
    ''' </summary>
    Private totalLineas As Integer
    ''' <summary>
    ''' These fields are copied from the controls in tsbImportar_Click so that the worker reads
    ''' fixed values instead of touching the combo, text box and radio buttons from its own thread.
    ''' </summary>
    Private horario_P As String
    Private id_Horario As Integer
    Private rutaArchivo_P As String
    Private catalogo_P As String

    ''' <summary>
    ''' Dataset whose first table is bound to cmbHorarios; it stays referenced by the form as long
    ''' as that binding is in use.
    ''' </summary>
    Private dsCombos As DataSet
    ''' <summary>
    ''' Lists the periods of the selected company, ordered by upper-cased name, and binds them to
    ''' cmbHorarios: Id is the value and Nombre is the display text.
    ''' </summary>
    Private Sub FrmImportaciones_Load() Handles MyBase.Load
        Dim vSentenciaSQL As String

        vSentenciaSQL = String.Empty
        vSentenciaSQL += SELECT_Extraccion(" * ",
                    " FROM periodos with (nolock) WHERE IdEmpresaRegistrada = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " ORDER BY UPPER(Nombre)",
                    ResourceStringDecoder072.DecodeString(347711141, 800211900, 1974087616),
                    ini_Ad.NombreDelSistemaChecador)

        ' The query text ends with a semicolon, so further statements could be appended and
        ' Obtener_dsDeSQL would return one table per statement.
        vSentenciaSQL += ";"
        dsCombos = Obtener_dsDeSQL(vSentenciaSQL,
                       ResourceStringDecoder072.DecodeString(1335195190, 800211894, 1974087638),
                       ResourceStringDecoder072.DecodeString(992431282, 800211894, 1974087638),
                       ResourceStringDecoder072.DecodeString(1730848430, 800211894, 1974087638),
                       ini_Ad.NombreDelSistemaChecador,
                       ini_Ad.BaseDatosInstanciaTalviVan,
                       True)

        cmbHorarios.DataSource = dsCombos.Tables(0)
        cmbHorarios.ValueMember = "Id"
        cmbHorarios.DisplayMember = "Nombre"

        ' Reads the first selected Id. If the table has no rows, SelectedValue is Nothing and CInt
        ' turns it into 0.
        id_Horario = CInt(cmbHorarios.SelectedValue)

    End Sub

    ''' <summary>
    ''' Serves both as the btnSeleccionar click handler, where its return value is ignored, and as a
    ''' helper called from tsbImportar_Click, where the dialog result decides whether the import
    ''' goes on.
    ''' </summary>
    Private Function ImportarArchivo() As MsgBoxResult Handles btnSeleccionar.Click
        Me.openFile.Filter = "Archivos de Texto|*.txt"

        ' DialogResult.Cancel and MsgBoxResult.Cancel both have the value 2, so the Cancel
        ' comparison in tsbImportar_Click works across the two enums.
        Dim result As MsgBoxResult = Me.openFile.ShowDialog()

        Me.openFile.Dispose()

        ' The chosen path goes into txtRutaArchivo, which tsbImportar_Click later reads, trims and
        ' checks for existence.
        Me.txtRutaArchivo.Text = Me.openFile.FileName.Trim

        Return result
    End Function

    ''' <summary>
    ''' Checks the path, counts lines, takes a snapshot of the UI choices, sets up the progress
    ''' display, locks the controls and starts the worker. Each early Return leaves the controls
    ''' enabled and the worker idle.
    ''' </summary>
    Private Sub tsbImportar_Click(sender As Object, e As EventArgs) Handles tsbImportar.Click
        If Me.txtRutaArchivo.Text.Trim.Length = 0 Then
            If ImportarArchivo() = MsgBoxResult.Cancel Then
                Return
            End If
        End If

        ' A path that does not exist ends the click with no message.
        If My.Computer.FileSystem.FileExists(Me.txtRutaArchivo.Text.Trim) = False Then
            Return
        Else
            contLineas = 0
            ' Reads the whole file only to count its lines. The worker reads it again as a stream,
            ' so this count sets both the progress bar range and the denominator of the
            ' percentage.
            totalLineas = File.ReadAllLines(txtRutaArchivo.Text).Length

            ' An empty file never reaches the worker, and this check also keeps the percentage in
            ' bgwProceso_ProgressChanged from dividing by zero.
            If totalLineas = 0 Then
                MsgBox("El archivo no contiene ningun registro.", MsgBoxStyle.Exclamation, "Informacion")
                Return
            End If

            horario_P = cmbHorarios.Text
            id_Horario = CInt(cmbHorarios.SelectedValue)
            rutaArchivo_P = Me.txtRutaArchivo.Text.Trim
            ' Returns the text of the checked radio button, or an empty string if none is checked.
            ' Catalogo is built from this text on the worker thread.
            catalogo_P = CatalogoSeleccionado()

            Me.tsslPorcentaje.Text = "0 %"
            Me.tspbProgreso.Value = 0
            Me.tspbProgreso.Maximum = totalLineas

            ' Disables the import, file and catalog controls and enables Cancel.
            ' bgwProceso_RunWorkerCompleted turns them back.
            ActivarControles(False)
            bgwProceso.RunWorkerAsync()
        End If
    End Sub

    Private Sub bgwProceso_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwProceso.DoWork
        Try
            Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
            ' Hands off to the Function overload with the same name and stores its line total in
            ' e.Result. Both layers catch exceptions and pass them to LanzarFormaDeExcepciones, so
            ' errors are reported on this path and do not surface through e.Error.
            e.Result = bgwProceso_DoWork(worker, e)
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "#bgwProceso_DoWork")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the file line by line, validates the fields of each line against the selected catalog
    ''' and appends that line's statement text to vSentenciaSQL. After the last line it runs a
    ''' count, then the whole batch, then the count again. Any failed check sets e.Cancel and
    ''' returns before any statement is executed, so a bad line means nothing is written.
    ''' </summary>
    Private Function bgwProceso_DoWork(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs) As Integer
        Try
            Dim vSentenciaSQL As String = String.Empty
            ' The file is decoded with Windows code page 1252. The Using block closes the reader
            ' on every Return inside it, including the validation exits.
            Using objFile As New StreamReader(rutaArchivo_P, System.Text.Encoding.GetEncoding(1252))
            Dim objCat As New Catalogo(catalogo_P)
            Dim vLinea As String = objFile.ReadLine

            While vLinea IsNot Nothing
                ' Upper-cases the whole line before splitting, so every value written, names
                ' included, is stored in upper case.
                vLinea = vLinea.ToUpper
                ' Cancellation is checked once per line, before that line is processed. A cancel
                ' therefore stops between lines and discards everything gathered so far.
                If worker.CancellationPending Then
                    e.Cancel = True
                    Return totalLineas
                Else
                    ' Splits on the pipe character. For example, "12| Ventas " becomes {"12",
                    ' "VENTAS"} after the loop below trims each part.
                    Dim datos() As String = vLinea.Split("|")
                    For i As Integer = 0 To datos.Length - 1
                        ' Doubling single quotes lets each value sit inside a quoted SQL literal.
                        ' For example, D'ARC becomes D''ARC. Recortar relies on this form.
                        datos(i) = datos(i).Trim.Replace("'", "''")
                    Next

                    ' The field count must equal objCat.TotalCampos exactly. The messages show
                    ' contLineas, which is 0 for the first line of the file.
                    If datos.Length <> objCat.TotalCampos Then
                        MsgBox("El numero de columnas en la linea " & contLineas & " no corresponde al catalogo seleccionado.",
                            MsgBoxStyle.Exclamation, "Error")
                        e.Cancel = True
                        Return totalLineas
                    End If

                    ' The catalog name picks one of four layouts. Four names share a two-field
                    ' shape (numeric field 0, text field 1), one uses the long employee-style
                    ' layout, one has numeric field 1 and text field 0, and one has text field 0
                    ' plus numeric fields 1 through 4.
                    Select Case objCat.Nombre
                        Case ResourceStringDecoder072.DecodeString(1571898255, 800216882, 1974087628),
                             ResourceStringDecoder072.DecodeString(1213640902, 800216904, 1974087644),
                             ResourceStringDecoder072.DecodeString(2023306178, 800216934, 1974087668),
                             ResourceStringDecoder072.DecodeString(322073096, 800216952, 1974087640)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1433969415, 800217080, 1974087658) & objCat.Tabla &
                                ResourceStringDecoder072.DecodeString(1414835597, 800217072, 1974087646) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                                ResourceStringDecoder072.DecodeString(1617809151, 800213002, 1974087632)

                            ' Field 0 must pass IsNumeric. It is then placed into the statement as
                            ' it stands, with no conversion.
                            If IsNumeric(datos(0)) = False Then
                                MsgBox(ResourceStringDecoder072.DecodeString(871726548, 800213020, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(484337959, 800213082, 1974087572),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(124847740, 800213072, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(947678745, 800213102, 1974087636) & datos(0) & ResourceStringDecoder072.DecodeString(1553417300, 800213098, 1974087634)

                            ' Field 1 must hold 1 to 50 characters after trimming. A blank field
                            ' and an over-long field both cancel the import.
                            If datos(1).ToString.Trim.Length = 0 Or datos(1).ToString.Trim.Length > 50 Then
                                MsgBox(ResourceStringDecoder072.DecodeString(749093580, 800213116, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(1565503153, 800213202, 1974087612),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(1959959460, 800213224, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(436648811, 800213222, 1974087636) & datos(1) & ResourceStringDecoder072.DecodeString(488209507, 800213294, 1974087662)

                        ' This layout reads indices up to 32, so this catalog's TotalCampos has to
                        ' be at least 33 for the checked field count to keep these reads in range.
                        ' Its statement also carries the company Id and the Id of the period
                        ' chosen in cmbHorarios.
                        Case ResourceStringDecoder072.DecodeString(317936335, 800216966, 1974087620)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1522954227, 800213348, 1974087580) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                                ResourceStringDecoder072.DecodeString(467853291, 800213346, 1974087636) & id_Horario &
                                ResourceStringDecoder072.DecodeString(308927497, 800213372, 1974087632)

                            ' The key field is limited to 1 to 10 characters. Fields 1, 2 and 3
                            ' below are limited to 1 to 50, 1 to 25 and 1 to 25.
                            If datos(0).Trim.Length = 0 Or datos(0).Trim.Length > 10 Then
                                MsgBox(ResourceStringDecoder072.DecodeString(1807812025, 800213390, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(1757276805, 800213476, 1974087612),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(212478765, 800213498, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1645805066, 800213496, 1974087636) & datos(0) & ResourceStringDecoder072.DecodeString(346109847, 800213492, 1974087634)

                            If datos(1).Trim.Length = 0 Or datos(1).Trim.Length > 50 Then
                                MsgBox(ResourceStringDecoder072.DecodeString(1066473682, 800213510, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(1747929488, 800213628, 1974087612),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(114846044, 800213618, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1917361619, 800213616, 1974087636) & datos(1) & ResourceStringDecoder072.DecodeString(1071122301, 800213644, 1974087634)

                            If datos(2).Trim.Length = 0 Or datos(2).Trim.Length > 25 Then
                                MsgBox(ResourceStringDecoder072.DecodeString(782446107, 800213662, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(1103657867, 800213748, 1974087612),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(646382074, 800213770, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1541804968, 800213768, 1974087636) & datos(2) & ResourceStringDecoder072.DecodeString(1002035622, 800213764, 1974087634)

                            If datos(3).Trim.Length = 0 Or datos(3).Trim.Length > 25 Then
                                MsgBox(ResourceStringDecoder072.DecodeString(1906410306, 800213782, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(698515746, 800213900, 1974087612),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(480123905, 800213890, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1866295011, 800213888, 1974087636) & datos(3) & ResourceStringDecoder072.DecodeString(631866569, 800213916, 1974087634)
                            ' Joins fields 2, 3 and 1 with decoded separators and trims the result
                            ' to 50 characters with Recortar, so the combined value is cut to the
                            ' same limit as a single field.
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(2001845362, 800213914, 1974087636) &
                                Recortar(datos(2) & ResourceStringDecoder072.DecodeString(1461742682, 800213912, 1974087636) & datos(3) & ResourceStringDecoder072.DecodeString(1352047191, 800213910, 1974087636) & datos(1), 50) &
                                ResourceStringDecoder072.DecodeString(514948476, 800213906, 1974087634)
                            ' The fields from here on are optional. Recortar cuts each one to a
                            ' fixed length instead of rejecting it, so values that are too long
                            ' are shortened without a message.
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1819553763, 800213904, 1974087636) & Recortar(datos(21), 100) & ResourceStringDecoder072.DecodeString(1159352565, 800213932, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(498953484, 800213930, 1974087636) & Recortar(datos(22), 5) & ResourceStringDecoder072.DecodeString(1294187537, 800213926, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1576984584, 800213924, 1974087636) & Recortar(datos(23), 50) & ResourceStringDecoder072.DecodeString(661545473, 800213920, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1642989018, 800213950, 1974087636) & Recortar(datos(4), 25) & ResourceStringDecoder072.DecodeString(1330167152, 800213946, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1696357083, 800213944, 1974087636) & Recortar(datos(7), 50) & ResourceStringDecoder072.DecodeString(695948545, 800213940, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(451060267, 800213938, 1974087636) & Recortar(datos(8), 50) & ResourceStringDecoder072.DecodeString(357478254, 800213966, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1245082321, 800213964, 1974087636) & Recortar(datos(9), 1) & ResourceStringDecoder072.DecodeString(1753368942, 800213960, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1260725434, 800213958, 1974087636) & Recortar(datos(10), 1) & ResourceStringDecoder072.DecodeString(2048435883, 800213954, 1974087634)
                            ' A non-numeric field 11 is written as 0. For example, "ABC" gives 0
                            ' and "15" gives 15.
                            vSentenciaSQL += ResourceStringDecoder072.DecodeString(811848983, 800213952, 1974087636) & IIf(IsNumeric(datos(11)), datos(11), 0) & ResourceStringDecoder072.DecodeString(287371186, 800213980, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1085820654, 800213976, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(936534079, 800213970, 1974087632)
                            ' Uses the first four characters of field 15 only when they are
                            ' numeric, and a decoded fallback otherwise. For example, "1234XYZ"
                            ' gives 1234, while "AB12" takes the fallback.
                            vSentenciaSQL += ResourceStringDecoder072.DecodeString(1602609208, 800213968, 1974087636) &
                                IIf(IsNumeric(Mid(datos(15), 1, 4)), Mid(datos(15), 1, 4), ResourceStringDecoder072.DecodeString(1851210428, 800213968, 1974087638)) &
                                ResourceStringDecoder072.DecodeString(1477196170, 800213996, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(12995736, 800213992, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1611451907, 800213986, 1974087632)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(137240429, 800214012, 1974087632)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(2064890412, 800214002, 1974087644)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1164633853, 800214028, 1974087632)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1672317348, 800214026, 1974087636) & Recortar(datos(16), 4) & ResourceStringDecoder072.DecodeString(1184732422, 800214022, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(88577738, 800214020, 1974087636) & Recortar(datos(24), 8) & ResourceStringDecoder072.DecodeString(1279347492, 800214016, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1147745971, 800214046, 1974087636) & Recortar(datos(17), 3) & ResourceStringDecoder072.DecodeString(293550783, 800214042, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(356099129, 800214040, 1974087636) & Recortar(datos(18), 8) & ResourceStringDecoder072.DecodeString(644480914, 800214036, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1880039997, 800214034, 1974087636) & Recortar(datos(19), 14) & ResourceStringDecoder072.DecodeString(1647149671, 800214062, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1369437262, 800214060, 1974087636) & Recortar(datos(27), 9) & ResourceStringDecoder072.DecodeString(2103856898, 800214056, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(755565820, 800214054, 1974087636) & Recortar(datos(26), 50) & ResourceStringDecoder072.DecodeString(1154200467, 800214050, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1770131848, 800214048, 1974087636) & Recortar(datos(25), 10) & ResourceStringDecoder072.DecodeString(959897285, 800214076, 1974087634)
                            ' Before trimming to 10 characters, field 28 has one decoded substring
                            ' replaced by another.
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(575390593, 800214074, 1974087636) &
                                Recortar(datos(28).Replace(ResourceStringDecoder072.DecodeString(1646988137, 800214072, 1974087636), ResourceStringDecoder072.DecodeString(1080901487, 800214072, 1974087638)), 10) &
                                ResourceStringDecoder072.DecodeString(1800657038, 800214068, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(409364415, 800214066, 1974087636) & Recortar(datos(29), 10) & ResourceStringDecoder072.DecodeString(156079048, 800214094, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(581484176, 800214092, 1974087636) & Recortar(datos(30), 60) & ResourceStringDecoder072.DecodeString(842708989, 800214088, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1560564799, 800214086, 1974087636) & Recortar(datos(31), 60) & ResourceStringDecoder072.DecodeString(1587358795, 800214082, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1771248507, 800214080, 1974087636) & Recortar(datos(32), 256) & ResourceStringDecoder072.DecodeString(991131485, 800214108, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(635876296, 800214106, 1974087636) & Recortar(datos(20), 20) & ResourceStringDecoder072.DecodeString(1412377737, 800214102, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1777509177, 800214100, 1974087636) & Recortar(datos(5), 50) & ResourceStringDecoder072.DecodeString(1979414807, 800214096, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1517506243, 800214126, 1974087636) & Recortar(datos(6), 50) & ResourceStringDecoder072.DecodeString(1419422998, 800214122, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1303497796, 800214120, 1974087636) & Recortar(datos(13), 30) & ResourceStringDecoder072.DecodeString(356372260, 800214116, 1974087634)
                            ' A non-numeric field 12 is written as 0, the same rule as field 11.
                            vSentenciaSQL += ResourceStringDecoder072.DecodeString(671912070, 800214114, 1974087636) & IIf(IsNumeric(datos(12)), datos(12), 0) & ResourceStringDecoder072.DecodeString(113967468, 800214142, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(823613208, 800214140, 1974087636) & Recortar(datos(14), 1) & ResourceStringDecoder072.DecodeString(1409683073, 800214136, 1974087634)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(443582141, 800214146, 1974087616)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(758001594, 800214172, 1974087632)
                            ' The license value from ini_Ad and the flag from gl_Ad go into every
                            ' line's statement as they are, with no quoting applied here.
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1305204019, 800214170, 1974087636) & ini_Ad.LicNoUsuarios & ResourceStringDecoder072.DecodeString(480900967, 800214166, 1974087634)
                            vSentenciaSQL &= gl_Ad.PerteneceAContpaq & ResourceStringDecoder072.DecodeString(234357487, 800214164, 1974087636)

                            ' An empty period name cancels the import. The check comes after this
                            ' line's text has been appended, which does no harm because cancelling
                            ' returns before the batch is executed.
                            If horario_P.Trim.Length = 0 Then
                                MsgBox(ResourceStringDecoder072.DecodeString(1680017006, 800214216, 1974087674),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(1288843722, 800214238, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                        Case ResourceStringDecoder072.DecodeString(2034377868, 800216996, 1974087668)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(263952628, 800214274, 1974087658) & objCat.Tabla &
                                ResourceStringDecoder072.DecodeString(1673858393, 800214298, 1974087646) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                                ResourceStringDecoder072.DecodeString(1200637970, 800214292, 1974087632)

                            ' In this layout the numeric value is field 1 and the text is field 0,
                            ' the reverse of the four-name case above.
                            If IsNumeric(datos(1)) = False Then
                                MsgBox(ResourceStringDecoder072.DecodeString(512761058, 800214310, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(328994557, 800214372, 1974087572),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(1199896004, 800214394, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(534799792, 800214392, 1974087636) & datos(1) & ResourceStringDecoder072.DecodeString(1348613972, 800214388, 1974087634)

                            ' Field 0 must hold 1 to 50 characters.
                            If datos(0).ToString.Trim.Length = 0 Or datos(0).ToString.Trim.Length > 50 Then
                                MsgBox(ResourceStringDecoder072.DecodeString(2009135785, 800214406, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(305971691, 800214524, 1974087612),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(2012318224, 800214514, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(212855249, 800214512, 1974087636) & datos(0) & ResourceStringDecoder072.DecodeString(1071900940, 800214584, 1974087662)

                        Case ResourceStringDecoder072.DecodeString(1948888057, 800217012, 1974087622)
                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(803251329, 800214652, 1974087658) & objCat.Tabla &
                                ResourceStringDecoder072.DecodeString(1762643510, 800214644, 1974087646) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                                ResourceStringDecoder072.DecodeString(221940364, 800214670, 1974087632)

                            ' This layout needs field 1 numeric, field 0 between 1 and 50
                            ' characters, and fields 2, 3 and 4 numeric, checked in that order.
                            ' The first failure cancels.
                            If IsNumeric(datos(1)) = False Then
                                MsgBox(ResourceStringDecoder072.DecodeString(74814641, 800214656, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(964171279, 800214750, 1974087572),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(637180926, 800214740, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(455406129, 800214738, 1974087636) & datos(1) & ResourceStringDecoder072.DecodeString(813619463, 800214766, 1974087634)

                            If datos(0).ToString.Trim.Length = 0 Or datos(0).ToString.Trim.Length > 50 Then
                                MsgBox(ResourceStringDecoder072.DecodeString(182497224, 800214752, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(334136226, 800214870, 1974087612),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(1193642903, 800214892, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(2071544611, 800214890, 1974087636) & datos(0) & ResourceStringDecoder072.DecodeString(1009432231, 800214886, 1974087634)

                            If IsNumeric(datos(2)) = False Then
                                MsgBox(ResourceStringDecoder072.DecodeString(1100255732, 800214904, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(1087807998, 800214966, 1974087572),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(845625940, 800214988, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1186195761, 800214986, 1974087636) & datos(2) & ResourceStringDecoder072.DecodeString(2135614267, 800214982, 1974087634)

                            If IsNumeric(datos(3)) = False Then
                                MsgBox(ResourceStringDecoder072.DecodeString(1669979469, 800215000, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(542548305, 800211020, 1974087610),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(1424210455, 800211010, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1594973372, 800211008, 1974087636) & datos(3) & ResourceStringDecoder072.DecodeString(1790812883, 800211036, 1974087634)

                            If IsNumeric(datos(4)) = False Then
                                MsgBox(ResourceStringDecoder072.DecodeString(1757337876, 800211054, 1974087640) & contLineas & ResourceStringDecoder072.DecodeString(302392571, 800211138, 1974087610),
                                    MsgBoxStyle.Exclamation, ResourceStringDecoder072.DecodeString(1757959816, 800211160, 1974087644))
                                e.Cancel = True
                                Return totalLineas
                            End If

                            vSentenciaSQL &= ResourceStringDecoder072.DecodeString(1364422741, 800211158, 1974087636) & datos(4) & ResourceStringDecoder072.DecodeString(1060822453, 800211182, 1974087646)
                    End Select

                    ' Reads the next line before counting the current one, so the While test sees
                    ' Nothing at end of file. Progress is reported only for lines that passed
                    ' every check.
                    vLinea = objFile.ReadLine
                    contLineas += 1
                    worker.ReportProgress(contLineas)
                End If
            End While

            ' A count taken before the batch runs. CInt converts the string that
            ' Ejecutar_AfectacionDevuelveString returns.
            Dim ya As Integer = CInt(Ejecutar_AfectacionDevuelveString(ResourceStringDecoder072.DecodeString(1333193693, 800211280, 1974087592),
                                                       ini_Ad.NombreDelSistemaChecador,
                                                       ini_Ad.BaseDatosInstanciaTalviVan,
                                                       ResourceStringDecoder072.DecodeString(506927309, 800211308, 1974087634)))

            ' All lines go to the database in one call, as the accumulated text. Nothing was
            ' executed while the lines were being read.
            Ejecutar_AfectacionDevuelveString(vSentenciaSQL,
                                          ini_Ad.NombreDelSistemaChecador,
                                          ini_Ad.BaseDatosInstanciaTalviVan,
                                          ResourceStringDecoder072.DecodeString(1854270982, 800211304, 1974087634))

            ' The same kind of count taken after the batch. For example, 120 before and 135 after
            ' makes the employee message report 15 added.
            Dim total As Integer = CInt(Ejecutar_AfectacionDevuelveString(ResourceStringDecoder072.DecodeString(702005214, 800211434, 1974087592),
                                                       ini_Ad.NombreDelSistemaChecador,
                                                       ini_Ad.BaseDatosInstanciaTalviVan,
                                                       ResourceStringDecoder072.DecodeString(1000858064, 800211430, 1974087634)))

            ' Only a catalog named exactly "Empleados" gets the count-difference message. Every
            ' other catalog gets a generic success message.
            If objCat.Nombre = "Empleados" Then
                MsgBox("Se importaron " & total - ya & " empleados adicionales, favor de revisar los departamentos, puestos, áreas y horarios." &
                   " En caso de requerirlo puede utilizar el proceso de actualización masiva de datos",
                       MsgBoxStyle.Information, "Informacion")
            Else
                MsgBox("El catalogo fue importado correctamente.",
                          MsgBoxStyle.Information, "Informacion")
            End If

            ' The normal exit returns the line total. It sits inside the Using block, so the
            ' reader is closed first.
            Return totalLineas
            End Using

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "#bgwProceso_DoWork")
        End Try

        ' Reached only when an exception has been caught and reported above.
        Return 0
    End Function

    ''' <summary>
    ''' Walks the direct children of gbCatalogos and keeps the text of the checked RadioButton. If
    ''' none is checked, the result is an empty string.
    ''' </summary>
    Private Function CatalogoSeleccionado() As String
        Dim stringSelected As String = String.Empty

        For Each rb As Control In gbCatalogos.Controls
            If TypeOf rb Is RadioButton Then
                If CType(rb, RadioButton).Checked Then
                    stringSelected = rb.Text
                End If
            End If
        Next

        Return stringSelected
    End Function

    ''' <summary>
    ''' Undoes the quote doubling, cuts to pLongitud characters, then doubles the quotes again, so
    ''' the limit counts real characters and a doubled quote is never split. For example, O''BRIEN
    ''' with length 3 gives O'BRIEN, then O'B, then O''B.
    ''' </summary>
    Private Function Recortar(ByVal pValor As String, ByVal pLongitud As Integer) As String
        Return Mid(pValor.Replace("''", "'"), 1, pLongitud).Replace("'", "''")
    End Function

    Private Sub bgwProceso_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwProceso.ProgressChanged
        Try
            ' e.ProgressPercentage carries the line count sent by ReportProgress, which stays
            ' within the Maximum of totalLineas set before the start.
            tspbProgreso.Value = e.ProgressPercentage
            ' The label uses floating-point division with no rounding. For example, 3 of 4 shows
            ' 75 %, while 1 of 3 shows a long decimal.
            tsslPorcentaje.Text = (contLineas / totalLineas * 100) & " %"
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "#bgwProceso_ProgressChanged")
        End Try
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending, and the worker acts on it at the start of the
    ''' next line. When the worker is already idle, the controls are enabled here because no
    ''' completion event will follow.
    ''' </summary>
    Private Sub tsbCancelar_Click(sender As Object, e As EventArgs) Handles tsbCancelar.Click
        bgwProceso.CancelAsync()
        If Not bgwProceso.IsBusy Then ActivarControles(True)
    End Sub

    ''' <summary>
    ''' Always re-enables the controls, whether the worker finished, was cancelled or failed. Errors
    ''' carried in e.Error are reported, and a cancellation needs nothing further.
    ''' </summary>
    Private Sub bgwProceso_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwProceso.RunWorkerCompleted
        Try
            If Not (e.Error Is Nothing) Then
                LanzarFormaDeExcepciones(e.Error, "#bgwProceso_RunWorkerCompleted")
            ElseIf e.Cancelled Then
            End If

            ActivarControles(True)
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "#bgwProceso_RunWorkerCompleted")
        End Try
    End Sub

    ''' <summary>
    ''' Import, file selection and catalog choice share pModo, while Cancel gets the opposite, so
    ''' Cancel is enabled only while an import runs.
    ''' </summary>
    Private Sub ActivarControles(ByVal pModo As Boolean)
        tsbImportar.Enabled = pModo
        tsbCancelar.Enabled = Not (pModo)
        btnSeleccionar.Enabled = pModo
        gbCatalogos.Enabled = pModo
    End Sub

    ''' <summary>
    ''' One handler serves all seven catalog radio buttons. CheckedChanged fires for the button
    ''' being cleared as well as the one being checked.
    ''' </summary>
    Private Sub rbEmpleados_CheckedChanged(sender As Object, e As EventArgs) Handles rbEmpleados.CheckedChanged,
    rbCentroCostos.CheckedChanged, rbPeriodos.CheckedChanged, rbPuestos.CheckedChanged, rbAreas.CheckedChanged, rbDepartamentos.CheckedChanged, rbTiposPeriodos.CheckedChanged

        ' AccessibleDescription works as a flag that cmbHorarios_SelectedValueChanged sets to "1".
        ' Until it is set, the radio buttons leave the combo's Enabled state alone.
        If cmbHorarios.AccessibleDescription = "1" Then
            ' Checked is read late-bound from sender and compared with a decoded value. The combo
            ' is enabled only when they match.
            If sender.Checked = ResourceStringDecoder072.DecodeString(1140771864, 800216722, 1974087616) Then
                cmbHorarios.Enabled = True
            Else
                cmbHorarios.Enabled = False
            End If

        End If

    End Sub

    Private Sub cmbHorarios_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbHorarios.SelectedValueChanged
        ' Any change of selected value, including one caused by binding, sets the flag that lets
        ' the radio-button handler take over the combo's Enabled state.
        cmbHorarios.AccessibleDescription = "1"
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim abrirayuda As New RutasTempoAyuda
        ' Opens the help page for this screen through RutasTempoAyuda, passing the page path and
        ' "Empleados".
        abrirayuda.ruta_tempoayuda("Catalogos/Empleado/Importaciones.htm", "Empleados")
    End Sub
End Class
End Namespace
