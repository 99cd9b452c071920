/*
 * Runs LibreriaTC's cloud calls against a Hosts.Nube server on ports 82 and 84, where the default
 * Constantes routes point. One NubeLocal serves every test, so the seed (two clients with
 * terminals, employees, punches, one evidence, two users and two mobile accesses) is shared. Tests
 * that change it use records that no other test asserts on the same way. Calls that need a user
 * token first sign in a seeded user; calls by client token pass the client token directly.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.Sockets;
using System.Threading.Tasks;
using LibreriaTC.Comunicaciones;
using LibreriaTC.LibTC;
using LibreriaTC.Models.LibTC;
using LibreriaTC.Models.TCAccMovil;
using LibreriaTC.Models.TCCloud;
using LibreriaTC.Tools;
using LibreriaTC.ViewModels.Asistencias;
using Newtonsoft.Json;
using Xunit;

namespace LibreriaTC.Tests
{
    /// <summary>
    /// The cloud stand-in (stubs/Hosts, Hosts.Nube) on 127.0.0.1:82 and :84, the ports of 006's
    /// routes, with this seed; the tests own those ports while they run.
    /// </summary>
    public sealed class NubeLocal : IDisposable
    {
        /// <summary>
        /// Single quotes keep the seed readable and are turned into double quotes below. PIN links
        /// punches to employees (7 is client 1's first employee), IdTerminal links punches to
        /// terminals, and evidence 5 belongs to punch 1 through IdRegistro.
        /// </summary>
        const string Semilla = @"{
          'clientes': [ { 'Id': 1, 'TokenCliente': 'tok-1', 'NumeroSerieTc': 'NS-1' }, { 'Id': 2, 'TokenCliente': 'tok-2', 'NumeroSerieTc': 'NS-2' } ],
          'terminales': [
            { 'Id': 10, 'SerieTerminal': 'T10', 'AliasName': 'Entrada', 'ClienteId': 1, 'TipoTerminal': 1 },
            { 'Id': 11, 'SerieTerminal': 'T11', 'AliasName': 'Comedor', 'ClienteId': 1, 'TipoTerminal': 2 },
            { 'Id': 20, 'SerieTerminal': 'T20', 'AliasName': 'Acceso', 'ClienteId': 2, 'TipoTerminal': 1 } ],
          'empleados': [
            { 'Id': 1, 'IdCliente': 1, 'Pin': 7, 'Nombre': 'ANA', 'Estatus': 'AC' },
            { 'Id': 2, 'IdCliente': 1, 'Pin': 8, 'Nombre': 'EVA', 'Estatus': 'IN' },
            { 'Id': 3, 'IdCliente': 2, 'Pin': 30, 'Nombre': 'JUAN', 'Estatus': 'AC' } ],
          'asistencias': [
            { 'Id': 1, 'PIN': 7, 'FechaRegistro': '2024-05-02 08:00:00', 'IdTerminal': 10 },
            { 'Id': 2, 'PIN': 7, 'FechaRegistro': '2024-05-03 08:00:00', 'IdTerminal': 10 },
            { 'Id': 3, 'PIN': 7, 'FechaRegistro': '2024-05-02 14:00:00', 'IdTerminal': 11 },
            { 'Id': 4, 'PIN': 30, 'FechaRegistro': '2024-05-02 09:00:00', 'IdTerminal': 20 } ],
          'evidencias': [ { 'Id': 5, 'Latitud': 19.43, 'Longitud': -99.13, 'IdRegistro': 1 } ],
          'usuarios': [
            { 'Id': 'u1', 'Email': 'admin@uno.mx', 'Password': 'clave-1', 'Nombres': 'Admin', 'Estatus': 'AC', 'IdCliente': 1 },
            { 'Id': 'u2', 'Email': 'baja@uno.mx', 'Password': 'clave-2', 'Estatus': 'IN', 'IdCliente': 1 } ],
          'accMoviles': [
            { 'Id': 1, 'IdCliente': 1, 'FechaInicio': '2024-01-01T00:00:00', 'FechaTermino': null },
            { 'Id': 2, 'IdCliente': 1, 'FechaInicio': '2023-01-01T00:00:00', 'FechaTermino': '2023-12-31T00:00:00' } ]
        }";

        readonly Hosts.Nube nube = new Hosts.Nube(Semilla.Replace('\'', '"'));

        public NubeLocal()
        {
            // The ports are fixed, not picked free, because the routes in Constantes use them. If
            // they cannot be bound, the error is rethrown with a hint, so every test in the class
            // fails with the same clear message.
            try { nube.Iniciar(82, 84); }
            catch (Exception ex) when (ex is System.Net.HttpListenerException || ex is SocketException)
            {
                throw new InvalidOperationException("Ports 82/84 are taken (is stubs/hosts.sh running?) or need root.", ex);
            }
        }

        public void Dispose()
        {
            nube.Dispose();
        }
    }

    public class NubeTests : IClassFixture<NubeLocal>
    {
        static readonly DateTime Dia = new DateTime(2024, 5, 2);

        /// <summary>
        /// Builds a route with an optional bearer token; when the token is null, Enviar sends no
        /// Authorization header.
        /// </summary>
        static TCC_Ruta Ruta(string url, string token = null)
        {
            return new TCC_Ruta { Url = url, Token = token };
        }

        /// <summary>
        /// Signs in through the login route with the credentials in Contenido. A failed sign-in
        /// returns null, because Login gives back an empty AuthUsuario for any status other than
        /// 200.
        /// </summary>
        static async Task<string> Token(string correo, string clave)
        {
            AuthUsuario auth = await new TCC_Conexion().Login(new TCC_Ruta { Url = Constantes.API_POST_USUARIO_LOGIN, Contenido = new AppLogin { Email = correo, Password = clave } });
            return auth.JwtToken;
        }

        [Fact]
        public async Task GetTokenCliente_gives_the_token_of_the_client_with_that_serial()
        {
            // Serial NS-2 belongs to client 2; an unknown serial gives an empty string, not null.
            Assert.Equal("tok-2", await new Clientes().GetTokenCliente("NS-2"));
            Assert.Equal(string.Empty, await new Clientes().GetTokenCliente("NS-9"));
        }

        [Fact]
        public async Task GetTerminalesCliente_lists_the_clients_terminals_of_the_type_asked()
        {
            Clientes clientes = new Clientes();
            // Without a type, client 1's terminals 10 and 11 come back, sorted because the order
            // is not part of the check. With type "2" only 11 comes back, and an unknown token
            // gets an empty list.
            Assert.Equal(new[] { 10, 11 }, (await clientes.GetTerminalesCliente(new PetTerminalesCliente { Token = "tok-1" })).Select(t => t.Id).OrderBy(i => i));
            Assert.Equal(new[] { 11 }, (await clientes.GetTerminalesCliente(new PetTerminalesCliente { Token = "tok-1", TipoTerminal = "2" })).Select(t => t.Id));
            Assert.Empty(await clientes.GetTerminalesCliente(new PetTerminalesCliente { Token = "otro" }));
        }

        [Fact]
        public async Task A_terminal_is_found_by_serial_and_mode_2_gives_its_clients_token()
        {
            // GetTerminal puts a PetTerminal with the serial and mode into Contenido before
            // sending. Mode 1 returns the terminal itself, while mode 2, through GetTerminalToken,
            // returns the owning client's token.
            TCTerminales terminal = await new TCC_Conexion().GetTerminal(new TCC_RutaTerminal { Url = Constantes.API_TERMINAL_NS, Nombre = "T20", Modo = 1 });
            Assert.Equal(20, terminal.Id);
            Assert.Equal(2, terminal.ClienteId);
            Assert.Equal("tok-2", await new Terminales().GetTerminalToken(new PetTerminal { NS = "T20", Modo = 2 }));
            Assert.Equal(string.Empty, await new Terminales().GetTerminalToken(new PetTerminal { NS = "T99", Modo = 2 }));
            // An error answer is not taken for a terminal that was not found.
            await Assert.ThrowsAnyAsync<Exception>(() => new TCC_Conexion().GetTerminal(new TCC_RutaTerminal { Url = Constantes.API_TERMINAL_NS + "/desconocida", Nombre = "T20", Modo = 1 }));
        }

        [Fact]
        public async Task PutTerminal_stores_the_changed_terminal()
        {
            Terminales terminales = new Terminales();
            // The terminal is read, changed and sent back whole; its Id 11 matches the id given,
            // as PutTerminal requires.
            TCTerminales terminal = await terminales.GetTerminal(new PetTerminal { NS = "T11", Modo = 1 });
            terminal.AliasName = "Comedor norte";
            Assert.Equal(200, (await terminales.PutTerminal(11, terminal)).Respuesta);
            Assert.Equal("Comedor norte", (await terminales.GetTerminal(new PetTerminal { NS = "T11", Modo = 1 })).AliasName);
        }

        [Fact]
        public async Task GetAsistencias_returns_the_terminals_punches_between_the_dates()
        {
            // Pin 7 has punches 1 and 3 on that day, but only punch 1 was made at T10, so both the
            // terminal and the date range filter.
            ResAsistencias r = await new Terminales().GetAsistencias(new PetAsistencias { Token = "tok-1", NS_Terminal = "T10", Fecha_Inicio = Dia, Fecha_Final = Dia });
            Assert.Equal(new[] { 1 }, r.ListaAsistencias.Select(a => a.Id));
            Assert.Equal(7, r.ListaAsistencias.Single().PIN);

            // One instance asked twice, as FrmMovilExtraccionAsistencias does: the second answer
            // holds nothing of the first.
            Asistencias asistencias = new Asistencias();
            // With only the token, every punch at client 1's terminals comes back (1, 2 and 3);
            // punch 4 was made at client 2's T20.
            ResAsistencias todas = await asistencias.GetAsistencias(new PetAsistencias { Token = "tok-1" });
            Assert.Equal(new[] { 1, 2, 3 }, todas.ListaAsistencias.Select(a => a.Id).OrderBy(i => i));

            // T20 belongs to client 2, so client 1's token gets no list and an error of
            // RESPUESTA_NOK.
            ResAsistencias ajena = await asistencias.GetAsistencias(new PetAsistencias { Token = "tok-1", NS_Terminal = "T20" });
            Assert.Null(ajena.ListaAsistencias);
            Assert.Equal(Constantes.RESPUESTA_NOK, ajena.Error.Respuesta);
        }

        [Fact]
        public async Task DeleteAsistencias_removes_the_punches_it_selects()
        {
            PetAsistencias peticion = new PetAsistencias { Token = "tok-2", NS_Terminal = "T20", Fecha_Inicio = Dia, Fecha_Final = Dia };
            // Only punch 4 matches client 2, T20 and that day, so one record is removed. Reading
            // again with the same request then finds no list.
            TCRespuesta r = await new Terminales().DeleteAsistencias(peticion);
            Assert.Equal(Constantes.RESPUESTA_OK, r.Respuesta);
            Assert.Equal(1, r.Registros);
            Assert.Null((await new Asistencias().GetAsistencias(peticion)).ListaAsistencias);
        }

        [Fact]
        public async Task PostAsistenciasEvidencias_pairs_each_punch_with_its_evidence()
        {
            // Terminal 10 over a two-day range covers punches 1 and 2. Punch 1 pairs with evidence
            // 5 and its latitude; punch 2 has no evidence, so its evidence object has no
            // IdRegistro.
            TCRespuesta r = await new Asistencias().PostAsistenciasEvidencias(await Token("admin@uno.mx", "clave-1"),
                new TerminalFechasViewModel { Terminal = 10, FechaInicial = Dia, FechaFinal = Dia.AddDays(1) });
            Assert.Equal(200, r.Respuesta);
            List<AsistenciaEvidenciaViewModel> lista = JsonConvert.DeserializeObject<List<AsistenciaEvidenciaViewModel>>(r.Tipo);
            Assert.Equal(new[] { 1, 2 }, lista.Select(a => a.Asistencia.Id));
            Assert.Equal(5, lista[0].Evidencia.Id);
            Assert.Equal(19.43m, lista[0].Evidencia.Latitud);
            Assert.Null(lista[1].Evidencia.IdRegistro);
        }

        [Fact]
        public async Task Login_gives_a_token_only_to_a_known_active_user()
        {
            // The email is matched regardless of case. A wrong password gets no token, and neither
            // does a user with status IN.
            Assert.False(string.IsNullOrEmpty(await Token("ADMIN@uno.mx", "clave-1")));
            Assert.Null(await Token("admin@uno.mx", "otra"));
            Assert.Null(await Token("baja@uno.mx", "clave-2"));
        }

        [Fact]
        public async Task PostEmpleado_then_GetEmpleados_sees_it_among_the_active_ones()
        {
            TCC_Conexion conexion = new TCC_Conexion();
            TCC_Ruta ruta = Ruta(Constantes.API_EMPLEADOS, await Token("admin@uno.mx", "clave-1"));
            // A 201 reply carries the new employee with its id, which is used below to find it in
            // the list.
            TCRespuesta alta = await conexion.PostEmpleado(ruta, new TCEmpleados { IdCliente = 1, Pin = 9, Nombre = "NUEVO" });
            Assert.Equal(201, alta.Respuesta);

            // Page 1 holds up to 50 active employees. Registros equals the list length because
            // Enviar counts the elements of a JSON array reply, and inactive pin 8 and client 2's
            // employees are left out.
            TCRespuesta activos = await conexion.GetEmpleados(ruta, 1, 50, true);
            List<TCEmpleados> lista = JsonConvert.DeserializeObject<List<TCEmpleados>>(activos.Tipo);
            Assert.Contains(lista, e => e.Pin == 9 && e.Id == JsonConvert.DeserializeObject<TCEmpleados>(alta.Tipo).Id);
            Assert.DoesNotContain(lista, e => e.Pin == 8 || e.IdCliente != 1);
            Assert.Equal(lista.Count, activos.Registros);

            // Page 2 with a limit of 1 holds only the second employee of the full list, so pages
            // count from 1 and keep the same order.
            TCRespuesta pagina = await conexion.GetEmpleados(ruta, 2, 1, true);
            Assert.Equal(1, pagina.Registros);
            Assert.Equal(lista[1].Id, JsonConvert.DeserializeObject<List<TCEmpleados>>(pagina.Tipo)[0].Id);
        }

        [Fact]
        public async Task An_employee_call_with_a_wrong_token_is_refused_and_another_clients_employee_is_not_found()
        {
            // An invalid bearer token gets 401. Employee 3 belongs to client 2, so asking for it
            // with client 1's token gets 404.
            TCRespuesta r = await new TCC_Conexion().GetEmpleados(Ruta(Constantes.API_EMPLEADOS, "no-es-un-token"), 1, 10, true);
            Assert.Equal(401, r.Respuesta);
            Assert.Equal(404, (await new Empleados().GetEmpleado("tok-1", 3)).Respuesta);
        }

        [Fact]
        public async Task PutEmpleado_changes_the_employee_of_the_clients_token()
        {
            Empleados empleados = new Empleados();
            // The update answers 204, and reading the employee back shows the new name and pin.
            Assert.Equal(204, (await empleados.PutEmpleado("tok-2", new TCEmpleados { Id = 3, Pin = 31, Nombre = "JUAN DÍAZ" })).Respuesta);
            TCEmpleados guardado = JsonConvert.DeserializeObject<TCEmpleados>((await empleados.GetEmpleado("tok-2", 3)).Tipo);
            Assert.Equal("JUAN DÍAZ", guardado.Nombre);
            Assert.Equal(31, guardado.Pin);
        }

        [Fact]
        public async Task A_registered_user_signs_in_until_inactivated()
        {
            TCC_Conexion conexion = new TCC_Conexion();
            AppLogin nuevo = new AppLogin { Email = "nuevo@uno.mx", Password = "clave-n" };
            // Registration under company 1 succeeds once. Registering the same email again gets a
            // 4xx other than 401, which CodigoUsuario maps to USUARIO_BAD_REQUEST.
            Assert.Equal(Constantes.USUARIO_OK, await conexion.RegistrarUsuario(Ruta(Constantes.API_POST_USUARIO_REGISTRO + "?numEmpresa=1"), nuevo));
            Assert.Equal(Constantes.USUARIO_BAD_REQUEST, await conexion.RegistrarUsuario(Ruta(Constantes.API_POST_USUARIO_REGISTRO + "?numEmpresa=1"), nuevo));
            Assert.NotNull(await Token(nuevo.Email, nuevo.Password));

            // After this call the user can no longer sign in and appears among the inactive users
            // listed with client 1's token.
            Assert.Equal(Constantes.USUARIO_OK, await conexion.AcInUsuario(Ruta(Constantes.API_POST_USUARIO_ACTIVAR_INACTIVAR + "?" + Constantes.QUERY_AC_IN_USUARIO + "1"), nuevo));
            Assert.Null(await Token(nuevo.Email, nuevo.Password));
            TCRespuesta inactivos = await conexion.GetUsuarios(Ruta(Constantes.API_USUARIOS, "tok-1"), false);
            Assert.Contains("nuevo@uno.mx", inactivos.Tipo);
            // Every seeded password starts with "clave-", so this checks that the user list
            // carries no passwords.
            Assert.DoesNotContain("clave-", inactivos.Tipo);
        }

        [Fact]
        public async Task AccMoviles_are_listed_by_validity_and_updated()
        {
            TCC_Conexion conexion = new TCC_Conexion();
            TCC_Ruta ruta = Ruta(Constantes.API_ACCMOVILES, "tok-1");
            // Access 1 has no end date, so it is listed as active; access 2 ended in 2023, so it
            // is not.
            Assert.Equal(new[] { 1 }, JsonConvert.DeserializeObject<List<TCMAccMovil>>((await conexion.GetAccMoviles(ruta, true)).Tipo).Select(a => a.Id));

            // PutAccMovil sends the id in the query as well as in the body. Giving access 2 a
            // range that starts today makes it active, so two active accesses come back.
            TCRespuesta r = await conexion.PutAccMovil(ruta, new TCMAccMovil { Id = 2, IdCliente = 1, FechaInicio = DateTime.Today, FechaTermino = DateTime.Today.AddDays(30) });
            Assert.Equal(200, r.Respuesta);
            Assert.Equal(2, (await conexion.GetAccMoviles(ruta, true)).Registros);
        }
    }
}
