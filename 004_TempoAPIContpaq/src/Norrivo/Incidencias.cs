using System.Net.Http;
using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Employees' incidences of one company of the payroll API: read, create and delete. Create
    /// and delete send the JSON list of incidences the caller gives.
    /// </summary>
    public class Incidencias
    {
        private const string RECURSO = "incidences";

        public static Task<string> ObtenerIncidenciasEmpleadosAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, RECURSO);
        }

        public static Task<string> CrearIncidenciaAsync(string json, string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.EnviarAsync(HttpMethod.Post, Peticion.RutaInstancia(baseURL, instanceID, RECURSO), tokenAut, keySuscription, json);
        }

        public static Task<string> EliminaIncidenciaAsync(string json, string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.EnviarAsync(HttpMethod.Delete, Peticion.RutaInstancia(baseURL, instanceID, RECURSO), tokenAut, keySuscription, json);
        }
    }
}
