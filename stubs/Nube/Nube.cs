// Stand-in for the cloud terminals/attendance web API that LibreriaTC (006) calls: port 82
// (/TC/api/..., clients, terminals, punches) and port 84 (/api/Recursos/v100/... and
// /api/Seguridad/v100/..., employees, mobile accesses, evidences, users), both on 127.0.0.1; the
// same routes answer on 008's S1, S2 and S4 ports (5081, 5082, 5084), with 008's own calls beside
// them. Clients, their series, terminals, employees, punches, evidences, users and mobile accesses
// are kept in memory, loaded from a seed JSON (keys clientes, series, terminales, empleados,
// asistencias, evidencias, usuarios, accMoviles, detAccMoviles, ubicaGPS; the fields of each record are those of
// LibreriaTC's models, and of 008's TCSerieDto and AccMovilDto for series and for SerieId, Total
// and Asignados, of its DetAccMovilDto and UbicaGPSDto for mobile-access details and GPS zones).
// Answers take the shapes the client parses: the TCRespuesta envelope
// {Respuesta 1|0, Registros, Tipo} on port 82, plain JSON and HTTP status on port 84; on 008's S2
// port (5082) its clients (ClienteDto with seriesDto) and mobile accesses (AccMovilDto) come in its
// envelope {IsSuccess, Result}, and so do its mobile-access details (.../DetAccMoviles?accMovilId=
// [&empleadoId=], .../DetAccMoviles/{employee}) and GPS zones (.../UbicaGPS?idTCSerie=[&idDetAccMovil=],
// POST, PUT, DELETE ?Id=); its punches by terminal and dates (.../v2/asistencias/{terminal}/
// {from}/{to}) as a plain list, its terminals by clienteId or seriesTokenCliente. A port-84 call
// needs a bearer token: one issued by Login (it stands for the user's client) or a client's
// TokenCliente (what 008 sends); anything else is refused (401). On 008's S4 port (5084) its
// commands for the terminals are queued as well (Comandos.cs).
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using static Hosts.Registros;

namespace Hosts
{
    public partial class Nube : ServidorHttp
    {
        public static readonly int[] Puertos = { 82, 84, 5081, 5082, 5084 };
        /// <summary>008's S2 port (its url_SadCli), where clients and mobile accesses take 008's shape.</summary>
        public const int PuertoSadCli = 5082;

        readonly List<JObject> clientes, series, terminales, empleados, asistencias, evidencias, usuarios, accMoviles, detAccMoviles, ubicaGPS;
        /// <summary>Tokens issued by Login and the client each one stands for.</summary>
        readonly Dictionary<string, int> sesiones = new Dictionary<string, int>();

        public Nube(string semillaJson)
        {
            JObject semilla = JObject.Parse(semillaJson);
            clientes = Lista(semilla, "clientes");
            series = Lista(semilla, "series");
            terminales = Lista(semilla, "terminales");
            empleados = Lista(semilla, "empleados");
            asistencias = Lista(semilla, "asistencias");
            evidencias = Lista(semilla, "evidencias");
            usuarios = Lista(semilla, "usuarios");
            accMoviles = Lista(semilla, "accMoviles");
            detAccMoviles = Lista(semilla, "detAccMoviles");
            ubicaGPS = Lista(semilla, "ubicaGPS");
        }

        const string TC = "/TC/api/";
        const string RECURSOS = "/api/Recursos/v100/";
        const string SEGURIDAD = "/api/Seguridad/v100/Usuarios";

