/*
 * Holds user form data with a string Id, text name fields, and an integer TipoUsuario alongside a
 * text ComboTU labelled 'Tipo Usuario'. Required rejects a null or empty Email or Password.
 * DataType only labels the kind of value for display and formatting.
 */
using System.ComponentModel.DataAnnotations;

namespace LibreriaTC.ViewModels
{
    public class UsuarioViewModel
    {
        public string Id { get; set; }
        public string UserName { get; set; }
        [Required, DataType(DataType.EmailAddress)]
        public string Email { get; set; }
        [Required, DataType(DataType.Password)]
        [Display(Name = "Password")]
        public string Password { get; set; }
        public string Nombres { get; set; }
        public string Apellidos { get; set; }
        public int TipoUsuario { get; set; }
        [Display(Name = "Tipo Usuario")]
        public string ComboTU { get; set; }
        public int IdTipoUsuario { get; set; }
        public string Estatus { get; set; }
    }
}
