Imports System.Data.SqlClient
Imports System.Math
Imports Newtonsoft.Json
Imports VariablesDeIniciacion
Imports System.Web

Namespace TalviVan
Partial Public Class FrmMovilExtraccionAsistencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks every row of dgvRegistros and matches each to exactly one row of _filteredView. For
    ''' each matched row it builds one insert statement, sends it with an optional event image, and
    ''' adds up the two counts in the reply. Rows with no match or with several matches only add an
    ''' error line. Returns True only when no exception occurred and the last statement sent got a
    ''' non-empty reply.
    ''' </summary>
    Public Function Proceso_Grabado_y_Generacion_Exitosos(ByVal pGrabarEnBaseA As String) As Boolean
        Dim rGeneracionExitosa As Boolean = False
        ' The wait cursor stays on until the code after the fSalirDelProcesoFI label restores it,
        ' which happens on both the normal path and the exception path.
        Cursor = Cursors.WaitCursor
        HabilitarBotones("True")
        InhabilitarShowWindow()
        Dim LlavedeAsistencia As String = String.Empty
        Dim Numero_de_Registros_Errores As String = String.Empty
        Dim Registro_Evidencia As String = String.Empty
        ' These two counters are summed from the "a-b" reply of every insert, and their total
        ' decides which summary goes into the log.
        Dim numeroRegistrosNoAfectadosPorError As Integer = 0
        Dim numeroRegistrosNoAfectadosPorEmpleadoInexistente As Integer = 0
        ' Counts the rows whose event found a row in _eventsTable, which are the rows sent with an
        ' image; it is shown in the summary header.
        Dim CuentaDeImagenes As Integer = 0
        Dim a_Folio As String = String.Empty
        Dim Mes As Integer = 0
        Dim a_Rotacion As Integer = 0
        Dim a_TipoAsistencia As Integer = 0

        ' Fixed leading text shared by every row's statement. Each row's values are appended after
        ' it, and ActualizacionDeIncidencias closes the statement.
        Dim InsercionIncidencias As String = String.Empty
        InsercionIncidencias &= "SELECT Evento, TipoDato "
        InsercionIncidencias &= "FROM Tempo_AsistenciasIncidencias "
        InsercionIncidencias &= "WHERE IdEmpresa = 2 "
        InsercionIncidencias &= "AND Evento In("
        InsercionIncidencias &= "SELECT Evento, Min(TipoDato) AS TipoDato "
        InsercionIncidencias &= "FROM Tempo_AsistenciasIncidencias "
        InsercionIncidencias &= "WHERE IdEmpresa = 2 "
        InsercionIncidencias &= "GROUP BY Evento ) "
        InsercionIncidencias &= "ORDER BY Posicion"
        InsercionIncidencias &= ",IB,PF,TA,SC,VA,BC,OB,CG,CP,CE,PS,IP,ID,DE,DS,TD,TV"
        InsercionIncidencias &= ",FS,TR,AJ,CF,DM,DA,FV,FA,IE,FI,FB,ST,EC"

        ' Appended as the last part of every row's statement. It sets each listed R_ field to 1000
        ' whatever the row holds.
        Dim ActualizacionDeIncidencias As String = String.Empty
        ActualizacionDeIncidencias &= ",R_IB=1000,R_PF=1000,R_TA=1000,R_SC=1000,R_VA=1000,R_BC=1000"
        ActualizacionDeIncidencias &= ",R_OB=1000,R_CG=1000,R_CP=1000,R_CE=1000,R_PS=1000,R_ID=1000"
        ActualizacionDeIncidencias &= ",R_DS = 1000,R_TD=1000,R_TV=1000,R_FS=1000,R_TR=1000"
        ActualizacionDeIncidencias &= ",R_AJ=1000,R_CF=1000,R_DM=1000,R_DA=1000,R_FV=1000"
        ActualizacionDeIncidencias &= ",R_FA=1000,R_IE=1000,R_FI=1000,R_FB=1000,R_ST=1000,R_EC=1000"

        Try
            Dim Insercion_Registros As String = String.Empty
            Dim numeroRegistrosEncontrados As Integer = 0
            Dim numeroRegistrosAfectados As Integer = 0

            ' One pass per grid row. The progress window shows the 1-based row number, so index 0
            ' shows "Procesando 1".
            For Each Entrada As DataGridViewRow In dgvRegistros.Rows
                HabilitarShowWindow("Procesando " & (Entrada.Index + 1), Color.White, Color.Blue, False, "A")

                LlavedeAsistencia = "B5113"
                ' The folio from column 6 and the month of the column 3 date are reused further
                ' down in the statement.
                a_Folio = dgvRegistros.Item(6, Entrada.Index).Value.ToString()
                Mes = CDate(dgvRegistros.Item(3, Entrada.Index).Value).Month
                ' The filter is cleared and then rebuilt for this row. It requires the same folio
                ' plus both dates (column 3 as FechaDeAsistencia, column 20 as
                ' FechaDeAsistenciaHASTA) in FechaHaciaANSI form, so only an entry for that folio
                ' and date range counts as a match.
                _filteredView.RowFilter = Nothing
                _filteredView.RowFilter = "Folio = '" & a_Folio & "' AND FechaDeAsistencia = '" & FechaHaciaANSI(dgvRegistros.Item(3, Entrada.Index).Value) & "' AND FechaDeAsistenciaHASTA = '" & FechaHaciaANSI(dgvRegistros.Item(20, Entrada.Index).Value) & "'"
                ' No match means no statement is sent. An error line is logged with the row number
                ' right-aligned to four characters (row 7 gives "   7"), the weekday-and-date of
                ' column 3, columns 1 and 2, and the suffix N_N_E-E.
                If _filteredView.Count = 0 Then
                    Numero_de_Registros_Errores += "Renglón " & Strings.Right("    " & (Entrada.Index + 1).ToString, 4) & " De " & Format(CDate(dgvRegistros.Item(3, Entrada.Index).Value), "ddd dd/MM/yyyy") & " " & dgvRegistros.Item(1, Entrada.Index).Value & "-" & dgvRegistros.Item(2, Entrada.Index).Value & "-N_N_E-E" & vbLf
                    numeroRegistrosAfectados += 1
                ElseIf _filteredView.Count > 1 Then
                    ' Several matches are also left unsent. They log the same kind of line with
                    ' the suffix NNM-E.
                    Numero_de_Registros_Errores += "Renglón " & Strings.Right("    " & (Entrada.Index + 1).ToString, 4) & " De " & Format(CDate(dgvRegistros.Item(3, Entrada.Index).Value), "ddd dd/MM/yyyy") & " " & dgvRegistros.Item(1, Entrada.Index).Value & "-" & dgvRegistros.Item(2, Entrada.Index).Value & "-NNM-E" & vbLf
                    numeroRegistrosAfectados += 1
                Else
                    ' Exactly one match. Its IdRotacion and TipoAsistencia are written near the
                    ' end of this row's statement.
                    a_Rotacion = CInt(_filteredView.Item(0).Item("IdRotacion"))
                    a_TipoAsistencia = CInt(_filteredView.Item(0).Item("TipoAsistencia"))
                    Insercion_Registros = String.Empty
                    Insercion_Registros &= InsercionIncidencias
                    ' Cell 0 selects rows of Tempo_Asistencias. The loop leaves
                    ' numeroRegistrosEncontrados at the IdRotacion of the last returned row, or at
                    ' the cell 0 value when none come back.
                    numeroRegistrosEncontrados = CInt(Entrada.Cells(0).Value.ToString)
                    Dim ConjuntoDeRotaciones As DataSet = Obtener_dsDeSQL("SELECT IdRotacion FROM Tempo_Asistencias  WHERE IdOrden = " & numeroRegistrosEncontrados & "", "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    For Each row As DataRow In ConjuntoDeRotaciones.Tables(0).Rows
                        numeroRegistrosEncontrados = row.Item("IdRotacion")
                    Next
                    ' stringNoRepetirRegistros receives column 4 as an integer and the column 3
                    ' date as yyyyMMdd, which has no separators. Its text follows the fixed
                    ' leading text directly.
                    Insercion_Registros &= stringNoRepetirRegistros(CInt(dgvRegistros.Item(4, Entrada.Index).Value), Format(CDate(dgvRegistros.Item(3, Entrada.Index).Value), "yyyyMMdd"))
                    Insercion_Registros &= ",'','',''"
                    Insercion_Registros &= ",1000"
                    Insercion_Registros &= ",''"
                    ' Apostrophes in columns 9 and 5 are doubled so each value stays a single SQL
                    ' literal; for example, d'a is sent as d''a.
                    Insercion_Registros &= ",'" & Entrada.Cells.Item(9).Value.ToString.Replace("'", "''")
                    Insercion_Registros &= "'"
                    Insercion_Registros += ",'" & Convert.ToString(dgvRegistros.Item(5, Entrada.Index).Value).Replace("'", "''")
                    Dim a_Clave As String
                    ' Column 12 picks the key. 1000 gives F_C_NP and 1002 gives F_C_CP. Every
                    ' other value, 1001 included, gives F_S_NP.
                    Select Case dgvRegistros.Item(12, Entrada.Index).Value
                        Case 1000
                            a_Clave = "F_C_NP"
                        Case 1002
                            a_Clave = "F_C_CP"
                        Case Else
                            a_Clave = "F_S_NP"
                    End Select
                    Insercion_Registros &= "', '" & a_Clave & "', 0,0"
                    Insercion_Registros &= ",'','','','','',''"
                    Insercion_Registros &= ",'" & Format(CDate(dgvRegistros.Item(3, Entrada.Index).Value), "yyyyMMdd") & "'"
                    Insercion_Registros &= ",'D'"
                    Insercion_Registros &= ",'" & gl_Ad.idUsuario
                    Insercion_Registros &= "'"
                    Insercion_Registros &= ",'','',''"
                    Insercion_Registros &= ",'" & "0" & "'"
                    ' The event in column 13 is looked up in _eventsTable. Only the first matching
                    ' row supplies the company, the event and the image bytes.
                    Dim a_Evento As Integer = dgvRegistros.Item(13, Entrada.Index).Value
                    Dim a_Expresion As String = "Evento = " & a_Evento
                    Dim FilasDeImagen() As DataRow = _eventsTable.Select(a_Expresion)
                    Dim c_Empresa As Decimal = 0
                    Dim c_Evento As Decimal = 0
                    Dim a_Imagen As Byte() = Nothing
                    ' When the event is found, an extra block of values carrying that event and
                    ' company is added and the image is counted. When it is not found, a_Imagen
                    ' stays Nothing and the statement carries fewer values.
                    If FilasDeImagen.Count > 0 Then
                        Dim Filita As DataRow = FilasDeImagen.FirstOrDefault()
                        c_Empresa = Convert.ToDecimal(Filita("IdEmpresa"))
                        c_Evento = Convert.ToDecimal(Filita("Evento"))
                        a_Imagen = Filita("Imagen")
                        Insercion_Registros &= ",'','1',''"
                        Insercion_Registros &= ",1000,1000,'',''"
                        Insercion_Registros &= ",''"
                        Insercion_Registros &= ",0"
                        Insercion_Registros &= ",'" & c_Evento
                        Insercion_Registros &= "','','','','" & c_Empresa
                        Insercion_Registros &= "'"
                        Insercion_Registros &= ",1,1,1,1,1,1"
                        Insercion_Registros &= ",1"
                        CuentaDeImagenes += 1
                    End If
                    ' The trailing values are column 17, the date, the rotation, the folio, the
                    ' month, the attendance type, the session user, LlavedeAsistencia and the
                    ' target base pGrabarEnBaseA.
                    Insercion_Registros &= ",0,0"
                    Insercion_Registros += ",'" & dgvRegistros.Item(17, Entrada.Index).Value
                    Insercion_Registros &= "',1,'" & Format(CDate(dgvRegistros.Item(3, Entrada.Index).Value), "yyyyMMdd") & "'"
                    Insercion_Registros &= ",1," & a_Rotacion
                    Insercion_Registros &= ",'" & a_Folio & "'"
                    Insercion_Registros &= "," & Mes
                    Insercion_Registros &= "," & a_TipoAsistencia
                    Insercion_Registros &= ",1,'" & gl_Ad.idUsuario
                    Insercion_Registros &= "',100001,'" & LlavedeAsistencia & "'"
                    Insercion_Registros &= ",'" & pGrabarEnBaseA & "'"
                    Insercion_Registros &= ",1"
                    Insercion_Registros &= ActualizacionDeIncidencias
                    ' Runs the statement together with the image bytes, which are Nothing when no
                    ' event row matched. The row is counted as affected whatever the reply.
                    Registro_Evidencia = Ejecutar_AfectacionDevuelveString_Evidencias(Insercion_Registros, a_Imagen, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, " ")
                    numeroRegistrosAfectados += 1
                    ' The reply is parsed as "errors-missing employees": "3-1" finds the dash at
                    ' position 2 and adds 3 and 1. A reply without a dash makes the length passed
                    ' to Mid -1, which throws and ends in the Catch.
                    If Registro_Evidencia.Length > 0 Then
                        Dim PosicionDeGuion As Integer = InStr(Registro_Evidencia, "-", CompareMethod.Text)
                        numeroRegistrosNoAfectadosPorError += CInt(Mid(Registro_Evidencia, 1, PosicionDeGuion - 1))
                        numeroRegistrosNoAfectadosPorEmpleadoInexistente += CInt(Mid(Registro_Evidencia, PosicionDeGuion + 1))
                    End If
                End If
            Next
            HabilitarShowWindow("Actualizado", Color.White, Color.Blue, False, "A")
            ' Only when neither counter rose is the advice block appended, which points to the
            ' links of NombreDelSistemaChecador. This case and the header below exclude each
            ' other.
            If numeroRegistrosNoAfectadosPorError + numeroRegistrosNoAfectadosPorEmpleadoInexistente = 0 Then
                Numero_de_Registros_Errores &= vbLf
                Numero_de_Registros_Errores &= "No hay registros con error."
                Numero_de_Registros_Errores &= vbLf
                Numero_de_Registros_Errores &= "Valide LINKS en sistema: " & ini_Ad.NombreDelSistemaChecador
                Numero_de_Registros_Errores &= vbLf
                Numero_de_Registros_Errores &= "Verifique los registros en el sistema."
                Numero_de_Registros_Errores &= vbLf
                Numero_de_Registros_Errores &= vbLf
            End If

        Catch ex As Exception
            ' An exception appends its message and trimmed stack trace, then jumps past the
            ' summary and the success test, so the result is False. Rows before the failing one
            ' have already been sent.
            Numero_de_Registros_Errores &= vbLf & "Traer Registros" & vbLf & ex.Message & vbLf & ex.StackTrace.ToString.Trim & vbLf
            GoTo fSalirDelProcesoFI
        End Try

        ' Puts the header in front of the collected error lines. Counts are right-aligned to five
        ' characters, so 12 becomes "   12", and a count longer than five digits loses its leading
        ' digits.
        If numeroRegistrosNoAfectadosPorError + numeroRegistrosNoAfectadosPorEmpleadoInexistente > 0 Then
            Numero_de_Registros_Errores = "Proceso concluídos para: " & ini_Ad.NombreDelSistemaChecador & vbLf & "Registros No Afectados por Error: " & Strings.Right("     " & numeroRegistrosNoAfectadosPorError, 5) & vbLf & "                  por Empleado Inexistente: " & Strings.Right("     " & numeroRegistrosNoAfectadosPorEmpleadoInexistente, 5) & vbLf & "                            Con imágenes: " & Strings.Right("     " & CuentaDeImagenes, 5) & vbLf & vbLf & Numero_de_Registros_Errores
        End If
        ' Success depends only on the reply of the last statement sent, so a run in which no row
        ' matched returns False.
        If Registro_Evidencia.Length > 0 Then
            rGeneracionExitosa = True
        End If
' Both paths end here, so the progress window is always hidden, the cursor is always restored and
' LanzarBitacora always shows whatever log was gathered.
fSalirDelProcesoFI:
        InhabilitarShowWindow()
        Cursor = Cursors.Default
        LanzarBitacora(Me, Numero_de_Registros_Errores, "Extracción de Asistencias Móviles")
        Return rGeneracionExitosa
    End Function

End Class
End Namespace
