using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Pay periods of one company of the payroll API.
    /// </summary>
    public class Periodos
    {
        public static Task<string> ObtenerPeriodosAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, "periods");
        }
    }
}
