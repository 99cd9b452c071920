Namespace TalviVan
''' <summary>
''' Catálogo de áreas: the areas of the selected company (table Areas, number CodigoArea and name
''' NombreArea, which the employees' area takes). The window is the cost-centre catalogue's
''' (FrmCentroCostos) over this table.
''' </summary>
Public Class FrmAreas
    Inherits FrmCentroCostos

    Public Sub New()
        Name = "FrmAreas"
        Text = "CATÁLOGO DE ÁREAS"
        Catalogo = "Área"
        ColNumero = "CodigoArea"
        ColNombre = "NombreArea"
        lblNumeroCentroCostos.Text = "Número de Área"
        lblCentroCostos.Text = "Nombre de Área"
        ' The number box's mask puts separators in its text; the code is the digits typed.
        txtNumeroCentroCostos.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
    End Sub

    Protected Overrides Function ConsultarCatalogo() As DataSet
        Return EjecutaConsulta("SELECT CodigoArea, NombreArea FROM Areas WHERE IdEmpresaRegistrada = @IdEmpresa ORDER BY NombreArea ASC",
                               Parametros(), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
    End Function

    Protected Overrides Function Grabar() As Boolean
        If TipoDeOperacion = "N" Then
            Return Afectar("INSERT INTO Areas (IdEmpresaRegistrada, CodigoArea, NombreArea) VALUES (@IdEmpresa, @Codigo, @Nombre)",
                           "@Codigo", CInt(txtNumeroCentroCostos.Text), "@Nombre", txtCentroCostos.Text.Trim) > 0
        End If
        Return Afectar("UPDATE Areas SET CodigoArea = @Codigo, NombreArea = @Nombre WHERE IdEmpresaRegistrada = @IdEmpresa AND CodigoArea = @Anterior",
                       "@Codigo", CInt(txtNumeroCentroCostos.Text), "@Nombre", txtCentroCostos.Text.Trim,
                       "@Anterior", dgvCentroCostos.CurrentRow.Cells(ColNumero).Value) > 0
    End Function

    Protected Overrides Function Eliminar() As Integer
        Return Afectar("DELETE FROM Areas WHERE IdEmpresaRegistrada = @IdEmpresa AND CodigoArea = @Codigo",
                       "@Codigo", dgvCentroCostos.CurrentRow.Cells(ColNumero).Value)
    End Function

    ''' <summary>
    ''' Runs a statement over the areas of the selected company with the values given (name,
    ''' value, ...): the rows it changed, or -1 when it fails.
    ''' </summary>
    Private Shared Function Afectar(ByVal pSql As String, ByVal ParamArray pValores() As Object) As Integer
        Try
            Using cnn As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)),
                  cmd As New SqlClient.SqlCommand(pSql, cnn)
                cmd.Parameters.AddRange(Parametros(pValores).ToArray)
                cnn.Open()
                Return cmd.ExecuteNonQuery()
            End Using
        Catch ex As SqlClient.SqlException
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' The selected company as @IdEmpresa, then the values given (name, value, ...).
    ''' </summary>
    Private Shared Function Parametros(ByVal ParamArray pValores() As Object) As List(Of SqlClient.SqlParameter)
        Dim lista As New List(Of SqlClient.SqlParameter) From {New SqlClient.SqlParameter("@IdEmpresa", gl_Ad.IdEmpresaRegistradaSeleccionada)}
        For i As Integer = 0 To pValores.Length - 2 Step 2
            lista.Add(New SqlClient.SqlParameter(CStr(pValores(i)), pValores(i + 1)))
        Next
        Return lista
    End Function

End Class
End Namespace
