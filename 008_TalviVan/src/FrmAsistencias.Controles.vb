' Declares the attendance form's toolbar, employee text boxes and the date picker, plus labelled
' day columns each pairing a date label, a day label and a grid. One handler keeps the seventh
' column's day label in step. It fires when that column's date label changes, but it reads the
' shared date picker rather than that label.
Namespace TalviVan
Partial Class FrmAsistencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reference date for the day columns; the seventh column shows this value plus two days.
    ''' </summary>
    Friend WithEvents dtpFecha5 As DateTimePicker
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbAsistenciasManuales As ToolStripButton
    Friend WithEvents tsbModificar As ToolStripButton
    Friend WithEvents tsbInactivar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbFiltroEmpleados As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtPIN As TextBox
    Friend WithEvents txtNombre As TextBox
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents tsbReporte As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents gbAsistencias As GroupBox
    Friend WithEvents lblRetroceder As Label
    Friend WithEvents lblAvanzar As Label
    Friend WithEvents lblEncabezadoAsistencias As Label
    ''' <summary>
    ''' Columns 7 to 9 each group a date label, a day label and an attendance grid.
    ''' </summary>
    Friend WithEvents lblFecha9 As Label
    Friend WithEvents lblDia9 As Label
    Friend WithEvents dgvAsistencias9 As DataGridView
    Friend WithEvents lblFecha8 As Label
    Friend WithEvents lblDia8 As Label
    Friend WithEvents dgvAsistencias8 As DataGridView
    Friend WithEvents lblFecha7 As Label
    Friend WithEvents lblDia7 As Label
    Friend WithEvents dgvAsistencias7 As DataGridView

    ''' <summary>
    ''' Ignores the label's new text, so lblDia7 depends only on dtpFecha5's value.
    ''' </summary>
    Private Sub SetDay7Label(sender As Object, e As EventArgs) Handles lblFecha7.TextChanged
        ' DateAdd rolls over month ends, e.g. Jan 30 plus two days gives Feb 1. The format and
        ' culture names come from DecodeResource, and ProperCase capitalizes each word of the
        ' result.
        lblDia7.Text = StrConv(DateAdd(DateInterval.Day, 2, dtpFecha5.Value).ToString(ResourceStringDecoder5.DecodeResource(1015328960, 1095404023, 1254668304), New Globalization.CultureInfo(ResourceStringDecoder5.DecodeResource(1101547990, 1095404025, 1254668306))), VbStrConv.ProperCase)
    End Sub
End Class
End Namespace
