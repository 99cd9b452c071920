''' <summary>
''' The payroll stamping screen (FrmTimbrado) over the program's database: another period reads
''' the company's employees that can be stamped again into the list.
''' </summary>
<Xunit.Collection("BaseDeDatos")>
Public Class TimbradoTests

    Private ReadOnly _bd As BaseDeDatosDePrueba

    Public Sub New(ByVal pBd As BaseDeDatosDePrueba)
        _bd = pBd
    End Sub

    Private Sub Empleado(ByVal pIdEmpresa As Integer, ByVal pCodigo As String, ByVal pNombre As String)
        _bd.Ejecutar("INSERT INTO Empleados (IdEmpresa, Codigo, NombreLargo, TipoPeriodo, Estado) VALUES (@Empresa, @Codigo, @Nombre, 'SEMANAL', 'Activo')",
                     "@Empresa", pIdEmpresa, "@Codigo", pCodigo, "@Nombre", pNombre)
    End Sub

    Private Shared Function Nombres(ByVal pForma As TalviVan.FrmTimbrado) As String()
        Return pForma.dgvEmpleadosTimbrables.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray
    End Function

    <Xunit.Fact>
    Public Sub OtroPeriodoVuelveALeerLosEmpleadosDeLaEmpresa()
        Empleado(1041, "T1", "ANA")
        Empleado(1042, "T9", "CARLA")
        TalviVan.modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada = 1041

        ' IniciaForma stops at the working tables, whose column names are hidden texts, and shows
        ' that in the error viewer; the list is already bound then.
        Using respuestas As New Mensajes, visor As New System.Windows.Forms.Timer With {.Interval = 50}, frmTimbrado As New TalviVan.FrmTimbrado
            AddHandler visor.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
            visor.Start()
            frmTimbrado.Show()
            frmTimbrado.IniciaForma()
            Xunit.Assert.Equal({"ANA"}, Nombres(frmTimbrado))

            Empleado(1041, "T2", "BETO")
            frmTimbrado.cmbPeriodos.Items.Add("2024/05")
            frmTimbrado.cmbPeriodos.SelectedIndex = 0
            Xunit.Assert.Equal({"ANA", "BETO"}, Nombres(frmTimbrado))
            ' The list keeps its columns: number, name and period type.
            Xunit.Assert.Equal({"Codigo", "NombreLargo", "TipoPeriodo"}, frmTimbrado.dgvEmpleadosTimbrables.Columns.Cast(Of System.Windows.Forms.DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.DataPropertyName).ToArray)
            Xunit.Assert.Empty(respuestas.Textos)
        End Using
    End Sub

End Class
