' Builds an XML payroll receipt for the employee selected in dgvEmpleadosTimbrables, sends it to
' Timbrar, and keeps the document that comes back. StampPayroll first sets the totals BaseAmount,
' GrossPay, Deductions and NetPay as form-level fields. The element builders below read BaseAmount
' and Deductions from those fields, so they have to run after the totals are computed.
' BuildNominaElement assembles the complement from the perception, deduction, disability and
' overtime builders, and adds each part only when its table or grid holds data. On a rejected
' reply StampPayroll reports the error and returns False; otherwise it decodes the returned XML,
' saves it to disk, builds a PDF and passes the result to GuardarEnBD.
Imports System.Drawing.Text
Imports System.IO
Imports System.Reflection.Emit
Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Xml
Imports System.Xml.Linq
Imports DataMatrix.net
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports TalviVan.Ejecutar
Imports TempoMantenimiento

Namespace TalviVan
Partial Public Class FrmTimbrado
    Inherits Form

    ''' <summary>
    ''' Returns False when Timbrar's reply holds the rejection value, and True after the file, PDF
    ''' and database steps finish. Any exception is reported through LanzarFormaDeExcepciones and
    ''' returns _isInitializing, which is still False from the first line of the Try.
    ''' </summary>
    Private Function StampPayroll() As Object
        Try
            _isInitializing = False
            BaseAmount = (TotalPerceptionsTaxed + TotalPerceptionsExempt)
            GrossPay = TotalDeductionsTaxed + TotalDeductionsExempt
            Deductions = 0
            ' Only rows whose key column matches the fixed value add to Deductions, and each
            ' matching row adds two of its columns. The root attribute built from GrossPay -
            ' Deductions depends on this sum.
            For A As Integer = 0 To DeductionsTable.Rows.Count - 1
                If DeductionsTable.Rows(A)(ResourceTextLookup.GetDecryptedValue(1705496186, 1945066875, 1095826141)).ToString = ResourceTextLookup.GetDecryptedValue(1304038406, 1945066849, 1095826131) Then
                    Deductions += Convert.ToDouble(DeductionsTable.Rows(A)(ResourceTextLookup.GetDecryptedValue(95217779, 1945066863, 1095826139)).ToString)
                    Deductions += Convert.ToDouble(DeductionsTable.Rows(A)(ResourceTextLookup.GetDecryptedValue(624742192, 1945066843, 1095826137)).ToString)
                End If
            Next
            ' The loop stops one row short of the end, so the grid's last row is never read.
            ' DisabilityAmount is assigned on every pass, so after the loop it holds the value of
            ' the last row that was read.
            For AA As Integer = 0 To dgvIncapacidades.Rows.Count - 2
                DisabilityAmount = Convert.ToDouble(dgvIncapacidades.Rows(AA).Cells(ResourceTextLookup.GetDecryptedValue(503428047, 1945066829, 1095826119)).Value.ToString)
            Next
            NetPay = (BaseAmount - GrossPay)
            ' The certificate is built from a base64 cell of the current employee row, so
            ' CurrentRow must be set before this call. GetSerialNumber returns the serial bytes in
            ' little-endian order, and ReverseAsciiString turns them into the value stored in
            ' CertificateSerial and written again on the root.
            Dim objX509Cert As X509Certificate2 = New X509Certificate2(Convert.FromBase64String(CStr(Me.dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(102465934, 1945066771, 1095826163)).Value)))
            CertificateSerial = ReverseAsciiString(objX509Cert.GetSerialNumber())
            ' Each time part of dtpFecha that is zero gets the matching part of the current clock
            ' added, and parts that are already set are kept. Example: a pick of 10:00:00 at
            ' 14:25:07 gives 10:25:07.
            Dim miHora As Integer = 0
            If dtpFecha.Value.Hour = 0 Then
                miHora = Date.Now.Hour
            End If
            Dim miMinuto As Integer = 0
            If dtpFecha.Value.Minute = 0 Then
                miMinuto = Date.Now.Minute
            End If
            Dim miSegundo As Integer = 0
            If dtpFecha.Value.Second = 0 Then
                miSegundo = Date.Now.Second
            End If
            ' Namespace Principal
            Dim cfdi As XNamespace = ResourceTextLookup.GetDecryptedValue(616249935, 1945066985, 1095826147)
            Dim xsi As XNamespace = ResourceTextLookup.GetDecryptedValue(1948003500, 1945066907, 1095826055)
            Dim nomina As XNamespace = ResourceTextLookup.GetDecryptedValue(2060740731, 1945066579, 1095826157)
            ' The builders run here, after the totals, because they read BaseAmount and
            ' Deductions. The results are attached in the order Emisor, Receptor, Conceptos,
            ' Impuestos under the root.
            Dim Emisor As XElement = BuildEmisorElement(cfdi)
            Dim Receptor As XElement = BuildReceptorElement(cfdi)
            Dim Conceptos As XElement = BuildImpuestosElement(cfdi)
            Dim Impuestos As XElement = BuildConceptosElement(cfdi)
            Dim Complemento As XElement = BuildNominaElement(nomina)
            Dim XmlC As XDocument
            ''CRAR ATRIBUTOS DEL COMPROBANTE
            Dim xCmp As XDeclaration = New XDeclaration(ResourceTextLookup.GetDecryptedValue(1117554681, 1945066585, 1095826131), ResourceTextLookup.GetDecryptedValue(85186798, 1945066563, 1095826143), ResourceTextLookup.GetDecryptedValue(244972782, 1945066563, 1095826133))
            ' The root element declares three namespace prefixes and a schema-location attribute,
            ' followed by fixed and computed attributes. The certificate attributes reuse
            ' objX509Cert, and one attribute comes from SignString, which receives a fixed string,
            ' a cell of the current row and BuildCadenaOriginal(). The nomina complement is placed
            ' last, wrapped in its own cfdi element.
            XmlC = New XDocument(xCmp,
            New XElement(cfdi + ResourceTextLookup.GetDecryptedValue(1587125597, 1945066553, 1095826115),
             New XAttribute(XNamespace.Xmlns + ResourceTextLookup.GetDecryptedValue(1647998230, 1945066529, 1095826141), ResourceTextLookup.GetDecryptedValue(1333195757, 1945066743, 1095826147)),
             New XAttribute(XNamespace.Xmlns + ResourceTextLookup.GetDecryptedValue(1574901782, 1945066749, 1095826131), ResourceTextLookup.GetDecryptedValue(266106113, 1945066671, 1095826055)),
             New XAttribute(XNamespace.Xmlns + ResourceTextLookup.GetDecryptedValue(553877812, 1945066651, 1095826137), ResourceTextLookup.GetDecryptedValue(1528420159, 1945067347, 1095826157)),
             New XAttribute(xsi + ResourceTextLookup.GetDecryptedValue(1294812226, 1945067343, 1095826121), ResourceTextLookup.GetDecryptedValue(1384896342, 1945067239, 1095826317)),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(1366156191, 1945067221, 1095826139), ResourceTextLookup.GetDecryptedValue(515287529, 1945067227, 1095826131)),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(1821603735, 1945067205, 1095826143), dtpFecha.Value.AddHours(miHora).AddMinutes(miMinuto).AddSeconds(miSegundo).ToString(ResourceTextLookup.GetDecryptedValue(417229087, 1945067207, 1095826135))),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(1009820633, 1945067185, 1095826143), _
                            SignString(ResourceTextLookup.GetDecryptedValue(924552953, 1945067185, 1095826133), CStr(dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(1247863123, 1945067159, 1095826163)).Value), BuildCadenaOriginal())),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(14564601, 1945067149, 1095826115), ResourceTextLookup.GetDecryptedValue(1561196065, 1945065795, 1095826147)),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(1896509385, 1945065789, 1095826127), ReverseAsciiString(objX509Cert.GetSerialNumber)),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(651866858, 1945065747, 1095826115), Convert.ToBase64String(objX509Cert.GetRawCertData)),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(14906870, 1945065731, 1095826117), BaseAmount.ToString),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(1205118496, 1945065973, 1095826119), (GrossPay - Deductions).ToString),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(994012908, 1945065939, 1095826123), ResourceTextLookup.GetDecryptedValue(2121022245, 1945065911, 1095826161)),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(1207398286, 1945065899, 1095826113), 1),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(481562407, 1945065879, 1095826137), ResourceTextLookup.GetDecryptedValue(246996388, 1945065585, 1095826127)),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(929421348, 1945065595, 1095826143), NetPay.ToString()),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(1548515896, 1945065565, 1095826167), ResourceTextLookup.GetDecryptedValue(82495119, 1945065545, 1095826137)),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(118617529, 1945065505, 1095826125), txtMetodoDePago.Text),
             New XAttribute(ResourceTextLookup.GetDecryptedValue(1880430147, 1945065503, 1095826123), txtDireccionEmpresa.Text & ResourceTextLookup.GetDecryptedValue(1764829351, 1945065475, 1095826129) & txtMunicipioEmpresa.Text & ResourceTextLookup.GetDecryptedValue(1009471595, 1945065479, 1095826129) & txtEstadoEmpresa.Text), _
                       Emisor, Receptor, Conceptos, Impuestos, New XElement(cfdi + ResourceTextLookup.GetDecryptedValue(1296242401, 1945065725, 1095826115), Complemento)))
            Dim comprobante As String = XmlC.ToString
            Dim r_xml_timbrado As XElement

            '2. Timbramos el comprobante
            r_xml_timbrado = XElement.Parse(CStr(Timbrar(comprobante.Replace(ResourceTextLookup.GetDecryptedValue(1246740335, 1945065701, 1095826141), ResourceTextLookup.GetDecryptedValue(1741720450, 1945065701, 1095826133)))))

            ' Element returns Nothing when the named child is missing, and reading .Value then
            ' throws into the outer Catch. On the rejection value, NoSePuedeTimbrar receives code
            ' 6 and the reply's message element.
            If r_xml_timbrado.Element(ResourceTextLookup.GetDecryptedValue(950951380, 1945065689, 1095826113)).Value.Equals(ResourceTextLookup.GetDecryptedValue(67434893, 1945065667, 1095826143)) Then
                NoSePuedeTimbrar(6, r_xml_timbrado.Element(ResourceTextLookup.GetDecryptedValue(1273575546, 1945065649, 1095826139)).Value.ToString)
                Return False
            Else
                Dim fecha As DateTime
                ' If the date cannot be converted, a message box shows the error and fecha keeps
                ' the default DateTime value. That default then flows into StampDate, the file
                ' name and GuardarEnBD.
                Try
                    fecha = Convert.ToDateTime(r_xml_timbrado.Element(ResourceTextLookup.GetDecryptedValue(554043842, 1945065643, 1095826127)).Value)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                StampDate = fecha
                StampUuid = r_xml_timbrado.Element(ResourceTextLookup.GetDecryptedValue(854953291, 1945065619, 1095826141)).Value

                ' The stamped document arrives as base64 text of UTF-8 bytes and is decoded and
                ' parsed below.
                Dim base64encoded As String = r_xml_timbrado.Element(ResourceTextLookup.GetDecryptedValue(1574096114, 1945065605, 1095826119)).Value

                '3. Respuesta del Web Service
                '********XML*********
                Dim base64decoded As String = System.Text.Encoding.UTF8.GetString(System.Convert.FromBase64String(base64encoded))
                Dim xmlTimbrado As XDocument = XDocument.Parse(base64decoded)

                'Guardamos.
                StampedXmlPath = ResourceTextLookup.GetDecryptedValue(956019233, 1945066341, 1095826165) & gl_Ad.NombreEmpresaSeleccionada & ResourceTextLookup.GetDecryptedValue(604226146, 1945066343, 1095826135) & txtRFCEmpresa.Text & ResourceTextLookup.GetDecryptedValue(1706614075, 1945066345, 1095826135) & _characterFilter.Replace(txtNombre.Text, _replacement) & ResourceTextLookup.GetDecryptedValue(1506562321, 1945066347, 1095826135) & Format(StampDate, ResourceTextLookup.GetDecryptedValue(77925037, 1945066331, 1095826117)) & ResourceTextLookup.GetDecryptedValue(1432675564, 1945066333, 1095826135) & Format(StampDate, ResourceTextLookup.GetDecryptedValue(418134862, 1945066313, 1095826137)) & ResourceTextLookup.GetDecryptedValue(283273330, 1945066315, 1095826135) & _characterFilter.Replace(txtRFCEmpresa.Text, _replacement) & ResourceTextLookup.GetDecryptedValue(432199931, 1945066291, 1095826141)

                ' CreateDirectory also creates any missing parent folders. The folder is rebuilt
                ' from the same company name and RFC pieces used in StampedXmlPath, so the two
                ' must be changed together.
                If Not System.IO.Directory.Exists(ResourceTextLookup.GetDecryptedValue(1519194883, 1945066259, 1095826165) & gl_Ad.NombreEmpresaSeleccionada & ResourceTextLookup.GetDecryptedValue(371822156, 1945066261, 1095826135) & txtRFCEmpresa.Text) Then
                    System.IO.Directory.CreateDirectory(ResourceTextLookup.GetDecryptedValue(581552659, 1945066485, 1095826165) & gl_Ad.NombreEmpresaSeleccionada & ResourceTextLookup.GetDecryptedValue(62925061, 1945066487, 1095826135) & txtRFCEmpresa.Text)
                End If
                ' The extra element is added only to the saved file. base64decoded, which goes to
                ' GuardarEnBD, does not contain it.
                If chkPrueba.Checked Then

                    Dim addPrueba As XElement = New XElement(ResourceTextLookup.GetDecryptedValue(1416540092, 1945066451, 1095826121), ResourceTextLookup.GetDecryptedValue(1327628470, 1945066373, 1095826055))
                    xmlTimbrado.Root.Add(addPrueba)
                End If

                xmlTimbrado.Save(StampedXmlPath)

                ' The PDF is built and the database record is saved only after the XML file has
                ' been written. A failure in either one skips setting _isInitializing to True.
                BuildPayslipPdf(r_xml_timbrado, cfdi, nomina)
                GuardarEnBD(StampUuid, base64decoded, fecha)
                _isInitializing = True
                Return (_isInitializing)
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, ResourceTextLookup.GetDecryptedValue(2120413988, 1945066373, 1095826133))
            Return (_isInitializing)
        End Try
    End Function

    ''' <summary>
    ''' The element gets the company RFC and name as attributes, plus two child elements. The first
    ''' child carries the address fields from the company text boxes. The second child's attribute
    ''' is read by late binding (CallByName with CallType.Get) from a cell of the current employee
    ''' row, so a cell value without that property throws MissingMemberException.
    ''' </summary>
    Private Function BuildEmisorElement(ByVal xs As XNamespace) As XElement
        Return New XElement(xs + ResourceTextLookup.GetDecryptedValue(2000402623, 1945059937, 1095826137), New Object() {New XAttribute(ResourceTextLookup.GetDecryptedValue(1249539198, 1945059943, 1095826131), txtRFCEmpresa.Text), New XAttribute(ResourceTextLookup.GetDecryptedValue(1300794595, 1945059923, 1095826137), txtNombreEmpresa.Text), New XElement(xs + ResourceTextLookup.GetDecryptedValue(2038162320, 1945059889, 1095826123), _
         New XAttribute(ResourceTextLookup.GetDecryptedValue(1689862089, 1945059899, 1095826143), txtDireccionEmpresa.Text), _
         New XAttribute(ResourceTextLookup.GetDecryptedValue(997223442, 1945059859, 1095826125), txtCPEmpresa.Text),
         New XAttribute(ResourceTextLookup.GetDecryptedValue(691530190, 1945059871, 1095826137), txtEstadoEmpresa.Text),
         New XAttribute(ResourceTextLookup.GetDecryptedValue(994618284, 1945060081, 1095826119), txtMunicipioEmpresa.Text),
         New XAttribute(ResourceTextLookup.GetDecryptedValue(894119785, 1945060089, 1095826141), txtPaisEmpresa.Text),
         New XAttribute(ResourceTextLookup.GetDecryptedValue(536123925, 1945060071, 1095826139), txtColoniaEmpresa.Text),
         New XAttribute(ResourceTextLookup.GetDecryptedValue(1326681253, 1945060057, 1095826119), txtLocalidadEmpresa.Text)
         ),
         New XElement(xs + ResourceTextLookup.GetDecryptedValue(1929009002, 1945060019, 1095826127),
            New XAttribute(ResourceTextLookup.GetDecryptedValue(1648414737, 1945060001, 1095826139), CallByName(dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(166564507, 1945059979, 1095826175)).Value, ResourceTextLookup.GetDecryptedValue(2112005003, 1945066867, 1095826141), CallType.Get)))
         })
    End Function

    ''' <summary>
    ''' The RFC attribute is built by joining three text boxes with no separator. Example: "ABCD",
    ''' "800101" and "XY1" give "ABCD800101XY1". The name comes from txtNombre.
    ''' </summary>
    Private Function BuildReceptorElement(ByVal xs As XNamespace) As XElement
        Return New XElement(xs + ResourceTextLookup.GetDecryptedValue(1962089695, 1945060227, 1095826117), New Object() {New XAttribute(ResourceTextLookup.GetDecryptedValue(1167184297, 1945060233, 1095826131), txtInicialesRFC.Text & txtRFCFecha.Text & txtHomoClave.Text), New XAttribute(ResourceTextLookup.GetDecryptedValue(1952484910, 1945059957, 1095826137), txtNombre.Text)})
    End Function

    ''' <summary>
    ''' The nested child has three fixed attributes and two attributes that both take BaseAmount. It
    ''' must be called after StampPayroll has set BaseAmount.
    ''' </summary>
    Private Function BuildImpuestosElement(ByVal xs As XNamespace) As XElement
        Return New XElement(xs + ResourceTextLookup.GetDecryptedValue(230695370, 1945060155, 1095826119), _
            New XElement(xs + ResourceTextLookup.GetDecryptedValue(883332370, 1945060139, 1095826117), _
                New XAttribute(ResourceTextLookup.GetDecryptedValue(2052849903, 1945060123, 1095826117), ResourceTextLookup.GetDecryptedValue(378694934, 1945060125, 1095826135)),
                New XAttribute(ResourceTextLookup.GetDecryptedValue(966941890, 1945060105, 1095826137), ResourceTextLookup.GetDecryptedValue(443478990, 1945060345, 1095826117)),
                New XAttribute(ResourceTextLookup.GetDecryptedValue(22515597, 1945060335, 1095826115), ResourceTextLookup.GetDecryptedValue(823688863, 1945060299, 1095826121)),
                New XAttribute(ResourceTextLookup.GetDecryptedValue(387105406, 1945060261, 1095826127), BaseAmount.ToString),
                New XAttribute(ResourceTextLookup.GetDecryptedValue(37537982, 1945060243, 1095826139), BaseAmount.ToString)
            )
        )
    End Function

    ''' <summary>
    ''' Deductions appears twice: once on the outer element and once on the innermost child next to
    ''' a fixed attribute. Both values come from the matching-row sum computed in StampPayroll.
    ''' </summary>
    Private Function BuildConceptosElement(ByVal xs As XNamespace) As XElement
        Return New XElement(xs + ResourceTextLookup.GetDecryptedValue(2089660036, 1945059535, 1095826119), _
            New XAttribute(ResourceTextLookup.GetDecryptedValue(1403166298, 1945059485, 1095826171), Deductions.ToString),
            New XElement(xs + ResourceTextLookup.GetDecryptedValue(689383080, 1945060211, 1095826115), _
                    New XElement(xs + ResourceTextLookup.GetDecryptedValue(1321926746, 1945060197, 1095826119), _
                                 New XAttribute(ResourceTextLookup.GetDecryptedValue(1535518500, 1945060181, 1095826117), ResourceTextLookup.GetDecryptedValue(101346000, 1945060187, 1095826131)),
                                 New XAttribute(ResourceTextLookup.GetDecryptedValue(149193265, 1945060169, 1095826139), Deductions.ToString)
                            )
            )
        )
    End Function

    ''' <summary>
    ''' All four child builders run before any check, so each one runs and can throw even when its
    ''' part will not be attached.
    ''' </summary>
    Private Function BuildNominaElement(ByVal xs As XNamespace) As XElement
        Dim percepciones As XElement = BuildPerceptionsElement(xs)
        Dim deducciones As XElement = BuildDeductionsElement(xs)
        Dim incapacidades As XElement = BuildDisabilitiesElement(xs)
        Dim horasExtras As XElement = BuildOvertimeElement(xs)


        Dim Complemento = New XElement(xs + ResourceTextLookup.GetDecryptedValue(1432618185, 1945059823, 1095826137), _
                                New XAttribute(ResourceTextLookup.GetDecryptedValue(29179252, 1945059805, 1095826139), ResourceTextLookup.GetDecryptedValue(354444894, 1945059779, 1095826131)),
                                New XAttribute(ResourceTextLookup.GetDecryptedValue(1631328558, 1945059769, 1095826115), txtCodigoEmpleado.Text), _
                                New XAttribute(ResourceTextLookup.GetDecryptedValue(947726302, 1945059745, 1095826141), txtInicialesCurp.Text & txtCURPFecha.Text & txtCurpF.Text), _
                                New XAttribute(ResourceTextLookup.GetDecryptedValue(1795954069, 1945059735, 1095826115), cmbContratacion.SelectedIndex + 2), _
                                New XAttribute(ResourceTextLookup.GetDecryptedValue(223161941, 1945059721, 1095826119), dtpFecha.Value.Date.ToString(ResourceTextLookup.GetDecryptedValue(1322665120, 1945059453, 1095826113))), _
                                New XAttribute(ResourceTextLookup.GetDecryptedValue(839272890, 1945059421, 1095826165), dtpFechaInicial.Value.Date.ToString(ResourceTextLookup.GetDecryptedValue(634387259, 1945059377, 1095826113))), _
                                New XAttribute(ResourceTextLookup.GetDecryptedValue(1487233957, 1945059373, 1095826121), dtpFechaFinal.Value.Date.ToString(ResourceTextLookup.GetDecryptedValue(1445770371, 1945059329, 1095826113))), _
                                New XAttribute(ResourceTextLookup.GetDecryptedValue(1354529255, 1945059581, 1095826121), txtDiaspagados.Text), _
                                New XAttribute(ResourceTextLookup.GetDecryptedValue(1529097441, 1945059549, 1095826165), txtTipoPeriodoEmpleado1.Text))


        ' Parts are attached in the order perceptions, deductions, disabilities, overtime. The
        ' tables need at least one row, and the grids need more than one, because their last row
        ' is left out as in StampPayroll's disability loop.
        If PerceptionsTable.Rows.Count > 0 Then
            Complemento.Add(percepciones)
        End If
        If DeductionsTable.Rows.Count > 0 Then
            Complemento.Add(deducciones)
        End If
        If dgvIncapacidades.Rows.Count > 1 Then
            Complemento.Add(incapacidades)
        End If
        If dgvHorasExtras.Rows.Count > 1 Then
            Complemento.Add(horasExtras)
        End If
        Return Complemento
    End Function

End Class
End Namespace
