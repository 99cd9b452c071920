using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Work shifts of one company of the payroll API.
    /// </summary>
    public class Turnos
    {
        public static Task<string> ObtenerTurnosAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, "workshifts");
        }
    }
}
