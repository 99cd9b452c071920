''' <summary>
''' The statement modLMDs.SELECT_Extraccion builds for an extraction, a filter and a sort: the
''' SELECT that Obtener_dsDeSQL runs and that the forms join into their batches.
''' </summary>
Public Class ModLMDsTests

    Private Const cSistema As String = "TalviVan"

    <Xunit.Fact>
    Public Sub UnaTablaSinFiltroNiOrdenDaTodasSusColumnas()
        Xunit.Assert.Equal(" SELECT * FROM Empleados" & vbCrLf,
                           TalviVan.modLMDs.SELECT_Extraccion("Empleados", "", "", cSistema))
    End Sub

    <Xunit.Fact>
    Public Sub ElFiltroVaEnElWhereYElOrdenEnElOrderBy()
        Xunit.Assert.Equal(" SELECT * FROM Empleados WHERE IdEmpresa = 3 ORDER BY Nombre" & vbCrLf,
                           TalviVan.modLMDs.SELECT_Extraccion("Empleados", "IdEmpresa = 3", "Nombre", cSistema))
    End Sub

    <Xunit.Fact>
    Public Sub UnFiltroConWhereYUnOrdenConOrderByConservanSuPalabra()
        ' The viewer passes " ORDER BY [Nombre]"; other forms pass "WHERE ..." in any case.
        Xunit.Assert.Equal(" SELECT * FROM dvNotificacionesMaestro where Activo = 1 ORDER BY [Nombre]" & vbCrLf,
                           TalviVan.modLMDs.SELECT_Extraccion("dvNotificacionesMaestro", " where Activo = 1", " ORDER BY [Nombre]", cSistema))
    End Sub

    <Xunit.Fact>
    Public Sub UnSelectCompletoSeUsaComoViene()
        Xunit.Assert.Equal(" Select Id_Lector, Nombre From Terminales_ZK WHERE Activa = 1" & vbCrLf,
                           TalviVan.modLMDs.SELECT_Extraccion("Select Id_Lector, Nombre From Terminales_ZK", "Activa = 1", "", cSistema))
    End Sub

    <Xunit.Fact>
    Public Sub LaFormaConCamposEligeLasColumnas()
        ' The two forms the calendar and the overtime screens use.
        Xunit.Assert.Equal(" SELECT * FROM DiasInhabiles" & vbCrLf,
                           TalviVan.modLMDs.SELECT_Extraccion(tabla_o_vista:="DiasInhabiles", campos:="*", nombresDeSistema:=cSistema))
        Xunit.Assert.Equal(" SELECT Descripcion,ID FROM Temp_Incidencias ORDER BY Descripcion" & vbCrLf,
                           TalviVan.modLMDs.SELECT_Extraccion("Temp_Incidencias", "Descripcion,ID", " ", "Descripcion", cSistema))
    End Sub

End Class
