' Declares the main window's picture boxes, menu items and separators as event-bound fields, and
' shows an embedded background image in the main picture box when the form loads.
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports ExcelDataReader
Imports TalviVan.EXCEL
Imports System.Drawing.Imaging
Imports System.Web
Imports TalviVan.VariablesPublicas
Imports Stimulsoft.Report.CodeDom
Imports System.IO.Ports
Imports ZkemkeeperDemoVB_for_Net_4._0

Namespace TalviVan
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clause on them follows the field: assigning
    ''' a new control detaches handlers from the old one and attaches them to the new one.
    ''' </summary>
    Friend WithEvents PicturePrincipal As PictureBox
    Friend WithEvents ToolStripMenuItem_EnlaceChecadorWeb As ToolStripMenuItem
    Friend WithEvents ImportarPermisosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContratoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DescargarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConfigurarSistemaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator22 As ToolStripSeparator
    Friend WithEvents ImportarAsistenciasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As ToolStripSeparator
    Friend WithEvents TerminalesComedorNUBEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdministraciónNUBEComedorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExtraerAsistenciasNUBEComedorToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ImportarFaltasManualesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As ToolStripSeparator
    Friend WithEvents FaltasManualesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox_WebNuevaVersion As PictureBox
    Friend WithEvents EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' This item and the one above have nearly identical names but are separate fields, so a
    ''' handler on one does not reach the other.
    ''' </summary>
    Friend WithEvents EnvioDeInofrmaciónBiómetricaNUBEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsmConsultaInasistencia As ToolStripMenuItem
    Friend WithEvents MantenimientoBDDTSMI As ToolStripMenuItem

    ''' <summary>
    ''' Runs on the form's Load event, after the constructor has created the controls; if
    ''' PicturePrincipal were still Nothing, the assignment would throw.
    ''' </summary>
    Private Sub SetBackgroundImage(sender As Object, e As EventArgs) Handles MyBase.Load
        PicturePrincipal.Image = My.Resources.FONDO_TC_10
    End Sub

End Class
End Namespace
