' Copies the rows of _normalScheduleView into ServerTable for the records grid, in the view's
' order. Most columns are copied directly. Some values are reformatted or reduced to their day of
' the month. The "Original" columns are filled one of two ways, depending on whether the row's
' status reads "Baja". After the loop, the table's changes are accepted.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports Newtonsoft.Json
Imports System.Net.Mail
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Namespace TalviVan
Partial Public Class FrmConsultaRegistros

    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the grid table from _normalScheduleView, one row per view row, in the view's current order.
    ''' </summary>
    Public Sub PoblarTablaDelServidorNormal()
        Dim i As Integer
        Dim dr As DataRow
        ' Clearing first makes a repeated call replace the grid contents instead of appending to
        ' them.
        ServerTable.Rows.Clear()
        For i = 0 To _normalScheduleView.Count - 1
            dr = ServerTable.NewRow
            dr("⌷ic") = _normalScheduleView.Item(i)("intIdMaquina")
            dr("⌶ic") = _normalScheduleView.Item(i)("strIdEmpleado")
            ' The order number is the 1-based position in the current view, so it follows any sort
            ' or filter. For example, the third visible row (i = 2) gets "3".
            dr("Orden") = Format(i + 1, "#####")
            dr("Nombre de Empleado") = _normalScheduleView.Item(i)("NombreEmpleado")
            dr(TempoTextLoader.LoadTempoText(191209268, 29689115, 2074946066)) = _normalScheduleView.Item(i)(TempoTextLoader.LoadTempoText(1724076241, 29689317, 2074946066))
            dr("Departamento") = _normalScheduleView.Item(i)("Departamento")
            dr("Fecha Checada") = _normalScheduleView.Item(i)("FechaChecada")
            ' CDate throws on DBNull or unparsable text. A bad FechaChecada stops the loop, and
            ' the rows already added stay in the table without AcceptChanges.
            dr("Dia") = CDate(_normalScheduleView.Item(i)("FechaChecada")).Day
            dr("Hora checada") = _normalScheduleView.Item(i)("HoraChecada")
            ' "Medium Date" is a named VB format whose output follows the current culture.
            dr("Fecha Real") = Format(CDate(_normalScheduleView.Item(i)("FechaReal")), "Medium Date")
            dr(TempoTextLoader.LoadTempoText(1272000796, 29689833, 2074946096)) = _normalScheduleView.Item(i)(TempoTextLoader.LoadTempoText(1676537464, 29689809, 2074946096))
            dr("Dia Fecha Real") = CDate(_normalScheduleView.Item(i)("FechaReal")).Day
            dr("Hora Real") = _normalScheduleView.Item(i)("HoraReal")
            dr(TempoTextLoader.LoadTempoText(713319456, 29688039, 2074946092)) = Format(CDate(_normalScheduleView.Item(i)(TempoTextLoader.LoadTempoText(43128070, 29688027, 2074946092))), TempoTextLoader.LoadTempoText(345567973, 29687979, 2074946072))
            ' Status "2" takes Estatus from a view column whose name comes from TempoTextLoader.
            ' Status "1" blanks it, and any other value leaves Estatus unassigned.
            If _normalScheduleView.Item(i)("intEstatus") = "2" Then
                dr("Estatus") = _normalScheduleView.Item(i)(TempoTextLoader.LoadTempoText(1042828537, 29688165, 2074946064))
            ElseIf _normalScheduleView.Item(i)("intEstatus") = "1" Then
                dr("Estatus") = String.Empty
            End If
            ' Only "Baja" rows copy the original checked and real times from the view. The other
            ' rows get fixed texts from TempoTextLoader in those time columns.
            If dr("Estatus") = "Baja" Then
                dr("Fecha Checada Original") = _normalScheduleView.Item(i)("FechaChecadaOriginal")
                dr("Dia Fecha checada Original") = CDate(_normalScheduleView.Item(i)("FechaChecadaOriginal")).Day
                dr("Hora Checada Original") = _normalScheduleView.Item(i)("HoraChecadaOriginal")
                dr("Fecha Real Original") = Format(CDate(_normalScheduleView.Item(i)("FechaRealOriginal")), "Medium Date")
                dr(TempoTextLoader.LoadTempoText(1651535395, 29688579, 2074946124)) = _normalScheduleView.Item(i)(TempoTextLoader.LoadTempoText(662219216, 29688775, 2074946124))
                dr("Dia Fecha Real Original") = CDate(_normalScheduleView.Item(i)("FechaRealOriginal")).Day
                dr("Hora Real Original") = _normalScheduleView.Item(i)("HoraRealOriginal")
                dr(TempoTextLoader.LoadTempoText(581106559, 29691077, 2074946094)) = Format(CDate(_normalScheduleView.Item(i)(TempoTextLoader.LoadTempoText(1128863270, 29691067, 2074946094))), TempoTextLoader.LoadTempoText(1689718050, 29691019, 2074946072))
            Else
                ' Both branches parse FechaChecadaOriginal and FechaRealOriginal with CDate, so
                ' every row needs valid values there.
                dr("Fecha Checada Original") = _normalScheduleView.Item(i)("FechaChecadaOriginal")
                dr("Dia Fecha checada Original") = CDate(_normalScheduleView.Item(i)("FechaChecadaOriginal")).Day
                dr("Hora Checada Original") = TempoTextLoader.LoadTempoText(849730818, 29691507, 2074946056)
                dr("Fecha Real Original") = TempoTextLoader.LoadTempoText(1858339404, 29691435, 2074946056)
                dr(TempoTextLoader.LoadTempoText(1152798516, 29691631, 2074946124)) = _normalScheduleView.Item(i)(TempoTextLoader.LoadTempoText(253654998, 29691555, 2074946124))
                dr("Dia Fecha Real Original") = CDate(_normalScheduleView.Item(i)("FechaRealOriginal")).Day
                dr("Hora Real Original") = TempoTextLoader.LoadTempoText(1901790889, 29691673, 2074946056)
                dr(TempoTextLoader.LoadTempoText(55380742, 29691903, 2074946094)) = TempoTextLoader.LoadTempoText(594060191, 29691903, 2074946056)
            End If
            ' Estatus Original is read from the view's plain "Estatus" column and trimmed, which
            ' is a different source from the Estatus column set above.
            If _normalScheduleView.Item(i)("intEstatus") = "2" Then
                dr("Estatus Original") = _normalScheduleView.Item(i)("Estatus").ToString().Trim
            ElseIf _normalScheduleView.Item(i)("intEstatus") = "1" Then
                dr("Estatus Original") = String.Empty
            End If
            ' DBNull.ToString returns an empty string, so a null comment, release comment or key
            ' becomes "" instead of failing.
            dr("Comentario") = _normalScheduleView.Item(i)("strComentario").ToString().Trim
            dr("ComentarioLiberacion") = _normalScheduleView.Item(i)("strComentarioLiberacion").ToString().Trim
            dr("strClave") = _normalScheduleView.Item(i)("strClave").ToString().Trim
            dr("Colaboradores") = _normalScheduleView.Item(i)("Colaboradores")


            ServerTable.Rows.Add(dr)
        Next
        ' AcceptChanges marks every added row Unchanged, so later change tracking on ServerTable
        ' shows only edits made after loading.
        ServerTable.AcceptChanges()
    End Sub


End Class

End Namespace
