' Provides shared form helpers for the application: a key filter for digit entry, ASCII
' conversions, a non-modal message window, a modal employee lookup that returns the chosen value
' as an integer, a serial-derived key check against the stored site licence, grid row focusing,
' and modal error viewers. Each dialog helper keeps one module-level form reference. It recreates
' the form when it is missing or disposed, and disposes it after ShowDialog returns, so the next
' call builds a fresh instance. Most routines that can fail send their exception to
' LanzarFormaDeExcepciones, which shows the innermost message and stack trace.
Imports TempoMantenimiento
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Text
Imports System.Management
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Namespace TalviVan
Partial Module modFunciones

#Region "Private Variables"
    'FORMS:
    Public MyFormShowWindow As FrmShowWindow
    ''' <summary>
    ''' Lookup dialog shared by ConsultaF3F4F5 and ConsultaF3F4F5COMEDOR; both dispose it after use,
    ''' so its configuration is applied again on each call.
    ''' </summary>
    Private _queryViewer As FrmVisorDeConsultas

    ''' <summary>
    ''' Viewer used by LanzarFormaDeExcepciones; kept apart from _scriptErrorViewer so the two entry
    ''' points never reuse each other's instance.
    ''' </summary>
    Private _errorViewer As FrmVisorDeErrores '    FrmVisorDeErrores
    Private _scriptErrorViewer As FrmVisorDeErrores '    FrmVisorDeErrores
    ''' <summary>
    ''' Font currently assigned to the message label, held so it can be disposed when
    ''' HabilitarShowWindow replaces it.
    ''' </summary>
    Private _showWindowFont As Font

#End Region