        protected override Respuesta Atender(Peticion p)
        {
            if (p.Puerto == PuertoSadCli && (p.Es("GET", TC + "Clientes") || p.Es("GET", RECURSOS + "AccMoviles")))
                return SadCli(p);

            // Port 82: the client token travels in the body, no bearer.
            if (p.Es("GET", TC + "Clientes"))
                return Respuesta.Json(200, new JArray(clientes));
            if (p.Es("POST", TC + "Clientes/NS"))
                return TokenCliente(p.Consulta["NS_TalviVan"] ?? (string)p.Json());
            if (p.Es("POST", TC + "Terminales/Cliente"))
                return TerminalesCliente((JObject)p.Json());
            if (p.Es("POST", TC + "Terminales/NS"))
                return TerminalPorSerie((JObject)p.Json());
            if (p.Es("GET", TC + "Terminales"))
                return TerminalesTipo(p.Consulta["tipoTerminal"], p.Consulta["clienteId"], p.Consulta["seriesTokenCliente"]);
            if (p.Metodo == "PUT" && Bajo(p, TC + "Terminales/"))
                return ActualizarTerminal(p.Ruta.Substring((TC + "Terminales/").Length), (JObject)p.Json());
            if (p.Es("POST", TC + "Entradas/ClienteTerminal"))
                return Asistencias((JObject)p.Json(), false);
            if (p.Es("POST", TC + "Entradas/EliminarAsistencias"))
                return Asistencias((JObject)p.Json(), true);

            // Port 84: sign-in and sign-up go without a token.
            if (p.Es("POST", SEGURIDAD + "/Login"))
                return Login((JObject)p.Json());
            if (p.Es("POST", SEGURIDAD + "/registrousuario"))
                return RegistrarUsuario(p.Consulta["numEmpresa"], (JObject)p.Json());
            if (p.Es("POST", SEGURIDAD + "/activarinactivar"))
                return ActivarInactivarUsuario(p.Consulta["id"], (JObject)p.Json());

            bool seguridad = p.Es(p.Metodo, SEGURIDAD);
            if (!seguridad && !Bajo(p, RECURSOS))
                return Problema(404, "Not Found");

            int? cliente = ClienteDelToken(p.Bearer);
            if (cliente == null)
                return Problema(401, "Unauthorized");
            int idCliente = cliente.Value;
            if (p.Puerto == PuertoComandos && Bajo(p, COMANDOS))
                return Comandos(idCliente, p);

            if (seguridad && p.Metodo == "GET")
                return Respuesta.Json(200, new JArray(usuarios.Where(u => Entero(u, "IdCliente") == idCliente && Estatus(u) == Estatus(p.Consulta["estatus"])).Select(SinClave)));
            if (seguridad && p.Metodo == "PUT")
                return ActualizarUsuario(idCliente, (JObject)p.Json());
            if (p.Es("GET", RECURSOS + "AccMoviles"))
                return Respuesta.Json(200, new JArray(accMoviles.Where(a => Entero(a, "IdCliente") == idCliente && (AccMovilVigente(a) ? "AC" : "IN") == Estatus(p.Consulta["estatus"]))));
            if (p.Es("PUT", RECURSOS + "AccMoviles"))
                return ActualizarAccMovil(idCliente, p.Consulta["id"], (JObject)p.Json());
            if (p.Es("GET", RECURSOS + "DetAccMoviles") || (p.Metodo == "GET" && Bajo(p, RECURSOS + "DetAccMoviles/")))
                return DetallesAccMovil(idCliente, p);
            if (p.Es(p.Metodo, RECURSOS + "UbicaGPS"))
                return UbicacionesGPS(idCliente, p);
            if (p.Es("GET", RECURSOS + "Empleados"))
                return Empleados(idCliente, p);
            if (p.Es("POST", RECURSOS + "Empleados"))
                return AgregarEmpleado(idCliente, (JObject)p.Json());
            if ((Bajo(p, RECURSOS + "Empleados/") && (p.Metodo == "GET" || p.Metodo == "PUT")) || (p.Es("PUT", RECURSOS + "Empleados") && p.Consulta["idEmpleado"] != null))
            {
                string idE = p.Consulta["idEmpleado"] ?? p.Ruta.Substring((RECURSOS + "Empleados/").Length);
                JObject empleado = empleados.FirstOrDefault(e => Entero(e, "IdCliente") == idCliente && Texto(e, "Id") == idE);
                if (empleado == null)
                    return Problema(404, "Not Found");
                if (p.Metodo == "GET")
                    return Respuesta.Json(200, empleado);
                Mezclar(empleado, (JObject)p.Json(), "Id", "IdCliente");
                return Respuesta.Vacia(204);
            }
            if (p.Es("POST", RECURSOS + "Asistencias/AsistenciasEvidencias"))
                return AsistenciasEvidencias(idCliente, (JObject)p.Json());
            if (p.Metodo == "GET" && Bajo(p, RECURSOS + "Asistencias/v2/asistencias/"))
                return AsistenciasTerminal(idCliente, p.Ruta.Substring((RECURSOS + "Asistencias/v2/asistencias/").Length).Split('/'));
            if (p.Metodo == "DELETE" && Bajo(p, RECURSOS + "Asistencias/"))
                return EliminarAsistencia(idCliente, p.Ruta.Substring((RECURSOS + "Asistencias/").Length));
            return Problema(404, "Not Found");
        }

