' Shows and prints an employee identification card. IniciarForma fills the labels, stamps today as
' the issue date and one year later as the expiry date, then loads the selected company's logo
' from the database. Load then renders the on-screen barcode from the PIN label, so IniciarForma
' has to run before the form is shown. Printing redraws each control onto the page at the same
' position it has on the form, so the form's layout is the card's layout.
Namespace TalviVan
Public Class FrmCredencial
    ''' <summary>
    ''' Barcode font; Load replaces it with a 40-point font for the preview and each printed page
    ''' replaces it with a 30-point one.
    ''' </summary>
    Private fuenteCodigoDeBarras As Font
    ''' <summary>
    ''' Set only by IniciarForma and read only when printing; it is never shown on screen.
    ''' </summary>
    Private codigoDeAcceso As String
    'EL EMPLEADO DEBE SER SELECCIONADO PREVIAMENTE EN LA PRIMERA FORMA (TREEVIEW)
    Public Sub IniciarForma(ByVal pImgEmpleado As System.Drawing.Image, pEmpleado_Codigo As String, pEmpleado_PIN As String, pEmpleado_Nombre As String, pEmpleado_Depto As String, pEmpleado_Puesto As String, pEmpleado_CodigoAcceso As String)
        pbEmpleado.Image = pImgEmpleado
        lblEmpleado_PIN.Text = pEmpleado_PIN
        lblEmpleado_Nombre.Text = pEmpleado_Nombre
        lblEmpleado_Departamento.Text = pEmpleado_Depto
        lblFecha_Expedicion.Text = Format(Now(), lblFecha_Expedicion.Tag)
        ' The expiry is computed by parsing the formatted issue text back with CDate, so the
        ' format in the issue label's Tag must be one CDate can read. DateAdd clamps to the
        ' month's last day, so a leap-day issue expires on the 28th.
        lblFecha_Vencimiento.Text = Format(DateAdd(DateInterval.Year, 1, CDate(lblFecha_Expedicion.Text)), lblFecha_Vencimiento.Tag)
        lblEmpleado_Puesto.Text = pEmpleado_Puesto

        codigoDeAcceso = pEmpleado_CodigoAcceso
        lblCodigo.Text = pEmpleado_Codigo

        ' Runs last so the company logo and name are loaded together with the employee data.
        RefrescaDataset()
    End Sub

    Private Sub FrmCredencial_LocationChanged(sender As Object, e As System.EventArgs) Handles Me.LocationChanged
        ' This equals (working height − form height + 54) / 2, which centres the form and then
        ' shifts it 27 pixels down. For example, a working height of 1040 and a form height of 600
        ' give (1040 + 27 − 600 + 27) / 2 = 247. Because this handler runs on every move, the form
        ' snaps back to this position whenever it is dragged.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    Private Sub FrmCredencial_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Hides the exit button when the form loads; its click and hover handlers below only take
        ' effect while it is visible.
        tsbSalir.Visible = False

        Try
            fuenteCodigoDeBarras = New Font("Free 3 of 9", 40, FontStyle.Regular)
            lblCodigoDeBarras.Font = fuenteCodigoDeBarras
            ' Uses the PIN label that IniciarForma filled in; if this runs first, the label's
            ' design-time text is encoded instead.
            lblCodigoDeBarras.Text = FormatBarCode(lblEmpleado_PIN.Text)

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Problemas al cargar la forma para ver própiedades de barra")
        End Try
    End Sub


    Sub RefrescaDataset()
        ' Clears the previous logo before it is reloaded.
        pbEmpresa.Image = Nothing
        Dim dt As DataTable = Nothing
        dt = Obtener_dsDeSQL(String.Empty & _
            SELECT_Extraccion("Imagen_Principal_BLOB", "WHERE IdEmpresa_Registrada = " & gl_Ad.IdEmpresaRegistradaSeleccionada, "Empresa_Registrada", ini_Ad.NombreDelSistemaChecador), _
            "NombreServidorRemoto" _
            , "UsuarioRemoto" _
            , "ContraseñaServidorRemoto" _
            , ini_Ad.NombreDelSistemaChecador _
            , ini_Ad.BaseDatosInstanciaTalviVan _
            , True _
            ).Tables(0)
        ' The logo comes from the first table of the result, read from the Imagen_Principal_BLOB
        ' column.
        pbEmpresa.Image = ExtraeImagen(dt, "Imagen_Principal_BLOB")
        lblEmpresa_Nombre.Text = gl_Ad.NombreEmpresaSeleccionada

    End Sub

    Public Function FormatBarCode(code As String)
        ' Wraps the code in asterisks, the Code 39 start and stop characters, so "1234" becomes
        ' "*1234*".
        Return String.Format("*{0}*", code)
    End Function

    Private Sub tsbImprimir_Click(sender As System.Object, e As System.EventArgs) Handles tsbImprimir.Click
        Try
            ' Binding the dialog to the document makes the chosen printer apply to Print, which
            ' raises PrintPage.
            PrintDialog1.Document = PrintDocument1
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Problemas al procesar la impresión.")
        End Try
    End Sub

    ''' <summary>
    ''' Draws one page. Each control's Location is used as the page coordinate, and every text item
    ''' is given a new font copied from its label.
    ''' </summary>
    Public Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        fuenteCodigoDeBarras = New Font("Free 3 of 9", 30, FontStyle.Regular)
        e.Graphics.DrawString(lblEmpresa_Nombre.Text, New Font(lblEmpresa_Nombre.Font.Name, lblEmpresa_Nombre.Font.Size, lblEmpresa_Nombre.Font.Style), Brushes.Black, lblEmpresa_Nombre.Location.X, lblEmpresa_Nombre.Location.Y)
        ' Both pictures must hold an image, because each one is copied into a new Bitmap before it
        ' is drawn.
        e.Graphics.DrawImage(New Bitmap(pbEmpresa.Image), pbEmpresa.Location.X, pbEmpresa.Location.Y, pbEmpresa.Width, pbEmpresa.Height)
        e.Graphics.DrawImage(New Bitmap(pbEmpleado.Image), pbEmpleado.Location.X, pbEmpleado.Location.Y, pbEmpleado.Width, pbEmpleado.Height)
        e.Graphics.DrawString(lblEtiqueta_PIN.Text, New Font(lblEtiqueta_PIN.Font.Name, lblEtiqueta_PIN.Font.Size, lblEtiqueta_PIN.Font.Style), Brushes.Black, lblEtiqueta_PIN.Location.X, lblEtiqueta_PIN.Location.Y)
        e.Graphics.DrawString(lblEmpleado_PIN.Text, New Font(lblEmpleado_PIN.Font.Name, lblEmpleado_PIN.Font.Size, lblEmpleado_PIN.Font.Style), Brushes.Black, lblEmpleado_PIN.Location.X, lblEmpleado_PIN.Location.Y)
        e.Graphics.DrawString(lblEtiqueta_Empleado.Text, New Font(lblEtiqueta_Empleado.Font.Name, lblEmpleado_Nombre.Font.Size, lblEtiqueta_Empleado.Font.Style), Brushes.Black, lblEtiqueta_Empleado.Location.X, lblEtiqueta_Empleado.Location.Y)
        ' Mid cuts the name to its first 30 characters, so a 42-character name prints only its
        ' first 30. Department and job title below are cut the same way.
        e.Graphics.DrawString(Mid(lblEmpleado_Nombre.Text, 1, 30), New Font(lblEmpleado_Nombre.Font.Name, lblEmpleado_Nombre.Font.Size, lblEmpleado_Nombre.Font.Style), Brushes.Black, lblEmpleado_Nombre.Location.X, lblEmpleado_Nombre.Location.Y)
        e.Graphics.DrawString(lblEtiqueta_Depto.Text, New Font(lblEtiqueta_Depto.Font.Name, lblEtiqueta_Depto.Font.Size, lblEtiqueta_Depto.Font.Style), Brushes.Black, lblEtiqueta_Depto.Location.X, lblEtiqueta_Depto.Location.Y)
        e.Graphics.DrawString(Mid(lblEmpleado_Departamento.Text, 1, 30), New Font(lblEmpleado_Departamento.Font.Name, lblEmpleado_Departamento.Font.Size, lblEmpleado_Departamento.Font.Style), Brushes.Black, lblEmpleado_Departamento.Location.X, lblEmpleado_Departamento.Location.Y)
        e.Graphics.DrawString(lblEtiqueta_Puesto.Text, New Font(lblEtiqueta_Puesto.Font.Name, lblEtiqueta_Puesto.Font.Size, lblEtiqueta_Puesto.Font.Style), Brushes.Black, lblEtiqueta_Puesto.Location.X, lblEtiqueta_Puesto.Location.Y)
        e.Graphics.DrawString(Mid(lblEmpleado_Puesto.Text, 1, 30), New Font(lblEmpleado_Puesto.Font.Name, lblEmpleado_Puesto.Font.Size, lblEmpleado_Puesto.Font.Style), Brushes.Black, lblEmpleado_Puesto.Location.X, lblEmpleado_Puesto.Location.Y)
        ' The printed barcode encodes the access code kept in codigoDeAcceso, while the preview label encodes
        ' the PIN text.
        e.Graphics.DrawString(FormatBarCode(codigoDeAcceso), fuenteCodigoDeBarras, Brushes.Black, lblCodigoDeBarras.Location.X - 4, lblCodigoDeBarras.Location.Y)
        e.Graphics.DrawString(lblEtiqueta_Expedicion.Text, New Font(lblEtiqueta_Expedicion.Font.Name, lblEtiqueta_Expedicion.Font.Size, lblEtiqueta_Expedicion.Font.Style), Brushes.Black, lblEtiqueta_Expedicion.Location.X, lblEtiqueta_Expedicion.Location.Y)
        e.Graphics.DrawString(lblFecha_Expedicion.Text, New Font(lblFecha_Expedicion.Font.Name, lblFecha_Expedicion.Font.Size, lblFecha_Expedicion.Font.Style), Brushes.Black, lblFecha_Expedicion.Location.X, lblFecha_Expedicion.Location.Y)
        e.Graphics.DrawString(lblEtiqueta_Vencimiento.Text, New Font(lblEtiqueta_Vencimiento.Font.Name, lblEtiqueta_Vencimiento.Font.Size, lblEtiqueta_Vencimiento.Font.Style), Brushes.Black, lblEtiqueta_Vencimiento.Location.X, lblEtiqueta_Vencimiento.Location.Y)
        e.Graphics.DrawString(lblFecha_Vencimiento.Text, New Font(lblFecha_Vencimiento.Font.Name, lblFecha_Vencimiento.Font.Size, lblFecha_Vencimiento.Font.Style), Brushes.Black, lblFecha_Vencimiento.Location.X, lblFecha_Vencimiento.Location.Y)
    End Sub

    Private Sub tsbAyuda_Click(sender As System.Object, e As System.EventArgs) Handles tsbAyuda.Click
    End Sub

    Private Sub tsbSalir_Click(sender As System.Object, e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbSalir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        ' Shows the open-door icon while the pointer is over the exit button.
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As System.EventArgs) Handles tsbSalir.MouseLeave
        ' Puts back the closed-door icon when the pointer leaves.
        tsbSalir.Image = My.Resources.door
    End Sub
End Class
End Namespace
