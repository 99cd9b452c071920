/*
 * Runs the payroll API classes against a Hosts.Nomina server that the NominaLocal fixture starts
 * once per test class. Every call passes the seeded token and subscription key. The tests check
 * routes, filtering by company and employee, refusals, the empty reply when nothing listens, and
 * create, update and delete rounds. All tests share the seed, and writes go only to incidences and
 * incidence types, which only the tests that write them read back.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading.Tasks;
using Newtonsoft.Json.Linq;
using Tempo_API_Contpaq.Norrivo;
using Xunit;

namespace TempoAPIContpaq.Tests
{
    /// <summary>
    /// The payroll API stand-in (stubs/Hosts, Hosts.Nomina) on a free loopback port, with this seed.
    /// </summary>
    public sealed class NominaLocal : IDisposable
    {
        /// <summary>
        /// The seed is written with single quotes so it stays readable in a verbatim string; the
        /// field initializer below turns them into double quotes. Data is keyed by InstanceID and
        /// then by route name, and each catalogue holds one marker id that the route test looks
        /// for.
        /// </summary>
        const string Semilla = @"{
          'suscripciones': [ 'clave' ], 'tokens': [ 'token' ],
          'instancias': [ { 'InstanceID': 'emp-1', 'Name': 'UNO' }, { 'InstanceID': 'emp-2', 'Name': 'DOS' } ],
          'datos': {
            'emp-1': {
              'employees': [ { 'ID': 'e-1', 'FullName': 'ANA' }, { 'ID': 'e-2', 'FullName': 'LUIS' } ],
              'incidence-types': [ { 'id': 'it-1', 'code': 'FINJ', 'name': 'FALTA' } ],
              'incidences': [ { 'ID': 'i-1', 'EmployeeID': 'e-1', 'IncidentTypeID': 'it-1', 'datee': '2024-05-06', 'Value': '1' } ],
              'disabilities': [ { 'ID': 'dis' } ], 'employer-registrations': [ { 'ID': 'rp' } ], 'accumulated-types': [ { 'ID': 'acu' } ],
              'concepts': [ { 'ID': 'con' } ], 'departments': [ { 'ID': 'dep' } ], 'periods': [ { 'PeriodID': 'per' } ],
              'job-positions': [ { 'ID': 'pue' } ], 'period-types': [ { 'ID': 'tip' } ], 'workshifts': [ { 'ID': 'tur' } ],
              'vacations': [ { 'ID': 'v-1', 'EmployeeID': 'e-1' }, { 'ID': 'v-2', 'EmployeeID': 'e-2' } ] },
            'emp-2': { 'employees': [ { 'ID': 'x-1', 'FullName': 'OTRA' } ] } }
        }";

        readonly Hosts.Nomina nomina = new Hosts.Nomina(Semilla.Replace('\'', '"'));
        public readonly string Base;

        public NominaLocal()
        {
            // Base is the address every call gets as baseURL; it includes the port chosen here.
            int puerto = PuertoLibre();
            nomina.Iniciar(puerto);
            Base = "http://127.0.0.1:" + puerto + "/api/";
        }

        public static int PuertoLibre()
        {
            // Port 0 lets the system pick a free loopback port. The listener is stopped at once,
            // so the number is free for the server or for a test that needs a port with nothing
            // listening.
            TcpListener l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int puerto = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return puerto;
        }

        public void Dispose()
        {
            nomina.Dispose();
        }
    }

    /// <summary>
    /// One NominaLocal is shared by every test in this class and disposed after the last one.
    /// </summary>
    public class NominaApiTests : IClassFixture<NominaLocal>
    {
        readonly string b;

        public NominaApiTests(NominaLocal nomina)
        {
            b = nomina.Base;
        }

        /// <summary>
        /// Reads one field (ID unless another is named) from each element of a JSON array reply. A
        /// reply that is not an array makes JArray.Parse throw, which fails the test.
        /// </summary>
        static IEnumerable<string> Ids(string json, string campo = "ID")
        {
            return JArray.Parse(json).Select(t => (string)t[campo]);
        }

        static List<JObject> Detalle(string respuesta)
        {
            // Write replies hold their per-item results as a JSON array inside the string field
            // "detail", so the reply is parsed twice.
            return JArray.Parse((string)JObject.Parse(respuesta)["detail"]).Cast<JObject>().ToList();
        }

        [Fact]
        public async Task ObtenerEmpresasAsync_returns_the_companies()
        {
            Assert.Equal(new[] { "emp-1", "emp-2" }, Ids(await Empresas.ObtenerEmpresasAsync("token", b, "clave"), "InstanceID"));
        }

        [Fact]
        public async Task ObtenerEmpleadosAsync_returns_the_companys_employees()
        {
            Assert.Equal(new[] { "e-1", "e-2" }, Ids(await Empleados.ObtenerEmpleadosAsync("token", "emp-1", b, "clave")));
            // The same token and key get only emp-2's single employee when they ask for that
            // company, so replies are filtered by instance.
            Assert.Equal(new[] { "x-1" }, Ids(await Empleados.ObtenerEmpleadosAsync("token", "emp-2", b, "clave")));
        }

        [Fact]
        public async Task Each_catalogue_is_read_from_its_own_route()
        {
            Assert.Equal("dis", Ids(await Incapacidades.ObtenerIncapacidadesAsync("token", "emp-1", b, "clave")).Single());
            Assert.Equal("rp", Ids(await rpat.ObtenerAsync("token", "emp-1", b, "clave")).Single());
            Assert.Equal("acu", Ids(await Acumulados.ObtenerAcumuladosAsync("token", "emp-1", b, "clave")).Single());
            Assert.Equal("con", Ids(await Conceptos.ObtenerConceptosAsync("token", "emp-1", b, "clave")).Single());
            Assert.Equal("dep", Ids(await Departamentos.ObtenerDepartamentosAsync("token", "emp-1", b, "clave")).Single());
            // Periods are identified by PeriodID, not ID.
            Assert.Equal("per", Ids(await Periodos.ObtenerPeriodosAsync("token", "emp-1", b, "clave"), "PeriodID").Single());
            Assert.Equal("pue", Ids(await Puestos.ObtenerPuestosAsync("token", "emp-1", b, "clave")).Single());
            Assert.Equal("tip", Ids(await TiposPeriodo.ObtenerTiposPeriodoAsync("token", "emp-1", b, "clave")).Single());
            Assert.Equal("tur", Ids(await Turnos.ObtenerTurnosAsync("token", "emp-1", b, "clave")).Single());
        }

        [Fact]
        public async Task ObtenerVacacionesAsync_returns_only_that_employees_vacations()
        {
            // Both seeded employees have vacations; asking for e-2 must return only v-2.
            Assert.Equal(new[] { "v-2" }, Ids(await Vacaciones.ObtenerVacacionesAsync("token", "emp-1", b, "clave", "e-2")));
        }

        [Fact]
        public async Task A_wrong_subscription_key_token_or_company_is_refused()
        {
            // Each refusal has its own shape: a wrong subscription key gives a numeric statusCode
            // of 401, a wrong token a string status of "401", and an unknown company "404". All
            // three come back as reply text, not as exceptions.
            Assert.Equal(401, (int)JObject.Parse(await Empleados.ObtenerEmpleadosAsync("token", "emp-1", b, "otra"))["statusCode"]);
            Assert.Equal("401", (string)JObject.Parse(await Empleados.ObtenerEmpleadosAsync("otro", "emp-1", b, "clave"))["status"]);
            Assert.Equal("404", (string)JObject.Parse(await Empleados.ObtenerEmpleadosAsync("token", "emp-9", b, "clave"))["status"]);
        }

        [Fact]
        public async Task With_no_server_the_reply_is_empty()
        {
            // The port was just freed, so nothing listens on it; the connection fails and the call
            // is expected to return an empty string.
            Assert.Equal(string.Empty, await Empresas.ObtenerEmpresasAsync("token", "http://127.0.0.1:" + NominaLocal.PuertoLibre() + "/", "clave"));
        }

        [Fact]
        public async Task Created_incidences_are_read_back_updated_and_deleted()
        {
            // Each item leads to a different outcome. The new date for e-2 is added. e-1 on
            // 2024-05-06 with value 1 matches seeded i-1 exactly, so it already exists. The same
            // key with value 2 updates i-1. e-9 is not an employee. TempId comes back unchanged,
            // so results pair with inputs in order.
            string nuevas = "[{'employeeID':'e-2','incidentTypeID':'it-1','datee':'2024-05-07','value':'1','tempId':'1'}," +
                            "{'employeeID':'e-1','incidentTypeID':'it-1','datee':'2024-05-06','value':'1','tempId':'2'}," +
                            "{'employeeID':'e-1','incidentTypeID':'it-1','datee':'2024-05-06','value':'2','tempId':'3'}," +
                            "{'employeeID':'e-9','incidentTypeID':'it-1','datee':'2024-05-06','value':'1','tempId':'4'}]";
            List<JObject> r = Detalle(await Incidencias.CrearIncidenciaAsync(nuevas.Replace('\'', '"'), "token", "emp-1", b, "clave"));
            Assert.Equal(new[] { "Incidence-added", "Incidence-already-exists", "Incidence-updated", "Employee-not-found" }, r.Select(d => (string)d["Message"]));
            Assert.Equal(new[] { 1, 2, 3, 4 }, r.Select(d => (int)d["TempId"]));

            // After the batch there are two incidences: i-1 now holds value 2, and there is one
            // new incidence for e-2.
            JArray guardadas = JArray.Parse(await Incidencias.ObtenerIncidenciasEmpleadosAsync("token", "emp-1", b, "clave"));
            Assert.Equal(2, guardadas.Count);
            Assert.Equal("2", (string)guardadas.Single(i => (string)i["ID"] == "i-1")["Value"]);
            JToken alta = guardadas.Single(i => (string)i["ID"] != "i-1");
            Assert.Equal("e-2", (string)alta["EmployeeID"]);

            // The new incidence is sent back as a one-element array to delete it, which leaves
            // only i-1.
            r = Detalle(await Incidencias.EliminaIncidenciaAsync(new JArray(alta).ToString(), "token", "emp-1", b, "clave"));
            Assert.Equal("Incidence-deleted", (string)r.Single()["Message"]);
            Assert.Equal(new[] { "i-1" }, Ids(await Incidencias.ObtenerIncidenciasEmpleadosAsync("token", "emp-1", b, "clave")));
        }

        [Fact]
        public async Task An_incidence_type_is_created_once_then_updated()
        {
            string tipo = "{'id':'it-9','code':'PAT','name':'PERMISO','incidenceType':2,'considerationType':1,'getsSalary':true,'decreasesSeventhDay':false,'accummulatedTypes':[]}".Replace('\'', '"');
            // The first POST creates the type with 201 and returns its id in detail; sending the
            // same POST again is a conflict, 409.
            JObject r = JObject.Parse(await TiposIncidencias.CrearTiposIncidenciaAsync(tipo, true, "token", "emp-1", b, "clave"));
            Assert.Equal("201", (string)r["status"]);
            Assert.Equal("it-9", (string)r["detail"]);
            Assert.Equal("409", (string)JObject.Parse(await TiposIncidencias.CrearTiposIncidenciaAsync(tipo, true, "token", "emp-1", b, "clave"))["status"]);

            // A PUT (nuevo false) replaces the name. The read-back stores incidenceType under
            // typeOfIncidence and records the company as instanceid, so the stored shape differs
            // from the one sent.
            Assert.Equal("200", (string)JObject.Parse(await TiposIncidencias.CrearTiposIncidenciaAsync(tipo.Replace("PERMISO", "PATERNIDAD"), false, "token", "emp-1", b, "clave"))["status"]);
            JToken guardado = JArray.Parse(await TiposIncidencias.ObtenerTiposIncidenciasAsync("token", "emp-1", b, "clave")).Single(t => (string)t["id"] == "it-9");
            Assert.Equal("PATERNIDAD", (string)guardado["name"]);
            Assert.Equal("2", (string)guardado["typeOfIncidence"]);
            Assert.Equal("emp-1", (string)guardado["instanceid"]);
        }
    }
}
