/*
 * Both dates are non-nullable, so unset values default to DateTime.MinValue rather than null.
 */
using System;

namespace LibreriaTC.ViewModels.Asistencias
{
    public class RangoFechasViewModel
    {
        public DateTime FechaInicial { get; set; }
        public DateTime FechaFinal { get; set; }
    }
}
