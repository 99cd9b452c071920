' Loads user records into a grid and shows the selected user's login, password, criteria and
' privileges in the edit controls. IniciarForma calls RefrescaDataSet, which builds one SQL text,
' fills _dataSet and binds a filtered, sorted DataView to dgvUsuarios. Showing the form or
' entering a grid cell calls DesplegarUsuario, which copies the current row into the text boxes,
' loads that user's privileges and then locks the privilege controls through
' HabilitarEdicionDePrivilegios(False). dgvUsuarios.AccessibleDescription is shared state: the
' Shown handler clears it, and DesplegarUsuario does nothing while it equals one particular
' decoded value. Each toolbar button hands its own decoded mode text to LimpiarForma.
Namespace TalviVan
Partial Public Class FrmUsuarios
    Inherits System.Windows.Forms.Form

#Region "VariablesDeInstancia"
#End Region

#Region "Metodos"

    ''' <summary>
    ''' The data must be refreshed first, because RowCount only reflects rows once the grid is
    ''' bound; with no rows the grid is hidden and disabled and a decoded message is shown in its
    ''' place.
    ''' </summary>
    Public Sub IniciarForma()
        RefrescaDataSet()
        LlenarPestanaEmpresa()
        If Me.dgvUsuarios.RowCount = 0 Then
            dgvUsuarios.Visible = False
            dgvUsuarios.Enabled = False
            Me.LblDgvBack.Text = ResourceStringStore.GetDecodedText(1162810293, 426975178, 229521273)
        End If
    End Sub

    Public Sub RefrescaDataSet()
        ' Declared outside the Try so the Catch can pass whatever SQL was built so far to
        ' LanzarFormaDeExcepciones.
        Dim lsSQL As String = ""
        Try
            ' Four SELECT_Extraccion results are concatenated with a decoded joining text between
            ' each pair, giving one SQL text; all four use ini_Ad.NombreDelSistemaChecador.
            lsSQL += modLMDs.SELECT_Extraccion(ResourceStringStore.GetDecodedText(157572063, 426974238, 229521247), ResourceStringStore.GetDecodedText(1822699502, 426974238, 229521231), ResourceStringStore.GetDecodedText(1196211969, 426974212, 229521241), ini_Ad.NombreDelSistemaChecador)
            lsSQL += ResourceStringStore.GetDecodedText(1263429292, 426974210, 229521225)
            lsSQL += modLMDs.SELECT_Extraccion(ResourceStringStore.GetDecodedText(1716171678, 426974434, 229521263), ResourceStringStore.GetDecodedText(865093919, 426974434, 229521231), ResourceStringStore.GetDecodedText(1528270996, 426974434, 229521231), ini_Ad.NombreDelSistemaChecador)
            lsSQL += ResourceStringStore.GetDecodedText(1486376515, 426974424, 229521225)
            lsSQL += modLMDs.SELECT_Extraccion(ResourceStringStore.GetDecodedText(53933686, 426975092, 229521195), ResourceStringStore.GetDecodedText(167745812, 426975092, 229521231), ResourceStringStore.GetDecodedText(1543439331, 426975092, 229521231), ini_Ad.NombreDelSistemaChecador)
            lsSQL += ResourceStringStore.GetDecodedText(154531363, 426975094, 229521229)
            lsSQL += modLMDs.SELECT_Extraccion(ResourceStringStore.GetDecodedText(1691696706, 426975052, 229521257), ResourceStringStore.GetDecodedText(1939475502, 426975030, 229521237), ResourceStringStore.GetDecodedText(1018357536, 426975030, 229521231), ini_Ad.NombreDelSistemaChecador)

            ' The combined SQL runs against the BaseDatosInstanciaTalviVan database and replaces
            ' the previous _dataSet.
            _dataSet = modLMDs.Obtener_dsDeSQL(lsSQL, ResourceStringStore.GetDecodedText(1226004092, 426975030, 229521231), ResourceStringStore.GetDecodedText(2107445797, 426975030, 229521231), ResourceStringStore.GetDecodedText(1261140923, 426975030, 229521231), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
            ' The view reads only the first table, applies a decoded row filter and sort, and with
            ' CurrentRows excludes deleted rows.
            _dataView = New DataView(_dataSet.Tables(0), ResourceStringStore.GetDecodedText(255001334, 426975030, 229521231), ResourceStringStore.GetDecodedText(1356831778, 426975030, 229521231), DataViewRowState.CurrentRows)
            dgvUsuarios.DataSource = _dataView
            ' One column is stretched to the grid's full width before ConfiguraDgv applies its
            ' settings to the grid.
            dgvUsuarios.Columns(ResourceStringStore.GetDecodedText(2119223995, 426975012, 229521217)).Width = dgvUsuarios.Width
            modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvUsuarios, ResourceStringStore.GetDecodedText(1989092199, 426974996, 229521247))
            ' The record count shown in the status strip is the grid's row count, formatted with a
            ' decoded format text.
            tsslNumeroDeRegistros.Text = Format(Me.dgvUsuarios.Rows.Count, ResourceStringStore.GetDecodedText(467138681, 426974988, 229521223))
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, lsSQL)
        End Try

    End Sub

    Public Sub DesplegarUsuario()
        Try
            ' Skips all display work while the grid's AccessibleDescription holds the blocking
            ' value.
            If dgvUsuarios.AccessibleDescription <> ResourceStringStore.GetDecodedText(26609029, 426975754, 229521241) Then
                If Not Nothing Is dgvUsuarios.CurrentCell Then

                    ' Only a current cell in one particular column triggers the display.
                    If dgvUsuarios.CurrentCell.ColumnIndex = dgvUsuarios.Columns(ResourceStringStore.GetDecodedText(493806128, 426975992, 229521217)).Index Then

                        Dim lsCriterios As String = String.Empty
                        Dim lsEmpleadosEstablecidos As String = String.Empty
                        ' A DBNull cell becomes an empty string here, which leaves both criteria
                        ' texts empty.
                        Dim lsCadena As String = dgvUsuarios.CurrentRow.Cells(ResourceStringStore.GetDecodedText(35420773, 426975964, 229521235)).Value.ToString.Trim

                        If lsCadena.Length > 0 Then

                            ' When the first marker is present, criteria take the text before it
                            ' and the employee filter takes the rest including the marker; e.g.
                            ' with the marker at position 10, Mid(lsCadena, 1, 9) gives the first
                            ' 9 characters and Mid from 10 gives the remainder. A marker at
                            ' position 1 yields empty criteria.
                            If lsCadena.Contains(ResourceStringStore.GetDecodedText(1060903114, 426975900, 229521167)) Then

                                lsCriterios = Mid(lsCadena, 1, InStr(lsCadena, ResourceStringStore.GetDecodedText(873393956, 426974556, 229521167)) - 1)
                                lsEmpleadosEstablecidos = Mid(lsCadena, InStr(lsCadena, ResourceStringStore.GetDecodedText(852443333, 426974492, 229521167)))

                            ElseIf lsCadena.Contains(ResourceStringStore.GetDecodedText(392372757, 426974688, 229521267)) Then

                                ' The second marker is only tried when the first is absent, and it
                                ' is split the same way.
                                lsCriterios = Mid(lsCadena, 1, InStr(lsCadena, ResourceStringStore.GetDecodedText(1695415907, 426974628, 229521267)) - 1)
                                lsEmpleadosEstablecidos = Mid(lsCadena, InStr(lsCadena, ResourceStringStore.GetDecodedText(466891359, 426974312, 229521267)))

                            Else
                                ' Without either marker the whole text counts as criteria and the
                                ' employee filter stays empty.
                                lsCriterios = lsCadena
                            End If
                        End If

                        Me.txtUsuario.Text = dgvUsuarios.CurrentRow.Cells(ResourceStringStore.GetDecodedText(635981557, 426974302, 229521217)).Value.ToString.Trim
                        Me.txtPasswordUsuario.Text = dgvUsuarios.CurrentRow.Cells(ResourceStringStore.GetDecodedText(431544951, 426974268, 229521233)).Value.ToString.Trim
                        Me.txtCriterios.Text = lsCriterios
                        Me.txtCriterioEmpleados.Text = lsEmpleadosEstablecidos

                        ' The id cell text goes through CInt; a non-numeric value throws and is
                        ' reported by the Catch below.
                        DesplegarPrivilegiosDelUsuario(CInt(dgvUsuarios.CurrentRow.Cells(ResourceStringStore.GetDecodedText(1103069784, 426974254, 229521245)).Value.ToString.Trim))
                        ' Privileges are locked after each display, so browsing users cannot
                        ' change them until editing is enabled again.
                        HabilitarEdicionDePrivilegios(False)
                    End If

                End If
            End If

        Catch ex As Exception
            ' Here a decoded context text is reported instead of SQL.
            LanzarFormaDeExcepciones(ex, ResourceStringStore.GetDecodedText(814379329, 426974254, 229521231))
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables every privilege list, the two criterion clear buttons, both search
    ''' buttons and the four department radio buttons together; True allows editing.
    ''' </summary>
    Public Sub HabilitarEdicionDePrivilegios(ByVal pModo As Boolean)
        Me.clbSistema.Enabled = pModo
        Me.clbEmpresa.Enabled = pModo
        Me.clbCatalogos.Enabled = pModo
        Me.clbProcesos.Enabled = pModo
        Me.clbReportes.Enabled = pModo
        Me.clbTimbrado.Enabled = pModo
        Me.clbAyuda.Enabled = pModo
        Me.clbComedor.Enabled = pModo

        Me.CheckedListBox_Nube.Enabled = pModo
        Me.CheckedListBox_Movil.Enabled = pModo
        Me.CheckedListBox_Registros.Enabled = pModo
        Me.chklbEmpresa.Enabled = pModo
        Me.CheckedListBox_VistaSimple.Enabled = pModo

        Me.btnBorrarCriterio.Enabled = pModo
        Me.btnBorrarCriterioEmpleados.Enabled = pModo

        Me.btnBusquedaDepartamento.Enabled = pModo
        Me.btnBusquedaNombre.Enabled = pModo

        Me.rbIncluirIgual.Enabled = pModo
        Me.rbIncluirDiferente.Enabled = pModo
        Me.rbExceptoDepartamento.Enabled = pModo
        Me.rbUnicamenteDepartamento.Enabled = pModo
    End Sub

#End Region

#Region "Eventos"

    Private Sub OnUsuarioKeyPress(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsuario.KeyPress

    End Sub

    ''' <summary>
    ''' AccessibleDescription is cleared before DesplegarUsuario so its guard passes; the grid is
    ''' made visible again even if IniciarForma hid it for having no rows.
    ''' </summary>
    Private Sub ClearAndReselectUser(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        tsbSalir.Visible = False
        dgvUsuarios.AccessibleDescription = String.Empty
        LimpiarChechedListBox()
        LimpiarForma(ResourceStringStore.GetDecodedText(1550704950, 426975228, 229521247))
        tcUsuariosPerfiles.SelectedIndex = 0
        dgvUsuarios.Visible = True
        dgvUsuarios.Focus()
        DesplegarUsuario()
    End Sub

    ''' <summary>
    ''' Each cell entry re-displays the row; DesplegarUsuario itself ignores cells outside its
    ''' column.
    ''' </summary>
    Private Sub OnUsersGridCellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUsuarios.CellEnter
        DesplegarUsuario()
    End Sub

    ''' <summary>
    ''' Each toolbar button only passes its own mode text to LimpiarForma, which decides how the
    ''' form reacts.
    ''' </summary>
    Private Sub OnNuevoClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        LimpiarForma(ResourceStringStore.GetDecodedText(1473350964, 426975772, 229521221))
    End Sub

    Private Sub OnModificarClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbModificar.Click
        LimpiarForma(ResourceStringStore.GetDecodedText(489297899, 426975786, 229521245))
    End Sub

    Private Sub OnEliminarClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        LimpiarForma(ResourceStringStore.GetDecodedText(657441889, 426975800, 229521247))
    End Sub

    Private Sub OnGrabarClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbGrabar.Click
        ' Grabar does no saving here itself; like the other buttons, it hands its mode text to
        ' LimpiarForma.
        LimpiarForma(ResourceStringStore.GetDecodedText(418195303, 426975816, 229521219))
    End Sub

    Private Sub OnCancelarClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCancelar.Click
        ' Cancelar passes its mode text to LimpiarForma as well.
        LimpiarForma(ResourceStringStore.GetDecodedText(106109783, 426975828, 229521247))
    End Sub

#End Region
End Class
End Namespace
