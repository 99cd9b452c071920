using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Job positions of one company of the payroll API.
    /// </summary>
    public class Puestos
    {
        public static Task<string> ObtenerPuestosAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, "job-positions");
        }
    }
}
