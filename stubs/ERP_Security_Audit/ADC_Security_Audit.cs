// Stand-in for the outside library ERP_Security_Audit, which no part holds. 008 imports
// ERP_Security_Audit.ADC_Security_Audit and names ADC_Security_Audit.enumPerfil.Administrador_del_Tempo
// (FrmRecursos.vb); only that is here.
namespace ERP_Security_Audit.ADC_Security_Audit
{
    public class ADC_Security_Audit
    {
        public enum enumPerfil
        {
            Administrador_del_Tempo
        }
    }
}