        static bool Bajo(Peticion p, string prefijo)
        {
            return p.Ruta.StartsWith(prefijo, StringComparison.OrdinalIgnoreCase);
        }

        static Respuesta Sobre(int respuesta, int registros, string tipo)
        {
            return Respuesta.Json(200, new JObject { ["Respuesta"] = respuesta, ["Registros"] = registros, ["Tipo"] = tipo });
        }

        static Respuesta Sobre(JArray lista)
        {
            return Sobre(1, lista.Count, lista.ToString(Formatting.None));
        }

        static Respuesta Problema(int estado, string titulo)
        {
            return Respuesta.Json(estado, new JObject
            {
                ["type"] = "https://tools.ietf.org/html/rfc7231",
                ["title"] = titulo,
                ["status"] = estado,
                ["traceId"] = Guid.NewGuid().ToString("N")
            });
        }

        JObject ClientePorToken(string token)
        {
            return string.IsNullOrEmpty(token) ? null : clientes.FirstOrDefault(c => Texto(c, "TokenCliente") == token);
        }

        int? ClienteDelToken(string token)
        {
            int id;
            if (token != null && sesiones.TryGetValue(token, out id))
                return id;
            JObject cliente = ClientePorToken(token);
            return cliente == null ? (int?)null : Entero(cliente, "Id");
        }

        /// <summary>"AC" unless the value says "IN" (records without status are active).</summary>
        static string Estatus(string valor)
        {
            return string.Equals(valor, "IN", StringComparison.OrdinalIgnoreCase) ? "IN" : "AC";
        }

        static string Estatus(JObject registro)
        {
            return Estatus(Texto(registro, "Estatus"));
        }

        /// <summary>Copies the body's fields onto the record, except the ones named.</summary>
        static void Mezclar(JObject registro, JObject cuerpo, params string[] fijos)
        {
            foreach (JProperty campo in cuerpo.Properties())
                if (!fijos.Any(f => string.Equals(f, campo.Name, StringComparison.OrdinalIgnoreCase)))
                    Poner(registro, campo.Name, campo.Value.DeepClone());
        }

        // ---- Clients and terminals (port 82) ----

        Respuesta TokenCliente(string numeroSerie)
        {
            JObject cliente = clientes.FirstOrDefault(c => !string.IsNullOrEmpty(numeroSerie) && Texto(c, "NumeroSerieTc") == numeroSerie);
            if (cliente == null)
                return Sobre(0, 0, "No existe un cliente con ese número de serie.");
            return Sobre(1, 1, Texto(cliente, "TokenCliente"));
        }

        Respuesta TerminalesCliente(JObject peticion)
        {
            JObject cliente = ClientePorToken(Texto(peticion, "Token"));
            if (cliente == null)
                return Sobre(0, 0, "Token de cliente no válido.");
            string tipo = Texto(peticion, "TipoTerminal");
            return Sobre(new JArray(terminales.Where(t => Entero(t, "ClienteId") == Entero(cliente, "Id") && (string.IsNullOrEmpty(tipo) || Texto(t, "TipoTerminal") == tipo))));
        }

        /// <summary>
        /// Mode 2 (what 008's terminal admin sends to get a terminal's token) answers the token of
        /// the client the terminal belongs to; any other mode answers the terminal itself.
        /// </summary>
        Respuesta TerminalPorSerie(JObject peticion)
        {
            JObject terminal = terminales.FirstOrDefault(t => Texto(t, "SerieTerminal") == Texto(peticion, "NS"));
            if (terminal == null)
                return Sobre(0, 0, "Terminal no encontrada.");
            if (Entero(peticion, "Modo") == 2)
            {
                JObject cliente = clientes.FirstOrDefault(c => Entero(c, "Id") == Entero(terminal, "ClienteId"));
                string token = cliente == null ? null : Texto(cliente, "TokenCliente");
                return token == null ? Sobre(0, 0, "La terminal no tiene cliente.") : Sobre(1, 1, token);
            }
            return Sobre(1, 1, terminal.ToString(Formatting.None));
        }

