' Copies the open schedule selected in the master grid into a new schedule record.
' CopiarHorarioAbierto takes the selected row's name, deletes the current user's earlier rows from
' the copy detail table, then builds a parameter list from the first row of _abiertoView and sends
' it to the LanzaProcesosHorariosMaestro stored procedure. The source name is kept in the class
' field _copiedScheduleName, where it stays after the call returns. The grid must have a current
' row and _abiertoView must hold at least one row before this method runs.
Imports System.IO '##Para lectura e importación de archivos
Imports ExcelDataReader
Imports ExcelDataReader.DataSet
Imports DataMatrix.net 'para el generador de QR
Imports System.Data.SqlClient 'para grabar varios registros a la vez
Imports VariablesDeIniciacion.Iniciacion_Clases


Namespace TalviVan
Partial Public Class FrmHorariosMaestro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in a fixed order: the name is read first, then the delete runs, then the
    ''' parameters are built, because the delete's return value can change the name that is sent.
    ''' </summary>
    Public Sub CopiarHorarioAbierto()
        '###Rutina que sirve para agregar registros del horario 
        '###y de sus detalles
        Dim resultado As Object
        ' Holds the named parameters in the order they are added, and each name has to match a
        ' parameter the stored procedure declares.
        Dim parametros As List(Of SqlParameter) = New List(Of SqlParameter)
        Dim nombreCopia As String

        ' CurrentRow.Index picks the grid row under the cursor. With no current row, CurrentRow is
        ' Nothing and this line throws before anything is deleted or saved.
        _copiedScheduleName = CStr(dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(1214812595, 1921263609, 225288648), dgvHorariosMaestro.CurrentRow.Index).Value)
        ' Builds the copy's name by appending a fixed suffix to the source name.
        nombreCopia = _copiedScheduleName & ResourceStringKeeper.GetDecodedText(1521122748, 1921263605, 225288650)

        Dim Err = 0
        ' Earlier copy rows are deleted before the new copy is saved. Single quotes are doubled so
        ' a value with an apostrophe stays inside the SQL literal.
        Err = Ejecutar_Afectacion("Delete from HorariosMaestroDetalles_Copia where idUsuario = '" & CStr(gl_Ad.idUsuario).Replace("'", "''") & "'", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringKeeper.GetDecodedText(1575224700, 1921259709, 225288642), True)
        'mandamos lanzar esta por seguridad
        If Err > 0 Then
            ' A positive return from the delete is appended as text, so a source name "Turno A"
            ' with the suffix and Err = 3 ends in "3". A zero or negative return leaves the name
            ' unchanged.
            nombreCopia = nombreCopia & Err.ToString
        End If
        ' The company comes from the session, not from the view, and so does the user id further
        ' down.
        parametros.Add(New SqlParameter("@idEmpresaRegistrada", gl_Ad.IdEmpresaRegistradaSeleccionada))
        ' The copy is a new schedule, so it goes with -1, the id a new open schedule is saved with.
        parametros.Add(New SqlParameter("@idHorarioMaestro", -1))
        parametros.Add(New SqlParameter("@NombreCalculoHorario", nombreCopia))
        ' Every schedule field is read from row 0 of _abiertoView and passed as a string through
        ' ToString. An empty view throws here, and a DBNull value becomes an empty string.
        parametros.Add(New SqlParameter("@TipoHorario", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(485297301, 1921259625, 225288674)).ToString))
        parametros.Add(New SqlParameter("@ToleranciaMinutos", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1327831516, 1921259943, 225288672)).ToString))
        parametros.Add(New SqlParameter("@Comentarios", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(908748915, 1921259969, 225288682)).ToString))
        parametros.Add(New SqlParameter("@LunesHorarioBase", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(713121249, 1921259807, 225288672)).ToString))
        parametros.Add(New SqlParameter("@MartesHorarioBase", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1657753420, 1921260193, 225288686)).ToString))
        parametros.Add(New SqlParameter("@MiercolesHorarioBase", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(385596109, 1921260287, 225288672)).ToString))
        parametros.Add(New SqlParameter("@JuevesHorarioBase", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(41507966, 1921260033, 225288686)).ToString))
        parametros.Add(New SqlParameter("@ViernesHorarioBase", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1387422015, 1921260459, 225288682)).ToString))
        parametros.Add(New SqlParameter("@SabadoHorarioBase", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1343403800, 1921260513, 225288676)).ToString))
        parametros.Add(New SqlParameter("@DomingoHorarioBase", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(586706056, 1921260337, 225288672)).ToString))
        parametros.Add(New SqlParameter("@HorasTrabajarPorSemana", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(796380102, 1921260367, 225288672)).ToString))
        parametros.Add(New SqlParameter("@Lunes", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1281754548, 1921260781, 225288680)).ToString))
        parametros.Add(New SqlParameter("@LunesInicio", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1910727310, 1921260559, 225288694)).ToString))
        parametros.Add(New SqlParameter("@LunesFin", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1711355928, 1921260633, 225288674)).ToString))
        parametros.Add(New SqlParameter("@Martes", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(494722456, 1921260951, 225288672)).ToString))
        parametros.Add(New SqlParameter("@MartesInicio", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1614517429, 1921261021, 225288668)).ToString))
        parametros.Add(New SqlParameter("@MartesFin", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1893250427, 1921260803, 225288668)).ToString))
        parametros.Add(New SqlParameter("@Miercoles", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1333855770, 1921260889, 225288676)).ToString))
        parametros.Add(New SqlParameter("@MiercolesInicio", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(386084958, 1921261207, 225288672)).ToString))
        parametros.Add(New SqlParameter("@MiercolesFin", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(2090836546, 1921261265, 225288666)).ToString))
        parametros.Add(New SqlParameter("@Jueves", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(621880787, 1921261063, 225288668)).ToString))
        parametros.Add(New SqlParameter("@JuevesInicio", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(209382343, 1921261137, 225288674)).ToString))
        parametros.Add(New SqlParameter("@JuevesFin", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1175541750, 1921261543, 225288684)).ToString))
        parametros.Add(New SqlParameter("@Viernes", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(292588893, 1921261333, 225288688)).ToString))
        parametros.Add(New SqlParameter("@ViernesInicio", _abiertoView(0)(ResourceStringKeeper.GetDecodedText(1881059204, 1921257663, 225288682)).ToString))
        ' idUsuario keeps its own type, unlike the view fields. It is the same user whose copy
        ' rows were deleted above.
        parametros.Add(New SqlParameter("@idUsuario", gl_Ad.idUsuario))
        parametros.Add(New SqlParameter(ResourceStringKeeper.GetDecodedText(700099634, 1921257621, 225288660), _abiertoView(0)(ResourceStringKeeper.GetDecodedText(370995701, 1921257701, 225288662)).ToString))
        parametros.Add(New SqlParameter("@Accion", "NuevoHorarioMaestroDetalle"))

        ' The stored procedure call uses the same system name and database instance from ini_Ad as
        ' the delete, so both steps reach the same database. The first cell of the result is
        ' stored in resultado.
        resultado = EjecutaStoredProcedureDevuelvePrimerCelda("LanzaProcesosHorariosMaestro", parametros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

    End Sub

End Class
End Namespace
