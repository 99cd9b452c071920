/*
 * Holds one attendance row with the same member types, in the same order, as
 * TCRegistrosTerminales. PIN, TIMESTAMP and strVerificacion differ from that class's names only in
 * letter case.
 */
namespace LibreriaTC.Models.LibTC
{
    public class RegAsistencias
    {
        public int Id { get; set; }
        public int PIN { get; set; }
        public string FechaRegistro { get; set; }
        public int IdTerminal { get; set; }
        public string TIMESTAMP { get; set; }
        public string FechaBajada { get; set; }
        public string strVerificacion { get; set; }
        public int? idwVerifyMode { get; set; }
        public int? idwInOutMode { get; set; }
    }
}
