Namespace TalviVan
Partial Module modLMDs
    ''' <summary>
    ''' Reads a digit string from ObtenerLicNS_TalviVan and splits its first 20 characters into five
    ''' 4-character integers. CInt throws if a group is empty or not numeric, so the string must
    ''' hold at least 20 digits.
    ''' </summary>
    Function GenerarCodigoSitio() As String
        Dim strInstance As String = String.Empty

        Dim strFechaInstance As String = ObtenerLicNS_TalviVan()
        Dim a As Integer = CInt(Mid(strFechaInstance, 1, 4))
        Dim b As Integer = CInt(Mid(strFechaInstance, 5, 4))
        Dim c As Integer = CInt(Mid(strFechaInstance, 9, 4))
        Dim d As Integer = CInt(Mid(strFechaInstance, 13, 4))
        Dim f As Integer = CInt(Mid(strFechaInstance, 17, 4))

        strInstance &= "STR" & strFechaInstance & "ARA" 'VARIABLES PARA DEPURAR EL PROGRAMA

        ' Padding to 20 with zeros lets all five Mid calls get 4 characters when the cleaned
        ' string is shorter; anything past 20 characters is ignored.
        Dim strFechaSistema As String = LimpiaFechaInstancia(PRODUCT_ID).PadRight(20, "0"c)
        Dim ss As Integer = CInt(Mid(strFechaSistema, 1, 4))
        Dim fss As Integer = CInt(Mid(strFechaSistema, 5, 4))
        Dim u As Integer = CInt(Mid(strFechaSistema, 9, 4))
        Dim d5 As Integer = CInt(Mid(strFechaSistema, 13, 4))
        Dim sh As Integer = CInt(Mid(strFechaSistema, 17, 4))

        strInstance &= "REC" & strFechaSistema & "UAL" 'VARIABLES PARA DEPURAR EL PROGRAMA

        ' Each key group is XORed with the matching system group, e.g. 1234 Xor 2024 = 826. The
        ' result can have fewer than 4 digits or more, since values up to 9999 can XOR to more
        ' than 9999.
        Dim xx1 As Integer = a Xor ss
        Dim xx2 As Integer = b Xor fss
        Dim xx3 As Integer = c Xor u
        Dim xx4 As Integer = d Xor d5
        Dim xx5 As Integer = f Xor sh

        strInstance &= "LCI" & xx1 & "BOF" & xx2 & "VIP" & xx3 & "ADP" & xx4 & "ARD" & xx5 & "IVL" 'VARIABLES PARA DEPURAR EL PROGRAMA

        Dim s1, s2, s3, s4, s5 As String

        ' The scramble takes one digit from each XOR result for each block, and across s1 to s5
        ' each of the 20 digit positions is used once. Mid returns an empty string past the end of
        ' a shorter number, so the code is shorter than 20 characters when any result has fewer
        ' than 4 digits.
        s1 = ""
        s1 &= Mid(xx2.ToString, 2, 1)
        s1 &= Mid(xx3.ToString, 1, 1)
        s1 &= Mid(xx4.ToString, 4, 1)
        s1 &= Mid(xx5.ToString, 2, 1)

        s2 = ""
        s2 &= Mid(xx4.ToString, 3, 1)
        s2 &= Mid(xx2.ToString, 3, 1)
        s2 &= Mid(xx3.ToString, 3, 1)
        s2 &= Mid(xx1.ToString, 1, 1)

        s3 = ""
        s3 &= Mid(xx1.ToString, 4, 1)
        s3 &= Mid(xx4.ToString, 1, 1)
        s3 &= Mid(xx5.ToString, 1, 1)
        s3 &= Mid(xx2.ToString, 1, 1)

        s4 = ""
        s4 &= Mid(xx5.ToString, 3, 1)
        s4 &= Mid(xx1.ToString, 3, 1)
        s4 &= Mid(xx2.ToString, 4, 1)
        s4 &= Mid(xx3.ToString, 2, 1)

        s5 = ""
        s5 &= Mid(xx3.ToString, 4, 1)
        s5 &= Mid(xx5.ToString, 4, 1)
        s5 &= Mid(xx1.ToString, 2, 1)
        s5 &= Mid(xx4.ToString, 2, 1)

        Dim strCodigoSitio As String = s1 & s2 & s3 & s4 & s5
        strInstance &= "CDO" & strCodigoSitio 'VARIABLES PARA DEPURAR EL PROGRAMA

        ' Creating the writer from a path alone overwrites DEPuRA.TXT on each call, so the file
        ' keeps only the trace of the latest code.
        Dim _swNegoLog As New System.IO.StreamWriter(DIR_NEGOLOG & "DEPuRA.TXT")
        _swNegoLog.WriteLine(strInstance)
        _swNegoLog.Close()

        Return strCodigoSitio

    End Function

    ''' <summary>
    ''' Splits the code into five 4-character blocks and rebuilds s1 to s5 so that s1 holds digits 1
    ''' to 4 of xx1, s2 those of xx2, and so on. This undoes the scramble in GenerarCodigoSitio.
    ''' </summary>
    Function RevertirCodigo(ByVal strCodigoSitio As String) As String
        Dim strRevertido As String

        Dim ak As String = Mid(strCodigoSitio.ToString, 1, 4)
        Dim bl As String = Mid(strCodigoSitio.ToString, 5, 4)
        Dim cm As String = Mid(strCodigoSitio.ToString, 9, 4)
        Dim dn As String = Mid(strCodigoSitio.ToString, 13, 4)
        Dim ey As String = Mid(strCodigoSitio.ToString, 17, 4)

        Dim s1, s2, s3, s4, s5 As String

        s1 = ""
        s1 &= Mid(bl.ToString, 4, 1)
        s1 &= Mid(ey.ToString, 3, 1)
        s1 &= Mid(dn.ToString, 2, 1)
        s1 &= Mid(cm.ToString, 1, 1)

        s2 = ""
        s2 &= Mid(cm.ToString, 4, 1)
        s2 &= Mid(ak.ToString, 1, 1)
        s2 &= Mid(bl.ToString, 2, 1)
        s2 &= Mid(dn.ToString, 3, 1)

        s3 = ""
        s3 &= Mid(ak.ToString, 2, 1)
        s3 &= Mid(dn.ToString, 4, 1)
        s3 &= Mid(bl.ToString, 3, 1)
        s3 &= Mid(ey.ToString, 1, 1)

        s4 = ""
        s4 &= Mid(cm.ToString, 2, 1)
        s4 &= Mid(ey.ToString, 4, 1)
        s4 &= Mid(bl.ToString, 1, 1)
        s4 &= Mid(ak.ToString, 3, 1)

        s5 = ""
        s5 &= Mid(cm.ToString, 3, 1)
        s5 &= Mid(ak.ToString, 4, 1)
        s5 &= Mid(dn.ToString, 1, 1)
        s5 &= Mid(ey.ToString, 2, 1)

        ' XORing again with the same key groups recovers the system values, e.g. 826 Xor 1234 =
        ' 2024. The string blocks convert implicitly to Integer.
        Dim True_key As String = ObtenerLicNS_TalviVan()
        Dim a As Integer = CInt(Mid(True_key, 1, 4))
        Dim b As Integer = CInt(Mid(True_key, 5, 4))
        Dim c As Integer = CInt(Mid(True_key, 9, 4))
        Dim d As Integer = CInt(Mid(True_key, 13, 4))
        Dim e As Integer = CInt(Mid(True_key, 17, 4))

        Dim x1 As Integer = a Xor s1
        Dim x2 As Integer = b Xor s2
        Dim x3 As Integer = c Xor s3
        Dim x4 As Integer = d Xor s4
        Dim x5 As Integer = e Xor s5

        ' Only the first four recovered values are joined, and each is written without leading
        ' zeros.
        strRevertido = x1 & x2 & x3 & x4
        Return strRevertido

    End Function

    ''' <summary>
    ''' Decodes a received code and compares it with the locally computed string. It shows a message
    ''' box for either outcome and returns True only on a match.
    ''' </summary>
    Function ComparaActualYEnviada(ByVal strEnviado As String) As Boolean

        Dim varFlag As Boolean = False

        Dim strRecibido As String = RevertirCodigo(strEnviado)
        Dim strActual As String = LimpiaFechaInstancia(ObtenerInstancia(PRODUCT_ID))

        ' Both sides are padded to 20 with zeros, so a shorter decoded string matches a local
        ' string that differs only by trailing zeros.
        If strActual.PadRight(20, "0"c) <> strRecibido.PadRight(20, "0"c) Then

            varFlag = False
            MessageBox.Show("Hay desfase de tiempo con el servidor..." & vbCrLf & "Fecha sistema: " & strActual & vbCrLf & "Fecha servidor: " & strRecibido)
            Return varFlag

        Else

            varFlag = True
            MessageBox.Show("No hay desfase de tiempo.")
            Return varFlag

        End If

    End Function

End Module
End Namespace
