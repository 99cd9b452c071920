Option Explicit On

Namespace TalviVan
Partial Public Class FrmZKAdmonTerminalesComedor
    Inherits System.Windows.Forms.Form

#Region "INTERMEDIO"
    Function GrabacionExitosa() As Boolean
        'Grabar los datos del terminal en la base de datos sql
        GrabacionExitosa = False

        ' The wait cursor set here is put back to Default before leaving on the normal path at the
        ' end and on the duplicate-serial exits.
        Me.Cursor = Cursors.WaitCursor
        Dim msgError As String = ""

        Dim strSQL As String = String.Empty
        ' intX is reused. First it is a flag where 20 means the serial number is already stored.
        ' Later it holds the count returned by Ejecutar_Afectacion, where 0 means nothing was
        ' affected.
        Dim intX As Integer

        ' InStr returns a 1-based position, or 0 when the decoded marker is absent, and
        ' CompareMethod.Text makes the search ignore case. The form caption therefore picks the
        ' branch. If neither marker is found, nothing is saved and the function returns False
        ' after restoring the cursor.
        If InStr(Me.Text, ResourceStringLoaderFive.DecodeString(1895599288, 596862975, 2119349867), CompareMethod.Text) > 0 Then
            Try
                ' Resetting intX to 0 means that a serial number not found in the lookup leaves
                ' the duplicate flag clear.
                intX = 0
                strSQL = String.Empty


                Dim NumeroSerieYaExiste As String = ""
                Dim strSQL_ As String = ""
                ' The serial number is trimmed and each single quote is doubled, so a value like
                ' AB'12 becomes AB''12 and stays one literal inside the lookup text.
                strSQL_ = ResourceStringLoaderFive.DecodeString(520336674, 596862563, 2119349989) & txtNumeroSerie.Text.Trim.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(647690422, 596862535, 2119349829)

                ' The lookup runs against the system and instance named in ini_Ad.ini_Ad; only the
                ' first table of the returned DataSet is read below.
                Dim ds_ As DataSet = modLMDs.Obtener_dsDeSQL(strSQL_, ResourceStringLoaderFive.DecodeString(1578510732, 596862535, 2119349857), ResourceStringLoaderFive.DecodeString(678496114, 596862535, 2119349857), ResourceStringLoaderFive.DecodeString(1914146499, 596862535, 2119349857), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)

                ' No rows means the serial number is not stored yet, so intX keeps 0 and the save
                ' can go ahead.
                If ds_.Tables(0).Rows.Count = 0 Then
                    strSQL_ = ""
                Else
                    ' Each row overwrites NumeroSerieYaExiste, so when several rows come back only
                    ' the last row's value is compared.
                    For Each dr As DataRow In ds_.Tables(0).Rows
                        NumeroSerieYaExiste = dr.Item(ResourceStringLoaderFive.DecodeString(2052424123, 596862541, 2119349867))
                    Next

                    ' Both sides are trimmed, so leading or trailing spaces in the box or in the
                    ' stored value do not affect the match.
                    If NumeroSerieYaExiste.Trim = txtNumeroSerie.Text.Trim Then
                        intX = 20
                    Else
                        intX = 0
                    End If
                End If


                strSQL = String.Empty
                ' The statement is built by concatenation. Text values sit between decoded pieces
                ' with their quotes doubled. Numbers and combo indexes are appended bare.
                strSQL = ResourceStringLoaderFive.DecodeString(1987336087, 596862595, 2119349843)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1796554872, 596862369, 2119349891)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1853968, 596862047, 2119349947)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1615562367, 596863797, 2119350011)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1624238918, 596863783, 2119349871)
                ' Long.Parse with NumberStyles.Integer and InvariantCulture accepts only an
                ' optional sign and surrounding spaces. For example, " 15 " becomes "15", while
                ' "1,5" or an empty box throws FormatException. That exception lands in the Catch
                ' below, and the function returns False.
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(576789198, 596863781, 2119349859) & Long.Parse(txtNumeroDispositivo.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(434189933, 596863785, 2119349861) & lblTerminal.Text
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(977546461, 596863763, 2119349863) & txtDescripcion.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(1998017377, 596863761, 2119349859)
                ' SelectedIndex is the zero-based position in the list, so reordering the combo's
                ' items changes what gets stored. With nothing selected, the value appended is -1.
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1102319278, 596863765, 2119349861) & cmbConexion.SelectedIndex
                ' The key box is parsed under the same rules as the device number, so a
                ' non-integer entry ends the save through the Catch.
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(759339271, 596863769, 2119349861) & Long.Parse(txtLlaveCOMM.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(806538007, 596863747, 2119349863) & txtIP.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(1707024121, 596863745, 2119349859)
                ' The baud rate is stored as a list position, not as the rate itself.
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1609104531, 596863749, 2119349861) & cmbBaudRate.SelectedIndex
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(589957338, 596863759, 2119349863) & txtPuerto.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(106953969, 596863757, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1325270404, 596863861, 2119349865)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1433577875, 596863865, 2119349861) & cmbUsoTerminal.SelectedIndex
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1242103892, 596863843, 2119349863) & txtModelo.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(522144829, 596863841, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1800587285, 596863851, 2119349863) & txtNumeroSerie.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(301805253, 596863849, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(945209155, 596863827, 2119349863)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1826862971, 596863835, 2119349865)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(135071195, 596863811, 2119349865)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1314415550, 596863819, 2119349865)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(881985842, 596863923, 2119349865)
                ' The connection status field is appended after trimming.
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(474407305, 596863925, 2119349863) & _connectionStatus.Trim & ResourceStringLoaderFive.DecodeString(1834164788, 596863931, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(430666155, 596863933, 2119349863) & txtCodigoHabilitacion.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(552118880, 596863907, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(359378039, 596863909, 2119349863) & txtObservaciones.Text.Trim.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(577834432, 596863915, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(647457098, 596863917, 2119349863) & txtIP_Publica.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(2000383919, 596863891, 2119349859)
                ' The current user's id from gl_Ad is appended without quotes.
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1532590232, 596863895, 2119349861) & gl_Ad.idUsuario
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(355356311, 596863881, 2119349879)

                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1729492562, 596863989, 2119349869)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1328802793, 596863999, 2119349863) & txtAlgoritmoDactilar.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(631576937, 596863997, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(364365785, 596863975, 2119349863) & txtAlgoritmoFacial.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(1543704136, 596863973, 2119349859)

                ' The duplicate flag is acted on only after the whole statement has been built. On
                ' a duplicate, a message is shown, focus moves to the description box, and the
                ' function returns False without executing anything.
                If intX = 20 Then
                    MsgBox(ResourceStringLoaderFive.DecodeString(2009505500, 596863571, 2119349995), vbInformation, ResourceStringLoaderFive.DecodeString(1809583726, 596863555, 2119349873))
                    txtDescripcion.Focus()
                    Me.Cursor = Cursors.Default
                    Exit Function
                End If

                ' Ejecutar_Afectacion runs the statement. Its return value overwrites intX, and
                ' zero is treated as failure.
                intX = modLMDs.Ejecutar_Afectacion(strSQL, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringLoaderFive.DecodeString(2004087962, 596863559, 2119349861), True)

                If intX = 0 Then
                    ' A zero result adds a decoded message to msgError and returns False. The grid
                    ' is left unrefreshed.
                    msgError = msgError & ResourceStringLoaderFive.DecodeString(1228923111, 596863629, 2119349803)
                    Exit Function
                End If
            Catch ex As Exception
                ' Any exception raised while parsing, building or executing, including a failed
                ' lookup, ends here. The exception message and trimmed stack trace are appended to
                ' msgError, and the function returns False.
                msgError = msgError & ResourceStringLoaderFive.DecodeString(364824700, 596863709, 2119349841) & ex.Message & ResourceStringLoaderFive.DecodeString(1983306539, 596863267, 2119349827) & ex.StackTrace.Trim & ResourceStringLoaderFive.DecodeString(467866198, 596863275, 2119349865)
                Exit Function
            End Try
            ' Strings.Right keeps the last three characters of the decoded prefix followed by the
            ' terminal label. A label longer than three characters is therefore cut, so "1234"
            ' gives "234". A shorter one is filled from the end of the prefix.
            msgError = msgError & ResourceStringLoaderFive.DecodeString(2000124746, 596863257, 2119349875) & Strings.Right(ResourceStringLoaderFive.DecodeString(904253005, 596863235, 2119349863) & lblTerminal.Text, 3) & ResourceStringLoaderFive.DecodeString(1952411648, 596863309, 2119349807)
            ' True is set only after execution reported a non-zero result.
            GrabacionExitosa = True

            ' The data set must be reloaded before the grid is refilled, because
            ' LlenarElGridDeTerminales binds to the first table of _terminalDataSet.
            RefrescaDataSet()
            LlenarElGridDeTerminales()
        ElseIf InStr(Me.Text, ResourceStringLoaderFive.DecodeString(1211979733, 596863395, 2119349875), CompareMethod.Text) > 0 Then
            Try
                intX = 0
                strSQL = String.Empty


                Dim NumeroSerieYaExiste As String = ""
                Dim strSQL_ As String = ""
                ' This is the same serial-number lookup as in the first branch, with the same
                ' quote doubling.
                strSQL_ = ResourceStringLoaderFive.DecodeString(724121776, 596863015, 2119349989) & txtNumeroSerie.Text.Trim.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(395087634, 596862987, 2119349829)

                Dim ds_ As DataSet = modLMDs.Obtener_dsDeSQL(strSQL_, ResourceStringLoaderFive.DecodeString(1892623187, 596862987, 2119349857), ResourceStringLoaderFive.DecodeString(957242597, 596862987, 2119349857), ResourceStringLoaderFive.DecodeString(552219803, 596862987, 2119349857), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)

                If ds_.Tables(0).Rows.Count = 0 Then
                    strSQL_ = ""
                Else
                    For Each dr As DataRow In ds_.Tables(0).Rows
                        NumeroSerieYaExiste = dr.Item(ResourceStringLoaderFive.DecodeString(1375803582, 596863089, 2119349867))
                    Next

                    ' The comparison here is the same as in the first branch, with both values
                    ' trimmed.
                    If NumeroSerieYaExiste.Trim = txtNumeroSerie.Text.Trim Then
                        intX = 20
                    Else
                        intX = 0
                    End If
                End If

                strSQL = String.Empty
                strSQL = ResourceStringLoaderFive.DecodeString(983790428, 596863047, 2119349843)
                ' The device number is parsed here under the same invariant integer rules.
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1567002699, 596863149, 2119349835) & Long.Parse(txtNumeroDispositivo.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(955816538, 596863115, 2119349883) & lblTerminal.Text
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(220716858, 596863209, 2119349827) & txtDescripcion.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(1908297298, 596863215, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(640727337, 596863173, 2119349883) & cmbConexion.SelectedIndex
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(790032782, 596864801, 2119349885) & Long.Parse(txtLlaveCOMM.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1962037226, 596864775, 2119349827) & txtIP.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(77482826, 596864773, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1535065003, 596864867, 2119349883) & cmbBaudRate.SelectedIndex
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(812498716, 596864843, 2119349833) & txtPuerto.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(3593256, 596864841, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(151287782, 596864915, 2119349831)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1416740224, 596864899, 2119349873) & cmbUsoTerminal.SelectedIndex
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(166130718, 596865019, 2119349881) & txtModelo.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(1038674113, 596865017, 2119349859)
                ' The serial number is quoted and has its quotes doubled, but unlike the lookup
                ' text it is not trimmed, so stored spaces are kept.
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1975515931, 596864991, 2119349827) & txtNumeroSerie.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(527232517, 596864989, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1812297812, 596864545, 2119349829)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(439242723, 596864519, 2119349827)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1374585445, 596864611, 2119349885)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(2119922414, 596864603, 2119349881)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(525942122, 596864691, 2119349881)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1134501879, 596864669, 2119349839) & _connectionStatus.Trim & ResourceStringLoaderFive.DecodeString(1708825922, 596864643, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(76096490, 596864743, 2119349829) & txtCodigoHabilitacion.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(1551484861, 596864741, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1327628817, 596864719, 2119349831) & txtObservaciones.Text.Trim.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(763623903, 596864717, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(819286176, 596864275, 2119349827)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(1171916647, 596864359, 2119349845) & gl_Ad.idUsuario

                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(107387785, 596864433, 2119349839)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(545556179, 596864407, 2119349827) & txtAlgoritmoDactilar.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(2079967780, 596864405, 2119349859)
                strSQL = strSQL & ResourceStringLoaderFive.DecodeString(784663966, 596864511, 2119349831) & txtAlgoritmoFacial.Text.Replace("'", "''") & ResourceStringLoaderFive.DecodeString(955019675, 596864509, 2119349859)

                ' The key comes from a named column of the grid's current row and is appended
                ' last, so this branch needs a selected row. Without one, CurrentRow is Nothing,
                ' the exception is caught, and the function returns False.
                strSQL += ResourceStringLoaderFive.DecodeString(1556106382, 596864453, 2119349833) & dgvTerminales(ResourceStringLoaderFive.DecodeString(1600349552, 596864057, 2119349877), dgvTerminales.CurrentRow.Index).Value

                ' The duplicate check again runs after the statement is complete and exits before
                ' anything is executed.
                If intX = 20 Then
                    MsgBox(ResourceStringLoaderFive.DecodeString(429123830, 596864167, 2119349995), vbInformation, ResourceStringLoaderFive.DecodeString(1115810519, 596864151, 2119349873))
                    txtDescripcion.Focus()
                    Me.Cursor = Cursors.Default
                    Exit Function
                End If

                ' The statement is executed through the same call as in the first branch, and its
                ' count replaces intX.
                intX = modLMDs.Ejecutar_Afectacion(strSQL, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringLoaderFive.DecodeString(79798378, 596864155, 2119349861), True)

                If intX = 0 Then
                    msgError = msgError & ResourceStringLoaderFive.DecodeString(340658041, 596864193, 2119349803)
                    Exit Function
                End If
            Catch ex As Exception
                msgError = msgError & ResourceStringLoaderFive.DecodeString(515497855, 596865809, 2119349841) & ex.Message & ResourceStringLoaderFive.DecodeString(405828770, 596865911, 2119349827) & ex.StackTrace.Trim & ResourceStringLoaderFive.DecodeString(1344441913, 596865919, 2119349865)
                Exit Function
            End Try
            ' The message suffix here uses the value from the grid's current row, not lblTerminal,
            ' trimmed to three characters by the same Strings.Right rule.
            msgError = msgError & ResourceStringLoaderFive.DecodeString(1739748537, 596865901, 2119349875) & Strings.Right(ResourceStringLoaderFive.DecodeString(1204719179, 596865879, 2119349863) & dgvTerminales(ResourceStringLoaderFive.DecodeString(1601756114, 596865867, 2119349877), dgvTerminales.CurrentRow.Index).Value, 3) & ResourceStringLoaderFive.DecodeString(46134747, 596866047, 2119349813)
            GrabacionExitosa = True

            ' After a successful save, the data set is refreshed first and the grid is then
            ' rebound to it.
            RefrescaDataSet()
            LlenarElGridDeTerminales()
        End If

        ' This line is reached when neither caption marker matched or after a successful save in
        ' either branch.
        Me.Cursor = Cursors.Default
    End Function

#End Region


#Region "FINALES"
    ''' <summary>
    ''' The cancel button clears the entered data, sets the controls to a decoded state, then
    ''' reloads through Obtener_DesdeTalviVan. Focus goes back to the grid so keyboard handling,
    ''' such as Ctrl+F9, applies there.
    ''' </summary>
    Private Sub ResetFormData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelar.Click
        LimpiarDatosTalviVan()
        HabilitarControles(ResourceStringLoaderFive.DecodeString(885272069, 596862961, 2119349837))
        Obtener_DesdeTalviVan()
        dgvTerminales.Focus()
    End Sub


#End Region

End Class
End Namespace
