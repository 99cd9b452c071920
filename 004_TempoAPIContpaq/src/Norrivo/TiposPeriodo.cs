using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Period types of one company of the payroll API.
    /// </summary>
    public class TiposPeriodo
    {
        public static Task<string> ObtenerTiposPeriodoAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, "period-types");
        }
    }
}
