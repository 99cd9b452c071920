/*
 * Wraps a list of TCMEvidencia with an error block. Only Error is created by the constructor, so
 * ListaEvidencias stays null until it is assigned.
 */
using System.Collections.Generic;
using LibreriaTC.Models.TCCloud;
using LibreriaTC.Models.TCAccMovil;

namespace LibreriaTC.Models.LibTC
{
    public class ResEvidencia
    {
        public ResEvidencia()
        {
            Error = new TCRespuesta();
        }

        public TCRespuesta Error { get; set; }
        public ICollection<TCMEvidencia> ListaEvidencias { get; set; }
    }
}
