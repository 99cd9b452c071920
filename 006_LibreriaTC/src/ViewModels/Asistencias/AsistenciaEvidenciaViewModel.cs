/*
 * Pairs a terminal attendance row with its evidence. The constructor creates both parts, so
 * neither is null on a new instance.
 */
using LibreriaTC.Models.TCCloud;
using LibreriaTC.Models.TCAccMovil;

namespace LibreriaTC.ViewModels.Asistencias
{
    public class AsistenciaEvidenciaViewModel
    {   
        public AsistenciaEvidenciaViewModel() 
        {
            Asistencia = new TCRegistrosTerminales();
            Evidencia = new TCMEvidencia();
        }
        public TCRegistrosTerminales Asistencia { get; set; }
        public TCMEvidencia Evidencia { get; set; }
    }
}
