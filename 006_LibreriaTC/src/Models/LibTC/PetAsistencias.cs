/*
 * Carries a text Token, a text NS_Terminal and two nullable dates, so either end of the date range
 * can be left unset.
 */
using System;

namespace LibreriaTC.Models.LibTC
{
    public class PetAsistencias
    {
        public string Token { get; set; }
        public string NS_Terminal { get; set; }
        public DateTime? Fecha_Inicio { get; set; }
        public DateTime? Fecha_Final { get; set; }
    }
}
