// Stand-in for the payroll web API that Tempo_API_Contpaq.Norrivo (004) calls below the base
// address it is given (008: iniMANTExt.Base_address, e.g. http://127.0.0.1:5086/). Companies
// (instances) and, per company, its employees, incidences, incidence types, periods and the other
// catalogues are kept in memory, loaded from a seed JSON:
//   { "suscripciones": [keys], "tokens": [bearer tokens],
//     "instancias": [companies, each with its InstanceID],
//     "datos": { "<InstanceID>": { "employees": [...], "incidences": [...], ..., "vacations": [...] } } }
// Every call needs a known Ocp-Apim-Subscription-Key (else 401 {statusCode, message}) and a known
// bearer token (else 401 problem details): the sign-in itself is the real MSAL and is not rebuilt,
// so the seed says which tokens stand for a signed-in user. Routes: GET instances;
// instances/{id}/{resource} GET; incidences POST (create, or update the value of the same
// employee, type and date) and DELETE, the date sent as "date" or "datee" and kept as "datee";
// incidence-types POST (create) and PUT (update); employees/{idEmpleado}/vacations GET.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using static Hosts.Registros;

namespace Hosts
{
    public class Nomina : ServidorHttp
    {
        public const int Puerto = 5086;

        static readonly string[] Recursos =
        {
            "employees", "disabilities", "incidences", "incidence-types", "employer-registrations", "accumulated-types",
            "concepts", "departments", "periods", "job-positions", "period-types", "workshifts"
        };

        readonly HashSet<string> suscripciones, tokens;
        readonly List<JObject> instancias;
        readonly Dictionary<string, Dictionary<string, List<JObject>>> datos = new Dictionary<string, Dictionary<string, List<JObject>>>();

        public Nomina(string semillaJson)
        {
            JObject semilla = JObject.Parse(semillaJson);
            suscripciones = new HashSet<string>(Textos(semilla, "suscripciones"));
            tokens = new HashSet<string>(Textos(semilla, "tokens"));
            instancias = Lista(semilla, "instancias");
            JObject porInstancia = (JObject)Campo(semilla, "datos") ?? new JObject();
            foreach (JObject instancia in instancias)
            {
                string id = Texto(instancia, "InstanceID");
                JObject propios = (JObject)Campo(porInstancia, id) ?? new JObject();
                Dictionary<string, List<JObject>> recursos = new Dictionary<string, List<JObject>>(StringComparer.OrdinalIgnoreCase);
                foreach (string recurso in Recursos.Concat(new[] { "vacations" }))
                    recursos[recurso] = Lista(propios, recurso);
                datos[id] = recursos;
            }
        }

        static IEnumerable<string> Textos(JObject semilla, string nombre)
        {
            JToken lista = Campo(semilla, nombre);
            return lista == null ? Enumerable.Empty<string>() : lista.Select(t => (string)t);
        }

        static Respuesta Problema(int estado, string titulo, string detalle)
        {
            return Respuesta.Json(estado, new JObject
            {
                ["type"] = "https://tools.ietf.org/html/rfc7231",
                ["title"] = titulo,
                ["status"] = estado.ToString(),
                ["detail"] = detalle
            });
        }

        protected override Respuesta Atender(Peticion p)
        {
            string clave = p.Encabezados["Ocp-Apim-Subscription-Key"];
            if (string.IsNullOrEmpty(clave) || !suscripciones.Contains(clave))
                return Respuesta.Json(401, new JObject
                {
                    ["statusCode"] = 401,
                    ["message"] = "Access denied due to invalid subscription key. Make sure to provide a valid key for an active subscription."
                });
            if (p.Bearer == null || !tokens.Contains(p.Bearer))
                return Problema(401, "Unauthorized", "The bearer token is missing or not valid.");

            // The routes start at "instances", whatever path the base address has before it.
            List<string> partes = p.Ruta.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries).ToList();
            int inicio = partes.FindIndex(s => s.Equals("instances", StringComparison.OrdinalIgnoreCase));
            if (inicio < 0)
                return Problema(404, "Not Found", "Unknown route.");
            partes = partes.Skip(inicio + 1).ToList();

            if (partes.Count == 0)
                return p.Metodo == "GET" ? Respuesta.Json(200, new JArray(instancias)) : Problema(405, "Method Not Allowed", p.Metodo);

            Dictionary<string, List<JObject>> recursos;
            if (!datos.TryGetValue(partes[0], out recursos))
                return Problema(404, "Not Found", "Instance " + partes[0] + " does not exist.");
            string instancia = partes[0];

            if (partes.Count == 4 && partes[1].Equals("employees", StringComparison.OrdinalIgnoreCase) && partes[3].Equals("vacations", StringComparison.OrdinalIgnoreCase) && p.Metodo == "GET")
            {
                if (!recursos["employees"].Any(e => Texto(e, "ID") == partes[2]))
                    return Problema(404, "Not Found", "Employee " + partes[2] + " does not exist.");
                return Respuesta.Json(200, new JArray(recursos["vacations"].Where(v => Texto(v, "EmployeeID") == partes[2])));
            }
            if (partes.Count != 2 || !Recursos.Contains(partes[1], StringComparer.OrdinalIgnoreCase))
                return Problema(404, "Not Found", "Unknown route.");

