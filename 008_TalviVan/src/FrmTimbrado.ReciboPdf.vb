' Builds a one-page PDF payroll receipt from a stamping response and the form's current values.
' The method Base64-decodes the response's "timbre" element into an XML document and reads the
' Total and the TimbreFiscalDigital attributes from it. It then paints a fixed grid of boxes with
' PdfSharp, fills them with text from form controls and from that XML, spells the integer part of
' the total in words, and lists perception and deduction rows. The column string fields and the
' perceptionStartRow/deductionStartRow fields are class state: the column fields are reset at the
' start of each call, and the start-row fields advance so a later call resumes after the rows
' already printed. The document is saved, opened, and LimpiarRecibo runs last.
Imports ExcelDataReader

Imports System.Web.Mail
Imports System.Media
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient

Imports Stimulsoft.Report

Imports System.Data.OleDb
Imports System.Net.Mail
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Web.WebView2.WinForms

Imports System.Text
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Management
Imports DataMatrix.net
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout

Namespace TalviVan
Partial Public Class FrmTimbrado
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' XMLRespuesta must contain a "timbre" element and a "selloSAT" element, plus the other
    ''' elements named through ResourceTextLookup. The cfdi namespace qualifies the child of the
    ''' decoded document's root that holds TimbreFiscalDigital. A missing element makes its .Value
    ''' access throw NullReferenceException.
    ''' </summary>
    Private Sub BuildPayslipPdf(ByVal XMLRespuesta As XElement, ByVal cfdi As XNamespace, ByVal nomina As XNamespace)

        ' The "timbre" value is Base64 for UTF-8 XML text. Invalid Base64 makes
        ' Convert.FromBase64String throw FormatException, and malformed XML makes XDocument.Parse
        ' throw before anything is drawn.
        Dim XMLCadenaOriginal As XDocument = XDocument.Parse(Encoding.UTF8.GetString(Convert.FromBase64String(XMLRespuesta.Element("timbre").Value)))

        ' Each column field is reset here to its starting text because the row loops below only
        ' append to it with &=. Without these assignments, a second receipt would also carry the
        ' rows of the first.
        perceptionTypeColumn = ResourceTextLookup.GetDecryptedValue(2061906982, 1945068945, 1095826133)

        perceptionCodeColumn = ResourceTextLookup.GetDecryptedValue(1553258285, 1945068945, 1095826133)

        perceptionConceptColumn = ResourceTextLookup.GetDecryptedValue(760061165, 1945068945, 1095826133)

        perceptionTaxedColumn = ResourceTextLookup.GetDecryptedValue(1789666087, 1945068945, 1095826133)

        perceptionExemptColumn = ResourceTextLookup.GetDecryptedValue(47565951, 1945068945, 1095826133)

        perceptionAmountColumn = ResourceTextLookup.GetDecryptedValue(1898648970, 1945068945, 1095826133)

        ' The deduction columns are reset for the same reason as the perception columns above.
        ' Their deduction loop appends to them in the same way.
        deductionTypeColumn = ResourceTextLookup.GetDecryptedValue(1430122064, 1945068945, 1095826133)

        deductionCodeColumn = ResourceTextLookup.GetDecryptedValue(1191030855, 1945068945, 1095826133)

        deductionConceptColumn = ResourceTextLookup.GetDecryptedValue(73916564, 1945068945, 1095826133)

        deductionAmountColumn = ResourceTextLookup.GetDecryptedValue(294020916, 1945068945, 1095826133)

        Dim pluma As New Pen(Color.Black, 2)

        ' plumilla is the 1-point outline pen. A DrawRectangle overload given only a brush fills
        ' without a border, one given only a pen strokes without a fill, and one given both fills
        ' and then strokes.
        Dim plumilla As New XPen(XColors.Black, 1)

        pluma.Alignment = PenAlignment.Outset

        '////////////////////////////////////////////////////////////////////////////////////////////////////////

        Dim documento As New PdfDocument()

        ' AddPage creates the document's single page, and every later drawing call goes through
        ' carta. PdfSharp measures coordinates in points from the page's top-left corner, so a
        ' larger y value is lower on the page.
        Dim carta As XGraphics = XGraphics.FromPdfPage(documento.AddPage())

        Dim letraDerechos5 As New XFont("Arial", 9)

        Dim letra1 As New XFont("Arial", 12, XFontStyleEx.Bold)

        Dim letra2 As New XFont("Arial", 9)

        Dim letra4 As New XFont("Arial", 9)

        Dim letraLegal As New XFont("Arial", 10, XFontStyleEx.Bold)

        Dim letra3 As New XFont("Arial", 8)

        Dim letraColumnas As New XFont("Arial", 9)

        Dim letra5 As New XFont("Arial", 8)

        Dim letra6 As New XFont("Arial", 6)

        Dim letra7 As New XFont("Arial", 9, XFontStyleEx.BoldItalic)

        Dim X1texto As XTextFormatter

        Dim X2texto As XTextFormatter

        Dim X22texto As XTextFormatter

        Dim X4texto As XTextFormatter


        ' The four formatters share carta and differ only in horizontal alignment: X1texto keeps
        ' the default, X2texto centres, X22texto right-aligns and X4texto left-aligns.
        ' XTextFormatter.DrawString accepts only XStringFormats.TopLeft, so every call below
        ' passes that value and relies on Alignment for placement.
        X1texto = New XTextFormatter(carta)
        X2texto = New XTextFormatter(carta)
        X22texto = New XTextFormatter(carta)
        X4texto = New XTextFormatter(carta)

        X2texto.Alignment = XParagraphAlignment.Center

        X22texto.Alignment = XParagraphAlignment.Right

        X4texto.Alignment = XParagraphAlignment.Left

        '--------------------------------------------------------------------------------------------
        '-----Rectangulos------
        Dim rectangulo1 As New XRect(36, 10, 400, 10)

        ' Each XRect is (x, y, width, height) in points. These two strips at the top receive the
        ' test banner and an empty string.
        Dim rectangulo1_0 As New XRect(520, 10, 50, 10)

        ' This is the gray header band. It spans x 36 to 558, the same 522-point width used by the
        ' boxes further down.
        Dim rectangulo2 As New XRect(36, 25, 522, 55)

        Dim rectangulo3 As New XRect(36, 90, 522, 90)

        ' The two header cells above the tables split at x = 346. The left one covers 36 + 310 and
        ' the right one covers 346 + 212, which ends at 558.
        Dim rectanguloEmpleados1 As New XRect(36, 190, 310, 12)

        Dim rectanguloEmpleados2 As New XRect(346, 190, 212, 12)

        ' These are the left table's column-heading cells. Their widths 30 + 28 + 129 + 41 + 41 +
        ' 41 add up to 310, so they tile exactly under rectanguloEmpleados1, from x 36 to 346.
        Dim rectanguloEmpleados3 As New XRect(36, 205, 30, 20)

        Dim rectanguloEmpleados4 As New XRect(66, 205, 28, 20)

        Dim rectanguloEmpleados5 As New XRect(94, 205, 129, 20)

        Dim rectanguloEmpleados6 As New XRect(223, 205, 41, 20)

        Dim rectanguloEmpleados7 As New XRect(264, 205, 41, 20)

        Dim rectanguloEmpleados8 As New XRect(305, 205, 41, 20)

        ' These are the right table's column-heading cells. Their widths 30 + 28 + 113 + 41 add up
        ' to 212, matching rectanguloEmpleados2, from x 346 to 558.
        Dim rectanguloEmpleados9 As New XRect(346, 205, 30, 20)

        Dim rectanguloEmpleados10 As New XRect(376, 205, 28, 20)

        Dim rectanguloEmpleados11 As New XRect(404, 205, 113, 20)

        Dim rectanguloEmpleados12 As New XRect(517, 205, 41, 20)

        ' The body cells repeat the heading cells' x positions and widths. Each one is 130 points
        ' tall, from y 225 to 355, and holds one multi-line column of perceptions or deductions.
        Dim rectanguloEmpleados13 As New XRect(36, 225, 30, 130)

        Dim rectanguloEmpleados14 As New XRect(66, 225, 28, 130)

        Dim rectanguloEmpleados15 As New XRect(94, 225, 129, 130)

        Dim rectanguloEmpleados16 As New XRect(223, 225, 41, 130)

        Dim rectanguloEmpleados17 As New XRect(264, 225, 41, 130)

        Dim rectanguloEmpleados18 As New XRect(305, 225, 41, 130)

        Dim rectanguloEmpleados19 As New XRect(346, 225, 30, 130)

        Dim rectanguloEmpleados20 As New XRect(376, 225, 28, 130)

        Dim rectanguloEmpleados21 As New XRect(404, 225, 113, 130)

        Dim rectanguloEmpleados22 As New XRect(517, 225, 41, 130)

        ' The totals boxes start at y 358, three points below the table bodies. They reuse the
        ' 310/212 split at x = 346.
        Dim rectanguloTotales1 As New XRect(36, 358, 310, 70)

        Dim rectanguloTotales2 As New XRect(346, 358, 212, 70)


        Dim rectangulo51 As New XRect(65, 463, 130, 3)

        Dim rectangulo25 As New XRect(80, 468, 100, 6)

        Dim rectanguloCadenaOriginal As New XRect(230, 448, 329, 10)


        Dim rectanguloSello As New XRect(230, 438, 329, 10)


        Dim Qrect As New XRect(280, 524, 200, 11)


        Dim rectangulo7 As New XRect(270, 539, 288, 11)

        Dim rectangulo8 As New XRect(270, 550, 288, 30)

        Dim rectangulo9 As New XRect(440, 560, 100, 15)

        Dim c1_1 As New XRect(270, 580, 144, 10)

        Dim c1_2 As New XRect(414, 580, 144, 10)

        Dim c2_1 As New XRect(270, 590, 144, 10)

        Dim c2_2 As New XRect(414, 590, 144, 10)

        Dim c3_1 As New XRect(270, 600, 144, 10)

        Dim c3_2 As New XRect(414, 600, 144, 10)

        Dim c4_1 As New XRect(270, 610, 144, 10)

        Dim c4_2 As New XRect(414, 610, 144, 10)

        ' This footer stack alternates 10-point gray label strips with white content strips.
        ' RectPercepcion1A, 1C and 1E hold the two-line seal texts that are split at 145
        ' characters below.
        Dim RectPercepcion1 As New XRect(36, 648, 522, 10)

        Dim RectPercepcion1A As New XRect(36, 658, 522, 20)

        Dim RectPercepcion1B As New XRect(36, 681, 522, 10)

        Dim RectPercepcion1C As New XRect(36, 691, 522, 20)

        Dim RectPercepcion1D As New XRect(36, 714, 522, 10)

        Dim RectPercepcion1E As New XRect(36, 724, 522, 35)

        Dim RectPercepcion1F As New XRect(36, 749, 522, 10)

        ' RectImg is a gray box at the header's right end. It later holds the right-aligned
        ' printing-date text.
        Dim RectImg As New XRect(453, 30, 100, 30)

        Dim RectRazonSocial As New XRect(38, 96, 150, 15)

        Dim RectRegimen As New XRect(390, 96, 160, 25)

        Dim RectNombre As New XRect(148, 96, 340, 15)

        Dim RectDireccion As New XRect(38, 126, 500, 15)

        ' These two rectangles sit inside rectanguloTotales2 (x 346 to 558, y 358 to 428). The
        ' first one, 360 to 480, takes the right-aligned labels, and the second one, 510 to 550,
        ' takes the amounts.
        Dim RectFechaE As New XRect(360, 363, 120, 60)

        Dim RectFechaPago As New XRect(510, 363, 40, 60)

        Dim RectPeriodo As New XRect(50, 363, 150, 15)

        ' These three 40-point boxes sit at x 223, 264 and 305, under the left table's last three
        ' columns. They receive the exempt total, the taxed total and their sum.
        Dim RectFechaInicial As New XRect(223, 363, 40, 15)

        Dim RectFechaFinal As New XRect(264, 363, 40, 15)

        Dim RectTotPagados As New XRect(305, 363, 40, 15)

        ' The RectAño rectangles are the text areas inside the body cells, each inset about two
        ' points. For example, cell x 36 to 66 gets text area x 38, width 22, and cell 94 to 223
        ' gets x 96, width 126. Their height of 126 stays inside the 130-point cell.
        Dim RectAñoA1 As New XRect(38, 227, 22, 126)

        Dim RectAñoA2 As New XRect(68, 227, 22, 126)

        Dim RectAñoA3 As New XRect(96, 227, 126, 126)

        Dim RectAñoA6 As New XRect(225, 227, 35, 126)

        Dim RectAñoA7 As New XRect(266, 227, 35, 126)

        Dim RectAñoA8 As New XRect(307, 227, 35, 126)

        Dim RectAñoB22 As New XRect(348, 227, 22, 126)

        Dim RectAñoB2 As New XRect(378, 227, 22, 126)

        Dim RectAñoB3 As New XRect(406, 227, 110, 126)

        Dim RectAñoB6 As New XRect(519, 227, 35, 126)

        '--------------------------------------------------------------------------------------------

        carta.DrawRectangle(XBrushes.White, rectangulo1)
        ' Every box is painted before any text, because later drawing covers earlier drawing.
        ' Moving a fill after the text section would hide the text underneath it.
        carta.DrawRectangle(XBrushes.White, rectangulo1_0)

        ' The header band gets a gray fill with a 1-point border. rectangulo3, below it, is
        ' outlined only.
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectangulo2)

        carta.DrawRectangle(plumilla, rectangulo3)



        ' A white fill with no pen draws nothing visible on a white page. These calls leave the
        ' area blank.
        carta.DrawRectangle(XBrushes.White, rectanguloEmpleados1)
        carta.DrawRectangle(XBrushes.White, rectanguloEmpleados2)

        ' The column-heading cells get a gray fill and a border, so they stand out from the
        ' plain-outlined body cells drawn next.
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloEmpleados3)
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloEmpleados4)
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloEmpleados5)
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloEmpleados6)
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloEmpleados7)
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloEmpleados8)
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloEmpleados9)
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloEmpleados10)
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloEmpleados11)
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloEmpleados12)


        ' The body cells are outlined only. Their text is added at the end by the row loops.
        carta.DrawRectangle(plumilla, rectanguloEmpleados13)
        carta.DrawRectangle(plumilla, rectanguloEmpleados14)
        carta.DrawRectangle(plumilla, rectanguloEmpleados15)
        carta.DrawRectangle(plumilla, rectanguloEmpleados16)
        carta.DrawRectangle(plumilla, rectanguloEmpleados17)
        carta.DrawRectangle(plumilla, rectanguloEmpleados18)
        carta.DrawRectangle(plumilla, rectanguloEmpleados19)
        carta.DrawRectangle(plumilla, rectanguloEmpleados20)
        carta.DrawRectangle(plumilla, rectanguloEmpleados21)
        carta.DrawRectangle(plumilla, rectanguloEmpleados22)

        carta.DrawRectangle(plumilla, rectanguloTotales1)
        carta.DrawRectangle(plumilla, rectanguloTotales2)

        '''cajas pequeñas

        carta.DrawRectangle(XBrushes.LightGray, rectangulo51)

        carta.DrawRectangle(XBrushes.White, rectangulo25)

        ' These two strips are stacked: rectanguloSello at y 438 and rectanguloCadenaOriginal at y
        ' 448. The amount in words is later written into the white one.
        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectanguloSello)
        carta.DrawRectangle(plumilla, XBrushes.White, rectanguloCadenaOriginal)

        carta.DrawRectangle(XBrushes.White, Qrect)

        '''cajas pequeñas

        carta.DrawRectangle(plumilla, XBrushes.LightGray, rectangulo7)
        carta.DrawRectangle(plumilla, XBrushes.White, rectangulo8)
        carta.DrawRectangle(XBrushes.White, rectangulo9)

        ' The c*_1 / c*_2 pairs make a four-row, two-column grid from x 270 to 558, with each cell
        ' 144 × 10. Labels go on the left and values on the right.
        carta.DrawRectangle(plumilla, XBrushes.White, c1_1)
        carta.DrawRectangle(plumilla, XBrushes.White, c1_2)
        carta.DrawRectangle(plumilla, XBrushes.White, c2_1)
        carta.DrawRectangle(plumilla, XBrushes.White, c2_2)
        carta.DrawRectangle(plumilla, XBrushes.White, c3_1)
        carta.DrawRectangle(plumilla, XBrushes.White, c3_2)
        carta.DrawRectangle(plumilla, XBrushes.White, c4_1)
        carta.DrawRectangle(plumilla, XBrushes.White, c4_2)

        ' Gray label strips and white content strips alternate down the footer. The text calls
        ' later in the method fill them in the same order.
        carta.DrawRectangle(XBrushes.LightGray, RectPercepcion1)
        carta.DrawRectangle(XBrushes.White, RectPercepcion1A)
        carta.DrawRectangle(XBrushes.LightGray, RectPercepcion1B)
        carta.DrawRectangle(XBrushes.White, RectPercepcion1C)
        carta.DrawRectangle(XBrushes.LightGray, RectPercepcion1D)
        carta.DrawRectangle(XBrushes.White, RectPercepcion1E)
        carta.DrawRectangle(XBrushes.LightGray, RectImg)
        '''''''''''''''''''''
        carta.DrawRectangle(XBrushes.White, RectRazonSocial)
        carta.DrawRectangle(XBrushes.White, RectRegimen)
        carta.DrawRectangle(XBrushes.White, RectNombre)
        carta.DrawRectangle(XBrushes.White, RectDireccion)
        carta.DrawRectangle(XBrushes.White, RectFechaE)
        carta.DrawRectangle(XBrushes.White, RectFechaPago)
        carta.DrawRectangle(XBrushes.White, RectPeriodo)
        carta.DrawRectangle(XBrushes.White, RectFechaInicial)
        carta.DrawRectangle(XBrushes.White, RectFechaFinal)
        carta.DrawRectangle(XBrushes.White, RectTotPagados)


        '''''''''''''''''''''
        carta.DrawRectangle(XBrushes.White, RectAñoA1)
        carta.DrawRectangle(XBrushes.White, RectAñoA2)
        carta.DrawRectangle(XBrushes.White, RectAñoA3)
        carta.DrawRectangle(XBrushes.White, RectAñoA6)
        carta.DrawRectangle(XBrushes.White, RectAñoA7)
        carta.DrawRectangle(XBrushes.White, RectAñoA8)

        carta.DrawRectangle(XBrushes.White, RectAñoB22)
        carta.DrawRectangle(XBrushes.White, RectAñoB2)
        carta.DrawRectangle(XBrushes.White, RectAñoB3)
        carta.DrawRectangle(XBrushes.White, RectAñoB6)

        '////////////////////////////////////////////////////////////////////////////////////////////////////////

        Dim encabezadoRFC As String = "RFC del Empleado: " & txtRFCEmpresa.Text & "    " & "Fecha de Ingreso: " + CallByName(dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(1734557071, 1945068733, 1095826175)).Value, ResourceTextLookup.GetDecryptedValue(812549541, 1945068709, 1095826141), CallType.Get) + "    " & "Lugar de Expedición: " & txtLugarExpedicion.Text & ""

        ' The employee number is printed bold and left-aligned in RectRazonSocial.
        Dim VR = "No Empleado: " & txtCodigoEmpleado.Text

        Dim TR As String

        ' TR is built by joining three text boxes, then the three CURP boxes, with no separators
        ' inside each group.
        TR = "Numero de Seguridad Social: " & txtInicialesRFC.Text & txtRFCFecha.Text & txtHomoClave.Text &
                " CURP: " & txtInicialesCurp.Text & txtCURPFecha.Text & txtCurpF.Text


        ' The "Tipo Régimen" value is the combo index plus 2. Index 0 prints "2", and an empty
        ' selection (-1) prints "1". The date formats come from ResourceTextLookup.
        Dim SR = "Tipo de Nómina: " & txtTipoPeriodoEmpleado1.Text & "   Periodo del " & dtpFechaInicial.Value.ToString(ResourceTextLookup.GetDecryptedValue(1296705489, 1945069541, 1095826113)) & " al " & dtpFechaFinal.Value.ToString(ResourceTextLookup.GetDecryptedValue(1806448877, 1945069505, 1095826113)) & "    Diaspagados: " & txtDiaspagados.Text & "   Tipo Régimen: " & (cmbContratacion.SelectedIndex + 2).ToString + "    Fecha de Pago: " & dtpFecha.Value.ToString(ResourceTextLookup.GetDecryptedValue(724907609, 1945069119, 1095826113)) & "     Departamento: " & txtDepartamento.Text & ""

        ' When chkPrueba is checked, a test banner, beginning with a line-feed character, is
        ' written into the top strip. Otherwise only spaces are drawn there.
        If chkPrueba.Checked = True Then
            X1texto.DrawString(ChrW(&HA) & "Pruebas De Nomina 128", letraDerechos5, XBrushes.Black, rectangulo1, XStringFormats.TopLeft)
        Else
            X1texto.DrawString("                                                    ", letraDerechos5, XBrushes.Black, rectangulo1, XStringFormats.TopLeft)
        End If

        X1texto.DrawString("", letraDerechos5, XBrushes.Black, rectangulo1_0, XStringFormats.TopLeft)

        ' The company-name line uses 12-point bold. The next call draws the RFC line into the same
        ' rectangulo2, and both lay out from that rectangle's top-left corner.
        X1texto.DrawString(ChrW(0) & "Razón Social: " & txtNombreEmpresa.Text, letra1, XBrushes.Black, rectangulo2, XStringFormats.TopLeft)

        X1texto.DrawString(encabezadoRFC, letra2, XBrushes.Black, rectangulo2, XStringFormats.TopLeft)

        X1texto.DrawString(SR, letra4, XBrushes.Black, RectDireccion, XStringFormats.TopLeft)

        X4texto.DrawString(VR, letraLegal, XBrushes.Black, RectRazonSocial, XStringFormats.TopLeft)
        X4texto.DrawString(TR, letraLegal, XBrushes.Black, RectRegimen, XStringFormats.TopLeft)
        X4texto.DrawString(txtNombre.Text, letraLegal, XBrushes.Black, RectNombre, XStringFormats.TopLeft)

        X2texto.DrawString("Fecha de Ingreso", letra3, XBrushes.Black, rectanguloEmpleados1, XStringFormats.TopLeft)
        X2texto.DrawString("Periodicidad", letraLegal, XBrushes.Black, rectanguloEmpleados1, XStringFormats.TopLeft)
        X2texto.DrawString("Sueldo diario", letraLegal, XBrushes.Black, rectanguloEmpleados2, XStringFormats.TopLeft)


        ' X2texto centres each heading inside its gray cell. The headings follow the order of the
        ' cells defined above, left table first.
        X2texto.DrawString("B50:F15", letraColumnas, XBrushes.Black, rectanguloEmpleados3, XStringFormats.TopLeft)
        X2texto.DrawString("Días a", letraColumnas, XBrushes.Black, rectanguloEmpleados4, XStringFormats.TopLeft)
        X2texto.DrawString("Descripcion", letraColumnas, XBrushes.Black, rectanguloEmpleados5, XStringFormats.TopLeft)
        X2texto.DrawString("Hrs Ord.", letraColumnas, XBrushes.Black, rectanguloEmpleados6, XStringFormats.TopLeft)
        X2texto.DrawString("Total", letraColumnas, XBrushes.Black, rectanguloEmpleados7, XStringFormats.TopLeft)
        X2texto.DrawString("Hrs.", letraColumnas, XBrushes.Black, rectanguloEmpleados8, XStringFormats.TopLeft)
        X2texto.DrawString("Días", letraColumnas, XBrushes.Black, rectanguloEmpleados9, XStringFormats.TopLeft)
        X2texto.DrawString("Total Horas", letraColumnas, XBrushes.Black, rectanguloEmpleados10, XStringFormats.TopLeft)
        X2texto.DrawString("Descripcion", letraColumnas, XBrushes.Black, rectanguloEmpleados11, XStringFormats.TopLeft)
        X2texto.DrawString("Monto", letraColumnas, XBrushes.Black, rectanguloEmpleados12, XStringFormats.TopLeft)

        Dim rexpedicion4 As Double = Convert.ToDouble(XMLCadenaOriginal.Root.Attribute("Total").Value)

        ' x3 is a star-padded amount that goes into the DataMatrix text. The n2 format includes
        ' group separators, so with comma grouping 1234.5 becomes "1,234.50".
        Dim x3 As String = "TOTAL POR CENTAVOS M.N.  $***************************"

        Dim expedicionlenth3 = String.Format("{0:n2}", rexpedicion4)


        ' The loop runs 10 − (length − 3) times, where length − 3 counts the characters before the
        ' decimal part. For "1,234.50" that is 10 − 5 = 5 extra stars. Once those characters
        ' exceed 10, the loop body does not run.
        For i As Integer = 0 To 10 - (expedicionlenth3.Length - 3) - 1

            x3 += "*"

        Next

        x3 += String.Format("{0:n2}", rexpedicion4)
        Dim xd As String

        ' xd is the text encoded into the DataMatrix. It includes x3 and the
        ' issuerCertificateNumber field.
        xd = "Folio: " & txtRFCEmpresa.Text & " Serie: " & txtInicialesRFC.Text & txtRFCFecha.Text & txtHomoClave.Text & " Folio Fiscal: " & x3 & " Certificado " & issuerCertificateNumber

        Dim enc As DmtxImageEncoder
        Dim options As DmtxImageEncoderOptions

        enc = New DmtxImageEncoder()
        options = New DmtxImageEncoderOptions()

        ' ModuleSize and MarginSize are pixel sizes for each cell and for the quiet border of the
        ' encoded image. The GS1 ASCII scheme selects the DataMatrix encodation.
        options.ModuleSize = 5
        options.MarginSize = 29
        options.BackColor = Color.White
        options.ForeColor = Color.Black
        options.Scheme = DmtxScheme.DmtxSchemeAsciiGS1

        ' EncodeImage renders xd as a DataMatrix bitmap using the options set above.
        enc.EncodeImage(xd, options)

        Dim verificador As New XPoint(40, 490)


        Dim expedicion4 As String

        ' The f2 format has no group separators, so the digit positioning below can index
        ' characters directly. For example, 1234.5 becomes "1234.50".
        expedicion4 = String.Format("{0:f2}", rexpedicion4)

        ' An f2 string always ends in a separator and two decimals, so subtracting 3 leaves the
        ' integer part, which has no group separators. Example: "305.20" gives 3.
        Dim expedicionlenth As Integer = expedicion4.Length - 3
        ' Each digit defaults to −1, which matches no Case below. Positions beyond the amount's
        ' length therefore contribute no words.
        Dim xc0 As Integer = -1
        Dim xc1 As Integer = -1
        Dim xc2 As Integer = -1
        Dim xc3 As Integer = -1
        Dim xc4 As Integer = -1
        Dim xc5 As Integer = -1
        Dim xc0t As String = ""
        Dim xc1t As String = ""
        Dim xc2t As String = ""
        Dim xc3t As String = ""
        Dim xc4t As String = ""
        Dim xc5t As String = ""

        Dim reversado As String = ""
        ' This loop copies the integer digits in reverse so that index 0 is the units digit. For
        ' example, "305.20" has expedicionlenth 3 and gives "503".
        For i As Integer = expedicionlenth - 1 To 0 Step -1
            reversado += expedicion4.Substring(i, 1)
        Next

        Dim primermillar As Boolean
        Dim segundomillar As Boolean

        primermillar = False
        segundomillar = False

        ' Only reversed indexes 0 to 5 are stored, so at most six integer digits are spelled. A
        ' negative Total puts "-" among the characters, and Convert.ToInt32 then throws
        ' FormatException.
        For i As Integer = 0 To expedicionlenth - 1
            Select Case i
                Case 0
                    xc0 = Convert.ToInt32(reversado.Substring(i, 1))
                Case 1
                    xc1 = Convert.ToInt32(reversado.Substring(i, 1))
                Case 2
                    xc2 = Convert.ToInt32(reversado.Substring(i, 1))
                Case 3
                    xc3 = Convert.ToInt32(reversado.Substring(i, 1))
                Case 4
                    xc4 = Convert.ToInt32(reversado.Substring(i, 1))
                Case 5
                    xc5 = Convert.ToInt32(reversado.Substring(i, 1))

            End Select
        Next

        ' xc5, the sixth digit from the right, is mapped only when the integer part has exactly
        ' six digits. With digit 1, the text depends on whether xc4 or xc3 is non-zero.
        If expedicionlenth = 6 Then

            ''MILLONES
            Select Case xc5
                Case 1
                    If xc4 > 0 OrElse xc3 > 0 Then
                        xc5t = "MILLONES CON "
                    Else
                        xc5t = "MILLON DE "
                    End If
                Case 2
                    xc5t = "DOS MILLONES CON "
                Case 3
                    xc5t = "TRES MILLONES CON "
                Case 4
                    xc5t = "CUATRO MILLONES CON "
                Case 5
                    xc5t = "CINCO MILLONES CON "
                Case 6
                    xc5t = "SEIS MILLONES CON "
                Case 7
                    xc5t = "SIETE MILLONES CON "
                Case 8
                    xc5t = "OCHO MILLONES CON "
                Case 9
                    xc5t = "NUEVE MILLONES CON "
            End Select
        End If
        ''FIN DE MILLONES

        If expedicionlenth >= 5 Then
            ''DECENA DE MILLAR

            Select Case xc4
                ' xc4 = 1 has three outcomes. If xc3 is 1 to 5, the text is "DIEZ " and
                ' primermillar is set, so xc3 then emits its "… MIL " form. If xc3 is 0, the text
                ' is "DIEZ MIL ". If xc3 is 6 to 9, the text is "ONCE MIL ".
                Case 1
                    If xc3 <= 5 AndAlso xc3 > 0 Then
                        xc4t = "DIEZ "
                        primermillar = True

                    ElseIf xc3 = 0 Then
                        xc4t = "DIEZ MIL "
                    Else
                        xc4t = "ONCE MIL "
                    End If
                ' For xc4 = 2 to 9, a zero xc3 ends the tens with "MIL ". A non-zero xc3 gives "…
                ' Y ", so xc3's word follows it.
                Case 2
                    If xc3 = 0 Then
                        xc4t = "VEINTE MIL "
                    Else
                        xc4t = "VEINTE Y "
                    End If
                Case 3
                    If xc3 = 0 Then
                        xc4t = "TREINTA MIL "
                    Else
                        xc4t = "TREINTA Y "
                    End If
                Case 4
                    If xc3 = 0 Then
                        xc4t = "CUARENTA MIL "
                    Else
                        xc4t = "CUARENTA Y "
                    End If
                Case 5
                    If xc3 = 0 Then
                        xc4t = "CINCUENTA MIL "
                    Else
                        xc4t = "CINCUENTA Y "
                    End If
                Case 6
                    If xc3 = 0 Then
                        xc4t = "SESENTA MIL "
                    Else
                        xc4t = "SESENTA Y "
                    End If
                Case 7
                    If xc3 = 0 Then
                        xc4t = "SETENTA MIL "
                    Else
                        xc4t = "SETENTA Y "
                    End If
                Case 8
                    If xc3 = 0 Then
                        xc4t = "OCHENTA MIL "
                    Else
                        xc4t = "OCHENTA Y "
                    End If
                Case 9
                    If xc3 = 0 Then
                        xc4t = "NOVENTA MIL "
                    Else
                        xc4t = "NOVENTA Y "

                    End If
            End Select

        End If



        ' This block must run after the xc4 block because it reads primermillar, which only the
        ' xc4 = 1 branch sets. Digits 1 to 5 choose between the "… MIL " and plain forms, while
        ' digits 6 to 9 always take "… MIL ".
        If expedicionlenth >= 4 Then
            ''UNIDAD DE MILLAR
            Select Case xc3
                Case 1
                    If primermillar = True Then
                        xc3t = "UN MIL "
                    Else
                        xc3t = "UN "
                    End If

                Case 2
                    If primermillar = True Then
                        xc3t = "DOS MIL "
                    Else
                        xc3t = "DOS "
                    End If
                Case 3
                    If primermillar = True Then
                        xc3t = "TRES MIL "
                    Else
                        xc3t = "TRES "
                    End If
                Case 4
                    If primermillar = True Then
                        xc3t = "CUATRO MIL "
                    Else
                        xc3t = "CUATRO "
                    End If
                Case 5
                    If primermillar = True Then
                        xc3t = "CINCO MIL "
                    Else
                        xc3t = "CINCO "
                    End If
                Case 6
                    xc3t = "SEIS MIL "
                Case 7
                    xc3t = "SIETE MIL "
                Case 8
                    xc3t = "OCHO MIL "

                Case 9
                    xc3t = "NUEVE MIL "
            End Select
        End If

        ' For hundreds digit 1, "CIENTO " is used when either lower digit is non-zero, otherwise
        ' "CIEN ". Because expedicionlenth ≥ 3 here, xc1 and xc0 hold real digits, not −1.
        If expedicionlenth >= 3 Then
            ''CENTENA
            Select Case xc2
                Case 1
                    If xc1 > 0 OrElse xc0 > 0 Then
                        xc2t = "CIENTO "
                    Else
                        xc2t = "CIEN "
                    End If
                Case 2
                    xc2t = "DOSCIENTOS "
                Case 3
                    xc2t = "TRESCIENTOS "
                Case 4
                    xc2t = "CUATROCIENTOS "
                Case 5
                    xc2t = "QUINIENTOS "
                Case 6
                    xc2t = "SEISCIENTOS "
                Case 7
                    xc2t = "SETECIENTOS "
                Case 8
                    xc2t = "OCHOCIENTOS "
                Case 9
                    xc2t = "NOVECIENTOS "
            End Select
        End If

        If expedicionlenth >= 2 Then
            ''DECENA
            Select Case xc1
                ' This mirrors the xc4 = 1 rule for the tens and units digits. xc0 from 1 to 5
                ' sets segundomillar, which the units block reads next, so the two blocks must
                ' keep this order.
                Case 1
                    If xc0 <= 5 AndAlso xc0 > 0 Then
                        xc1t = "DIEZ "
                        segundomillar = True

                    ElseIf xc0 = 0 Then
                        xc1t = "DIEZ MIL "
                    Else
                        xc1t = "ONCE MIL "
                    End If
                ' For tens digits 2 to 9, a zero units digit gives the "… MIL " form. Otherwise "…
                ' Y " is written and the units word follows.
                Case 2
                    If xc0 = 0 Then
                        xc1t = "VEINTE MIL "
                    Else
                        xc1t = "VEINTE Y "
                    End If
                Case 3
                    If xc0 = 0 Then
                        xc1t = "TREINTA MIL "
                    Else
                        xc1t = "TREINTA Y "
                    End If
                Case 4
                    If xc0 = 0 Then
                        xc1t = "CUARENTA MIL "
                    Else
                        xc1t = "CUARENTA Y "
                    End If
                Case 5
                    If xc0 = 0 Then
                        xc1t = "CINCUENTA MIL "
                    Else
                        xc1t = "CINCUENTA Y "
                    End If
                Case 6
                    If xc0 = 0 Then
                        xc1t = "SESENTA MIL "
                    Else
                        xc1t = "SESENTA Y "
                    End If
                Case 7
                    If xc0 = 0 Then
                        xc1t = "SETENTA MIL "
                    Else
                        xc1t = "SETENTA Y "
                    End If
                Case 8
                    If xc0 = 0 Then
                        xc1t = "OCHENTA MIL "
                    Else
                        xc1t = "OCHENTA Y "
                    End If
                Case 9
                    If xc0 = 0 Then
                        xc1t = "NOVENTA MIL "
                    Else
                        xc1t = "NOVENTA Y "
                    End If
            End Select
        End If

        If expedicionlenth >= 1 Then
            ''UNIDAD
            Select Case xc0
                ' The units digit chooses its "… MIL " form when segundomillar is set, and digits
                ' 6 to 9 always use that form. A zero units digit adds nothing.
                Case 1
                    If segundomillar = True Then
                        xc0t = "UN MIL "
                    Else
                        xc0t = "UNO "
                    End If
                Case 2
                    If segundomillar = True Then
                        xc0t = "DOS MIL "
                    Else
                        xc0t = "DOS "
                    End If
                Case 3
                    If segundomillar = True Then
                        xc0t = "TRES MIL "
                    Else
                        xc0t = "TRES "
                    End If
                Case 4
                    If segundomillar = True Then
                        xc0t = "CUATRO MIL "
                    Else
                        xc0t = "CUATRO "
                    End If
                Case 5
                    If segundomillar = True Then
                        xc0t = "CINCO MIL "
                    Else
                        xc0t = "CINCO "
                    End If
                Case 6
                    xc0t = "SEIS MIL "
                Case 7
                    xc0t = "SIETE MIL "
                Case 8
                    xc0t = "OCHO MIL "
                Case 9
                    xc0t = "NUEVE MIL "
            End Select
        End If

        Dim x4 As String = "TOTAL CON LETRA (CENTAVOS M.N.):  $"

        ' The words are assembled from the highest position down. Position 4 always adds "MIL "
        ' after xc3t, and position 1 adds " PESOS ". For 305.20, the positions give "TRESCIENTOS
        ' ", then "", then "CINCO " followed by " PESOS ".
        For q As Integer = expedicionlenth To 1 Step -1

            Select Case q
                Case 6
                    x4 += xc5t
                Case 5
                    x4 += xc4t
                Case 4
                    x4 += xc3t & "MIL "
                Case 3
                    x4 += xc2t
                Case 2
                    x4 += xc1t
                Case 1
                    x4 += xc0t & " PESOS "
            End Select
        Next


        X2texto.DrawString("Método de pago: " & txtMetodoDePago.Text, letra4, XBrushes.Black, Qrect, XStringFormats.TopLeft)
        X2texto.DrawString("Num. Cuenta: ", letra4, XBrushes.Black, rectangulo25, XStringFormats.TopLeft)
        X2texto.DrawString(". : ", letra4, XBrushes.Black, rectanguloSello, XStringFormats.TopLeft)
        ' Substring(expedicionlenth + 1) takes the two digits after the decimal separator. For
        ' 305.20 the line reads "…$TRESCIENTOS CINCO  PESOS 20 00/100 M.N.".
        X2texto.DrawString(x4 & expedicion4.Substring(expedicionlenth + 1) & " 00/100 M.N.", letra4, XBrushes.Black, rectanguloCadenaOriginal, XStringFormats.TopLeft)
        X2texto.DrawString(ResourceTextLookup.GetDecryptedValue(684012469, 1945075379, 1095826107), letra4, XBrushes.Black, rectangulo7, XStringFormats.TopLeft)
        X2texto.DrawString(ResourceTextLookup.GetDecryptedValue(2041487759, 1945073987, 1095826085), letra4, XBrushes.Gray, rectangulo8, XStringFormats.TopLeft)

        ' Both strings are centred from the top of the same rectangulo9, so they are laid out at
        ' the same position.
        X2texto.DrawString("IdDocumento:", letra7, XBrushes.Blue, rectangulo9, XStringFormats.TopLeft)
        X2texto.DrawString("Folio Fiscal CFDI-U", letra7, XBrushes.Orange, rectangulo9, XStringFormats.TopLeft)

        ' The labels are right-aligned in the left cells so they sit against the values. The
        ' values are left-aligned in the right cells in 6-point type.
        X22texto.DrawString("Lugar de Expedición:", letra5, XBrushes.Gray, c1_1, XStringFormats.TopLeft)
        X22texto.DrawString("Régimen Fiscal:", letra5, XBrushes.Gray, c2_1, XStringFormats.TopLeft)
        X22texto.DrawString(ResourceTextLookup.GetDecryptedValue(347486669, 1945073765, 1095826075), letra5, XBrushes.Gray, c3_1, XStringFormats.TopLeft)
        X22texto.DrawString(ResourceTextLookup.GetDecryptedValue(1481194317, 1945073701, 1095826069), letra5, XBrushes.Gray, c4_1, XStringFormats.TopLeft)

        X4texto.DrawString(". : " & txtNoCertificado.Text, letra6, XBrushes.Gray, c1_2, XStringFormats.TopLeft)
        X4texto.DrawString(". : " & issuerCertificateNumber, letra6, XBrushes.Gray, c2_2, XStringFormats.TopLeft)
        ' The c3_2 and c4_2 values are read from XMLRespuesta elements named by
        ' ResourceTextLookup. A missing element throws NullReferenceException here.
        X4texto.DrawString(ResourceTextLookup.GetDecryptedValue(983557790, 1945073707, 1095826135) & XMLRespuesta.Element(ResourceTextLookup.GetDecryptedValue(1779778033, 1945073675, 1095826165)).Value, letra6, XBrushes.Gray, c3_2, XStringFormats.TopLeft)
        X4texto.DrawString(ResourceTextLookup.GetDecryptedValue(1720094323, 1945073677, 1095826135) & XMLRespuesta.Element(ResourceTextLookup.GetDecryptedValue(1958670730, 1945073895, 1095826127)).Value, letra6, XBrushes.Gray, c4_2, XStringFormats.TopLeft)

        X2texto.DrawString(ResourceTextLookup.GetDecryptedValue(1040945965, 1945073843, 1095826169), letra4, XBrushes.Black, RectPercepcion1, XStringFormats.TopLeft)
        ' The selloSAT value is split at character 145 onto two lines so that it fits the 20-point
        ' strip. A value shorter than 145 characters makes Substring throw
        ' ArgumentOutOfRangeException.
        X4texto.DrawString(ResourceTextLookup.GetDecryptedValue(1191977923, 1945073845, 1095826135) & XMLRespuesta.Element("selloSAT").Value.Substring(0, 145) & vbCrLf & XMLRespuesta.Element("selloSAT").Value.Substring(145), letra6, XBrushes.Gray, RectPercepcion1A, XStringFormats.TopLeft)
        X2texto.DrawString(ResourceTextLookup.GetDecryptedValue(1858564169, 1945074549, 1095826127), letra4, XBrushes.Black, RectPercepcion1B, XStringFormats.TopLeft)
        ' This uses the same 145-character split. The separator between the two halves is lookup
        ' text rather than vbCrLf.
        X4texto.DrawString(ResourceTextLookup.GetDecryptedValue(1775239277, 1945074551, 1095826135) & XMLRespuesta.Element(ResourceTextLookup.GetDecryptedValue(631478202, 1945074535, 1095826117)).Value.Substring(0, 145) & ResourceTextLookup.GetDecryptedValue(1201269859, 1945074539, 1095826129) & XMLRespuesta.Element(ResourceTextLookup.GetDecryptedValue(1758027470, 1945074523, 1095826117)).Value.Substring(145), letra6, XBrushes.Gray, RectPercepcion1C, XStringFormats.TopLeft)
        X2texto.DrawString(ResourceTextLookup.GetDecryptedValue(1296505330, 1945074651, 1095826005), letra4, XBrushes.Black, RectPercepcion1D, XStringFormats.TopLeft)

        ' TimbreFiscalDigital is looked up in this namespace, under a cfdi-qualified child of the
        ' decoded document's root.
        Dim nomina1 As XNamespace = "http://www.sat.gob.mx/sitio_internet/cfd/catalogos"

        Dim sellonomina As String
        ''Cadena Original
        sellonomina = ResourceTextLookup.GetDecryptedValue(2055526347, 1945074289, 1095826129) & XMLCadenaOriginal.Root.Element(cfdi + ResourceTextLookup.GetDecryptedValue(1383148807, 1945074279, 1095826115)).Element(nomina1 + "TimbreFiscalDigital").Attribute("version").Value
        ' Each step appends a label from ResourceTextLookup and one TimbreFiscalDigital attribute,
        ' in this order: version, UUID, FechaTimbrado, selloCFD, noCertificadoSAT. A closing text
        ' is added at the end. Every step navigates the same path again, so a missing element or
        ' attribute throws NullReferenceException.
        sellonomina = sellonomina & ResourceTextLookup.GetDecryptedValue(862030878, 1945074237, 1095826135) & XMLCadenaOriginal.Root.Element(cfdi + ResourceTextLookup.GetDecryptedValue(146181239, 1945074195, 1095826115)).Element(nomina1 + "TimbreFiscalDigital").Attribute("UUID").Value
        sellonomina = sellonomina & ResourceTextLookup.GetDecryptedValue(823390897, 1945074403, 1095826135) & XMLCadenaOriginal.Root.Element(cfdi + ResourceTextLookup.GetDecryptedValue(298972432, 1945074393, 1095826115)).Element(nomina1 + "TimbreFiscalDigital").Attribute("FechaTimbrado").Value
        sellonomina = sellonomina & ResourceTextLookup.GetDecryptedValue(486481549, 1945074331, 1095826135) & XMLCadenaOriginal.Root.Element(cfdi + ResourceTextLookup.GetDecryptedValue(1996810380, 1945073009, 1095826115)).Element(nomina1 + "TimbreFiscalDigital").Attribute("selloCFD").Value
        sellonomina = sellonomina & ResourceTextLookup.GetDecryptedValue(66747483, 1945072969, 1095826135) & XMLCadenaOriginal.Root.Element(cfdi + ResourceTextLookup.GetDecryptedValue(792589522, 1945072959, 1095826115)).Element(nomina1 + "TimbreFiscalDigital").Attribute("noCertificadoSAT").Value & ResourceTextLookup.GetDecryptedValue(550723954, 1945073129, 1095826129)

        ' This text must be at least 145 characters long, or Substring throws. The first 145
        ' characters go on line one and the rest on line two.
        X4texto.DrawString(sellonomina.Substring(0, 145) & vbCrLf & sellonomina.Substring(145), letra6, XBrushes.Gray, RectPercepcion1E, XStringFormats.TopLeft)

        ' The same rule line is drawn twice into RectPercepcion1F, once left-aligned and once
        ' centred.
        X4texto.DrawString("____________________________________________________________________________________________________", letra4, XBrushes.Gray, RectPercepcion1F, XStringFormats.TopLeft)
        X2texto.DrawString("____________________________________________________________________________________________________", letra4, XBrushes.Gray, RectPercepcion1F, XStringFormats.TopLeft)


        ' The printing timestamp is taken from Now when the PDF is built, not from the stamp. It
        ' is right-aligned inside the gray RectImg.
        X22texto.DrawString("Representación impresa de un CFDI Versión " & "3.3" & " Este documento se imprimio apartir de nuestra aplicación el dia " & Now.Date.ToString(ResourceTextLookup.GetDecryptedValue(1254026797, 1945072705, 1095826115)) & " a las " & Now.ToString(ResourceTextLookup.GetDecryptedValue(91413675, 1945072657, 1095826117)), letra5, XBrushes.Black, RectImg, XStringFormats.TopLeft)

        X22texto.DrawString(ResourceTextLookup.GetDecryptedValue(911666590, 1945072817, 1095826101), letraLegal, XBrushes.Black, RectFechaE, XStringFormats.TopLeft)
        ' BaseAmount, GrossPay, TotalDeductions and the parsed Total are class values. Each is
        ' formatted with a format string from ResourceTextLookup and joined with lookup
        ' separators. The result is right-aligned in the 40-point RectFechaPago.
        X22texto.DrawString(BaseAmount.ToString(ResourceTextLookup.GetDecryptedValue(1107143468, 1945072821, 1095826129)) & ResourceTextLookup.GetDecryptedValue(1939542489, 1945072825, 1095826129) & GrossPay.ToString(ResourceTextLookup.GetDecryptedValue(523525994, 1945072829, 1095826129)) & ResourceTextLookup.GetDecryptedValue(1495042591, 1945072801, 1095826129) & TotalDeductions.ToString(ResourceTextLookup.GetDecryptedValue(135934543, 1945072805, 1095826129)) & ResourceTextLookup.GetDecryptedValue(1430301649, 1945072809, 1095826129) & rexpedicion4.ToString(ResourceTextLookup.GetDecryptedValue(1346834006, 1945072813, 1095826129)), letraLegal, XBrushes.Black, RectFechaPago, XStringFormats.TopLeft)
        X4texto.DrawString(ResourceTextLookup.GetDecryptedValue(1762626057, 1945073529, 1095826169), letraLegal, XBrushes.Black, RectPeriodo, XStringFormats.TopLeft)
        ' The exempt total, the taxed total and their sum are drawn under the left table's last
        ' three columns.
        X22texto.DrawString(TotalPerceptionsExempt.ToString(ResourceTextLookup.GetDecryptedValue(1130544718, 1945073533, 1095826129)), letra5, XBrushes.Black, RectFechaInicial, XStringFormats.TopLeft)
        X22texto.DrawString(TotalPerceptionsTaxed.ToString(ResourceTextLookup.GetDecryptedValue(428826172, 1945073505, 1095826129)), letra5, XBrushes.Black, RectFechaFinal, XStringFormats.TopLeft)
        X22texto.DrawString((TotalPerceptionsExempt + TotalPerceptionsTaxed).ToString(ResourceTextLookup.GetDecryptedValue(469728857, 1945073509, 1095826129)), letra5, XBrushes.Black, RectTotPagados, XStringFormats.TopLeft)

        'Percepciones
        Dim filasAgregadas, filaGrid, filaSiguiente As Integer

        ' filaGrid scans dgvPercepciones, and filaSiguiente is one past the last grid row used.
        ' Each table row therefore pairs with the next qualifying grid row, not with the same one
        ' again.
        filasAgregadas = 0
        filaGrid = 0
        filaSiguiente = 0

        ' Rows are read from perceptionStartRow to the end of PerceptionsTable. If
        ' perceptionStartRow is already at or beyond Rows.Count, nothing is appended.
        For fila As Integer = perceptionStartRow To PerceptionsTable.Rows.Count - 1
            ' The scan stops at a grid row whose first named cell is non-empty, whose second named
            ' cell equals the lookup text, and which is at or past filaSiguiente. VB evaluates And
            ' before Or, and neither operator short-circuits. If no row qualifies, Rows(filaGrid)
            ' eventually throws ArgumentOutOfRangeException.
            Do Until Not dgvPercepciones.Rows(filaGrid).Cells(ResourceTextLookup.GetDecryptedValue(1266881291, 1945073493, 1095826117)).Value.Equals(String.Empty) And (filaGrid >= filaSiguiente Or filaGrid = 0 And filaSiguiente = 0) And dgvPercepciones.Rows(filaGrid).Cells(ResourceTextLookup.GetDecryptedValue(796748460, 1945073487, 1095826127)).Value.Equals(ResourceTextLookup.GetDecryptedValue(469942447, 1945073443, 1095826113))
                filaGrid += 1
            Loop

            ' Because filaGrid is reset to 0 afterwards, each scan starts from the top. Rows below
            ' filaSiguiente are rejected, so after a match at row 2 the next match must be row 3
            ' or later.
            perceptionTypeColumn += dgvPercepciones.Rows(filaGrid).Cells(ResourceTextLookup.GetDecryptedValue(461289529, 1945073427, 1095826117)).Value + ResourceTextLookup.GetDecryptedValue(594052060, 1945073431, 1095826129)
            filaSiguiente = filaGrid + 1

            filaGrid = 0

            perceptionCodeColumn &= PerceptionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(2085292403, 1945073409, 1095826143)).ToString().Trim() & ResourceTextLookup.GetDecryptedValue(1514727149, 1945073413, 1095826129)

            ' Concepts longer than 22 characters are cut to their first 23 characters. The length
            ' test guarantees Substring(0, 23) is in range, so a 30-character concept keeps 23
            ' characters.
            If PerceptionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(1689293748, 1945073653, 1095826117)).ToString().Trim().Length > 22 Then
                perceptionConceptColumn &= PerceptionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(207538747, 1945073637, 1095826117)).ToString().Trim().Substring(0, 23) & ResourceTextLookup.GetDecryptedValue(939681986, 1945073641, 1095826129)
            Else
                perceptionConceptColumn &= PerceptionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(260359585, 1945073625, 1095826117)).ToString().Trim() & ResourceTextLookup.GetDecryptedValue(1394113283, 1945073629, 1095826129)
            End If

            perceptionTaxedColumn &= Convert.ToDouble(PerceptionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(1612329842, 1945073609, 1095826137)).ToString().Trim()).ToString(ResourceTextLookup.GetDecryptedValue(243216072, 1945073613, 1095826129)) & ResourceTextLookup.GetDecryptedValue(297305550, 1945073585, 1095826129)

            perceptionExemptColumn &= Convert.ToDouble(PerceptionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(937428195, 1945073599, 1095826139)).ToString().Trim()).ToString(ResourceTextLookup.GetDecryptedValue(182302356, 1945073571, 1095826129)) & ResourceTextLookup.GetDecryptedValue(364206393, 1945073575, 1095826129)

            ' The amount column is the sum of two columns from the same row, each parsed the same
            ' way.
            perceptionAmountColumn &= (Convert.ToDouble(PerceptionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(1173382674, 1945073555, 1095826137)).ToString().Trim()) + Convert.ToDouble(PerceptionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(890528020, 1945073537, 1095826139)).ToString().Trim())).ToString(ResourceTextLookup.GetDecryptedValue(210403734, 1945073541, 1095826129)) & ResourceTextLookup.GetDecryptedValue(2069292231, 1945073545, 1095826129)

            filasAgregadas += 1
        Next

        ' The loop always runs to the end of the table, so perceptionStartRow ends at Rows.Count.
        ' For example, a start of 0 with 7 rows gives 7, and the next call appends nothing unless
        ' rows are added.
        perceptionStartRow += filasAgregadas
        filaSiguiente = 0

        ' Text columns are left-aligned and amount columns right-aligned. The newline-separated
        ' values stack one row per line inside each text area.
        X4texto.DrawString(perceptionTypeColumn, letra5, XBrushes.Black, RectAñoA1, XStringFormats.TopLeft)
        X4texto.DrawString(perceptionCodeColumn, letra5, XBrushes.Black, RectAñoA2, XStringFormats.TopLeft)
        X4texto.DrawString(perceptionConceptColumn, letra5, XBrushes.Black, RectAñoA3, XStringFormats.TopLeft)
        X22texto.DrawString(perceptionTaxedColumn, letra5, XBrushes.Black, RectAñoA6, XStringFormats.TopLeft)
        X22texto.DrawString(perceptionExemptColumn, letra5, XBrushes.Black, RectAñoA7, XStringFormats.TopLeft)
        X22texto.DrawString(perceptionAmountColumn, letra5, XBrushes.Black, RectAñoA8, XStringFormats.TopLeft)

        'Deducciones
        Dim filasDeduccion, filaGridDeduccion, filaSiguienteDeduccion As Integer

        filasDeduccion = 0
        filaGridDeduccion = 0
        filaSiguienteDeduccion = 0

        ' Deductions use the same pairing scan and the same dgvPercepciones grid as the
        ' perceptions, but with their own lookup texts and counters.
        For fila As Integer = deductionStartRow To DeductionsTable.Rows.Count - 1
            Do Until Not dgvPercepciones.Rows(filaGridDeduccion).Cells(ResourceTextLookup.GetDecryptedValue(672645607, 1945073273, 1095826117)).Value.Equals(String.Empty) And (filaGridDeduccion >= filaSiguienteDeduccion Or filaGridDeduccion = 0 And filaSiguienteDeduccion = 0) And dgvPercepciones.Rows(filaGridDeduccion).Cells(ResourceTextLookup.GetDecryptedValue(892942374, 1945073235, 1095826127)).Value.Equals(ResourceTextLookup.GetDecryptedValue(355149843, 1945073221, 1095826119))
                filaGridDeduccion += 1
            Loop

            deductionTypeColumn += dgvPercepciones.Rows(filaGridDeduccion).Cells(ResourceTextLookup.GetDecryptedValue(822051192, 1945073205, 1095826117)).Value + ResourceTextLookup.GetDecryptedValue(574871832, 1945073209, 1095826129)
            filaSiguienteDeduccion = filaGridDeduccion + 1

            filaGridDeduccion = 0

            deductionCodeColumn &= DeductionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(1596160688, 1945073187, 1095826143)).ToString().Trim() & ResourceTextLookup.GetDecryptedValue(1943011707, 1945073191, 1095826129)

            ' Deduction concepts longer than 20 characters are cut to their first 21 characters.
            ' For example, a 25-character concept keeps 21.
            If DeductionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(1475319876, 1945073175, 1095826117)).ToString().Trim().Length > 20 Then
                deductionConceptColumn &= DeductionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(1220590478, 1945073159, 1095826117)).ToString().Trim().Substring(0, 21) & ResourceTextLookup.GetDecryptedValue(731626690, 1945073163, 1095826129)
            Else
                deductionConceptColumn &= DeductionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(439547164, 1945073403, 1095826117)).ToString().Trim() & ResourceTextLookup.GetDecryptedValue(1098631997, 1945073407, 1095826129)
            End If

            ' Each deduction amount is the sum of two columns from the same row, formatted with a
            ' lookup format.
            deductionAmountColumn &= (Convert.ToDouble(DeductionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(1878390885, 1945073387, 1095826137)).ToString().Trim()) + Convert.ToDouble(DeductionsTable.Rows(fila)(ResourceTextLookup.GetDecryptedValue(1517772922, 1945073369, 1095826139)).ToString().Trim())).ToString(ResourceTextLookup.GetDecryptedValue(1601492871, 1945073373, 1095826129)) & ResourceTextLookup.GetDecryptedValue(1744887715, 1945073345, 1095826129)

            filasDeduccion += 1
        Next

        ' As with the perceptions, this leaves deductionStartRow at DeductionsTable.Rows.Count.
        deductionStartRow += filasDeduccion

        X4texto.DrawString(deductionTypeColumn, letra5, XBrushes.Black, RectAñoB22, XStringFormats.TopLeft)
        X4texto.DrawString(deductionCodeColumn, letra5, XBrushes.Black, RectAñoB2, XStringFormats.TopLeft)
        X4texto.DrawString(deductionConceptColumn, letra5, XBrushes.Black, RectAñoB3, XStringFormats.TopLeft)
        X22texto.DrawString(deductionAmountColumn, letra5, XBrushes.Black, RectAñoB6, XStringFormats.TopLeft)


        ' Format(NumeroEmpleadoSeleccionado, "000") zero-pads to three digits, so 7 becomes "007". The same inputs
        ' build the same path, so an earlier file with that name is overwritten. Save throws if
        ' that file is locked by another process.
        Dim rutaPdf As String = ResourceTextLookup.GetDecryptedValue(1913765589, 1945073313, 1095826165) & modVariables.gl_Ad.NombreEmpresaSeleccionada & " RFC " & txtRFCEmpresa.Text & " Fecha " & _characterFilter.Replace(txtNombre.Text, _replacement) & " CAD_" & Format(NumeroEmpleadoSeleccionado, "000") & " ParaPago" & " " & Format(NumeroEmpleadoSeleccionado, "000") & " " & _characterFilter.Replace(txtRFCEmpresa.Text, _replacement) & ".pdf"
        ' Save writes everything drawn on carta to rutaPdf.
        documento.Save(rutaPdf)
        ' The file is opened only after Save returns, so it must stay after Save.
        Process.Start(rutaPdf)

        ' LimpiarRecibo runs only if saving and opening the file did not throw.
        LimpiarRecibo()

    End Sub

End Class
End Namespace
