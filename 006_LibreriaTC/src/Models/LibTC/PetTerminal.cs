/*
 * Pairs a text NS with an integer Modo, and nothing here limits Modo's values.
 */
using System.ComponentModel.DataAnnotations;

namespace LibreriaTC.Models.LibTC
{
    public class PetTerminal
    {
        public string NS { get; set; }
        public int Modo { get; set; }
    }
}
