using System.Net.Http;
using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Incidence types of one company of the payroll API: read, and create or update one type
    /// from its JSON.
    /// </summary>
    public class TiposIncidencias
    {
        private const string RECURSO = "incidence-types";

        public static Task<string> ObtenerTiposIncidenciasAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, RECURSO);
        }

        /// <summary>
        /// nuevo True creates the type (POST); False updates the type with the same id (PUT).
        /// </summary>
        public static Task<string> CrearTiposIncidenciaAsync(string json, bool nuevo, string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.EnviarAsync(nuevo ? HttpMethod.Post : HttpMethod.Put, Peticion.RutaInstancia(baseURL, instanceID, RECURSO), tokenAut, keySuscription, json);
        }
    }
}