            string recurso = partes[1].ToLowerInvariant();
            if (p.Metodo == "GET")
                return Respuesta.Json(200, new JArray(recursos[recurso]));
            if (recurso == "incidences" && (p.Metodo == "POST" || p.Metodo == "DELETE"))
                return Incidencias(recursos, (JArray)p.Json(), p.Metodo == "POST");
            if (recurso == "incidence-types" && (p.Metodo == "POST" || p.Metodo == "PUT"))
                return TipoIncidencia(recursos["incidence-types"], instancia, (JObject)p.Json(), p.Metodo == "POST");
            return Problema(405, "Method Not Allowed", p.Metodo + " " + recurso);
        }

        static bool MismaIncidencia(JObject a, JObject b)
        {
            return Texto(a, "EmployeeID") == Texto(b, "EmployeeID")
                && Texto(a, "IncidentTypeID") == Texto(b, "IncidentTypeID")
                && FechaDe(a) == FechaDe(b);
        }

        /// <summary>
        /// 008 sends an incidence's date as "date" when it creates it (FrmInterfazIncidencias renames
        /// its datee) and as "datee" when it deletes it; the list reads it back as "datee".
        /// </summary>
        static string FechaDe(JObject incidencia)
        {
            return Texto(incidencia, "date") ?? Texto(incidencia, "datee");
        }

        /// <summary>
        /// Creates (or deletes) each incidence of the list and answers one {TempId, Message} per
        /// item, in order, as a JSON list in the reply's detail.
        /// </summary>
        static Respuesta Incidencias(Dictionary<string, List<JObject>> recursos, JArray lista, bool crear)
        {
            List<JObject> incidencias = recursos["incidences"];
            JArray resultado = new JArray();
            foreach (JObject item in lista)
            {
                string mensaje;
                JObject existente = incidencias.FirstOrDefault(i => Texto(item, "ID") != null ? Texto(i, "ID") == Texto(item, "ID") : MismaIncidencia(i, item));
                if (!crear)
                {
                    mensaje = existente == null ? "Incidence-not-found" : "Incidence-deleted";
                    incidencias.Remove(existente);
                }
                else if (!recursos["employees"].Any(e => Texto(e, "ID") == Texto(item, "EmployeeID")))
                    mensaje = "Employee-not-found";
                else if (!recursos["incidence-types"].Any(t => Texto(t, "id") == Texto(item, "IncidentTypeID")))
                    mensaje = "Incidence-type-not-found";
                else if (existente != null && Texto(existente, "Value") == Texto(item, "Value"))
                    mensaje = "Incidence-already-exists";
                else if (existente != null)
                {
                    Poner(existente, "Value", Campo(item, "Value"));
                    mensaje = "Incidence-updated";
                }
                else
                {
                    incidencias.Add(new JObject
                    {
                        ["ID"] = Guid.NewGuid().ToString(),
                        ["EmployeeID"] = Texto(item, "EmployeeID"),
                        ["IncidentTypeID"] = Texto(item, "IncidentTypeID"),
                        ["datee"] = FechaDe(item),
                        ["Value"] = Texto(item, "Value"),
                        ["OriginType"] = "IncidentChanges"
                    });
                    mensaje = "Incidence-added";
                }
                resultado.Add(new JObject { ["TempId"] = Campo(item, "tempId"), ["Message"] = mensaje });
            }
            return Respuesta.Json(200, new JObject
            {
                ["type"] = "incidences",
                ["title"] = crear ? "Incidences processed" : "Incidences deleted",
                ["status"] = "200",
                ["detail"] = resultado.ToString(Formatting.None)
            });
        }

        /// <summary>
        /// Creates a type (its code must be new) or updates the type with the same id; the type is
        /// listed with its kind as typeOfIncidence and its company as instanceid.
        /// </summary>
        static Respuesta TipoIncidencia(List<JObject> tipos, string instancia, JObject tipo, bool crear)
        {
            string id = Texto(tipo, "id");
            JObject existente = tipos.FirstOrDefault(t => Texto(t, "id") == id);
            if (crear)
            {
                if (string.IsNullOrEmpty(id) || existente != null || tipos.Any(t => Texto(t, "code") == Texto(tipo, "code")))
                    return Problema(409, "Conflict", "An incidence type with id " + id + " or code " + Texto(tipo, "code") + " already exists.");
                existente = new JObject();
                tipos.Add(existente);
            }
            else if (existente == null)
                return Problema(404, "Not Found", "Incidence type " + id + " does not exist.");
            foreach (JProperty campo in tipo.Properties())
                Poner(existente, campo.Name, campo.Value.DeepClone());
            if (Campo(tipo, "incidenceType") != null)
                Poner(existente, "typeOfIncidence", Campo(tipo, "incidenceType").DeepClone());
            Poner(existente, "instanceid", instancia);
            return Respuesta.Json(crear ? 201 : 200, new JObject
            {
                ["type"] = "incidence-types",
                ["title"] = crear ? "Created" : "Updated",
                ["status"] = crear ? "201" : "200",
                ["detail"] = id
            });
        }
    }
}
