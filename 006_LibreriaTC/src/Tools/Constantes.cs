namespace LibreriaTC.Tools
{
    /// <summary>
    /// Shared literals for the API client: line breaks, status codes, response codes and endpoint
    /// addresses.
    /// </summary>
    public class Constantes
    {
        #region Valores constantes
        public const string CR = "\r";
        public const string LF = "\n";
        public const string CRLF = "\r\n";
        public const string HT = "\t";
        #endregion

        #region Consultas de Terminales
        /// <summary>
        /// Query fragment ending in "=", so the value is appended straight after it.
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
        /// <summary>
        /// Values of TCRespuesta.Respuesta; any value other than these two is not covered here.
        /// </summary>
        public const int RESPUESTA_NOK = 0;
        public const int RESPUESTA_OK = 1;
        #endregion

        #region Diracciones API modelo Terminal
        public const string API_TERMINAL_NS = "http://203.0.113.10:82/TC/api/Terminales/NS";
        public const string API_TERMINALES_CLIENTE = "http://203.0.113.10:82/TC/api/Terminales/Cliente";
        public const string API_TERMINALES_TIPO = "http://203.0.113.10:82/TC/api/Terminales";
        public const string API_CLIENTES = "http://203.0.113.10:82/TC/api/Clientes";
        /// <summary>
        /// Ends with the query key and "=", so the serial number is appended directly.
        /// </summary>
        public const string API_CLIENTES_NS = "http://203.0.113.10:82/TC/api/Clientes/NS?NS_TalviVan=";
        /// <summary>
        /// Port 84 routes carry a v100 segment in the path.
        /// </summary>
        public const string API_EMPLEADOS = "http://203.0.113.10:84/api/Recursos/v100/Empleados";
        #endregion

        #region Direcciones API modelo Asistencias
        public const string API_ENTRADAS_CLIENTETERMINAL = "http://203.0.113.10:82/TC/api/Entradas/ClienteTerminal";
        public const string API_ENTRADAS_ELIMINARASISTENCIAS = "http://203.0.113.10:82/TC/api/Entradas/EliminarAsistencias";
        public const string API_ASISTENCIAS = "http://203.0.113.10:84/api/Recursos/v100/Asistencias";
        public const string API_ASISTENCIAS_EVIDENCIAS = "http://203.0.113.10:84/api/Recursos/v100/Asistencias/AsistenciasEvidencias";
        #endregion

        #region Direcciones API modelo Usuarios y AccMovil
        /// <summary>
        /// The scheme here starts with "Http"; URI schemes are case-insensitive, so this matches
        /// the other addresses.
        /// </summary>
        public const string API_USUARIOS = "Http://203.0.113.10:84/api/Seguridad/v100/Usuarios";
        public const string API_POST_USUARIO_LOGIN = "http://203.0.113.10:84/api/Seguridad/v100/Usuarios/Login";
        public const string API_POST_USUARIO_REGISTRO = "http://203.0.113.10:84/api/Seguridad/v100/Usuarios/registrousuario";
        public const string API_POST_USUARIO_ELIMINAR = "http://203.0.113.10:84/api/Seguridad/v100/Usuarios/eliminarusuario";
        /// <summary>
        /// Same address as API_USUARIOS; the update is told apart by HTTP method, not by path.
        /// </summary>
        public const string API_PUT_USUARIOS_EMAIL_PASSWORD = "Http://203.0.113.10:84/api/Seguridad/v100/Usuarios";
        public const string API_POST_USUARIO_ACTIVAR_INACTIVAR = "http://203.0.113.10:84/api/Seguridad/v100/Usuarios/activarinactivar";
        public const string API_ACCMOVILES = "http://203.0.113.10:84/api/Recursos/v100/AccMoviles";
        public const string API_EVIDENCIAS = "http://203.0.113.10:84/api/Recursos/v100/Evidencias";

        #endregion

        #region Indices respuesta API usuario
        public static int USUARIO_OK = 1;
        public static int USUARIO_BAD_REQUEST = 2;
        public static int USUARIO_FALTA_TOKEN = 3;
        public static int USUARIO_ERROR_SERVIDOR = 4;
        public static string QUERY_AC_IN_USUARIO = "id=";
        /// <summary>
        /// Unlike QUERY_AC_IN_USUARIO, this key has no "=", so the caller must add it.
        /// </summary>
        public static string QUERY_ACC_MOVIL = "id";
        #endregion
    }
}
