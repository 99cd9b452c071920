using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;

namespace TempoMantenimiento
{
    /// <summary>
    /// Creates or upgrades the program's database. The schema ships inside the library as numbered
    /// scripts (Esquema/NNN_*.sql); each one is applied once, in number order, and recorded in the
    /// VersionBaseDeDatos table, whose highest Script number is the database's version.
    /// </summary>
    public static class modAdmon_dbTalviVan
    {
        private const string PrefijoRecurso = "TempoMantenimiento.Esquema.";

        /// <summary>
        /// Creates the database when the server lacks it and applies the scripts it has not had.
        /// An empty value takes the saved connection value (conexion.ini / ini.xml). Afterwards
        /// sistema.ini, where it exists, records the program's version as VersionDeLaBD. Returns the
        /// database's version.
        /// </summary>
        public static int IniciarProceso_Admon_dbTalviVan(string pSistema, string pServidor, string pInstancia,
                                                          string pUsuario, string pContrasena, string pBaseDatos)
        {
            modVariablesConexion.Cargar();
            string vServidor = Elegir(pServidor, modVariablesConexion.Servidor);
            string vInstancia = Elegir(pInstancia, modVariablesConexion.Instancia);
            string vUsuario = Elegir(pUsuario, modVariablesConexion.Usuario);
            string vContrasena = Elegir(pContrasena, modVariablesConexion.Contrasena);
            string vBaseDatos = Elegir(pBaseDatos, modVariablesConexion.BaseDatos).ToUpper();
            if (vServidor.Length == 0 || vBaseDatos.Length == 0)
                throw new InvalidOperationException("Servidor o base de datos no determinados; no se puede crear ni actualizar la base de datos.");

            using (var vConexion = new SqlConnection(modVariablesConexion.CadenaDeConexion(vServidor, vInstancia, vUsuario, vContrasena, "master")))
            {
                vConexion.Open();
                using (var vComando = new SqlCommand("SELECT DB_ID(@Nombre)", vConexion))
                {
                    vComando.Parameters.AddWithValue("@Nombre", vBaseDatos);
                    if (vComando.ExecuteScalar() is DBNull)
                    {
                        vComando.CommandText = "CREATE DATABASE [" + vBaseDatos.Replace("]", "]]") + "]";
                        vComando.ExecuteNonQuery();
                    }
                }
            }

            string vVersionPrograma = VersionDelPrograma();
            int vVersion;
            using (var vConexion = new SqlConnection(modVariablesConexion.CadenaDeConexion(vServidor, vInstancia, vUsuario, vContrasena, vBaseDatos)))
            {
                vConexion.Open();
                vVersion = VersionDeLaBaseDeDatos(vConexion);
                foreach (ScriptEsquema vScript in ScriptsPendientes(vVersion))
                {
                    Aplicar(vConexion, vScript, pSistema ?? string.Empty, vVersionPrograma);
                    vVersion = vScript.Numero;
                }
            }

            string vSistemaIni = Path.Combine(modVariablesConexion.Carpeta, modVariablesConexion.ArchivoSistema);
            if (File.Exists(vSistemaIni))
                ArchivoIni.EscribirSeccion(vSistemaIni, modVariablesConexion.SeccionSistema,
                                           new Dictionary<string, string> { { "VersionDeLaBD", vVersionPrograma } });
            return vVersion;
        }

        /// <summary>The scripts above pVersion, in number order.</summary>
        internal static List<ScriptEsquema> ScriptsPendientes(int pVersion)
        {
            return Scripts().Where(s => s.Numero > pVersion).OrderBy(s => s.Numero).ToList();
        }

