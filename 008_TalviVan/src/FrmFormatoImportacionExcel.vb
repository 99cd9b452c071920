' Shows a dialog that previews the Excel layout expected for one import type and can generate a
' layout file for it. The caller sets importacionTipo before the form loads. Load uses it to pick
' the preview image, and the layout button maps the same text to a GenerarExcel layout name.
Namespace TalviVan
Public Class FrmFormatoImportacionExcel
    ''' <summary>
    ''' Compared against exact captions, so text matching no branch leaves no image and sets no
    ''' tipoLayOut.
    ''' </summary>
    Public importacionTipo As String
    Private Sub ButtonContinuar_Click(sender As Object, e As EventArgs) Handles ButtonContinuar.Click
        ButtonContinuar.DialogResult = DialogResult.OK
    End Sub
    Private Sub ButtonGenerarLayOut_Click(sender As Object, e As EventArgs) Handles ButtonGenerarLayOut.Click

        Dim GeneraExcel As New GenerarExcel
        With GeneraExcel
            If importacionTipo = "Importación de permisos" Then
                .tipoLayOut = "Permisos"
            ElseIf importacionTipo = "Importación de cambios de asistencia" Then
                .tipoLayOut = "Asistencias"
            ElseIf importacionTipo = "Importación de empleados" Then
                .tipoLayOut = "Empleados"
            ElseIf importacionTipo = "Importación de cambio de turno" Then
                ' Shift-change imports use the "Faltas" layout, which matches the faltas preview
                ' chosen in Load.
                .tipoLayOut = "Faltas"
            End If
        End With
        GeneraExcel.GenerateExcelFile()
    End Sub

    Private Sub FrmFormatoImportacionExcel_Load(sender As Object, e As EventArgs) Handles MyClass.Load
        ' Appends a space and the type caption to the label's existing text.
        LabelFormatoDeUso.Text += Space(1) + importacionTipo

        If importacionTipo = "Importación de permisos" Then
            PictureBox_FormatoImportacion.Image = My.Resources.Importacion_permisos_Formato_excel__2
        ElseIf importacionTipo = "Importación de cambios de asistencia" Then
            PictureBox_FormatoImportacion.Image = My.Resources.LayoutAsistencias21
        ElseIf importacionTipo = "Importación de empleados" Then
            PictureBox_FormatoImportacion.Image = My.Resources.ImportacionEmpleados
            PictureBox_FormatoImportacion.SizeMode = PictureBoxSizeMode.Zoom
        ElseIf importacionTipo = "Importación de cambio de turno" Then
            PictureBox_FormatoImportacion.Image = My.Resources.faltas
        ElseIf importacionTipo = "Importación de aspel noi" Then
            PictureBox_FormatoImportacion.Image = My.Resources.AspelNoi
            PictureBox_FormatoImportacion.SizeMode = PictureBoxSizeMode.Zoom
            ' Aspel NOI gets a preview but has no layout mapping, so its generate button is
            ' hidden.
            ButtonGenerarLayOut.Visible = False
        Else
            PictureBox_FormatoImportacion.Image = Nothing
        End If
    End Sub

End Class
End Namespace
