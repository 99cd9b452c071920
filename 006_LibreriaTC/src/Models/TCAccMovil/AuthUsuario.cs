/*
 * Holds two integer user-type values, three text fields and a JwtToken. The token is kept as an
 * opaque string that nothing here parses or checks.
 */
namespace LibreriaTC.Models.TCAccMovil
{
    public class AuthUsuario
    {
        public int TipoUsuario { get; set; }
        public int IdTipoUsuario { get; set; }
        public string UserName { get; set; }
        public string Name { get; set; }
        public string Estatus { get; set; }
        public string JwtToken { get; set; }
    }
}
