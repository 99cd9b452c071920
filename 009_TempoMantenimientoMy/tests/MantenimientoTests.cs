/*
 * Checks that the maintenance form and the schema scripts match what the other programs read. Each
 * test gets a fresh instance whose constructor makes an empty temp folder and points the static
 * modVariablesConexion.Carpeta at it, so settings files are read and written only there, and
 * Dispose removes the folder. The schema test reads the CREATE TABLE batches with regular
 * expressions and compares their column names without regard to case.
 */
using System;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using System.Xml.Linq;
using TempoMantenimiento;
using Xunit;

namespace TempoMantenimiento.Tests
{
    public class MantenimientoTests : IDisposable
    {
        private readonly string _carpeta = Path.Combine(Path.GetTempPath(), "mant-" + Guid.NewGuid().ToString("N"));

        public MantenimientoTests()
        {
            Directory.CreateDirectory(_carpeta);
            // Carpeta is static, so this sends every later Cargar and Guardar, including the
            // form's, to the test folder; it is not set back afterwards.
            modVariablesConexion.Carpeta = _carpeta;
        }

        public void Dispose()
        {
            Directory.Delete(_carpeta, true);
        }

        [Fact]
        public void Aceptar_GuardaLaConexionDondeLosProgramasLaLeen()
        {
            // The file has a comment line and keys the form does not manage, and lacks three of
            // its five keys. The expected lines below show that existing lines keep their place, a
            // changed key is rewritten where it stands, and missing keys are appended in the order
            // Guardar lists them.
            File.WriteAllLines(Path.Combine(_carpeta, "conexion.ini"), new[] {
                "; comentario", "[conexion]", "EsServidor=", "Servidor=viejo", "InstanciaTalviVan=SQLEXPRESS", "RutaAplicacion=" });
            File.WriteAllText(Path.Combine(_carpeta, "ini.xml"),
                "<conexion><variable nombre=\"Servidor\" valor=\"delxml\"/></conexion>");

            // The text boxes are checked before any button is pressed, so constructing the form
            // must already load the values.
            using (var frm = new FrmMantenimiento())
            {
                // ini.xml takes precedence over conexion.ini, as when the programs read it.
                Assert.Equal("delxml", frm.txtServidor.Text);
                Assert.Equal("SQLEXPRESS", frm.txtInstancia.Text);

                frm.txtServidor.Text = "127.0.0.1";
                frm.txtUsuario.Text = "sa";
                frm.txtContrasena.Text = "clave";
                frm.txtBaseDatos.Text = "TalviVan";
                // PerformClick raises Click only when the button can be selected, which needs the
                // form to be visible.
                frm.Show();
                frm.btnAceptar.PerformClick();
                Assert.Equal(DialogResult.OK, frm.DialogResult);
            }

            string[] vLineas = File.ReadAllLines(Path.Combine(_carpeta, "conexion.ini"));
            Assert.Equal(new[] { "; comentario", "[conexion]", "EsServidor=", "Servidor=127.0.0.1", "InstanciaTalviVan=SQLEXPRESS",
                                 "RutaAplicacion=", "UserInstanciaTalviVan=sa", "PasswordInstanciaTalviVan=clave",
                                 "BaseDatosInstanciaTalviVan=TalviVan" }, vLineas);
            XElement vXml = XDocument.Load(Path.Combine(_carpeta, "ini.xml")).Root;
            Assert.Equal("127.0.0.1", (string)vXml.Element("variable").Attribute("valor"));
            // ini.xml held only Servidor, so Guardar updates that variable and adds none of the
            // other keys.
            Assert.Single(vXml.Elements("variable"));
        }

        [Fact]
        public void Esquema_TraeLasTablasQueLeenLosProgramasYSeAplicaPorVersion()
        {
            // From version 0 every script is pending. Asking from the last number returned must
            // give none; for example, if the last is 5, ScriptsPendientes(5) is empty.
            var vPendientes = modAdmon_dbTalviVan.ScriptsPendientes(0);
            Assert.Equal(1, vPendientes[0].Numero);
            Assert.StartsWith("CREATE TABLE VersionBaseDeDatos", vPendientes[0].Lotes[0]);
            Assert.Empty(modAdmon_dbTalviVan.ScriptsPendientes(vPendientes.Last().Numero));

            // Maps each lower-cased table name to its columns. The Singleline match takes the body
            // between the outer parentheses, and each body line that starts with whitespace, a
            // word and a space yields that word. ToDictionary throws if two batches create the
            // same table.
            var vTablas = vPendientes.SelectMany(s => s.Lotes)
                .Select(l => Regex.Match(l, @"^CREATE TABLE (\w+) \((.*)\)$", RegexOptions.Singleline))
                .Where(m => m.Success)
                .ToDictionary(m => m.Groups[1].Value.ToLower(),
                              m => Regex.Matches(m.Groups[2].Value, @"^\s+(\w+) ", RegexOptions.Multiline)
                                        .Cast<Match>().Select(c => c.Groups[1].Value.ToLower()).ToList());
            // Every batch is one statement with balanced parentheses.
            foreach (string vLote in vPendientes.SelectMany(s => s.Lotes))
                Assert.Equal(vLote.Count(c => c == '('), vLote.Count(c => c == ')'));

            // 007 FrmTempoMonitoreo, 008 FrmInicioSesion and Funciones_Norrivo read these columns.
            AssertColumnas(vTablas, "AsigChecador", "Nombre", "Checador", "UsuarioTempo", "UsuarioOnline", "Activo");
            AssertColumnas(vTablas, "Terminales", "ID", "TerminalDesc", "Checador", "Velocidad", "SerialPort", "Tipo");
            AssertColumnas(vTablas, "usuarios", "idusuario", "pass", "status");
            AssertColumnas(vTablas, "UsuarioSistema", "idusuario", "NombreSistema", "SiglasBase");
            AssertColumnas(vTablas, "ConfiguracionesSistema_TempoAPI", "Client_ID", "Key_Secret", "Scopes", "Authority",
                           "Callback", "Signin_Policy", "Primary_key", "Secondary_key", "Base_address", "Usuario_Norrivo", "Clave_Norrivo");
        }

        [Fact]
        public void SinServidorGuardado_NoSeConectaYAvisa()
        {
            // With all six arguments empty, the call must refuse before connecting and name
            // Servidor in its message.
            var vError = Assert.Throws<InvalidOperationException>(() =>
                modAdmon_dbTalviVan.IniciarProceso_Admon_dbTalviVan("", "", "", "", "", ""));
            Assert.Contains("Servidor", vError.Message);
        }

        private static void AssertColumnas(System.Collections.Generic.Dictionary<string, System.Collections.Generic.List<string>> pTablas,
                                           string pTabla, params string[] pColumnas)
        {
            // The table name is the failure message, so a missing table is named in the report.
            Assert.True(pTablas.ContainsKey(pTabla.ToLower()), pTabla);
            foreach (string vColumna in pColumnas)
                Assert.Contains(vColumna.ToLower(), pTablas[pTabla.ToLower()]);
        }
    }
}
