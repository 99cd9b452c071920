/*
 * Wraps an attendance list with an error block. The constructor creates Error, so Error is
 * non-null on a new instance, while ListaAsistencias stays null until it is assigned.
 */
using System.Collections.Generic;
using LibreriaTC.Models.TCCloud;

namespace LibreriaTC.Models.LibTC
{
    public class ResAsistencias
    {
        public ResAsistencias()
        {
            Error = new TCRespuesta();
        }
        
        public TCRespuesta Error { get; set; }
        public ICollection<RegAsistencias> ListaAsistencias { get; set; }
    }
}