        /// <summary>006 asks by type; 008 by client id or by the token of the client's series.</summary>
        Respuesta TerminalesTipo(string tipo, string idCliente, string tokenCliente)
        {
            return Respuesta.Json(200, new JArray(terminales.Where(t => (string.IsNullOrEmpty(tipo) || Texto(t, "TipoTerminal") == tipo)
                && (idCliente == null || Texto(t, "ClienteId") == idCliente) && (tokenCliente == null || Texto(t, "TokenCliente") == tokenCliente))));
        }

        Respuesta ActualizarTerminal(string id, JObject cuerpo)
        {
            if (Texto(cuerpo, "Id") != id)
                return Problema(400, "Bad Request");
            JObject terminal = terminales.FirstOrDefault(t => Texto(t, "Id") == id);
            if (terminal == null)
                return Problema(404, "Not Found");
            Mezclar(terminal, cuerpo, "Id");
            return Respuesta.Json(200, terminal);
        }

        // ---- Punches (port 82) and their evidences (port 84) ----

        static bool EnRango(JObject registro, DateTime? desde, DateTime? hasta)
        {
            DateTime? fecha = Fecha(registro, "FechaRegistro");
            if (fecha == null)
                return false;
            // A final date with no time of day takes in that whole day.
            DateTime fin = hasta ?? DateTime.MaxValue;
            if (hasta != null && fin.TimeOfDay == TimeSpan.Zero)
                fin = fin.AddDays(1).AddTicks(-1);
            return fecha >= (desde ?? DateTime.MinValue) && fecha <= fin;
        }

        /// <summary>
        /// The punches of the client whose token is in the request, of the terminal NS_Terminal
        /// (all the client's terminals when empty), between the dates; listed, or deleted.
        /// </summary>
        Respuesta Asistencias(JObject peticion, bool eliminar)
        {
            JObject cliente = ClientePorToken(Texto(peticion, "Token"));
            if (cliente == null)
                return Sobre(0, 0, "Token de cliente no válido.");
            string serie = Texto(peticion, "NS_Terminal");
            List<string> ids = terminales
                .Where(t => Entero(t, "ClienteId") == Entero(cliente, "Id") && (string.IsNullOrEmpty(serie) || Texto(t, "SerieTerminal") == serie))
                .Select(t => Texto(t, "Id")).ToList();
            if (ids.Count == 0)
                return Sobre(0, 0, "Terminal no encontrada.");
            List<JObject> seleccion = asistencias
                .Where(a => ids.Contains(Texto(a, "IdTerminal")) && EnRango(a, Fecha(peticion, "Fecha_Inicio"), Fecha(peticion, "Fecha_Final")))
                .ToList();
            if (!eliminar)
                return Sobre(new JArray(seleccion));
            asistencias.RemoveAll(seleccion.Contains);
            return Sobre(1, seleccion.Count, seleccion.Count + " registros eliminados.");
        }

        Respuesta AsistenciasEvidencias(int idCliente, JObject filtro)
        {
            string terminal = Texto(filtro, "Terminal");
            if (!terminales.Any(t => Entero(t, "ClienteId") == idCliente && Texto(t, "Id") == terminal))
                return Problema(404, "Not Found");
            JArray lista = new JArray();
            foreach (JObject a in asistencias.Where(a => Texto(a, "IdTerminal") == terminal && EnRango(a, Fecha(filtro, "FechaInicial"), Fecha(filtro, "FechaFinal"))))
            {
                JObject par = new JObject { ["Asistencia"] = a };
                JObject evidencia = evidencias.FirstOrDefault(e => Texto(e, "IdRegistro") == Texto(a, "Id"));
                if (evidencia != null)
                    par["Evidencia"] = evidencia;
                lista.Add(par);
            }
            return Respuesta.Json(200, lista);
        }

        /// <summary>008's punches of one terminal of the token's client between two dates (path terminal/from/to).</summary>
        Respuesta AsistenciasTerminal(int idCliente, string[] partes)
        {
            DateTime desde, hasta;
            if (partes.Length != 3 || !terminales.Any(t => Entero(t, "ClienteId") == idCliente && Texto(t, "Id") == partes[0]))
                return Problema(404, "Not Found");
            if (!DateTime.TryParse(partes[1], System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, out desde)
                || !DateTime.TryParse(partes[2], System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, out hasta))
                return Problema(400, "Bad Request");
            return Respuesta.Json(200, new JArray(asistencias.Where(a => Texto(a, "IdTerminal") == partes[0] && EnRango(a, desde, hasta))));
        }

