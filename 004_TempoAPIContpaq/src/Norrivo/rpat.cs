using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Employer registrations (registro patronal) of one company of the payroll API.
    /// </summary>
    public class rpat
    {
        public static Task<string> ObtenerAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, "employer-registrations");
        }
    }
}
