using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Accumulated types of one company of the payroll API.
    /// </summary>
    public class Acumulados
    {
        public static Task<string> ObtenerAcumuladosAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, "accumulated-types");
        }
    }
}
