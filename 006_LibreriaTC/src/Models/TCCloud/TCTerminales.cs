/*
 * Holds settable properties only, with no logic of its own. Counts and settings the cloud may
 * leave out are nullable ints, so a missing value reads as null and not 0. The same object is
 * filled from cloud replies and sent back unchanged to update the terminal.
 */
using System;
using LibreriaTC.Models.LibTC;

namespace LibreriaTC.Models.TCCloud
{
    /// <summary>
    /// A terminal as the cloud keeps it. It also carries the request fields of PetAsistencias
    /// (client token, terminal serial and date range), so a terminal can be sent as the request
    /// for its own attendance records.
    /// </summary>
    public class TCTerminales : PetAsistencias
    {
        /// <summary>
        /// Terminales.PutTerminal is expected to refuse with 400 when the id it is given differs
        /// from this one, as with 5 against 6.
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// The serial used to find a terminal, sent as PetTerminal.NS.
        /// </summary>
        public string SerieTerminal { get; set; }
        public string DeviceName { get; set; }
        public string AliasName { get; set; }
        public int? DeptId { get; set; }
        public string State { get; set; }
        public string LastActivity { get; set; }
        public string TransTimes { get; set; }
        public int? TransInterval { get; set; }
        public string LogStamp { get; set; }
        public string OpLogStamp { get; set; }
        public string PhotoStamp { get; set; }
        public string FwVersion { get; set; }
        public int? UserCount { get; set; }
        public int? FpCount { get; set; }
        public int? TransCount { get; set; }
        public string FP_ALG_VER { get; set; }
        public string PushVersion { get; set; }
        public string Iplocal { get; set; }
        public string DevLanguage { get; set; }
        public string PushCommKey { get; set; }
        public int? FaceCount { get; set; }
        public string FACE_ALG_VER { get; set; }
        public int? REG_FACE_COUNT { get; set; }
        public string DevFuns { get; set; }
        public string TransFlag { get; set; }
        public int? ErrorDelay { get; set; }
        public int? Delay { get; set; }
        public int? RealTime { get; set; }
        public int? Encrypt { get; set; }
        public string Modelo { get; set; }
        public int? NumeroTerminal { get; set; }
        /// <summary>
        /// The owning client. A client's token lists its terminals, and mode 2 of a serial lookup
        /// returns that client's token.
        /// </summary>
        public int ClienteId { get; set; }
        public string TokenCliente { get; set; }
        public string Status { get; set; }
        public string Timestamp { get; set; }
        public string Fechainactivacion { get; set; }
        public string Fechareactivacion { get; set; }
        public int? IdUsuarioUltimo { get; set; }
        public DateTime? FechaUltimaModificacion { get; set; }
        /// <summary>
        /// Nullable terminal kind. A client's terminal list can be narrowed to one kind, sent as
        /// text such as "2".
        /// </summary>
        public int? TipoTerminal { get; set; }
        /// <summary>
        /// Not nullable, so a reply without it deserializes as 0.
        /// </summary>
        public int GMTimeZone { get; set; }
        public bool HorarioVerano { get; set; }
    }
}
