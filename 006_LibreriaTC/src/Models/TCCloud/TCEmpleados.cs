/*
 * Holds an employee record with non-nullable integer Id, IdCliente and Pin and a text Nsterminal.
 * Most device, card, photo and mobile-access settings are nullable, which keeps an absent value
 * distinct from zero or false. The photo content is held as a string with a separate nullable
 * size, unlike TCMEvidencia, which keeps photo bytes as byte[]. IdAccMovil has the same int type
 * as TCMAccMovil.Id, but nothing here enforces a link between them.
 */
using System;

namespace LibreriaTC.Models.TCCloud
{
    public class TCEmpleados
    {
        public int Id { get; set; }
        public int IdCliente { get; set; }
        public int Pin { get; set; }
        public string Nsterminal { get; set; }
        public int? CodigoPrivilegios { get; set; }
        public string Nombre { get; set; }
        public string Password { get; set; }
        public int? FaceGroupId { get; set; }
        public int? AccGroupId { get; set; }
        public int? DeptId { get; set; }
        public int? IsGroupTz { get; set; }
        public int? VerifyType { get; set; }
        public string MainCard { get; set; }
        public string ViceCard { get; set; }
        public DateTime? FechaExpiracion { get; set; }
        public string Tz { get; set; }
        public string NombreFoto { get; set; }
        public int? TamanoFoto { get; set; }
        public string ContenidoFoto { get; set; }
        public bool? AccesoMovil { get; set; }
        public string Amusuario { get; set; }
        public string Ampassword { get; set; }
        public int? IdAccMovil { get; set; }
    }
}
