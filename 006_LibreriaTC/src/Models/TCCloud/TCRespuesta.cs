/*
 * Carries an integer Respuesta, an integer Registros and a text Tipo, embedded as Error in
 * ResAsistencias and ResEvidencia.
 */
namespace LibreriaTC.Models.TCCloud
{
    public class TCRespuesta
    {
        public int Respuesta { get; set; }
        public int Registros { get; set; }
        public string Tipo { get; set; }
    }
}
