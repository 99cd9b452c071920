' Lets the user start an employee import from the menu and checks whether an employee has a meal
' schedule. Each menu handler sets the same import type on a format dialog and on an import
' dialog, and shows the import dialog only after the format dialog is accepted. The schedule check
' reads the schedule table by employee PIN and turns the result into a fixed message.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports ExcelDataReader

Imports VariablesDeIniciacion


Imports TempoMantenimiento.DATA

Imports Newtonsoft.Json.Linq

Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados
    Inherits System.Windows.Forms.Form

#Region "implementaciones TOOLS STRIP"

#Region "IMPORTAR"

    ''' <summary>
    ''' If the format dialog is cancelled or closed without OK, the import dialog is created but
    ''' never shown.
    ''' </summary>
    Private Sub OpenExcelImport(sender As Object, e As EventArgs) Handles DesdeExcelToolStripMenuItem.Click
        Dim FrmImportarEx As New FrmImportarExcel
        FrmImportarEx.importacionTipo = OperationType.EmpleadoTempo
        Dim FrmFormatoExcel As New FrmFormatoImportacionExcel
        FrmFormatoExcel.importacionTipo = OperationType.EmpleadoTempo
        If FrmFormatoExcel.ShowDialog = Windows.Forms.DialogResult.OK Then
            FrmFormatoExcel.Close()
            FrmImportarEx.ShowDialog()
            FrmImportarEx.Close()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the handler above, with the NOI import type set on both dialogs so that they
    ''' agree.
    ''' </summary>
    Private Sub OpenAspelNoiImport(sender As Object, e As EventArgs) Handles DesdeAspelNOIToolStripMenuItem.Click
        Dim FrmImportarEx As New FrmImportarExcel
        FrmImportarEx.importacionTipo = OperationType.EmpleadoNOI
        Dim FrmFormatoExcel As New FrmFormatoImportacionExcel
        FrmFormatoExcel.importacionTipo = OperationType.EmpleadoNOI
        If FrmFormatoExcel.ShowDialog = Windows.Forms.DialogResult.OK Then
            FrmFormatoExcel.Close()
            FrmImportarEx.ShowDialog()
            FrmImportarEx.Close()
        End If
    End Sub

#End Region

#End Region

    Public Structure stHorarios
        Public idHorario As Integer
        Public DescripcionHorario As String
    End Structure
    ''' <summary>
    ''' Only whether any row exists matters, so one or five matching rows give the same text.
    ''' </summary>
    Public Function ValidarHorarioComedor(Pin As Integer) As String
        Dim dsHorariosComedor As DataSet = modLMDs.Obtener_dsDeSQL("SELECT * FROM EmpleadosHorariosComidas
WHERE EmpleadosHorariosComidas.Pin= " & CStr(Pin), "Empleados", "Empleados", ResourceStringLibrary.GetDecodedText(618405488, 757895888, 1511038853),
                                                    modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)

        If dsHorariosComedor.Tables(0).Rows.Count > 0 Then
            Return "SI TIENE HORARIO DE COMEDOR TEMPORAL"
        Else
            Return "NO TIENE DEFINIDO UN HORARIO COMEDOR"
        End If
    End Function

End Class
End Namespace
