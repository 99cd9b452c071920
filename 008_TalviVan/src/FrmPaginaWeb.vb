Namespace TalviVan
Public Class FrmPaginaWeb
    Dim VTitulo As String  'Titulo de la forma 
    Dim VURL As String     'URL del Sistema de Ayuda

    'Procedimiento para iniciar parámetros
    Public Sub IniciarForma(ByVal pTitulo As String, ByVal pURL As String)
        Me.VTitulo = pTitulo
        Me.VURL = pURL
    End Sub

    ''' <summary>
    ''' Runs on Shown, not Load, so IniciarForma must be called before the form is shown; otherwise
    ''' VURL is Nothing and New Uri throws.
    ''' </summary>
    Private Sub FrmPaginaWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.tsbSalir.Visible = False 'Primero se oculta el botón de salir
        Me.Text = Me.VTitulo    'Asigna el titulo 
        ' New Uri needs an absolute address, because a relative string throws UriFormatException.
        ' This replaces the address set in the designer.
        Me.wbPaginaWeb.Url = New Uri(Me.VURL)   'Asigna la URL del sistema de ayuda
        Me.wbPaginaWeb.AllowNavigation = True   'Permitir navegación
        Me.wbPaginaWeb.ScriptErrorsSuppressed = True    'No mostrar errores de script
        Me.wbPaginaWeb.IsWebBrowserContextMenuEnabled = False   'Deshabilitar el menú contextual
    End Sub

#Region "Botones de la barra de herramientas"

    Private Sub tsbGrabarEnArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGrabarEnArchivo.Click
        Me.wbPaginaWeb.ShowSaveAsDialog() 'Mostrar el cuadro de dialogo de guardar archivo
    End Sub

    Private Sub tsbVistaPrevia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVistaPrevia.Click
        Me.wbPaginaWeb.ShowPrintPreviewDialog() 'Mostrar el cuadro de dialogo de vista previa
    End Sub

    Private Sub tsbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImprimir.Click
        Me.wbPaginaWeb.ShowPrintDialog()    'Mostrar el cuadro de dialogo de impresión
    End Sub

    Private Sub tsbAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim GoToAyuda As New RutasTempoAyuda
        GoToAyuda.ruta_tempoayuda("Control Presupuestal.chm", "006_pre_arc_gto.htm")
    End Sub

    Private Sub tsbSalir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        ' Runs on every mouse move over the button, and MouseLeave restores the closed-door image.
        Me.tsbSalir.Image = My.Resources.door_open 'Cambio el icono de puerta cerrada a puerta abierta
    End Sub

    Private Sub tsbSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        Me.tsbSalir.Image = My.Resources.door 'Regreso el icono de puerta abierta a puerta cerrada
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()  'Cerrar la forma
    End Sub

#End Region

End Class
End Namespace
