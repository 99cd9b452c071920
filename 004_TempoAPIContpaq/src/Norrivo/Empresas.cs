using System.Net.Http;
using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Companies (instances) the signed-in account can reach in the payroll API; their ids are
    /// the instance ids the other calls take.
    /// </summary>
    public class Empresas
    {
        public static Task<string> ObtenerEmpresasAsync(string tokenAut, string baseURL, string keySuscription)
        {
            return Peticion.EnviarAsync(HttpMethod.Get, Peticion.Ruta(baseURL, "instances"), tokenAut, keySuscription);
        }
    }
}
