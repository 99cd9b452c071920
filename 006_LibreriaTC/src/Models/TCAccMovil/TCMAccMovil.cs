/*
 * Links an integer IdCliente to a text Token. Its start, end and assignment dates and its
 * last-user and modification fields are all nullable, so each can be left unset independently of
 * the others.
 */
using System;
using System.ComponentModel.DataAnnotations;

namespace LibreriaTC.Models.TCAccMovil
{
    public class TCMAccMovil
    {
        public int Id { get; set; }
        public int IdCliente { get; set; }
        public string Token { get; set; }
        public DateTime? FechaInicio { get; set; }
        public DateTime? FechaTermino { get; set; }
        public DateTime? FechaAsignacion { get; set; }
        public int? IdUlitimoUsuario { get; set; }
        public DateTime? FechaModificacion { get; set; }
    }
}
