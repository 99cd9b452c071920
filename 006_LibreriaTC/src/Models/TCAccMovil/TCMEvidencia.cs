/*
 * Holds one evidence row: a [Key] Id, raw photo bytes, nullable decimal Longitud and Latitud, and
 * a nullable IdRegistro.
 */
using System;
using System.ComponentModel.DataAnnotations;

namespace LibreriaTC.Models.TCAccMovil
{
    public class TCMEvidencia
    {
        [Key]
        public int Id { get; set; }
        public Byte[] Fotografia { get; set; }
        public decimal? Longitud { get; set; }
        public decimal? Latitud { get; set; }
        public int? IdRegistro { get; set; }
    }
}
