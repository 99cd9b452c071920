using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.IO;

namespace TempoMantenimiento
{
    /// <summary>
    /// The connection values of the program's database (SQL Server "Servidor\Instancia", SQL
    /// login), kept where the programs read them at start: the [conexion] section of conexion.ini
    /// in the program's folder; a key that ini.xml also holds is read from ini.xml.
    /// </summary>
    public static class modVariablesConexion
    {
        public const string ArchivoConexion = "conexion.ini";
        public const string ArchivoSistema = "sistema.ini";
        public const string ArchivoXml = "ini.xml";
        internal const string SeccionConexion = "conexion";
        internal const string SeccionSistema = "sistema";

        /// <summary>The folder that holds the settings files (the program's folder).</summary>
        public static string Carpeta = AppDomain.CurrentDomain.BaseDirectory;

        public static string Servidor = string.Empty;
        public static string Instancia = string.Empty;
        public static string Usuario = string.Empty;
        public static string Contrasena = string.Empty;
        public static string BaseDatos = string.Empty;

        /// <summary>Loads the values from the settings files; a key found nowhere is empty.</summary>
        public static void Cargar()
        {
            Dictionary<string, string> vIni = ArchivoIni.LeerSeccion(Path.Combine(Carpeta, ArchivoConexion), SeccionConexion);
            Servidor = Leer(vIni, "Servidor");
            Instancia = Leer(vIni, "InstanciaTalviVan");
            Usuario = Leer(vIni, "UserInstanciaTalviVan");
            Contrasena = Leer(vIni, "PasswordInstanciaTalviVan");
            BaseDatos = Leer(vIni, "BaseDatosInstanciaTalviVan");
        }

        /// <summary>
        /// Writes the values to conexion.ini (created when missing) and to the same keys of ini.xml
        /// where it holds them.
        /// </summary>
        public static void Guardar()
        {
            var vValores = new Dictionary<string, string>
            {
                { "Servidor", Servidor },
                { "InstanciaTalviVan", Instancia },
                { "UserInstanciaTalviVan", Usuario },
                { "PasswordInstanciaTalviVan", Contrasena },
                { "BaseDatosInstanciaTalviVan", BaseDatos },
            };
            ArchivoIni.EscribirSeccion(Path.Combine(Carpeta, ArchivoConexion), SeccionConexion, vValores);
            ArchivoIni.ActualizarXml(Path.Combine(Carpeta, ArchivoXml), vValores);
        }

        /// <summary>
        /// The connection string the programs build (modLMDs.CadenaDeConexion): "Servidor\Instancia"
        /// (the server alone when there is no instance), SQL login, catalog upper-cased.
        /// </summary>
        internal static string CadenaDeConexion(string pServidor, string pInstancia, string pUsuario, string pContrasena, string pCatalogo)
        {
            var vConstructor = new SqlConnectionStringBuilder
            {
                DataSource = pInstancia.Length > 0 ? pServidor + "\\" + pInstancia : pServidor,
                InitialCatalog = pCatalogo.ToUpper(),
                IntegratedSecurity = false,
                UserID = pUsuario,
                Password = pContrasena,
            };
            return vConstructor.ConnectionString;
        }

        private static string Leer(Dictionary<string, string> pIni, string pClave)
        {
            string vValor = ArchivoIni.LeerXml(Path.Combine(Carpeta, ArchivoXml), pClave);
            if (vValor != null) return vValor;
            return pIni.TryGetValue(pClave, out vValor) ? vValor : string.Empty;
        }
    }
}
