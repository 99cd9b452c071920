using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Disabilities (sick leave) registered in one company of the payroll API.
    /// </summary>
    public class Incapacidades
    {
        public static Task<string> ObtenerIncapacidadesAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, "disabilities");
        }
    }
}
