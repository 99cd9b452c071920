using System;
using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Vacations of one employee of one company of the payroll API.
    /// </summary>
    public class Vacaciones
    {
        public static Task<string> ObtenerVacacionesAsync(string tokenAut, string instanceID, string baseURL, string keySuscription, string idEmpleado)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription,
                "employees/" + Uri.EscapeDataString(idEmpleado ?? string.Empty) + "/vacations");
        }
    }
}
