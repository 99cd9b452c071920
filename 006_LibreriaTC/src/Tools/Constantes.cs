/*
 * Gathers shared values for HTTP calls: line-break characters, query keys, method names, status
 * codes, result codes and full cloud route URLs. The const values are compiled into each caller.
 * The static readonly host and route strings are built once, during type initialization, from a
 * scheme prefix, the configured host, a port and a path. Port 82 routes sit under /TC/api, and
 * port 84 routes sit under /api/Recursos/v100 or /api/Seguridad/v100, so changing SERVIDOR moves
 * every route here at once.
 */
namespace LibreriaTC.Tools
{
    public class Constantes
    {
        #region Valores constantes
        /// <summary>
        /// CRLF equals CR followed by LF, and HT is the tab character.
        /// </summary>
        public const string CR = "\r";
        public const string LF = "\n";
        public const string CRLF = "\r\n";
        public const string HT = "\t";
        #endregion

        #region Consultas de Terminales
        /// <summary>
        /// Ends with '=', so the value follows it directly in a query string.
        /// </summary>
        public const string QUERY_TIPO_TERMINAL = "tipoTerminal=";
        #endregion

        #region Constantes de Uso
        public const string C_GET = "GET";
        public const string C_POST = "POST";

        // Valore de estatus genericos
        public const string ACTIVO = "AC";
        public const string INACTIVO = "IN";
        #endregion

        #region Valores de respuesta API
        public const int RESPUESTA_NOK = 0;
        public const int RESPUESTA_OK = 1;
        #endregion

        #region Servidores
        /// <summary>
        /// Host of the cloud routes below, where the code had the fixed address 203.0.113.10: the
        /// appSettings key "LibreriaTC.Servidor" of the program's config file, 127.0.0.1 when the
        /// key is missing or empty. Read once; the rest of each route is unchanged.
        /// </summary>
        public static readonly string SERVIDOR = LeerServidor("LibreriaTC.Servidor");
        /// <summary>
        /// Host of the terminal routes of LibTC.Terminales, where the code had the fixed address
        /// 203.0.113.18: appSettings key "LibreriaTC.ServidorTerminales", 127.0.0.1 by default.
        /// </summary>
        public static readonly string SERVIDOR_TERMINALES = LeerServidor("LibreriaTC.ServidorTerminales");

        /// <summary>
        /// Runs during static initialization, so an exception thrown while reading the config file
        /// surfaces as a TypeInitializationException when Constantes is accessed.
        /// </summary>
        private static string LeerServidor(string clave)
        {
            string valor = System.Configuration.ConfigurationManager.AppSettings[clave];
            return string.IsNullOrWhiteSpace(valor) ? "127.0.0.1" : valor.Trim();
        }
        #endregion

        #region Diracciones API modelo Terminal
        public static readonly string API_TERMINAL_NS = "http://" + SERVIDOR + ":82/TC/api/Terminales/NS";
        public static readonly string API_TERMINALES_CLIENTE = "http://" + SERVIDOR + ":82/TC/api/Terminales/Cliente";
        public static readonly string API_TERMINALES_TIPO = "http://" + SERVIDOR + ":82/TC/api/Terminales";
        public static readonly string API_CLIENTES = "http://" + SERVIDOR + ":82/TC/api/Clientes";
        /// <summary>
        /// Ends in an open query parameter, so the value goes right after the '='.
        /// </summary>
        public static readonly string API_CLIENTES_NS = "http://" + SERVIDOR + ":82/TC/api/Clientes/NS?NS_TalviVan=";
        public static readonly string API_EMPLEADOS = "http://" + SERVIDOR + ":84/api/Recursos/v100/Empleados";
        #endregion

        #region Direcciones API modelo Asistencias
        public static readonly string API_ENTRADAS_CLIENTETERMINAL = "http://" + SERVIDOR + ":82/TC/api/Entradas/ClienteTerminal";
        public static readonly string API_ENTRADAS_ELIMINARASISTENCIAS = "http://" + SERVIDOR + ":82/TC/api/Entradas/EliminarAsistencias";
        public static readonly string API_ASISTENCIAS = "http://" + SERVIDOR + ":84/api/Recursos/v100/Asistencias";
        public static readonly string API_ASISTENCIAS_EVIDENCIAS = "http://" + SERVIDOR + ":84/api/Recursos/v100/Asistencias/AsistenciasEvidencias";
        #endregion

        #region Direcciones API modelo Usuarios y AccMovil
        public static readonly string API_USUARIOS = "Http://" + SERVIDOR + ":84/api/Seguridad/v100/Usuarios";
        public static readonly string API_POST_USUARIO_LOGIN = "http://" + SERVIDOR + ":84/api/Seguridad/v100/Usuarios/Login";
        public static readonly string API_POST_USUARIO_REGISTRO = "http://" + SERVIDOR + ":84/api/Seguridad/v100/Usuarios/registrousuario";
        public static readonly string API_POST_USUARIO_ELIMINAR = "http://" + SERVIDOR + ":84/api/Seguridad/v100/Usuarios/eliminarusuario";
        public static readonly string API_PUT_USUARIOS_EMAIL_PASSWORD = "Http://" + SERVIDOR + ":84/api/Seguridad/v100/Usuarios";
        public static readonly string API_POST_USUARIO_ACTIVAR_INACTIVAR = "http://" + SERVIDOR + ":84/api/Seguridad/v100/Usuarios/activarinactivar";
        public static readonly string API_ACCMOVILES = "http://" + SERVIDOR + ":84/api/Recursos/v100/AccMoviles";
        public static readonly string API_EVIDENCIAS = "http://" + SERVIDOR + ":84/api/Recursos/v100/Evidencias";

        #endregion

        #region Indices respuesta API usuario
        /// <summary>
        /// These are ordinary static fields rather than const, so callers read them at run time,
        /// and any assignment changes them for the whole process.
        /// </summary>
        public static int USUARIO_OK = 1;
        public static int USUARIO_BAD_REQUEST = 2;
        public static int USUARIO_FALTA_TOKEN = 3;
        public static int USUARIO_ERROR_SERVIDOR = 4;
        public static string QUERY_AC_IN_USUARIO = "id=";
        /// <summary>
        /// Unlike QUERY_AC_IN_USUARIO, this key contains no '='.
        /// </summary>
        public static string QUERY_ACC_MOVIL = "id";
        #endregion
    }
}