        /// <summary>Every schema script shipped with the library.</summary>
        internal static List<ScriptEsquema> Scripts()
        {
            Assembly vEnsamblado = typeof(modAdmon_dbTalviVan).Assembly;
            var vScripts = new List<ScriptEsquema>();
            foreach (string vRecurso in vEnsamblado.GetManifestResourceNames())
            {
                if (!vRecurso.StartsWith(PrefijoRecurso) || !vRecurso.EndsWith(".sql")) continue;
                string vNombre = vRecurso.Substring(PrefijoRecurso.Length);
                using (var vLector = new StreamReader(vEnsamblado.GetManifestResourceStream(vRecurso)))
                    vScripts.Add(new ScriptEsquema(int.Parse(Regex.Match(vNombre, @"^\d+").Value),
                                                   Path.GetFileNameWithoutExtension(vNombre), vLector.ReadToEnd()));
            }
            return vScripts;
        }

        /// <summary>The highest script recorded; 0 when the database has no VersionBaseDeDatos table yet.</summary>
        private static int VersionDeLaBaseDeDatos(SqlConnection pConexion)
        {
            using (var vComando = new SqlCommand("SELECT MAX(Script) FROM VersionBaseDeDatos", pConexion))
            {
                try
                {
                    object vValor = vComando.ExecuteScalar();
                    return vValor == null || vValor is DBNull ? 0 : Convert.ToInt32(vValor);
                }
                catch (SqlException)
                {
                    return 0;
                }
            }
        }

        /// <summary>Runs the script's batches and records it, all in one transaction.</summary>
        private static void Aplicar(SqlConnection pConexion, ScriptEsquema pScript, string pSistema, string pVersionPrograma)
        {
            using (SqlTransaction vTransaccion = pConexion.BeginTransaction())
            {
                foreach (string vLote in pScript.Lotes)
                    using (var vComando = new SqlCommand(vLote, pConexion, vTransaccion))
                        vComando.ExecuteNonQuery();

                using (var vComando = new SqlCommand(
                    "INSERT INTO VersionBaseDeDatos (Script, Descripcion, VersionPrograma, Sistema, Fecha) " +
                    "VALUES (@Script, @Descripcion, @VersionPrograma, @Sistema, @Fecha)", pConexion, vTransaccion))
                {
                    vComando.Parameters.AddWithValue("@Script", pScript.Numero);
                    vComando.Parameters.AddWithValue("@Descripcion", pScript.Nombre);
                    vComando.Parameters.AddWithValue("@VersionPrograma", pVersionPrograma);
                    vComando.Parameters.AddWithValue("@Sistema", pSistema);
                    vComando.Parameters.Add("@Fecha", SqlDbType.DateTime).Value = DateTime.Now;
                    vComando.ExecuteNonQuery();
                }
                vTransaccion.Commit();
            }
        }

        /// <summary>The version of the running program, the one the programs compare with VersionDeLaBD.</summary>
        private static string VersionDelPrograma()
        {
            return (Assembly.GetEntryAssembly() ?? Assembly.GetExecutingAssembly()).GetName().Version.ToString();
        }

        private static string Elegir(string pValor, string pGuardado)
        {
            return string.IsNullOrEmpty(pValor) ? (pGuardado ?? string.Empty) : pValor;
        }
    }

    /// <summary>
    /// One schema script: its number, its name and its batches ("GO" on a line of its own ends a
    /// batch; whole-line "--" comments and empty batches are dropped).
    /// </summary>
    internal sealed class ScriptEsquema
    {
        internal readonly int Numero;
        internal readonly string Nombre;
        internal readonly List<string> Lotes = new List<string>();

        internal ScriptEsquema(int pNumero, string pNombre, string pTexto)
        {
            Numero = pNumero;
            Nombre = pNombre;
            var vLote = new List<string>();
            foreach (string vLinea in pTexto.Replace("\r\n", "\n").Split('\n').Concat(new[] { "GO" }))
            {
                string vTexto = vLinea.Trim();
                if (string.Equals(vTexto, "GO", StringComparison.OrdinalIgnoreCase))
                {
                    if (vLote.Count > 0) Lotes.Add(string.Join(Environment.NewLine, vLote));
                    vLote.Clear();
                }
                else if (vTexto.Length > 0 && !vTexto.StartsWith("--"))
                {
                    vLote.Add(vLinea.TrimEnd());
                }
            }
        }
    }
}
