/*
 * Holds an Email and Password pair with no validation attributes, so either may be null.
 */
using System.ComponentModel.DataAnnotations;

namespace LibreriaTC.Models.TCAccMovil
{
    public class AppLogin
    {
        public string Email { get; set; }
        public string Password { get; set; }
    }
}
