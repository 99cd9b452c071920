Namespace TalviVan
Partial Public Class FrmEmpresaSeleccionada

    ''' <summary>
    ''' Company of the session as the form reads it by position: 0 RFC, 7 the homoclave (kept
    ''' inside the RFC here) and 14 the logo.
    ''' </summary>
    Private Const ConsultaEmpresaSeleccionada As String =
        "SELECT RFC, IdEmpresa, IdEmpresaContpaq, Nombre, Calle, Colonia, Ciudad, '' AS HomoClave, CodigoPostal, " &
        "Estado, Pais, Telefono1, Telefono2, URL, LogotipoImagen FROM Empresas WHERE IdEmpresa = @IdEmpresa"

    ''' <summary>
    ''' Shows the company of the session (its ids in TalviVan and in payroll, name, RFC, address,
    ''' phone and logo) and the days of offset of the period; the offset shown is kept to tell a
    ''' change on saving. The capture of previous ids starts hidden, and its list offers the
    ''' companies by id.
    ''' </summary>
    Public Sub IniciarForma()
        Dim parametros As New List(Of SqlClient.SqlParameter) From {New SqlClient.SqlParameter("@IdEmpresa", gl_Ad.IdEmpresaRegistradaSeleccionada)}
        Dim ds As DataSet = EjecutaConsulta(ConsultaEmpresaSeleccionada, parametros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        _selectedCompanyView = New DataView(ds.Tables(0))

        Dim fila As DataRowView = _selectedCompanyView(0)
        txtIdEmpresaTalviVan.Text = fila("IdEmpresa").ToString
        txtIdEmpresaNominas.Text = fila("IdEmpresaContpaq").ToString
        txtNombreEmpresa.Text = fila("Nombre").ToString
        txtRFC.Text = fila("RFC").ToString
        txtDireccion.Text = fila("Calle").ToString
        txtLocalidad.Text = fila("Ciudad").ToString
        txtCodigoPostal.Text = fila("CodigoPostal").ToString
        txtTelefono1.Text = fila("Telefono1").ToString

        _shownOffsetDays = gl_Ad.DiasDesfaseDelPeriodoEnInterfaz
        txtDiasDesfaseDelPeriodoEnInterfaz.Text = CStr(_shownOffsetDays)

        Dim empresas As DataSet = EjecutaConsulta("SELECT IdEmpresa, Nombre FROM Empresas ORDER BY IdEmpresa", Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        If empresas.Tables.Count > 0 Then
            _companiesView = New DataView(empresas.Tables(0))
            cbremplazaTempo.DisplayMember = "Nombre"
            cbremplazaTempo.DataSource = _companiesView
        End If

        HabilitarIDs(False)
        LoadLogo()
    End Sub

End Class
End Namespace
