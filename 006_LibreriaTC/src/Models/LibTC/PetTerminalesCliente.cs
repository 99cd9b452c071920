/*
 * Holds two text values, Token and TipoTerminal, and either one may be null.
 */
namespace LibreriaTC.Models.LibTC
{
    public class PetTerminalesCliente
    {
        public string Token { get; set; }
        public string TipoTerminal { get; set; }
    }
}
