using System;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Net.Sockets;
using TempoMantenimiento;
using Xunit;

namespace SqlServer.Tests
{
    /// <summary>
    /// The SQL Server stand-in as 127.0.0.1\SQLEXPRESS: the one already running (test.sh starts
    /// it) or one started here with iniciar.sh on an empty data folder and stopped afterwards.
    /// </summary>
    public sealed class ServidorSql : IDisposable
    {
        private readonly int _pid;
        private readonly string _datos;

        public ServidorSql()
        {
            string vPuerto = Environment.GetEnvironmentVariable("SQLSRV_PORT") ?? "14330";
            try { using (new TcpClient("127.0.0.1", int.Parse(vPuerto))) return; }
            catch (SocketException) { }
            string vScript = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(typeof(ServidorSql).Assembly.Location), "../../../../iniciar.sh"));
            _datos = Path.Combine(Path.GetTempPath(), "sqlsrv-pruebas-" + Guid.NewGuid().ToString("N"));
            var vInicio = new ProcessStartInfo("bash", "\"" + vScript + "\" \"" + _datos + "\"") { UseShellExecute = false, RedirectStandardOutput = true };
            using (Process p = Process.Start(vInicio))
            {
                string vSalida = p.StandardOutput.ReadToEnd().Trim();
                p.WaitForExit();
                if (p.ExitCode != 0) throw new InvalidOperationException("iniciar.sh did not start the SQL Server stand-in");
                _pid = int.Parse(vSalida);
            }
        }

        public void Dispose()
        {
            if (_pid == 0) return;
            try
            {
                using (Process p = Process.GetProcessById(_pid)) { p.Kill(); p.WaitForExit(5000); }
            }
            catch (ArgumentException) { }
            try { Directory.Delete(_datos, true); } catch (IOException) { }
        }
    }

    public class AdmonBaseDeDatosTests : IClassFixture<ServidorSql>
    {
        private const string Base = "SqlSrvPruebas";

        public AdmonBaseDeDatosTests()
        {
            modVariablesConexion.Carpeta = Path.GetTempPath();
        }

        [Fact]
        public void ElProcesoCreaLaBaseConSuEsquemaYNoLoRepite()
        {
            Assert.Equal(1, modAdmon_dbTalviVan.IniciarProceso_Admon_dbTalviVan("TalviVan", "127.0.0.1", "SQLEXPRESS", "sa", "TalviVan", Base));
            Assert.Equal(1, modAdmon_dbTalviVan.IniciarProceso_Admon_dbTalviVan("TalviVan", "127.0.0.1", "SQLEXPRESS", "sa", "TalviVan", Base));

            // The monitor's query (007 Obtener_dsDeSQL: SqlDataAdapter.Fill) on the new schema.
            string vCadena = @"Data Source=127.0.0.1\SQLEXPRESS;Initial Catalog=" + Base.ToUpper() + ";User ID=sa;Password=TalviVan";
            using (var vConexion = new SqlConnection(vCadena))
            {
                var vAlta = new SqlCommand("INSERT INTO AsigChecador (Nombre, Checador, UsuarioTempo, UsuarioOnline, Activo) VALUES (@Nombre, 7, 1, 1, 1)", vConexion);
                vAlta.Parameters.AddWithValue("@Nombre", "Prueba");
                vConexion.Open();
                vAlta.ExecuteNonQuery();
                var ds = new DataSet();
                new SqlDataAdapter("SELECT Nombre, Checador FROM AsigChecador WHERE UsuarioTempo = 1", vConexion).Fill(ds);
                Assert.Contains(ds.Tables[0].Select("Checador = 7"), r => (string)r["Nombre"] == "Prueba");
            }
        }

        [Fact]
        public void UnaContrasenaEquivocadaEsRechazada()
        {
            var ex = Assert.Throws<SqlException>(() =>
                modAdmon_dbTalviVan.IniciarProceso_Admon_dbTalviVan("TalviVan", "127.0.0.1", "SQLEXPRESS", "sa", "otra", Base));
            Assert.Equal(18456, ex.Number);
        }
    }
}
