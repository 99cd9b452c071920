/*
 * Holds a client record in which Status, Fechainactivacion, Timestamp and Fechareactivacion are
 * all strings. Only FechaUltimaModificacion is a DateTime?, so the other date values pass through
 * unparsed.
 */
using System;
using System.ComponentModel.DataAnnotations;

namespace LibreriaTC.Models.TCCloud
{
    public class TCClientes
    {
        public int Id { get; set; }
        public string TokenCliente { get; set; }
        public string Status { get; set; }
        public string NumeroSerieTc { get; set; }
        public string Fechainactivacion { get; set; }
        public string Timestamp { get; set; }
        public string Fechareactivacion { get; set; }
        public int? IdUsuarioUltimo { get; set; }
        public DateTime? FechaUltimaModificacion { get; set; }
    }
}