        Respuesta EliminarAsistencia(int idCliente, string id)
        {
            JObject asistencia = asistencias.FirstOrDefault(a => Texto(a, "Id") == id && terminales.Any(t => Entero(t, "ClienteId") == idCliente && Texto(t, "Id") == Texto(a, "IdTerminal")));
            if (asistencia == null)
                return Problema(404, "Not Found");
            asistencias.Remove(asistencia);
            return Respuesta.Vacia(204);
        }

        // ---- 008's clients and mobile accesses (its S2 port) ----

        /// <summary>The record's fields under the names 008's DTO reads ("dto=record" where they differ), the empty ones left out (its dates are not nullable).</summary>
        static JObject Dto(JObject registro, params string[] campos)
        {
            JObject dto = new JObject();
            foreach (string[] nombres in campos.Select(c => c.Split('=')))
                if (Campo(registro, nombres[nombres.Length - 1]) != null)
                    dto[nombres[0]] = Campo(registro, nombres[nombres.Length - 1]).DeepClone();
            return dto;
        }

        /// <summary>The token's client with its series, or its mobile accesses (clienteId must be that client), in {IsSuccess, Result}.</summary>
        Respuesta SadCli(Peticion p)
        {
            int? cliente = ClienteDelToken(p.Bearer);
            if (cliente == null)
                return Problema(401, "Unauthorized");
            JArray lista = new JArray();
            if (Bajo(p, TC))
                foreach (JObject c in clientes.Where(c => Entero(c, "Id") == cliente))
                {
                    JObject dto = Dto(c, "id", "tokenCliente", "status");
                    dto["seriesDto"] = new JArray(series.Where(s => Entero(s, "ClienteId") == cliente).Select(s => Dto(s, "id", "clienteId", "NumeroSerie", "tokenCliente")));
                    lista.Add(dto);
                }
            else if (p.Consulta["clienteId"] != cliente.ToString())
                return Problema(403, "Forbidden");
            else
                foreach (JObject a in accMoviles.Where(a => Entero(a, "IdCliente") == cliente))
                    lista.Add(Dto(a, "id", "clienteId=IdCliente", "serieId", "total", "asignados", "fechaInicio", "fechaTermino"));
            return Exito(200, lista);
        }

        // ---- Users (port 84, /api/Seguridad) ----

        static JObject SinClave(JObject usuario)
        {
            JObject copia = (JObject)usuario.DeepClone();
            copia.Remove("Password");
            return copia;
        }

        JObject UsuarioPorCorreo(string correo)
        {
            return usuarios.FirstOrDefault(u => string.Equals(Texto(u, "Email"), correo, StringComparison.OrdinalIgnoreCase));
        }

        Respuesta Login(JObject credenciales)
        {
            JObject usuario = UsuarioPorCorreo(Texto(credenciales, "Email"));
            if (usuario == null || Texto(usuario, "Password") != Texto(credenciales, "Password") || Estatus(usuario) != "AC")
                return Problema(401, "Unauthorized");
            string token = Guid.NewGuid().ToString("N");
            sesiones[token] = Entero(usuario, "IdCliente");
            return Respuesta.Json(200, new JObject
            {
                ["TipoUsuario"] = Entero(usuario, "TipoUsuario"),
                ["IdTipoUsuario"] = Entero(usuario, "IdTipoUsuario"),
                ["UserName"] = Texto(usuario, "UserName"),
                ["Name"] = (Texto(usuario, "Nombres") + " " + Texto(usuario, "Apellidos")).Trim(),
                ["Estatus"] = Estatus(usuario),
                ["JwtToken"] = token
            });
        }

