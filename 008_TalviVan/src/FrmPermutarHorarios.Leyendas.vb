' Sets the status-strip legend label tslLeyenda to one of ten texts, opens this module's help
' document, and records an action when the form closes. Each legend setter passes a fixed triple
' of integers to ResourceDecoder11.DecryptResource11 and writes the result to the same label, so
' whichever setter ran last decides what the user sees.
Namespace TalviVan
Partial Public Class FrmPermutarHorarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each setter differs only in its argument triple; changing any number changes the text shown.
    ''' </summary>
    Private Sub SetLegendTextOne()
        tslLeyenda.Text = ResourceDecoder11.DecryptResource11(2051403807, 1710983935, 1355178488)
    End Sub

    Private Sub SetLegendTextTwo()
        tslLeyenda.Text = ResourceDecoder11.DecryptResource11(763873987, 1710983763, 1355178486)
    End Sub

    Private Sub SetLegendTextThree()
        tslLeyenda.Text = ResourceDecoder11.DecryptResource11(1388318596, 1710984141, 1355178480)
    End Sub

    Private Sub SetLegendTextFour()
        tslLeyenda.Text = ResourceDecoder11.DecryptResource11(1636504691, 1710983977, 1355178480)
    End Sub

    Private Sub SetLegendTextFive()
        tslLeyenda.Text = ResourceDecoder11.DecryptResource11(1475147482, 1710982277, 1355178440)
    End Sub

    Private Sub SetLegendTextSix()
        tslLeyenda.Text = ResourceDecoder11.DecryptResource11(672559028, 1710982377, 1355178432)
    End Sub

    Private Sub SetLegendTextSeven()
        tslLeyenda.Text = ResourceDecoder11.DecryptResource11(1879156487, 1710982197, 1355178432)
    End Sub

    Private Sub SetLegendTextEight()
        tslLeyenda.Text = ResourceDecoder11.DecryptResource11(608951270, 1710982529, 1355178416)
    End Sub

    Private Sub SetLegendTextNine()
        tslLeyenda.Text = ResourceDecoder11.DecryptResource11(1625556377, 1710982589, 1355178276)
    End Sub

    Private Sub SetLegendTextTen()
        tslLeyenda.Text = ResourceDecoder11.DecryptResource11(1012670953, 1710982509, 1355178302)
    End Sub

    ''' <summary>
    ''' RutasTempoAyuda receives the module name and file name that select which help document
    ''' opens.
    ''' </summary>
    Private Sub ShowTempoHelp(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rta As New RutasTempoAyuda
        rta.ruta_tempoayuda("Permutar_Horarios", "Ayuda.pdf")

    End Sub

    ''' <summary>
    ''' This method has no Handles clause, so it runs only when attached to FormClosed with
    ''' AddHandler.
    ''' </summary>
    Private Sub OnFormClosedRunAffectation(sender As Object, e As FormClosedEventArgs)

        ' The system name and database instance come from ini_Ad, and the fourth argument is text
        ' decoded like the legends.
        Ejecutar_Afectacion("Modulo de Permutas CerrandoForma", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(153696886, 1710982735, 1355178384), True)
    End Sub

End Class
End Namespace
