''' <summary>
''' The areas catalogue over the SQL Server stand-in.
''' </summary>
<Xunit.Collection("BaseDeDatos")>
Public Class AreasYNominaTests

    Private ReadOnly _bd As BaseDeDatosDePrueba

    Public Sub New(ByVal pBd As BaseDeDatosDePrueba)
        _bd = pBd
    End Sub

    Private Shared Function Areas(ByVal pForma As TalviVan.FrmAreas) As String()
        Return pForma.dgvCentroCostos.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) CStr(r.Cells("NombreArea").Value)).ToArray
    End Function

    ''' <summary>
    ''' The catalogue lists the selected company's areas and adds one whose number another
    ''' company already uses.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElCatalogoDeAreasAgregaYListaLasAreasDeLaEmpresa()
        _bd.Ejecutar("INSERT INTO Areas (IdEmpresaRegistrada, CodigoArea, NombreArea) VALUES (13, 1, 'PRODUCCION')")
        _bd.Ejecutar("INSERT INTO Areas (IdEmpresaRegistrada, CodigoArea, NombreArea) VALUES (14, 2, 'VENTAS')")
        TalviVan.modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada = 13

        Using respuestas As New Mensajes, frmAreas As New TalviVan.FrmAreas
            frmAreas.Show()
            Xunit.Assert.Equal({"PRODUCCION"}, Areas(frmAreas))

            frmAreas.tsbNuevo.PerformClick()
            frmAreas.txtNumeroCentroCostos.Text = "2"
            frmAreas.txtCentroCostos.Text = "ALMACEN"
            frmAreas.tsbgrabar.PerformClick()
            Xunit.Assert.Equal({"Registro Guardado correctamente"}, respuestas.Textos.ToArray)
            Xunit.Assert.Equal({"ALMACEN", "PRODUCCION"}, Areas(frmAreas))
        End Using
        Xunit.Assert.Equal(2, CInt(_bd.Consultar("SELECT CodigoArea FROM Areas WHERE IdEmpresaRegistrada = 13 AND NombreArea = 'ALMACEN'").Rows(0)(0)))
    End Sub

End Class
