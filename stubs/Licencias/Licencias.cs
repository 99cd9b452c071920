// Stand-in for the licence server (008's S3 host, "SadLic": My.Settings.S3 + SPort3, 127.0.0.1:5083)
// that TCC_FuncionesGenerales_V2.ObtenerLicencias_ClaveActivacion asks for the licence of an
// activation key. It always refuses: whatever route or key is asked, the answer is 403 with the
// envelope the client reads (C_Respuesta: IsSuccess False, no Result). No licence is ever granted
// and no key is made.
using Newtonsoft.Json.Linq;

namespace Hosts
{
    public class Licencias : ServidorHttp
    {
        public const int Puerto = 5083;

        protected override Respuesta Atender(Peticion peticion)
        {
            return Respuesta.Json(403, new JObject
            {
                ["IsSuccess"] = false,
                ["Result"] = null,
                ["DisplayMessage"] = "Este servidor no concede licencias.",
                ["Error"] = new JArray("Licencia no concedida.")
            });
        }
    }
}
