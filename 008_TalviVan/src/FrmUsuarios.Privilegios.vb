Namespace TalviVan
Partial Public Class FrmUsuarios

    Private ReadOnly Property ListasDePrivilegios As CheckedListBox()
        Get
            Return New CheckedListBox() {clbSistema, clbEmpresa, clbCatalogos, clbProcesos, clbReportes, clbTimbrado, clbAyuda, clbComedor,
                                         CheckedListBox_Nube, CheckedListBox_Movil, CheckedListBox_Registros, chklbEmpresa, CheckedListBox_VistaSimple}
        End Get
    End Property

    ''' <summary>
    ''' Unticks every privilege of every list.
    ''' </summary>
    Public Sub LimpiarChechedListBox()
        For Each lista As CheckedListBox In ListasDePrivilegios
            For i As Integer = 0 To lista.Items.Count - 1
                lista.SetItemChecked(i, False)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Empties the user capture (name, password, criteria) and the privilege lists; pModo, the
    ''' action the form is cleared for, is shown in the user's status label.
    ''' </summary>
    Public Sub LimpiarForma(ByVal pModo As String)
        txtUsuario.Text = String.Empty
        txtPasswordUsuario.Text = String.Empty
        txtCriterios.Text = String.Empty
        txtCriterioEmpleados.Text = String.Empty
        LimpiarChechedListBox()
        LblStatusUsuario.Text = pModo
    End Sub

    ''' <summary>
    ''' Ticks, in every list, the options the user pIdUsuario holds in its privilege list
    ''' (PrivilegiosUsuarios, the list modPrivilegios reads); every other option is unticked.
    ''' </summary>
    Public Sub DesplegarPrivilegiosDelUsuario(ByVal pIdUsuario As Integer)
        LimpiarChechedListBox()
        Dim opciones As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Using con As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
            Using cmd As New SqlClient.SqlCommand("SELECT Menu FROM PrivilegiosUsuarios WHERE IdUsuario = @IdUsuario", con)
                cmd.Parameters.AddWithValue("@IdUsuario", pIdUsuario)
                con.Open()
                Using lector As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    While lector.Read()
                        If Not lector.IsDBNull(0) Then opciones.Add(lector.GetValue(0).ToString.Trim)
                    End While
                End Using
            End Using
        End Using
        For Each lista As CheckedListBox In ListasDePrivilegios
            For i As Integer = 0 To lista.Items.Count - 1
                lista.SetItemChecked(i, opciones.Contains(lista.GetItemText(lista.Items(i)).Trim))
            Next
        Next
    End Sub

End Class
End Namespace
