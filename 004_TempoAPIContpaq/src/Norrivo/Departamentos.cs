using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Departments of one company of the payroll API.
    /// </summary>
    public class Departamentos
    {
        public static Task<string> ObtenerDepartamentosAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, "departments");
        }
    }
}
