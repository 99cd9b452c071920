' Error screen offering two paths: one button opens a license dialog and returns here, the other
' loads company and sequence data, opens a mass employee deactivation dialog, then closes this
' form.
Imports Tempo_API_Contpaq

Namespace TalviVan
Public Class FrmErrorA04
    Private Sub FrmSinLicencia_FormClosed(
        ByVal sender As System.Object,
        ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' Ends the whole application, not only this form, whenever this handler runs.
        System.Windows.Forms.Application.Exit()
    End Sub
    Private Sub btnInactivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInactivar.Click

        Dim forma As New FrmInactivacionMasivaDeEmpleados
        Dim Consulta As String
        Dim dsEmpresa As DataSet
        Dim dsSecuencia As DataSet
        Dim NombreDeTablaTemporal = "Empleados"

        Consulta = SELECT_Extraccion(cNombreTablaA07Empresas, cNombreTablaA07ClaveEmpresaCOI, "", ini_Ad.NombreDelSistemaChecador) & cFin
        dsEmpresa = Obtener_dsDeSQL(cNombreTablaA07Empresas, cDataBaseWindows, "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        dsSecuencia = Obtener_dsDeSQL(Consulta, cNombreDeSecuencia, "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' The first cell of the sequence result is converted to Integer, so an empty or
        ' non-numeric result throws here.
        forma.IniciaForma(dsEmpresa.Tables(0), NombreDeTablaTemporal, cNombreDeSecuencia, DataViewRowState.CurrentRows, CInt(dsSecuencia.Tables(0).Rows(0)(0)))
        forma.ShowDialog()
        forma.Dispose()
        Me.Close()

    End Sub

    Private Sub btnActivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivar.Click
        Dim forma As New FrmLicencia
        forma.IniciarForma(cTituloMensajes)
        forma.ShowDialog(Me)
        ' This form stays open afterwards, so the user can still choose deactivation.
        forma.Dispose()
    End Sub
End Class
End Namespace
