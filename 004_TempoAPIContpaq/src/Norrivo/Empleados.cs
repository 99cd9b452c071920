using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// Employees of one company (instance) of the payroll API.
    /// </summary>
    public class Empleados
    {
        public static Task<string> ObtenerEmpleadosAsync(string tokenAut, string instanceID, string baseURL, string keySuscription)
        {
            return Peticion.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription, "employees");
        }
    }
}
