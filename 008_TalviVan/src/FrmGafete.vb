' Shows an employee badge on screen and prints it. A caller fills the form through IniciarForma,
' which sets the photo and text labels, stamps issue and expiry dates, keeps the access code and
' loads the company logo and name through RefrescaDataset. When the form loads, the barcode label
' gets a Code 39 font and the PIN wrapped in asterisks. Printing redraws each label and picture at
' its form position onto one page, and the printed barcode is the access code, not the PIN.
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Convert
Imports System.Diagnostics.Debug
Imports TempoMantenimiento
Imports TempoMantenimiento.Configuracion

Namespace TalviVan
Public Class FrmGafete

#Region "Atributos y propiedades"
    ''' <summary>
    ''' Code 39 font: the load handler makes it size 65 for the screen label, and each printed page
    ''' replaces it with a size 30 font for the printed barcode.
    ''' </summary>
    Private gf_Fuente As Font
    ''' <summary>
    ''' Set only by IniciarForma and read only when printing, where it becomes the barcode text.
    ''' </summary>
    Private pEmpleado_CodigoAcceso As String
#End Region 'FIN Atributos y propiedades


#Region "Funciones y procedimientos privados"
    ''' <summary>
    ''' Should run before the form is first shown, because the load handler builds the on-screen
    ''' barcode from lblEmpleado_PIN; otherwise the barcode comes from whatever that label held at
    ''' load time.
    ''' </summary>
    Public Sub IniciarForma(ByVal pImgEmpleado As System.Drawing.Image, _
                            ByVal pEmpleado_Codigo As String, _
                            ByVal pEmpleado_PIN As String, _
                            ByVal pEmpleado_Nombre As String, _
                            ByVal pEmpleado_Depto As String, _
                            ByVal pEmpleado_Puesto As String, _
                            ByVal pEmpleado_CodigoAcceso As String)

        pbEmpleado.Image = pImgEmpleado

        lblEmpleado_PIN.Text = pEmpleado_PIN
        lblEmpleado_Nombre.Text = pEmpleado_Nombre
        lblEmpleado_Departamento.Text = pEmpleado_Depto

        lblFecha_Expedicion.Text = Format(Now, gc_FormatoFechaATexto)
        ' Expiry is one year after issue, found by parsing the issue label text back into a Date,
        ' so gc_FormatoFechaATexto must produce text that CType can read in the current culture or
        ' this line throws.
        lblFecha_Vencimiento.Text = Format(DateAdd(DateInterval.Year, 1, CType(lblFecha_Expedicion.Text, Date)), gc_FormatoFechaATexto)

        Me.lblEmpleado_Puesto.Text = pEmpleado_Puesto
        Me.pEmpleado_CodigoAcceso = pEmpleado_CodigoAcceso

        Me.lblCodigo.Text = pEmpleado_Codigo

        ' The company logo and name come from global state, not from the arguments.
        RefrescaDataset()
    End Sub

    Private Sub CentrarForma(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reduces to (WorkingArea.Height - Height + 54) / 2, which puts the form 27 pixels below
        ' true centre; for example, a 1040-pixel working area and a 600-pixel form give Top 247
        ' instead of 220.
        Me.Top = CType((Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2, Integer)
        Me.Left = CType((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, Integer)
    End Sub

    Private Sub FrmGafete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tsbSalir.Visible = False

        Try

            gf_Fuente = New Font(gc_FuenteCode39, 65, FontStyle.Regular)
            lblCodigoDeBarras.Font = Me.gf_Fuente

            ' The screen barcode encodes the PIN, while the printed one encodes the stored access
            ' code.
            lblCodigoDeBarras.Text = FormatBarCode(Me.lblEmpleado_PIN.Text)

        Catch exc As Exception
            ' A failure in font creation or barcode formatting goes to the shared exception form,
            ' tagged with the form caption and this method's name.
            LanzarFormaDeExcepciones(exc, Me.Text & ": " & Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Public Sub RefrescaDataset()

        pbEmpresa.Image = Nothing

        Dim Tbl As DataTable = Nothing

        ' Reads the company row whose IdEmpresaOriginal equals the selected registered company id,
        ' which is embedded as a quoted literal in the filter, and keeps only the first table
        ' returned.
        Tbl = Obtener_dsDeSQL("" & SELECT_Extraccion("Sistema_Empresas", "IdEmpresaOriginal ='" & gl_Ad.IdEmpresaRegistradaSeleccionada & "'", "IdCliente", ini_Ad.NombreDelSistemaChecador), _
                              "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0)

        ' The image comes from the Logo column; clearing the picture first means a failed query
        ' leaves no stale logo from an earlier call.
        pbEmpresa.Image = ExtraeImagen(Tbl, "Logo")

        Me.lblEmpresa_Nombre.Text = gl_Ad.NombreEmpresaSeleccionada
    End Sub

    ''' <summary>
    ''' Wraps text in asterisks, the Code 39 start and stop character, so the font renders a
    ''' complete code; for example, "1234" becomes "*1234*". Declared without a return type, so it
    ''' returns Object.
    ''' </summary>
    Public Function FormatBarCode(ByVal code As String)
        Return String.Format("*{0}*", code)
    End Function

    Private Sub tsbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImprimir.Click
        Try
            ' Linking the document applies the printer chosen in the dialog to PrintDocument1, and
            ' Print then raises PrintPage.
            PrintDialog1.Document = PrintDocument1

            If (PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                PrintDocument1.Print()
            End If

        Catch exc As Exception
            LanzarFormaDeExcepciones(exc, Me.Text & ": " & Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a single page that copies the form layout: each label or picture goes at its form
    ''' Location, in the page's graphics units, with a new font matching its own. HasMorePages is
    ''' never set, so printing ends after this page.
    ''' </summary>
    Public Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Replaces the shared field with a 30-point font for the printed barcode; the screen label
        ' keeps the 65-point font object it was given at load.
        gf_Fuente = New Font(gc_FuenteCode39, 30, FontStyle.Regular)

        e.Graphics.DrawString(Me.lblEmpresa_Nombre.Text, New Font(Me.lblEmpresa_Nombre.Font.Name, Me.lblEmpresa_Nombre.Font.Size, Me.lblEmpresa_Nombre.Font.Style), System.Drawing.Brushes.Black, Me.lblEmpresa_Nombre.Location.X, Me.lblEmpresa_Nombre.Location.Y)

        ' New Bitmap throws on a Nothing image. The exception leaves Print() and is caught in
        ' tsbImprimir_Click.
        e.Graphics.DrawImage(New Bitmap(Me.pbEmpresa.Image), Me.pbEmpresa.Location.X, Me.pbEmpresa.Location.Y, Me.pbEmpresa.Width, Me.pbEmpresa.Height)

        ' The employee photo passed to IniciarForma is scaled into the picture box's width and
        ' height.
        e.Graphics.DrawImage(New Bitmap(Me.pbEmpleado.Image), Me.pbEmpleado.Location.X, Me.pbEmpleado.Location.Y, Me.pbEmpleado.Width, Me.pbEmpleado.Height)

        e.Graphics.DrawString(Me.lblEtiqueta_PIN.Text, New Font(Me.lblEtiqueta_PIN.Font.Name, Me.lblEtiqueta_PIN.Font.Size, Me.lblEtiqueta_PIN.Font.Style), System.Drawing.Brushes.Black, Me.lblEtiqueta_PIN.Location.X, Me.lblEtiqueta_PIN.Location.Y)

        e.Graphics.DrawString(Me.lblEmpleado_PIN.Text, New Font(Me.lblEmpleado_PIN.Font.Name, Me.lblEmpleado_PIN.Font.Size, Me.lblEmpleado_PIN.Font.Style), System.Drawing.Brushes.Black, Me.lblEmpleado_PIN.Location.X, Me.lblEmpleado_PIN.Location.Y)

        e.Graphics.DrawString(Me.lblEtiqueta_Empleado.Text, New Font(Me.lblEtiqueta_Empleado.Font.Name, Me.lblEtiqueta_Empleado.Font.Size, Me.lblEtiqueta_Empleado.Font.Style), System.Drawing.Brushes.Black, Me.lblEtiqueta_Empleado.Location.X, Me.lblEtiqueta_Empleado.Location.Y)

        ' Mid keeps at most the first 30 characters of name, department and position; shorter text
        ' passes through unchanged.
        e.Graphics.DrawString(Mid(Me.lblEmpleado_Nombre.Text, 1, 30), New Font(Me.lblEmpleado_Nombre.Font.Name, Me.lblEmpleado_Nombre.Font.Size, Me.lblEmpleado_Nombre.Font.Style), System.Drawing.Brushes.Black, Me.lblEmpleado_Nombre.Location.X, Me.lblEmpleado_Nombre.Location.Y)

        e.Graphics.DrawString(Me.lblEtiqueta_Depto.Text, New Font(Me.lblEtiqueta_Depto.Font.Name, Me.lblEtiqueta_Depto.Font.Size, Me.lblEtiqueta_Depto.Font.Style), System.Drawing.Brushes.Black, Me.lblEtiqueta_Depto.Location.X, Me.lblEtiqueta_Depto.Location.Y)

        e.Graphics.DrawString(Mid(Me.lblEmpleado_Departamento.Text, 1, 30), New Font(Me.lblEmpleado_Departamento.Font.Name, Me.lblEmpleado_Departamento.Font.Size, Me.lblEmpleado_Departamento.Font.Style), System.Drawing.Brushes.Black, Me.lblEmpleado_Departamento.Location.X, Me.lblEmpleado_Departamento.Location.Y)

        e.Graphics.DrawString(Me.lblEtiqueta_Puesto.Text, New Font(Me.lblEtiqueta_Puesto.Font.Name, Me.lblEtiqueta_Puesto.Font.Size, Me.lblEtiqueta_Puesto.Font.Style), System.Drawing.Brushes.Black, Me.lblEtiqueta_Puesto.Location.X, Me.lblEtiqueta_Puesto.Location.Y)

        e.Graphics.DrawString(Mid(Me.lblEmpleado_Puesto.Text, 1, 30), New Font(Me.lblEmpleado_Puesto.Font.Name, Me.lblEmpleado_Puesto.Font.Size, Me.lblEmpleado_Puesto.Font.Style), System.Drawing.Brushes.Black, Me.lblEmpleado_Puesto.Location.X, Me.lblEmpleado_Puesto.Location.Y)


        ' The printed barcode is the access code wrapped in asterisks, drawn 4 units left of the
        ' screen label's position.
        e.Graphics.DrawString(FormatBarCode(Me.pEmpleado_CodigoAcceso), gf_Fuente, System.Drawing.Brushes.Black, Me.lblCodigoDeBarras.Location.X - 4, Me.lblCodigoDeBarras.Location.Y)

        e.Graphics.DrawString(Me.lblEtiqueta_Expedicion.Text, New Font(Me.lblEtiqueta_Expedicion.Font.Name, Me.lblEtiqueta_Expedicion.Font.Size, Me.lblEtiqueta_Expedicion.Font.Style), System.Drawing.Brushes.Black, Me.lblEtiqueta_Expedicion.Location.X, Me.lblEtiqueta_Expedicion.Location.Y)

        e.Graphics.DrawString(Me.lblFecha_Expedicion.Text, New Font(Me.lblFecha_Expedicion.Font.Name, Me.lblFecha_Expedicion.Font.Size, Me.lblFecha_Expedicion.Font.Style), System.Drawing.Brushes.Black, Me.lblFecha_Expedicion.Location.X, Me.lblFecha_Expedicion.Location.Y)

        e.Graphics.DrawString(Me.lblEtiqueta_Vencimiento.Text, New Font(Me.lblEtiqueta_Vencimiento.Font.Name, Me.lblEtiqueta_Vencimiento.Font.Size, Me.lblEtiqueta_Vencimiento.Font.Style), System.Drawing.Brushes.Black, Me.lblEtiqueta_Vencimiento.Location.X, Me.lblEtiqueta_Vencimiento.Location.Y)

        e.Graphics.DrawString(Me.lblFecha_Vencimiento.Text, New Font(Me.lblFecha_Vencimiento.Font.Name, Me.lblFecha_Vencimiento.Font.Size, Me.lblFecha_Vencimiento.Font.Style), System.Drawing.Brushes.Black, Me.lblFecha_Vencimiento.Location.X, Me.lblFecha_Vencimiento.Location.Y)

    End Sub
#End Region ' FIN Funciones y procedimientos privados 

    Private Sub tsbAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        ' The button is hidden at load, so this runs only if something makes it visible again.
        Me.Close()
    End Sub

    Private Sub tsbSalir_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        ' Shows the open-door icon while the pointer is over the button; MouseLeave puts back the
        ' closed one.
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

End Class
End Namespace
