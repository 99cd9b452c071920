/*
 * Holds a terminal attendance row whose dates and timestamps are strings. The attributes mark Id
 * as the key, require FechaRegistro and cap the text lengths at 50, 25, 25 and 40. These limits
 * apply only where a validator or data mapper reads the attributes.
 */
using System.ComponentModel.DataAnnotations;

namespace LibreriaTC.Models.TCCloud
{
    public class TCRegistrosTerminales
    {
        [Key]
        public int Id { get; set; }
        public int Pin { get; set; }
        [Required, StringLength(50)]
        public string FechaRegistro { get; set; }
        public int IdTerminal { get; set; }
        [StringLength(25)]
        public string Timestamp { get; set; }
        [StringLength(25)]
        public string FechaBajada { get; set; }
        [StringLength(40)]
        public string StrVerificacion { get; set; }
        public int? idwVerifyMode { get; set; }
        public int? idwInOutMode { get; set; }
    }
}
