Namespace nsInicializacion
    ''' <summary>
    ''' Reads and writes the settings files in the program's folder:
    ''' - conexion.ini, section [conexion]: EsServidor, Servidor, InstanciaTalviVan,
    '''   UserInstanciaTalviVan, PasswordInstanciaTalviVan, BaseDatosInstanciaTalviVan,
    '''   RutaAplicacion, Ruta_Reportes, Ruta_Reportes_Comedor;
    ''' - ini.xml: connection values set at run time by EstablecerVariableDeConexion; they take
    '''   precedence over the same keys of conexion.ini;
    ''' - sistema.ini, section [sistema]: one key per field of csSistema (licence, trial dates,
    '''   system names, database version, mail).
    ''' It also reads the settings tables of the database, reached with the values in INICIA.
    ''' </summary>
    Public Class csInicializacion

        Public Const ArchivoConexion As String = "conexion.ini"
        Public Const ArchivoSistema As String = "sistema.ini"
        Public Const ArchivoXml As String = "ini.xml"
        Private Const SeccionConexion As String = "conexion"
        Private Const SeccionSistema As String = "sistema"

        Private ReadOnly _carpeta As String

        ''' <summary>
        ''' The files are read from the folder of this library, which ships beside the program.
        ''' </summary>
        Public Sub New()
            Me.New(Path.GetDirectoryName(GetType(csInicializacion).Assembly.Location))
        End Sub

        ''' <summary>
        ''' pCarpeta is the folder that holds the three files.
        ''' </summary>
        Public Sub New(ByVal pCarpeta As String)
            _carpeta = pCarpeta
        End Sub

#Region "Archivos"
        ''' <summary>
        ''' Traer la información de la conexión.ini. Also copies the values into INICIA.
        ''' </summary>
        Public Function ExtraerVariablesDeConexion() As csConexion
            Dim vConexion As New csConexion
            Dim vRuta As String = Path.Combine(_carpeta, ArchivoConexion)
            If Not File.Exists(vRuta) Then Return vConexion

            Dim vSistema As Dictionary(Of String, String) = ArchivoIni.LeerSeccion(Path.Combine(_carpeta, ArchivoSistema), SeccionSistema)
            With vConexion
                .Archivo = vRuta
                .EsServidor = ObtenerVariableDeConexion("EsServidor")
                .Servidor = ObtenerVariableDeConexion("Servidor")
                .InstanciaTalviVan = ObtenerVariableDeConexion("InstanciaTalviVan")
                .UserInstanciaTalviVan = ObtenerVariableDeConexion("UserInstanciaTalviVan")
                .PasswordInstanciaTalviVan = ObtenerVariableDeConexion("PasswordInstanciaTalviVan")
                .BaseDatosInstanciaTalviVan = ObtenerVariableDeConexion("BaseDatosInstanciaTalviVan")
                .NombreDelSistemaChecador = Valor(vSistema, "NombreDelSistemaChecador")
                .FechaDeCaducidad = Valor(vSistema, "FechaMaximaSinLicenciaANSI")
                .Version = If(Assembly.GetEntryAssembly(), Assembly.GetExecutingAssembly()).GetName().Version.ToString
            End With

            With modVariables.INICIA
                .EsServidor = vConexion.EsServidor
                .Servidor = vConexion.Servidor
                .InstanciaTalviVan = vConexion.InstanciaTalviVan
                .UserNameInstanciaTalviVan = vConexion.UserInstanciaTalviVan
                .PasswordInstanciaTalviVan = vConexion.PasswordInstanciaTalviVan
                .BaseDatosInstanciaTalviVan = vConexion.BaseDatosInstanciaTalviVan
                .NombreDelSistemaChecador = vConexion.NombreDelSistemaChecador
                .InstanciaNominas = .InstanciaTalviVan
                .UserNameInstanciaNominas = .UserNameInstanciaTalviVan
                .PasswordInstanciaNominas = .PasswordInstanciaTalviVan
                .RutaAplicacion = ObtenerVariableDeConexion("RutaAplicacion")
                .VersionDelEnsamblado = vConexion.Version
                .FechaMaximaSinLicenciaANSI = vConexion.FechaDeCaducidad
            End With
            Return vConexion
        End Function

        ''' <summary>
        ''' Traer la información del sistema.ini. Also copies the values into INICIA.
        ''' </summary>
        Public Function ExtraerVariablesDeIniciacion() As csSistema
            Dim vSistema As New csSistema
            Dim vRuta As String = Path.Combine(_carpeta, ArchivoSistema)
            If Not File.Exists(vRuta) Then Return vSistema

            Dim vValores As Dictionary(Of String, String) = ArchivoIni.LeerSeccion(vRuta, SeccionSistema)
            vSistema.Archivo = vRuta
            For Each vCampo As FieldInfo In ClavesDeSistema()
                vCampo.SetValue(vSistema, Valor(vValores, vCampo.Name))
                Dim vDestino As FieldInfo = CampoDeIniciacion(vCampo.Name)
                If vDestino IsNot Nothing Then vDestino.SetValue(modVariables.INICIA, vCampo.GetValue(vSistema))
            Next
            Return vSistema
        End Function

        ''' <summary>
        ''' One connection value: from ini.xml when it holds the key, else from the [conexion]
        ''' section of conexion.ini. A key found in neither gives String.Empty.
        ''' </summary>
        Public Function ObtenerVariableDeConexion(ByVal pNombre As String) As String
            Dim vVariable As XElement = BuscarEnXml(CargarXml(), pNombre)
            If vVariable IsNot Nothing Then Return CStr(vVariable.Attribute("valor"))
            Return Valor(ArchivoIni.LeerSeccion(Path.Combine(_carpeta, ArchivoConexion), SeccionConexion), pNombre)
        End Function

        ''' <summary>
        ''' Stores a connection value in ini.xml (created when missing); it then overrides the key
        ''' of the same name in conexion.ini.
        ''' </summary>
        Public Sub EstablecerVariableDeConexion(ByVal pNombre As String, ByVal pValor As String)
            Dim vXml As XDocument = CargarXml()
            Dim vVariable As XElement = BuscarEnXml(vXml, pNombre)
            If vVariable Is Nothing Then
                vVariable = New XElement("variable", New XAttribute("nombre", pNombre))
                vXml.Root.Add(vVariable)
            End If
            vVariable.SetAttributeValue("valor", If(pValor, String.Empty))
            vXml.Save(Path.Combine(_carpeta, ArchivoXml))
        End Sub

        ''' <summary>
        ''' Saves the sistema.ini values of pVariables (every key of csSistema; NombreDelSistema
        ''' takes NombreDelSistemaDeNominas). The whole object is saved at once. pOrigen names the
        ''' calling process ("Configuraciones", "CATCIAS", "temposql", "mailConf-", ...); it does
        ''' not narrow what is written.
        ''' </summary>
        Public Sub ActualizarConfiguracionesSistema(ByVal pOrigen As String, ByVal pVariables As csVariablesDeIniciacion)
            Dim vValores As New Dictionary(Of String, String)
            For Each vCampo As FieldInfo In ClavesDeSistema()
                Dim vOrigen As FieldInfo = CampoDeIniciacion(vCampo.Name)
                If vOrigen IsNot Nothing Then vValores(vCampo.Name) = CStr(vOrigen.GetValue(pVariables))
            Next
            ArchivoIni.EscribirSeccion(Path.Combine(_carpeta, ArchivoSistema), SeccionSistema, vValores)
        End Sub
#End Region

#Region "Base de datos"
        ''' <summary>
        ''' The rows of the ConfiguracionesSistema_Tempo table (licence data kept in the database).
        ''' </summary>
        Public Function Obtener_ConfiguracionesSistema_Tempo() As DataTable
            Return ObtenerTabla("ConfiguracionesSistema_Tempo")
        End Function

        ''' <summary>
        ''' The rows of the ConfiguracionesSistema_TempoAPI table (external payroll API settings,
        ''' stored encrypted).
        ''' </summary>
        Public Function Obtener_ConfiguracionesSistema_TempoAPI() As DataTable
            Return ObtenerTabla("ConfiguracionesSistema_TempoAPI")
        End Function

        ''' <summary>
        ''' Reads a whole table of the program's database ("Servidor\Instancia", SQL login), with the
        ''' connection values of INICIA; they are loaded first when INICIA has no server yet.
        ''' </summary>
        Private Function ObtenerTabla(ByVal pTabla As String) As DataTable
            If String.IsNullOrEmpty(modVariables.INICIA.Servidor) Then ExtraerVariablesDeConexion()
            Dim vConstructor As New SqlConnectionStringBuilder
            With modVariables.INICIA
                vConstructor.DataSource = .Servidor & "\" & .InstanciaTalviVan
                vConstructor.InitialCatalog = .BaseDatosInstanciaTalviVan.ToUpper
                vConstructor.IntegratedSecurity = False
                vConstructor.UserID = .UserNameInstanciaTalviVan
                vConstructor.Password = .PasswordInstanciaTalviVan
            End With

            Dim vTabla As New DataTable(pTabla)
            Using vConexion As New SqlConnection(vConstructor.ConnectionString),
                  vAdaptador As New SqlDataAdapter("SELECT * FROM " & pTabla, vConexion)
                vAdaptador.Fill(vTabla)
            End Using
            Return vTabla
        End Function
#End Region

#Region "Auxiliares"
        Private Shared Function Valor(ByVal pValores As Dictionary(Of String, String), ByVal pClave As String) As String
            Dim vValor As String = Nothing
            If pValores.TryGetValue(pClave, vValor) Then Return vValor
            Return String.Empty
        End Function

        Private Shared Function ClavesDeSistema() As IEnumerable(Of FieldInfo)
            Return GetType(csSistema).GetFields().Where(Function(c) c.Name <> "Archivo")
        End Function

        ''' <summary>
        ''' The csVariablesDeIniciacion field that holds a sistema.ini key.
        ''' </summary>
        Private Shared Function CampoDeIniciacion(ByVal pClave As String) As FieldInfo
            If pClave = "NombreDelSistema" Then pClave = "NombreDelSistemaDeNominas"
            Return GetType(csVariablesDeIniciacion).GetField(pClave)
        End Function

        Private Function CargarXml() As XDocument
            Dim vRuta As String = Path.Combine(_carpeta, ArchivoXml)
            If File.Exists(vRuta) Then Return XDocument.Load(vRuta)
            Return New XDocument(New XElement("conexion"))
        End Function

        Private Shared Function BuscarEnXml(ByVal pXml As XDocument, ByVal pNombre As String) As XElement
            Return pXml.Root.Elements("variable").FirstOrDefault(Function(v) String.Equals(CStr(v.Attribute("nombre")), pNombre, StringComparison.OrdinalIgnoreCase))
        End Function
#End Region

    End Class
End Namespace
