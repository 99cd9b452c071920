#Region "Imports"

Imports System.Data.SqlClient

#End Region ' Paquetes externos que usa esta clase

Namespace TalviVan
Partial Module modFunciones

    ''' <summary>
    ''' Cached dialog instances shared by the launcher methods below. The events, hourly and
    ''' rotating forms are reused while they are not disposed. The backup and normal schedule forms
    ''' are replaced with a new instance on every call.
    ''' </summary>
    Private _eventsInBaseAForm As FrmGenerarEventosEnBaseA
    Private _backupRestoreForm As FrmBackupRestoreSQL
    Private _normalSchedulesForm As FrmHorariosNormales
    Private _hourlySchedulesForm As FrmHorariosPorHoras
    Private _rotatingSchedulesForm As FrmHorariosRotativos

#Region "Metodos"

    ''' <summary>
    ''' Builds one UPDATE of the Empresas row from pRow and returns True only when
    ''' Ejecutar_Afectacion reports at least one affected row. Text values pass through
    ''' TextoLiteralSql, which doubles single quotes, so O'Neil is written as 'O''Neil'.
    ''' </summary>
    Public Function ActualizaEmpresa(ByVal pRow As DataRow, ByVal PerteneceAContpaq As Integer, Optional ByVal pIdEmpresaRegistrada As Integer = 0) As Boolean

        Dim Ok As Boolean = False
        Dim Sql As String

        Sql = "UPDATE  Empresas"
        Sql += " SET "
        Sql += " Nombre = '" & TextoLiteralSql(pRow("Nombre")) & "' ,"
        Sql += " Calle = '" & TextoLiteralSql(pRow("Calle")) & "' ,"
        Sql += " Colonia = '" & TextoLiteralSql(pRow("Colonia")) & "' ,"
        Sql += " Ciudad = '" & TextoLiteralSql(pRow("Ciudad")) & "' ,"
        Sql += " Estado = '" & TextoLiteralSql(pRow("Estado")) & "' ,"
        Sql += " Pais = '" & TextoLiteralSql(pRow("Pais")) & "' ,"
        Sql += " CodigoPostal = '" & TextoLiteralSql(pRow("CodigoPostal")) & "' ,"
        Sql += " RFC = '" & TextoLiteralSql(pRow("RFC")) & "' ,"
        ' TotalDeEmpleados is concatenated without quotes or TextoLiteralSql, so the row must hold
        ' a value whose text is a valid SQL number.
        Sql += " TotalDeEmpleados = " & pRow("TotalDeEmpleados") & " ,"
        Sql += " Telefono1 = '" & TextoLiteralSql(pRow("Telefono1")) & "' ,"
        Sql += " Telefono2 = '" & TextoLiteralSql(pRow("Telefono2")) & "' ,"
        Sql += " URL = '" & TextoLiteralSql(pRow("URL")) & "' ,"
        Sql += " Notas = '" & TextoLiteralSql(pRow("Notas")) & "' ,"
        Sql += " Agente = '" & TextoLiteralSql(pRow("Agente")) & "' ,"

        ' The audit columns are copied from pRow as they stand, so the caller has to fill them
        ' before calling.
        Sql += " ModificadoUsuario = '" & TextoLiteralSql(pRow("ModificadoUsuario")) & "' ,"
        Sql += " FechaUltimaModificacion = '" & TextoLiteralSql(pRow("FechaUltimaModificacion")) & "' ,"
        Sql += " HoraUltimaModificacion = '" & TextoLiteralSql(pRow("HoraUltimaModificacion")) & "' ,"

        Sql += " ModificadoUsuarioSoloFecha = '" & TextoLiteralSql(pRow("ModificadoUsuarioSoloFecha")) & "' ,"
        Sql += " ModificadoUsuarioFechaHora = '" & TextoLiteralSql(pRow("ModificadoUsuarioFechaHora")) & "' $ "

        ' The row is matched by the Contpaq flag and IdEmpresa together. With PerteneceAContpaq =
        ' 0 and pIdEmpresaRegistrada = 7 the filter reads IdEmpresaContpaq = 0 AND IdEmpresa = 7.
        ' With the flag at 1, the id comes from pRow as quoted text instead.
        Sql += " WHERE IdEmpresaContpaq = " & PerteneceAContpaq

        If PerteneceAContpaq = 1 Then
            Sql += " AND IdEmpresa = '" & TextoLiteralSql(pRow("IdEmpresa")) & "'"
        Else
            ' pIdEmpresaRegistrada defaults to 0, so a caller that omits it while passing a flag
            ' other than 1 matches IdEmpresa = 0.
            Sql += " AND IdEmpresa = " & pIdEmpresaRegistrada
        End If

        Sql += " $ "
        Sql += " $ "

        If Ejecutar_Afectacion(Sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "", True) > 0 Then
            Ok = True
        End If

        Return Ok

    End Function

    ''' <summary>
    ''' Stores idEmpresaTempo wrapped in "xx" as the external company id, so 15 becomes 'xx15xx'.
    ''' StimulsoftSDF is assigned to itself and keeps its value. InstanceID is placed unquoted, so
    ''' it must be numeric text. Returns True when at least one row changes.
    ''' </summary>
    Public Function ActualizaEmpresaIDExt(ByVal idEmpresaTempo As Integer, ByVal InstanceID As String) As Boolean

        Dim Ok As Boolean = False
        Dim Sql As String

        Sql = "UPDATE  Empresas SET " _
        & " StimulsoftSDF = StimulsoftSDF ," _
        & " IDEmpresaExterno = 'xx" & idEmpresaTempo & "xx' " & Chr(36) _
        & " WHERE IdEmpresa = " & InstanceID & Chr(36) _
        & "  $ " _
        & "  $ "


        If Ejecutar_Afectacion(Sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "", True) > 0 Then
            Ok = True
        End If

        Return Ok

    End Function

    Public Function ActualizarLogotipo(ByVal pIdEmpresaRegistrada As Integer, ByVal pPbImagen As PictureBox) As Boolean

        Dim Resultado As Boolean = False

        ' The connection string is written into the shared gl_Ad.CadenaConexionSQL before use, so
        ' other code reading that field sees this database afterwards.
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

        Using Conexion As New SqlConnection(gl_Ad.CadenaConexionSQL)

            ' Open sits outside the Try, so a connection failure reaches the caller instead of
            ' LanzarFormaDeExcepciones.
            Conexion.Open()

            Try

                ' The logo travels as a command parameter, so the image bytes never pass through
                ' the SQL text.
                Dim Sql As String = "Update Empresas Set  LogotipoImagen = @img " & Chr(36) _
                    & "Where IdEmpresa = @IdEmpresa"

                Dim cmd As New SqlCommand(Sql, Conexion) With {.CommandType = CommandType.Text}

                Dim idField As New SqlParameter("@IdEmpresa", pIdEmpresaRegistrada)

                Dim imageField As New SqlParameter("@img", SqlDbType.Image)

                ' With no image in the PictureBox the column is set to NULL, which clears any
                ' stored logo.
                imageField.Value = DBNull.Value
                If Not pPbImagen.Image Is Nothing Then
                    Dim ImgBytes As Byte() = ImagenHaciaBytes(pPbImagen.Image)
                    imageField.Value = ImgBytes ' la conversión ya trae el valor en el campo
                End If

                cmd.Parameters.Add(idField)
                cmd.Parameters.Add(imageField)

                Dim Cuantos As Integer = 0
                Cuantos = cmd.ExecuteNonQuery()

                ' A count of -1 shows a warning and returns False, and zero rows also return
                ' False. Only a positive count returns True.
                If Cuantos = -1 Then
                    MsgBox("Uno o más campos de la tabla NO existen en la Base de Datos.", MsgBoxStyle.Exclamation, "ALTO")
                ElseIf Cuantos > 0 Then
                    Resultado = True
                End If

                cmd.Dispose()
                Conexion.Close()

            Catch ex As Exception
                ' Any error inside the block is reported here, and the function returns False.
                Call LanzarFormaDeExcepciones(ex, "ActualizarLogotipo")

            End Try

        End Using

        Return Resultado

    End Function

    Public Sub VerTodasColumnasDelGrid(ByVal pDGV As DataGridView)

        ' An empty grid is left as it was. When it has rows, the headers and every column are made
        ' visible.
        If pDGV.RowCount > 0 Then
            pDGV.ColumnHeadersVisible = True

            For xCol As Integer = 0 To pDGV.ColumnCount - 1
                pDGV.Columns(xCol).Visible = True
            Next
        End If

    End Sub

    ''' <summary>
    ''' Runs the stored procedure Gen_EventosEnEmpleadoTiempoReal for one employee and schedule
    ''' change. Returns True when the first row of its first result set has a cuantos value above
    ''' zero.
    ''' </summary>
    Public Function Generar_ProyeccionDeEventos(ByVal pIdEmpleadoRegistrado As Integer,
                                                ByVal pIdHorarioMaestro_Anterior As Integer,
                                                ByVal pIdHorarioMaestro_Nuevo As Integer,
                                                ByVal pProceso_Solicitante As String) As Boolean

        Dim Ok As Boolean = False

        My.Application.DoEvents()

        Dim Sql As String = String.Empty

        Sql += "Exec Gen_EventosEnEmpleadoTiempoReal " & pIdEmpleadoRegistrado _
             & ", " & pIdHorarioMaestro_Anterior _
             & ", " & pIdHorarioMaestro_Nuevo _
             & ", '" & pProceso_Solicitante _
             & "';"

        ' A missing table, row or column, or a failed call, lands in the Catch, shows the error
        ' and leaves the result False.
        Try
            ' Ejecuta y  regresa  cuantas filas fueron afectadas
            If CInt(Obtener_dsDeSQL(Sql, "a", "a", "a", ini_Ad.NombreDelSistemaChecador,
                                    ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows(0)("cuantos")) > 0 Then
                Ok = True
            End If

        Catch ex As Exception
            Call LanzarFormaDeExcepciones(ex, "Generar_ProyeccionDeEventos")

        End Try

        ' The statement is appended to strUltimoScript whether or not it succeeded, with ";"
        ' between entries. Since Sql already ends in ";", two calls leave "Exec ...;;Exec ...;".
        If Len(strUltimoScript) > 0 Then
            strUltimoScript += ";"
        End If

        strUltimoScript += Sql

        Return Ok

    End Function

    ''' <summary>
    ''' Shows the choice dialog modally over pForma and maps the result. OK with rbActual gives "A",
    ''' OK with rbRegistro gives "R" and Cancel gives "C". Any other outcome, including OK with
    ''' neither button checked, gives an empty string.
    ''' </summary>
    Public Function GenerarEventosEnBaseA(ByVal pForma As Form, ByVal pTitulo As String) As String

        My.Application.DoEvents()

        Dim Resultado As String = String.Empty

        ' A form closed after ShowDialog is hidden rather than disposed, so later calls reuse the
        ' same instance and its radio buttons keep their last state.
        If _eventsInBaseAForm Is Nothing OrElse _eventsInBaseAForm.IsDisposed Then
            _eventsInBaseAForm = New FrmGenerarEventosEnBaseA
        Else
            _eventsInBaseAForm.BringToFront()
        End If

        _eventsInBaseAForm.Text = pTitulo

        _eventsInBaseAForm.ShowDialog(pForma)
        My.Application.DoEvents()

        If _eventsInBaseAForm.DialogResult = Windows.Forms.DialogResult.OK Then
            If _eventsInBaseAForm.rbActual.Checked Then
                Resultado = "A"
            ElseIf _eventsInBaseAForm.rbRegistro.Checked Then
                Resultado = "R"
            End If

        ElseIf _eventsInBaseAForm.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Resultado = "C"

        End If

        Return Resultado

    End Function

    Public Sub EjecutaRespaldarRestaurar(ByVal pForma As Form, ByVal pAccion As String)

        My.Application.DoEvents()

        ' A new form is built on every call and is shown only when IniciarForma returns True.
        ' pAccion starts the title, so "Respaldo" gives "Respaldo de Base de Datos".
        _backupRestoreForm = New FrmBackupRestoreSQL
        _backupRestoreForm.Text = pAccion & " de Base de Datos"

        If _backupRestoreForm.IniciarForma() Then
            _backupRestoreForm.ShowDialog()
            _backupRestoreForm.Close()
        End If

    End Sub

    Public Sub LanzarHorariosNormal(ByVal pForm As Form,
                                        ByVal pModo As String,
                                        ByVal pIdHorarioMaestro As Integer,
                                        ByVal pIdHorarioDetalle As Integer,
                                        ByVal pQuienLoLanza As String,
                                        ByVal pIdEmpleadoRegistrado As Integer)

        My.Application.DoEvents()

        pForm.Cursor = Cursors.WaitCursor

        ' A fresh instance has no handle and is not disposed, so both checks below pass on every
        ' call.
        _normalSchedulesForm = New FrmHorariosNormales

        If _normalSchedulesForm.IsHandleCreated = False Then
            If _normalSchedulesForm IsNot Nothing AndAlso Not _normalSchedulesForm.IsDisposed Then
                ' The ids and mode are assigned before IniciarForma is called.
                _normalSchedulesForm.intIdHorarioMaestro = pIdHorarioMaestro
                _normalSchedulesForm.intIdHorarioDetalle = pIdHorarioDetalle
                _normalSchedulesForm.intIdEmpleadoRegistradoDesdeEventos = pIdEmpleadoRegistrado
                _normalSchedulesForm.strModo = pModo
                _normalSchedulesForm.Text = "Horarios Normales ( " & pModo & ")"

                _normalSchedulesForm.IniciarForma()
                _normalSchedulesForm.ShowDialog()
                _normalSchedulesForm.Close()
            End If
        End If

        ' The wait cursor set above is restored only once the dialog has closed.
        pForm.Cursor = Cursors.Default

    End Sub

    Public Sub LanzarHorariosPorHoras(ByVal pForm As Form,
                                        ByVal pModo As String,
                                        ByVal pIdHorarioMaestro As Integer,
                                        ByVal pIdHorarioDetalle As Integer,
                                        ByVal pQuienLoLanza As String,
                                        ByVal pIdEmpleadoRegistrado As Integer)

        My.Application.DoEvents()

        pForm.Cursor = Cursors.WaitCursor

        ' Unlike the normal schedules launcher, this one keeps the same instance across calls.
        If _hourlySchedulesForm Is Nothing OrElse _hourlySchedulesForm.IsDisposed Then
            _hourlySchedulesForm = New FrmHorariosPorHoras
        Else
            _hourlySchedulesForm.BringToFront()
        End If

        ' The setup and dialog run only when the form has no window handle yet. A reused instance
        ' that already has one is just brought to front.
        If _hourlySchedulesForm.IsHandleCreated = False Then
            If _hourlySchedulesForm IsNot Nothing AndAlso Not _hourlySchedulesForm.IsDisposed Then
                _hourlySchedulesForm.intIdHorarioMaestro = pIdHorarioMaestro
                _hourlySchedulesForm.intIdHorarioDetalle = pIdHorarioDetalle
                _hourlySchedulesForm.intIdEmpleadoRegistradoDesdeEventos = pIdEmpleadoRegistrado
                _hourlySchedulesForm.strModo = pModo
                _hourlySchedulesForm.Text = "Horarios por Horas ( " & pModo & ")"

                _hourlySchedulesForm.IniciarForma()
                _hourlySchedulesForm.ShowDialog(pForm)
                _hourlySchedulesForm.Close()
            End If
        End If

        pForm.Cursor = Cursors.Default

    End Sub

    Public Sub LanzarHorariosRotativos(ByVal pForm As Form,
                                        ByVal pModo As String,
                                        ByVal pIdHorarioMaestro As Integer,
                                        ByVal pIdHorarioDetalle As Integer,
                                        ByVal pQuienLoLanza As String,
                                        ByVal pIdEmpleadoRegistrado As Integer,
                                        ByVal pPerfilesRotativos As Integer)

        My.Application.DoEvents()

        pForm.Cursor = Cursors.WaitCursor

        If _rotatingSchedulesForm Is Nothing OrElse _rotatingSchedulesForm.IsDisposed Then
            _rotatingSchedulesForm = New FrmHorariosRotativos
        Else
            _rotatingSchedulesForm.BringToFront()
        End If

        If _rotatingSchedulesForm.IsHandleCreated = False Then
            If _rotatingSchedulesForm IsNot Nothing AndAlso Not _rotatingSchedulesForm.IsDisposed Then
                _rotatingSchedulesForm.intIdHorarioMaestro = pIdHorarioMaestro
                _rotatingSchedulesForm.intIdHorarioDetalle = pIdHorarioDetalle
                ' NumericUpDown throws ArgumentOutOfRangeException when pPerfilesRotativos lies
                ' outside the control's Minimum to Maximum range.
                _rotatingSchedulesForm.nupHorariosRotar.Value = pPerfilesRotativos
                _rotatingSchedulesForm.intIdEmpleadoRegistradoDesdeEventos = pIdEmpleadoRegistrado
                _rotatingSchedulesForm.strModo = pModo
                _rotatingSchedulesForm.Text = "Horarios Rotativos ( " & pModo & ")"

                _rotatingSchedulesForm.IniciarForma()
                _rotatingSchedulesForm.ShowDialog(pForm)
                _rotatingSchedulesForm.Close()
            End If
        End If

        pForm.Cursor = Cursors.Default
    End Sub

#End Region

End Module
End Namespace