#Region "Funciones"

    ''' <summary>
    ''' Expects a key event argument, read late-bound through KeyCode, and returns True for top-row
    ''' digits, numeric keypad digits and Backspace; any other key, including decimal point or minus
    ''' keys, gives False.
    ''' </summary>
    Public Function EsNumerico(ByVal pE As Object) As Boolean

        'Verificamos que es un numero el valor entregado
        EsNumerico = True
        If pE.KeyCode < Keys.D0 OrElse pE.KeyCode > Keys.D9 Then
            If pE.KeyCode < Keys.NumPad0 OrElse pE.KeyCode > Keys.NumPad9 Then
                If Not pE.KeyCode = Keys.Back Then
                    EsNumerico = False
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Uses ASCII encoding, so each character above code 127 becomes a question mark byte instead
    ''' of raising an error.
    ''' </summary>
    Public Function StringHaciaBytes(ByVal dataString As String) As Byte()
        ' Declarar el enviromente del ASCII para evitar conflictos:
        Dim converter As New System.Text.ASCIIEncoding

        ' Copiar el array de bytes:
        Return converter.GetBytes(dataString)
    End Function

    ''' <summary>
    ''' Inverse of StringHaciaBytes; bytes above 127 decode to question marks under the ASCII
    ''' encoding.
    ''' </summary>
    Public Function BytesHaciaString(ByVal dataBytes() As Byte) As String
        ' Declarar el enviromente del ASCII para evitar conflictos:
        Dim converter As New System.Text.ASCIIEncoding

        ' Copiar el array de bytes:
        Return converter.GetString(dataBytes)
    End Function

    ''' <summary>
    ''' Shows or refreshes the single non-modal message window; calling it again while the window is
    ''' open only updates title, colors, weight and text in place. DoEvents before and after lets
    ''' pending paint messages run, so the message appears even when the caller then continues with
    ''' blocking work.
    ''' </summary>
    Public Sub HabilitarShowWindow(ByVal pMensaje As String, ByVal pColorFondo As Color, ByVal pColorLetra As Color, ByVal pNegrita As Boolean, Optional ByVal pTitulo As String = "")
        My.Application.DoEvents()

        If MyFormShowWindow Is Nothing OrElse MyFormShowWindow.IsDisposed = True Then
            MyFormShowWindow = New FrmShowWindow
        Else
            MyFormShowWindow.BringToFront()
        End If
        MyFormShowWindow.Text = pTitulo
        MyFormShowWindow.lblMensaje.BackColor = pColorFondo
        MyFormShowWindow.lblMensaje.ForeColor = pColorLetra
        Dim oFont As Font
        If pNegrita = False Then
            oFont = New Font(FontFamily.GenericSansSerif, 8.25, FontStyle.Regular)
        Else
            oFont = New Font(FontFamily.GenericSansSerif, 8.25, FontStyle.Bold)
        End If
        MyFormShowWindow.lblMensaje.Font = oFont
        ' The old font is disposed only after the label has switched to the new one, so the label
        ' never paints with a disposed font.
        If _showWindowFont IsNot Nothing AndAlso _showWindowFont IsNot oFont Then
            _showWindowFont.Dispose()
        End If
        _showWindowFont = oFont
        MyFormShowWindow.lblMensaje.Text = pMensaje
        MyFormShowWindow.Show()

        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Closes and disposes the message window; does nothing when it was never created or is already
    ''' disposed.
    ''' </summary>
    Public Sub InhabilitarShowWindow()
        My.Application.DoEvents()
        If MyFormShowWindow IsNot Nothing AndAlso MyFormShowWindow.IsDisposed = False Then
            MyFormShowWindow.Close()
            MyFormShowWindow.Dispose()
        End If
        My.Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Opens the employee lookup modally and returns its ParametroDeRetorno converted with CInt.
    ''' pAccion picks sort order, caption and focus column: AltaConsulta sorts by name (column 1),
    ''' ModificacionConsulta by employer registration number (column 2), BajaConsulta by employee
    ''' number (column 3). Any other text leaves those settings unset. With pFiltraEmpresa False the
    ''' lookup runs with an empty filter.
    ''' </summary>
    Public Function ConsultaF3F4F5(ByVal pForm As Form, ByVal pAccion As String, Optional ByVal pFiltraEmpresa As Boolean = True, Optional VistaSimple_Permiso As String = "") As Integer
        'pAccion AltaConsulta, ModificacionConsulta, BajaConsulta
        My.Application.DoEvents()
        Dim intRetorno As Integer = -1

        If _queryViewer Is Nothing OrElse _queryViewer.IsDisposed = True Then
            _queryViewer = New FrmVisorDeConsultas
        Else
            _queryViewer.BringToFront()
        End If

        ' Setup runs only while the form has no window handle, which is the case for a freshly
        ' created instance.
        If Not _queryViewer.IsHandleCreated Then
            _queryViewer.ShowIcon = False
            _queryViewer.ShowInTaskbar = False
            _queryViewer.MinimizeBox = False

            pForm.Cursor = Cursors.WaitCursor
            _queryViewer.strTipoExtraccionSELECT = "LINEALSINTRANSFORMACION"
            _queryViewer.strVistaSimple = VistaSimple_Permiso
            If pFiltraEmpresa = True Then
                ' Restricts rows to the selected company and to records not flagged as deleted in
                ' both employee tables; gl_Ad.QueryEmpleados is appended as raw SQL after these
                ' conditions, so it has to read as a continuation of the WHERE clause.
                _queryViewer.strFiltroSELECT = " WHERE EMP_GLOB.EMP_IdEmpresaGlobal = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " AND EMP_EMPL.EMP_Borrado = 0 AND EMPL_GLOB.EMP_Borrado = 0 " & gl_Ad.QueryEmpleados
            Else
                _queryViewer.strFiltroSELECT = String.Empty
            End If
            If pAccion = "AltaConsulta" Then
                _queryViewer.strSortSELECT = " ORDER BY EMP_Nombre "
                _queryViewer.strNombreDeLaConsulta = "CONSULTAS FILTRADAS POR EMPRESA"
                _queryViewer.intColumnaDelFoco = 1
            End If
            If pAccion = "ModificacionConsulta" Then
                _queryViewer.strSortSELECT = " ORDER BY EMPGLOB_NumeroRegistroPatronal "
                _queryViewer.strNombreDeLaConsulta = "NO. EMPRESAS"
                _queryViewer.intColumnaDelFoco = 2
            End If
            If pAccion = "BajaConsulta" Then
                _queryViewer.strSortSELECT = " ORDER BY EMPL_GLOB.EMP_NumEmpleado "
                _queryViewer.strNombreDeLaConsulta = "NO. EMPLEADO"
                _queryViewer.intColumnaDelFoco = 3
            End If
            _queryViewer.strColumnaImagen = "Imagen_Emp"
            _queryViewer.IniciaForma(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True, "EMP_EMPL_GLOB")
            pForm.Cursor = Cursors.Default
        End If

        ' WindowState is reset so a form left minimized or maximized opens at normal size.
        _queryViewer.WindowState = FormWindowState.Normal
        _queryViewer.ShowDialog()
        _queryViewer.Close()
        _queryViewer.Dispose()

        intRetorno = CInt(_queryViewer.ParametroDeRetorno)

        Return intRetorno
    End Function

    ''' <summary>
    ''' Same flow as ConsultaF3F4F5 without the VistaSimple_Permiso setting; pAjuste "Comedor"
    ''' together with the caller's exact form caption, including its leading spaces, selects the
    ''' first filter branch, and both branches produce the same WHERE clause text.
    ''' </summary>
    Public Function ConsultaF3F4F5COMEDOR(ByVal pForm As Form, ByVal pAccion As String, Optional ByVal pFiltraEmpresa As Boolean = True, Optional pAjuste As String = "") As Integer
        'pAccion AltaConsulta, ModificacionConsulta, BajaConsulta
        'pAjuste Comedor
        My.Application.DoEvents()
        Dim intRetorno As Integer = -1

        If _queryViewer Is Nothing OrElse _queryViewer.IsDisposed = True Then
            _queryViewer = New FrmVisorDeConsultas
        Else
            _queryViewer.BringToFront()
        End If

        If Not _queryViewer.IsHandleCreated Then
            _queryViewer.ShowIcon = False
            _queryViewer.ShowInTaskbar = False
            _queryViewer.MinimizeBox = False

            pForm.Cursor = Cursors.WaitCursor
            _queryViewer.strTipoExtraccionSELECT = "LINEALSINTRANSFORMACION"
            If pFiltraEmpresa = True Then
                If (pForm.Text = "             Constancias de Recepción de Alimentos" Or pForm.Text = "             Configuración de Dias para colaboradores") And pAjuste = "Comedor" Then
                    _queryViewer.strFiltroSELECT = " WHERE EMP_GLOB.EMP_IdEmpresaGlobal = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " AND EMP_EMPL.EMP_Borrado = 0 AND EMPL_GLOB.EMP_Borrado = 0 " & gl_Ad.QueryEmpleados
                Else
                    _queryViewer.strFiltroSELECT = " WHERE EMP_GLOB.EMP_IdEmpresaGlobal = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " AND EMP_EMPL.EMP_Borrado = 0 AND EMPL_GLOB.EMP_Borrado = 0 " & gl_Ad.QueryEmpleados
                End If
            Else
                _queryViewer.strFiltroSELECT = String.Empty
            End If
            If pAccion = "AltaConsulta" Then
                _queryViewer.strSortSELECT = " ORDER BY EMP_Nombre "
                _queryViewer.strNombreDeLaConsulta = "CONSULTAS FILTRADAS POR EMPRESA"
                _queryViewer.intColumnaDelFoco = 1
            End If
            If pAccion = "ModificacionConsulta" Then
                _queryViewer.strSortSELECT = " ORDER BY EMPGLOB_NumeroRegistroPatronal "
                _queryViewer.strNombreDeLaConsulta = "NO. EMPRESAS"
                _queryViewer.intColumnaDelFoco = 2
            End If
            If pAccion = "BajaConsulta" Then
                _queryViewer.strSortSELECT = " ORDER BY EMPL_GLOB.EMP_NumEmpleado "
                _queryViewer.strNombreDeLaConsulta = "NO. EMPLEADO"
                _queryViewer.intColumnaDelFoco = 3
            End If
            _queryViewer.strColumnaImagen = "Imagen_Emp"
            _queryViewer.IniciaForma(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True, "EMP_EMPL_GLOB")
            pForm.Cursor = Cursors.Default
        End If

        _queryViewer.WindowState = FormWindowState.Normal
        _queryViewer.ShowDialog()
        _queryViewer.Close()
        _queryViewer.Dispose()

        intRetorno = CInt(_queryViewer.ParametroDeRetorno)

        Return intRetorno
    End Function

    ''' <summary>
    ''' Derives a short letter key from the serial value in the first row and column of the view. It
    ''' strips hyphens, uppercases, keeps every third character starting with the first, truncates
    ''' to 10, then maps positions 1 to 10 to letters. For example, "1XX2XXAXX" keeps "12A";
    ''' positions 1 and 2 give "O" and "X", the non-digit "A" at position 3 is replaced by its
    ''' zero-based index 2 giving "X", and empty positions 4 to 10 likewise use indices 3 to 9,
    ''' giving "OXXYPQAWJ".
    ''' </summary>
    Public Function Obtener_ssk(ByVal dsTables1 As DataTable)
        'Obtener Serie
        Dim Resultado As String = String.Empty

        Try
            Dim dvSSK As New DataView(dsTables1, "pcerem_ssk", "pcerem_ssk", DataViewRowState.CurrentRows)
            ' The view is sorted on pcerem_ssk, so Item(0) is the first row in that order; an
            ' empty table makes this index throw, and the Catch then leaves the result empty.
            Dim strSSK As String = Replace(dvSSK.Item(0)(0).ToString, "-", "", , , CompareMethod.Binary).ToUpper()
            Dim strSSK2 As String = String.Empty
            For miC1 As Integer = 1 To strSSK.Length Step 3
                strSSK2 = strSSK2 + Mid(strSSK, miC1, 1)
            Next miC1
            strSSK2 = Mid(strSSK2, 1, 10)
            Dim strLetra As String = String.Empty
            For i As Integer = 1 To 10
                ' Mid past the end of a short string returns an empty string, which IsNumeric
                ' rejects, so short serials still yield ten positions.
                If Not IsNumeric(Mid(strSSK2, i, 1)) Then
                    strLetra = i - 1
                Else
                    strLetra = Mid(strSSK2, i, 1)
                End If
                Select Case strLetra.ToString
                    Case "0"
                        Resultado += "U"
                    Case "1"
                        Resultado += "O"
                    Case "2"
                        Resultado += "X"
                    Case "3"
                        Resultado += "Y"
                    Case "4"
                        Resultado += "P"
                    Case "5"
                        Resultado += "Q"
                    Case "6"
                        Resultado += "A"
                    Case "7"
                        Resultado += "W"
                    Case "8"
                        Resultado += "J"
                    ' Digit 9, or a non-digit at position 10, adds nothing, so the result can be
                    ' shorter than ten letters.
                    Case "9"
                        Resultado += ""
                End Select
            Next
        Catch ex As Exception
            ' Errors are shown with the label "SSKSistema" and the partial result built so far is
            ' still returned.
            LanzarFormaDeExcepciones(ex, "SSKSistema")
        End Try
        Return Resultado
    End Function

    ''' <summary>
    ''' Compares the key derived by Obtener_ssk with everything after the tenth character of
    ''' ini_Ad.LicNS_Sitio. When the stored site value has exactly 10 characters, the derived key is
    ''' appended and the configuration saved under "CATCIAS" first, so that first run matches by
    ''' construction; later runs must reproduce the same key. On an exception the error viewer is
    ''' shown and the function ends without an explicit return, which yields False.
    ''' </summary>
    Public Function Verificar_ssk() As Boolean
        Try
            Dim Resultado As Boolean = False

            Dim strSSK As String = String.Empty

            'Obtenemos el numero de Serie
            Dim dsSSK As DataSet = Obtener_dsDeSQL(strSelect & SELECT_Extraccion("pcerem_ssk as ssk", "DLLSistemas", "pcerem_ssk", ini_Ad.NombreDelSistemaChecador), "DLLSistemas", "pcerem_rsocial", Application.ProductName, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
            Dim dvSSK As New DataView(dsSSK.Tables(0), "pcerem_ssk", "pcerem_ssk", DataViewRowState.CurrentRows)

            'Obtenemos la clave ssk
            strSSK = Obtener_ssk(dsSSK.Tables(0))

            'si es la primera vez que se va a registrar la informacion
            If Len(ini_Ad.LicNS_Sitio) = 10 Then ' en caso de que este clave de sitio contenga la version de 10 dígitos, se continuará grabando la clave ssk 
                ini_Ad.LicNS_Sitio = ini_Ad.LicNS_Sitio & strSSK
                csInicializacion.ActualizarConfiguracionesSistema("CATCIAS", ini_Ad)
            End If

            'Revisa el ssk
            If strSSK = Mid(ini_Ad.LicNS_Sitio, 11) Then
                Resultado = True
            End If
            Return Resultado
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "VariablesDeAmbiente")
        End Try
    End Function

    ''' <summary>
    ''' Moves the grid's current cell to an employee row and focuses the grid, comparing the id
    ''' against column 0. The value 99999 selects the row with the largest column 0 value; otherwise
    ''' the first matching row gets focus at column 20, and with no match the current cell goes to
    ''' column 1 of the first row. An empty grid is left untouched.
    ''' </summary>
    Public Sub EnfocarEmpleadoEnGrid(ByVal pDGV As DataGridView, ByVal pIdEmpleadoRegistrado As Integer)
        Try

            If pDGV.RowCount > 0 Then
                Dim blnEmpleado As Boolean = False
                Dim valorMaximo As Integer = -1
                Dim filaMaxima As Integer = -1
                For intContador As Integer = 0 To pDGV.RowCount - 1
                    If pIdEmpleadoRegistrado = 99999 Then
                        If pDGV.Item(0, intContador).Value > valorMaximo Then
                            valorMaximo = pDGV.Item(0, intContador).Value
                            filaMaxima = intContador
                        End If
                    Else
                        If pDGV.Item(0, intContador).Value = pIdEmpleadoRegistrado Then 'el primer renglon por ser mayor fecha es el ultimo card 
                            blnEmpleado = True
                            pDGV.CurrentCell = pDGV.Item(20, intContador)
                            Exit For
                        End If
                    End If
                Next
                ' If no column 0 value exceeds -1, filaMaxima stays -1, the indexer throws, and
                ' the Catch reports it.
                If pIdEmpleadoRegistrado = 99999 Then
                    pDGV.CurrentCell = pDGV.Item(0, filaMaxima)
                Else
                    If blnEmpleado = False Then
                        pDGV.CurrentCell = pDGV.Item(1, 0)
                    End If
                End If
                pDGV.Focus()
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "EnfocarEmpleadoEnGrid")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the innermost exception's message and stack trace in the modal error viewer; p_strSQL
    ''' is passed through as extra detail, and callers in this module use it for a context label. If
    ''' building or showing the viewer fails, a plain message box with that failure's text appears
    ''' instead.
    ''' </summary>
    Public Sub LanzarFormaDeExcepciones(ByVal pEx As Exception, Optional p_strSQL As String = "")
        Try
            'Obtiene datos del objeto Exception:
            Dim Mensaje As String = pEx.GetBaseException().Message.ToString.Trim
            Dim StackTrace As String = pEx.GetBaseException().StackTrace.ToString.Trim

            'Carga datos con variable para presentar
            Dim pCadena As String = "  --> " & Mensaje & vbCrLf & vbCrLf & "Lugar donde ocurrió el error:" & vbCrLf & StackTrace


            'Indica la llamada del formulario
            My.Application.DoEvents()
            If _errorViewer Is Nothing OrElse _errorViewer.IsDisposed = True Then
                _errorViewer = New FrmVisorDeErrores
            Else
                _errorViewer.BringToFront()
            End If

            'invocar la forma
            _errorViewer.IniciarForma("Control de Cercas y Huella Digital", pCadena, p_strSQL)
            ' ShowDialog blocks until the user closes the viewer; Dispose then forces a new
            ' instance on the next error.
            _errorViewer.ShowDialog()
            _errorViewer.Close()
            _errorViewer.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, , Nothing)

        End Try
    End Sub

    ''' <summary>
    ''' Shows a caller-supplied title and message, with no SQL detail, in its own error viewer;
    ''' unlike LanzarFormaDeExcepciones it has no Try, so a failure here propagates to the caller.
    ''' </summary>
    Public Sub LanzarFormaDeExcepciones_SCRIPT(ByVal pTituloVentana As String, ByVal pMensaje As String)
        'Indica la llamada del formulario
        My.Application.DoEvents()
        If _scriptErrorViewer Is Nothing OrElse _scriptErrorViewer.IsDisposed = True Then
            _scriptErrorViewer = New FrmVisorDeErrores
        Else
            _scriptErrorViewer.BringToFront()
        End If

        'invocar la forma
        _scriptErrorViewer.IniciarForma(pTituloVentana, pMensaje, "")
        _scriptErrorViewer.ShowDialog()
        _scriptErrorViewer.Close()
        _scriptErrorViewer.Dispose()
    End Sub
#End Region
End Module
End Namespace
