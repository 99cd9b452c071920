// Part of the cloud stand-in (Nube.cs): the queue of commands for the cloud terminals that 008 posts
// on its S4 port (url_Comandos, 5084) under its V1_Comando route (/api/Recursos/v100/Comandos),
// through TCC_FuncionesGenerales_V1. Commands are kept in memory, each with a new id and no
// cmdReturn: no terminal runs them, so they stay pending. POST (a CTCPostComando body) → 201; GET
// ?idCliente=&idTerminal= → a plain list in CTCTerminalesCMD's shape; DELETE ?idComando=; PUT
// /Refrescar?idTerminal=; POST /BioDataPuntoAPunto queues one command on the destination terminal
// and answers it. Every call needs the bearer token of 008's other calls; the client is the token's.
using System.Linq;
using Newtonsoft.Json.Linq;
using static Hosts.Registros;

namespace Hosts
{
    public partial class Nube
    {
        /// <summary>008's S4 port (its url_Comandos).</summary>
        public const int PuertoComandos = 5084;
        const string COMANDOS = RECURSOS + "Comandos";

        readonly System.Collections.Generic.List<JObject> comandos = new System.Collections.Generic.List<JObject>();

        /// <summary>A command call of the token's client (Atender has checked the bearer token).</summary>
        Respuesta Comandos(int idCliente, Peticion p)
        {
            if (p.Es("POST", COMANDOS))
            {
                JObject comando = (JObject)p.Json();
                if (Entero(comando, "idCliente") != idCliente)
                    return Problema(403, "Forbidden");
                if (Terminal(idCliente, Texto(comando, "idTerminal")) == null)
                    return Problema(404, "Not Found");
                return Respuesta.Json(201, Encolar(comando));
            }
            if (p.Es("GET", COMANDOS))
            {
                if (p.Consulta["idCliente"] != idCliente.ToString())
                    return Problema(403, "Forbidden");
                return Respuesta.Json(200, new JArray(comandos.Where(c => Entero(c, "idCliente") == idCliente && Texto(c, "idTerminal") == p.Consulta["idTerminal"]).Select(Cmd)));
            }
            if (p.Es("DELETE", COMANDOS))
                return comandos.RemoveAll(c => Entero(c, "idCliente") == idCliente && Texto(c, "id") == p.Consulta["idComando"]) > 0 ? Respuesta.Vacia(204) : Problema(404, "Not Found");
            if (p.Es("PUT", COMANDOS + "/Refrescar"))
                return Terminal(idCliente, p.Consulta["idTerminal"]) != null ? Respuesta.Vacia(200) : Problema(404, "Not Found");
            if (p.Es("POST", COMANDOS + "/BioDataPuntoAPunto"))
            {
                JObject datos = (JObject)p.Json();
                JObject destino = terminales.FirstOrDefault(t => Entero(t, "ClienteId") == idCliente && Texto(t, "SerieTerminal") == Texto(datos, "NSDestino"));
                if (destino == null)
                    return Problema(404, "Not Found");
                return Respuesta.Json(200, Encolar(new JObject
                {
                    ["idCliente"] = idCliente,
                    ["idTerminal"] = Campo(destino, "Id"),
                    ["nsTerminal"] = Campo(destino, "SerieTerminal"),
                    ["comando"] = "BioDataPuntoAPunto",
                    ["subComando"] = Texto(datos, "BioTipo"),
                    ["cmdContenido"] = "NSOrigen=" + Texto(datos, "NSOrigen") + ",EmpleadosIds=" + string.Join(",", (Campo(datos, "EmpleadosIds") ?? new JArray()).Select(i => i.ToString())),
                    ["cmdCommitTimes"] = System.DateTime.UtcNow.ToString("s")
                }));
            }
            return Problema(404, "Not Found");
        }

        JObject Terminal(int idCliente, string idTerminal)
        {
            return terminales.FirstOrDefault(t => Entero(t, "ClienteId") == idCliente && Texto(t, "Id") == idTerminal);
        }

        /// <summary>Stores the command under a new id, pending (no cmdReturn), and gives it back as 008 reads it.</summary>
        JObject Encolar(JObject comando)
        {
            Poner(comando, "id", SiguienteId(comandos));
            Poner(comando, "cmdReturn", null);
            comandos.Add(comando);
            return Cmd(comando);
        }

        /// <summary>A command in the shape of 008's CTCTerminalesCMD.</summary>
        static JObject Cmd(JObject comando)
        {
            return Dto(comando, "id", "cmdReturn", "comando", "subcomando", "tipoTabla", "cmdCommitTimes", "cmdTransTimes", "cmdOverTime", "cmdContenido");
        }
    }
}
