' Checks and drives the dining-room terminal form: it validates entry data before saving, switches
' the toolbar, grid and detail controls between new, modify and browse modes, keeps the status bar
' in step with the selected tab, and exports the employees grid to Excel. The mode is carried in
' the form caption: HabilitarControles writes "Nuevo registro", "Modificar registro" or
' "Terminales Comedor" into Me.Text, and ValidarDatos reads it back with InStr to pick its
' duplicate rules. ValidarDatos also requires _connectionStatus to be non-empty, so a connection
' test has to run before validation can pass, which is why the verify-code handler calls
' ProbarConexion first.
Imports System.Management
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports ZKBYN
Imports ZKTFT
Imports ZKIFA
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports REPORTING
Imports VIEWERi
Namespace TalviVan
Partial Public Class FrmZKAdmonTerminalesComedor
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' El objetivo de este método es validar los datos del formulario de entrada
    ''' </summary>
    Public Function ValidarDatos() As Boolean

        ' Assigning to the function name sets the return value, so every early Exit Function below
        ' returns False and only reaching the end returns True.
        ValidarDatos = False

        If Me.txtDescripcion.TextLength = 0 Then
            MsgBox("Se requiere ingresar una descripción para la terminal.", vbInformation, Me.Text)
            Me.txtDescripcion.Focus()
            Exit Function
        Else
            ' In new mode, any existing row with the same description rejects the entry; the mode
            ' word is matched case-insensitively anywhere in the caption.
            If InStr(Me.Text, "Nuevo", CompareMethod.Text) > 0 Then
                ' Single quotes are doubled so the text can sit inside the quoted DataTable.Select
                ' literal, e.g. O'Brien becomes 'O''Brien'; the value compared is the lblTerminal
                ' label text.
                If Me._terminalDataSet.Tables(0).Select("Descripcion='" + Me.lblTerminal.Text.Replace("'", "''") + "'").Length > 0 Then
                    MsgBox("La descripción de la terminal ya existe, verifica.", vbInformation, Me.Text)
                    Me.txtDescripcion.Focus()
                    Exit Function
                End If

            ElseIf InStr(Me.Text, "Modificar", CompareMethod.Text) > 0 AndAlso Me.lblTerminal.Text <> Me.dgvTerminales.Item("Descripcion", Me.dgvTerminales.CurrentRow.Index).Value Then
                ' In modify mode this check runs only when the value differs from the Descripcion
                ' of the grid's current row, so a record keeping its own description does not
                ' clash with itself.
                If Me._terminalDataSet.Tables(0).Select("Descripcion='" + Me.lblTerminal.Text.Replace("'", "''") + "'").Length > 0 Then
                    MsgBox("La descripción de la terminal ya existe, verifica.", vbInformation, Me.Text)
                    Me.txtDescripcion.Focus()
                    Exit Function
                End If

            End If
        End If

        If InStr(Me.Text, "Nuevo", CompareMethod.Text) > 0 Then
            ' The device number is inserted without quotes, so the filter compares it as a number
            ' against NumeroDispositivo.
            If Me._terminalDataSet.Tables(0).Select("NumeroDispositivo=" + Me.txtNumeroDispositivo.Text).Length > 0 Then
                MsgBox("El numero de dispositivo ya existe, verifica.", vbInformation, Me.Text)
                Me.txtNumeroDispositivo.Focus()
                Exit Function
            End If

        ElseIf InStr(Me.Text, "Modificar", CompareMethod.Text) > 0 AndAlso Me.txtNumeroDispositivo.Text <> Me.dgvTerminales.Item("NumeroDispositivo", Me.dgvTerminales.CurrentRow.Index).Value Then
            ' Same exemption as the description: an unchanged device number is not checked against
            ' the table.
            If Me._terminalDataSet.Tables(0).Select("NumeroDispositivo=" + Me.txtNumeroDispositivo.Text).Length > 0 Then
                MsgBox("El numero de dispositivo ya existe, verifica.", vbInformation, Me.Text)
                Me.txtNumeroDispositivo.Focus()
                Exit Function
            End If

        End If

        ' The serial number is required in every mode; it is also passed to the enablement-code
        ' check.
        If Me.txtNumeroSerie.TextLength = 0 Then
            MsgBox("Se requiere ingresar un número de serie.", vbInformation, Me.Text)
            Me.txtNumeroSerie.Focus()
            Exit Function
        End If

        ' Only the licence types "Copera" and "Basica", compared exactly and case-sensitively,
        ' skip the enablement code; every other licence type must supply it.
        If modVariables.ini_Ad.LicTipoLicencia.Equals("Copera") Or modVariables.ini_Ad.LicTipoLicencia.Equals("Basica") Then
            'NO necesario código habilitacion

        Else ' Todos los demás tipos de licencia

            If Me.txtCodigoHabilitacion.TextLength = 0 Then
                MsgBox("Se requiere ingresar el código de habilitación de ZKTempo.", vbInformation, Me.Text)
                Me.txtCodigoHabilitacion.Focus()
                Exit Function
            End If

        End If

        ' Len of an unset string is 0, so a status that was never filled blocks validation just
        ' like an empty one; focus goes to the connection test button.
        If Len(_connectionStatus) = 0 Then
            MsgBox("No se puede continuar sin antes haber verificado la conexión con la terminal seleccionada.", vbInformation, Me.Text)
            Me.btnProbarConexion.Focus()
            Exit Function
        End If

        ValidarDatos = True

    End Function

    'Habilitar Controles
    Public Sub HabilitarControles(ByVal pAccion As String)
        ' Upper-casing accepts "n" and "m" as well; any other value, including an empty string,
        ' falls to browse mode.
        Select Case pAccion.ToString.ToUpper

            Case "N" 'Nuevo
                'Encabezado
                Me.tsbNuevo.Enabled = False
                Me.tsbModificar.Enabled = False
                Me.tsbEliminar.Enabled = False
                Me.tsbGrabar.Enabled = True
                Me.tsbCancelar.Enabled = True

                ' Requesting enablement is offered only while creating a terminal.
                Me.tsbSolicitarHabilitacion.Enabled = True

                Me.btnExtraerDesdeTerminal.Enabled = False
                Me.dgvTerminales.Enabled = False
                ' In new mode the grid is hidden and the label takes its place, prompting the user
                ' to verify the code.
                Me.dgvTerminales.Visible = False
                Me.lblBackDGV.Text = "Verificar código..."
                Me.lblBackDGV.Visible = True

                'Detalle
                Me.HabilitarDatosTalviVan(True)
                Me.ActivaVerificacionCodigo(True)

                ' This caption is what ValidarDatos later tests for "Nuevo".
                Me.Text = "Nuevo registro"

            Case "M" 'Modificar
                'Encabezado
                Me.tsbNuevo.Enabled = False
                Me.tsbModificar.Enabled = False
                Me.tsbEliminar.Enabled = False
                Me.tsbGrabar.Enabled = True
                Me.tsbCancelar.Enabled = True

                Me.tsbSolicitarHabilitacion.Enabled = False

                Me.btnExtraerDesdeTerminal.Enabled = False
                Me.dgvTerminales.Enabled = False
                Me.dgvTerminales.Visible = True
                Me.lblBackDGV.Text = String.Empty
                Me.lblBackDGV.Visible = False

                'Detalle
                Me.HabilitarDatosTalviVan(True)
                ' The stored model, serial and code are re-checked with both flags False, unlike
                ' the button handler which passes True; a valid code locks the verification
                ' controls, otherwise they stay active.
                If VerificarCodigoHabilitacion(False, False, Me.txtModelo.Text, Me.txtNumeroSerie.Text, Me.txtCodigoHabilitacion.Text) = True Then
                    Me.ActivaVerificacionCodigo(False)
                Else
                    Me.ActivaVerificacionCodigo(True)
                End If

                Me.Text = "Modificar registro"

            Case Else 'Default
                'Encabezado
                Me.tsbNuevo.Enabled = True

                ' Modify and delete are offered only when the grid has at least one row.
                If Me.dgvTerminales.RowCount > 0 Then
                    Me.tsbModificar.Enabled = True
                    Me.tsbEliminar.Enabled = True
                Else
                    Me.tsbModificar.Enabled = False
                    Me.tsbEliminar.Enabled = False
                End If

                Me.tsbGrabar.Enabled = False
                Me.tsbCancelar.Enabled = False
                Me.tsbSolicitarHabilitacion.Enabled = False
                Me.btnExtraerDesdeTerminal.Enabled = True
                Me.dgvTerminales.Enabled = True
                Me.dgvTerminales.Visible = True
                Me.lblBackDGV.Text = String.Empty
                Me.lblBackDGV.Visible = False

                'Detalle
                Me.HabilitarDatosTalviVan(False)
                ' Browse mode runs the same check so the verification controls match the record
                ' being shown.
                If VerificarCodigoHabilitacion(False, False, Me.txtModelo.Text, Me.txtNumeroSerie.Text, Me.txtCodigoHabilitacion.Text) = True Then
                    Me.ActivaVerificacionCodigo(False)
                Else
                    Me.ActivaVerificacionCodigo(True)
                End If

                Me.Text = "Terminales Comedor"

        End Select

    End Sub

    Private Sub HandleVerificarCodigoClick(sender As Object, e As EventArgs) Handles btnVerificarCodigo.Click

        ' Order matters: the connection test with "No" comes first because ValidarDatos refuses to
        ' pass without a connection status; the code is verified only after validation succeeds.
        If Me.ProbarConexion("No") = True Then
            If Me.ValidarDatos() Then
                If VerificarCodigoHabilitacion(True, True, Me.txtModelo.Text, Me.txtNumeroSerie.Text, Me.txtCodigoHabilitacion.Text) = True Then
                    Me.ActivaVerificacionCodigo(False)
                Else
                    Me.ActivaVerificacionCodigo(True)
                End If
            End If
        End If

    End Sub

    Private Sub ShowIdleStatus(sender As Object, e As EventArgs) Handles dgvTerminales.GotFocus
        ' Shown whenever the terminals grid receives focus, replacing the tab message.
        Me.tsslMensaje.Text = "GridView de terminales."

    End Sub

    Private Sub OnStatusRefreshRequested(sender As Object, e As EventArgs) Handles tcTerminalesAdmon.Enter
        Me.MensajeBarraEstado()
    End Sub

    Private Sub OnTabPageChanged(sender As Object, e As EventArgs) Handles tcTerminalesAdmon.SelectedIndexChanged
        Me.MensajeBarraEstado()
    End Sub

    ''' <summary>
    ''' Maps the tab index to its status text; an index above 3 leaves the current message
    ''' unchanged.
    ''' </summary>
    Public Sub MensajeBarraEstado()
        Select Case Me.tcTerminalesAdmon.SelectedIndex
            Case 0
                Me.tsslMensaje.Text = "Pestaña para extraer multiples empleados desde terminal."
            Case 1
                Me.tsslMensaje.Text = "Pestaña de terminales."
            Case 2
                Me.tsslMensaje.Text = "Pestaña resumen de información."
            Case 3
                Me.tsslMensaje.Text = "Pestaña de mensajes."
        End Select
    End Sub


    Private Sub OnHelpRequested(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rutatempoayuda As New RutasTempoAyuda
        ' Opens the general help file at the named topic.
        rutatempoayuda.ruta_tempoayuda("Tempo_AyudaGeneral.chm", "filtro_ZKemails")
    End Sub


    Private Sub OnCloseClicked(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub OnExitButtonMouseEnter(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' MouseMove stands in for a hover-enter event, so the open-door image is reassigned on
        ' every move over the button.
        Me.tsbSalir.Image = My.Resources.Resources.door_open
    End Sub

    Private Sub OnExitButtonMouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        Me.tsbSalir.Image = My.Resources.Resources.door
    End Sub


    Private Sub OnOpenSolicitudClick(sender As Object, e As EventArgs) Handles tsbSolicitarHabilitacion.Click
        ' The network is checked before the terminal; the request form receives serial, IP, model
        ' and device number, is initialised, then shown modally.
        If My.Computer.Network.IsAvailable Then
            If Me.ProbarConexion("No") = True Then
                Me._requestForm.DatosTerminal(Me.txtNumeroSerie.Text, Me.txtIP.Text, Me.txtModelo.Text, Me.txtNumeroDispositivo.Text)
                Me._requestForm.IniciarForma("ZKTempoHelpDesk")
                Me._requestForm.ShowDialog()
            Else
                MsgBox("No hay conexión con la terminal, verifica.", vbInformation, Me.Text)

            End If
        Else
            MsgBox("No hay conexión con la red local o internet. Verifica la red de tu equipo.", vbInformation, Me.Text)

        End If

    End Sub
    'Reinstalar driver
    Private Sub OnRegisterComponentsClick(sender As Object, e As EventArgs) Handles tsbReinstalarDriver.Click
        Try

            ' Both pointer sizes run the same two commands; with Wait set to False, Shell returns
            ' at once, so the success message appears before the started programs finish.
            If IntPtr.Size = 4 Then
                Shell(Environment.SystemDirectory & "\TempoAcceso.exe", AppWinStyle.Hide, False, -1)
                Shell(Environment.SystemDirectory & "\regsvr32.exe zkemsdk.dll", AppWinStyle.Hide, False, -1)
            ElseIf IntPtr.Size = 8 Then
                Shell(Environment.SystemDirectory & "\TempoAcceso.exe", AppWinStyle.Hide, False, -1)
                Shell(Environment.SystemDirectory & "\regsvr32.exe zkemsdk.dll", AppWinStyle.Hide, False, -1)
            End If
            MsgBox("Re-instalación exitosa. Cerrar el sistema e ingresar nuevamente para que los cambios se reflejen.", vbInformation, Me.Text)

        Catch Ex As Exception
            ' Errors raised while starting the programs go to the shared exception form tagged
            ' with this terminal type.
            LanzarFormaDeExcepciones(Ex, "TerminalDeComedor")
        End Try
    End Sub

    Private Sub OnModeloTextChanged(sender As Object, e As EventArgs) Handles txtModelo.TextChanged
        ' Trimming here keeps leading or trailing spaces out of the model value later passed to
        ' the enablement-code check.
        Me.txtModelo.Text = Me.txtModelo.Text.Trim
    End Sub

    Private Sub OnExportEmpleadosClick(sender As Object, e As EventArgs) Handles btnExcel.Click
        ' With no rows the export is skipped and the user is told instead.
        If Me.dgvEmpleados.Rows.Count = 0 Then
            MsgBox("No hay datos para exportar a Excel", vbInformation, Me.Text)
        Else
            ' GridAExcel is Shared and is called through the instance; its True/False result is
            ' ignored here.
            Me.GridAExcel(Me.dgvEmpleados)
        End If
    End Sub

    Shared Function GridAExcel(ElGrid As DataGridView) As Boolean
        ' Starts a new Excel instance through COM interop; at the end it is handed to the user
        ' visible rather than closed.
        Dim Libro As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
        Try

            Dim Hoja As Microsoft.Office.Interop.Excel.Worksheet

            Libro.Workbooks.Add()
            ' The new sheet is added to the workbook just created, which is the active one.
            Hoja = Libro.Worksheets.Add()
            Dim VarNumColumns As Int32 = ElGrid.ColumnCount
            Dim VarNumRows As Int32 = ElGrid.RowCount

            ' Excel cells are 1-based while grid columns are 0-based, hence q - 1; row 1 gets each
            ' column's Name, not its header text.
            For q = 1 To VarNumColumns
                Hoja.Cells(1, q) = ElGrid.Columns(q - 1).Name.ToString
            Next

            ' Grid row w goes to Excel row w + 2 and grid cell re to column re + 1, e.g. grid row
            ' 0, cell 0 lands in cell (2, 1) under the header.
            For w = 0 To VarNumRows - 1
                For re = 0 To VarNumColumns - 1
                    Hoja.Cells(w + 2, re + 1) = ElGrid.Rows(w).Cells(re).Value
                Next
            Next

            'FORMATEANDO EL ENCABEZADO
            Hoja.Rows(1).Font.Bold = "True"
            Hoja.Rows(1).HorizontalAlignment = 3

            ' Column widths are fitted after all values are written so they reflect the data.
            Hoja.Columns.AutoFit()
            ' Making Excel visible hands the workbook to the user; the local references are
            ' dropped but the Excel process keeps running.
            Libro.Application.Visible = True

            Hoja = Nothing
            Libro = Nothing

        Catch r As Exception
            ' Any failure during the export is shown in a message box and reported as False; True
            ' is returned only when the whole block completes.
            MsgBox(r.Message, MsgBoxStyle.Critical, "Exportar excel")
            Return False
        End Try
        Return True
    End Function
End Class
End Namespace