        Respuesta RegistrarUsuario(string numEmpresa, JObject datos)
        {
            if (!clientes.Any(c => Texto(c, "Id") == numEmpresa))
                return Problema(404, "Not Found");
            string correo = Texto(datos, "Email");
            if (string.IsNullOrWhiteSpace(correo) || string.IsNullOrEmpty(Texto(datos, "Password")) || UsuarioPorCorreo(correo) != null)
                return Problema(400, "Bad Request");
            JObject usuario = new JObject
            {
                ["Id"] = Guid.NewGuid().ToString(),
                ["UserName"] = correo,
                ["Email"] = correo,
                ["Password"] = Texto(datos, "Password"),
                ["Estatus"] = "AC",
                ["IdCliente"] = int.Parse(numEmpresa)
            };
            usuarios.Add(usuario);
            return Respuesta.Json(201, SinClave(usuario));
        }

        /// <summary>Switches the user of that client between active and inactive.</summary>
        Respuesta ActivarInactivarUsuario(string numEmpresa, JObject datos)
        {
            JObject usuario = UsuarioPorCorreo(Texto(datos, "Email"));
            if (usuario == null || Texto(usuario, "IdCliente") != numEmpresa)
                return Problema(404, "Not Found");
            Poner(usuario, "Estatus", Estatus(usuario) == "AC" ? "IN" : "AC");
            return Respuesta.Json(200, SinClave(usuario));
        }

        /// <summary>Changes the e-mail and, when one is given, the password of the client's user.</summary>
        Respuesta ActualizarUsuario(int idCliente, JObject datos)
        {
            JObject usuario = usuarios.FirstOrDefault(u => Entero(u, "IdCliente") == idCliente && Texto(u, "Id") == Texto(datos, "Id"));
            if (usuario == null)
                return Problema(404, "Not Found");
            string correo = Texto(datos, "Email");
            JObject otro = UsuarioPorCorreo(correo);
            if (string.IsNullOrWhiteSpace(correo) || (otro != null && otro != usuario))
                return Problema(400, "Bad Request");
            Poner(usuario, "Email", correo);
            if (!string.IsNullOrEmpty(Texto(datos, "Password")))
                Poner(usuario, "Password", Texto(datos, "Password"));
            return Respuesta.Json(200, SinClave(usuario));
        }

        // ---- Mobile accesses and employees (port 84, /api/Recursos) ----

        static bool AccMovilVigente(JObject acceso)
        {
            DateTime? termino = Fecha(acceso, "FechaTermino");
            return termino == null || termino.Value.Date >= DateTime.Today;
        }

        static Respuesta Exito(int estado, JToken resultado)
        {
            return Respuesta.Json(estado, new JObject { ["IsSuccess"] = true, ["Result"] = resultado });
        }

        /// <summary>
        /// 008's mobile-access details (DetAccMovilDto) of the client's employees: those of one
        /// access (and employee, when above 0), or at .../{n} the detail of employee n (what its
        /// one caller passes there).
        /// </summary>
        Respuesta DetallesAccMovil(int idCliente, Peticion p)
        {
            const string POR_EMPLEADO = RECURSOS + "DetAccMoviles/";
            IEnumerable<JObject> lista = detAccMoviles.Where(d => empleados.Any(e => Entero(e, "IdCliente") == idCliente && Entero(e, "Id") == Entero(d, "EmpleadoId")));
            Func<JObject, JObject> dto = d => Dto(d, "id", "accMovilId", "empleadoId", "estatus", "fechaInicio", "fechaTermino", "fechaAsignacion", "UbiGPS");
            if (Bajo(p, POR_EMPLEADO))
            {
                JObject detalle = lista.FirstOrDefault(d => Texto(d, "EmpleadoId") == p.Ruta.Substring(POR_EMPLEADO.Length));
                return detalle == null ? Problema(404, "Not Found") : Exito(200, dto(detalle));
            }
            int empleado = Numero(p.Consulta["empleadoId"]);
            return Exito(200, new JArray(lista.Where(d => Texto(d, "AccMovilId") == p.Consulta["accMovilId"] && (empleado == 0 || Entero(d, "EmpleadoId") == empleado)).Select(dto)));
        }

        bool SerieDelCliente(int idCliente, int idSerie)
        {
            return series.Any(s => Entero(s, "ClienteId") == idCliente && Entero(s, "Id") == idSerie);
        }

