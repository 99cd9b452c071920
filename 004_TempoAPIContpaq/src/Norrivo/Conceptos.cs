using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Payroll concepts of one company of the payroll API.
    /// </summary>
    public class Conceptos
    {
        public static Task<string> ObtenerConceptosAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, "concepts");
        }
    }
}
