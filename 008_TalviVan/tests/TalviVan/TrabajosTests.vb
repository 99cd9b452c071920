''' <summary>
''' Jobs of 008 that need no database: the users read from a ZK clock (terminal administration)
''' against the clock stand-in, and the import template written through the Excel stand-in.
''' </summary>
Public Class TrabajosTests

    ''' <summary>
    ''' The terminal screens list the users stored in the connected clock; a clock that is not
    ''' connected gives an empty list.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LosUsuariosDeUnaTerminalSeLeenDelReloj()
        Dim reloj As New ZKTerminales.Terminal With {.IP = "127.0.0.1", .Puerto = 4371, .Numero = 7, .Modelo = "ZK - 5SMA/D"}
        reloj.Usuarios.Add(New ZKTerminales.Usuario With {.Id = "101", .Nombre = "ANA", .Privilegio = ZKTerminales.Usuario.Administrador})
        reloj.Usuarios.Add(New ZKTerminales.Usuario With {.Id = "102", .Nombre = "BETO", .Habilitado = False})
        ZKTerminales.Terminales.Archivo = Nothing
        ZKTerminales.Terminales.Lista.Add(reloj)
        Dim lector As New ZKBYN.ZKBYN
        Try
            Xunit.Assert.Equal(0, TalviVan.modZK_Funciones.Extraer_Empleados(7, lector).Rows.Count)

            lector.ConectarDispositivo("TCP", TalviVan.modZK_Funciones.ObtenerIP("127.0.0.1"), "4371", 7)
            Dim dtUsuarios As DataTable = TalviVan.modZK_Funciones.Extraer_Empleados(7, lector)
            Xunit.Assert.Equal({"101", "102"}, dtUsuarios.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("IdAcceso"))).ToArray)
            Xunit.Assert.Equal("ANA", dtUsuarios.Rows(0)("Empleado_Nombre"))
            Xunit.Assert.Equal(ZKTerminales.Usuario.Administrador, dtUsuarios.Rows(0)("Privilegio"))
            Xunit.Assert.False(CBool(dtUsuarios.Rows(1)("Habilitado")))
        Finally
            ZKTerminales.Terminales.Lista.Remove(reloj)
        End Try
    End Sub

    ''' <summary>
    ''' The attendance template the import screen offers is written with its sample employee keys
    ''' to the file the user names.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaPlantillaDeAsistenciasSeGeneraConSusClavesDeEjemplo()
        Dim sArchivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "plantilla-" & Guid.NewGuid.ToString("N") & ".xls")
        Try
            Using respuestas As New Mensajes(sArchivo),
                  frmFormato As New TalviVan.FrmFormatoImportacionExcel With {.importacionTipo = "Importación de cambios de asistencia"}
                ' The button's own handler: the form cannot be shown here, because its Load reads the
                ' layout picture from the hidden resources and Mono then leaves it hidden.
                GetType(TalviVan.FrmFormatoImportacionExcel).GetMethod("ButtonGenerarLayOut_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                    Invoke(frmFormato, {frmFormato.ButtonGenerarLayOut, EventArgs.Empty})
                Xunit.Assert.Equal({"Archivo generado en " & sArchivo}, respuestas.Textos.ToArray)
            End Using
            Dim sContenido As String = IO.File.ReadAllText(sArchivo)
            For Each sClave As String In {"CLA-001", "CLA-002", "CLA-003", "CLA-004"}
                Xunit.Assert.Contains(sClave, sContenido)
            Next
        Finally
            IO.File.Delete(sArchivo)
        End Try
    End Sub

    ''' <summary>
    ''' A file the Excel reader cannot read leaves the import nothing to process.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnArchivoQueNoEsExcelNoDejaProcesarLaImportacion()
        Dim sArchivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "importacion-" & Guid.NewGuid.ToString("N") & ".xls")
        IO.File.WriteAllText(sArchivo, "no es una hoja")
        Try
            Using respuestas As New Mensajes(sArchivo),
                  errores As New System.Windows.Forms.Timer With {.Interval = 50},
                  frmImportar As New TalviVan.FrmImportarExcel With {.importacionTipo = "Empleados"}
                AddHandler errores.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
                errores.Start()
                GetType(TalviVan.FrmImportarExcel).GetMethod("Button_Buscar_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmImportar, Nothing)
                Xunit.Assert.Equal(sArchivo, frmImportar.TextBox_FileName.Text)
                Xunit.Assert.False(frmImportar.Button_Procesar.Enabled)
            End Using
        Finally
            IO.File.Delete(sArchivo)
        End Try
    End Sub

    ''' <summary>
    ''' A sheet with fewer columns than the import asks for is refused with the format message.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnaHojaConMenosColumnasSeRechazaConElMensajeDeFormato()
        Dim hoja = Function()
                       Dim ds As New DataSet
                       ds.Tables.Add().Columns.Add("APaterno", GetType(Object))
                       ds.Tables(0).Rows.Add("PEREZ")
                       Return ds
                   End Function
        Using respuestas As New Mensajes
            Xunit.Assert.Equal(False, (New TalviVan.ImportacionEmpleados With {.dsImportacion = hoja()}).ImportarEmpleados())
            Xunit.Assert.Equal(False, (New TalviVan.ImportacionEmpleadosAspelNoi With {.dsImportacion = hoja()}).ImportarEmpleados())
            Xunit.Assert.Equal(False, (New TalviVan.ImportacionFaltas With {.dsImportacion = hoja()}).ImportarFaltas())
            Xunit.Assert.Equal("False", (New TalviVan.ImportacionPermisos With {.dsImportacion = hoja()}).ImportarPermisos())
            Xunit.Assert.Equal(4, respuestas.Textos.Count)
        End Using
    End Sub

End Class