        /// <summary>
        /// 008's GPS zones (UbicaGPSDto) of the client's series: those of a series (and detail,
        /// when above 0), a new one (given the next Id), a change (the zone of the body's Id) and
        /// a delete (?Id=).
        /// </summary>
        Respuesta UbicacionesGPS(int idCliente, Peticion p)
        {
            List<JObject> delCliente = ubicaGPS.Where(z => SerieDelCliente(idCliente, Entero(z, "IdTCSerie"))).ToList();
            JObject cuerpo = p.Metodo == "POST" || p.Metodo == "PUT" ? (JObject)p.Json() : null;
            switch (p.Metodo)
            {
                case "GET":
                    int serie = Numero(p.Consulta["idTCSerie"]), detalle = Numero(p.Consulta["idDetAccMovil"]);
                    if (!SerieDelCliente(idCliente, serie))
                        return Problema(403, "Forbidden");
                    return Exito(200, new JArray(delCliente.Where(z => Entero(z, "IdTCSerie") == serie && (detalle == 0 || Entero(z, "IdDetAccMovil") == detalle))));
                case "POST":
                    if (!SerieDelCliente(idCliente, Entero(cuerpo, "IdTCSerie")))
                        return Problema(403, "Forbidden");
                    Poner(cuerpo, "Id", SiguienteId(ubicaGPS));
                    ubicaGPS.Add(cuerpo);
                    return Exito(201, cuerpo);
                case "PUT":
                case "DELETE":
                    string id = cuerpo == null ? p.Consulta["Id"] : Texto(cuerpo, "Id");
                    JObject zona = delCliente.FirstOrDefault(z => Texto(z, "Id") == id);
                    if (zona == null)
                        return Problema(404, "Not Found");
                    if (cuerpo == null)
                    {
                        ubicaGPS.Remove(zona);
                        return Respuesta.Vacia(204);
                    }
                    Mezclar(zona, cuerpo, "Id", "IdTCSerie");
                    return Exito(200, zona);
            }
            return Problema(405, "Method Not Allowed");
        }

        Respuesta ActualizarAccMovil(int idCliente, string id, JObject datos)
        {
            JObject acceso = accMoviles.FirstOrDefault(a => Entero(a, "IdCliente") == idCliente && Texto(a, "Id") == id);
            if (acceso == null)
                return Problema(404, "Not Found");
            Mezclar(acceso, datos, "Id", "IdCliente");
            Poner(acceso, "FechaModificacion", DateTime.Now);
            return Respuesta.Json(200, acceso);
        }

        /// <summary>
        /// The client's employees: one page (paginacion from 1, limitePagina per page) of those
        /// with the status asked; or filtered by idCliente (the token's own) and mobile access
        /// (accesoMovil, or accMovil as 008 sends it).
        /// </summary>
        Respuesta Empleados(int idCliente, Peticion p)
        {
            string pedido = p.Consulta["idCliente"];
            if (!string.IsNullOrEmpty(pedido) && pedido != idCliente.ToString())
                return Problema(403, "Forbidden");
            IEnumerable<JObject> lista = empleados.Where(e => Entero(e, "IdCliente") == idCliente).OrderBy(e => Entero(e, "Id"));
            if (Numero(p.Consulta["accesoMovil"] ?? p.Consulta["accMovil"]) > 0)
                lista = lista.Where(e => string.Equals(Texto(e, "AccesoMovil"), "true", StringComparison.OrdinalIgnoreCase));
            if (p.Consulta["estatus"] != null)
                lista = lista.Where(e => Estatus(e) == Estatus(p.Consulta["estatus"]));
            int pagina = Numero(p.Consulta["paginacion"]), limite = Numero(p.Consulta["limitePagina"]);
            if (pagina > 0 && limite > 0)
                lista = lista.Skip((pagina - 1) * limite).Take(limite);
            return Respuesta.Json(200, new JArray(lista));
        }

        static int Numero(string valor)
        {
            int numero;
            return int.TryParse(valor, out numero) ? numero : 0;
        }

        Respuesta AgregarEmpleado(int idCliente, JObject empleado)
        {
            if (Campo(empleado, "IdCliente") == null) Poner(empleado, "IdCliente", Campo(empleado, "clienteId"));
            if (Entero(empleado, "IdCliente") != idCliente)
                return Problema(403, "Forbidden");
            Poner(empleado, "Id", SiguienteId(empleados));
            if (Texto(empleado, "Estatus") == null)
                Poner(empleado, "Estatus", "AC");
            empleados.Add(empleado);
            return Respuesta.Json(201, empleado);
        }
    }
}
