namespace TempoMantenimiento.Utilerias
{
    /// <summary>
    /// Formats shared with the programs (008 FrmAsistenciasManuales imports this class).
    /// </summary>
    public static class Encriptacion
    {
        /// <summary>
        /// Date format of the literals the programs compare with date columns, in SQL text and in
        /// DataTable filters ("Evento >= '2024-01-31'").
        /// </summary>
        public const string fc_FFSQL = "yyyy-MM-dd";
    }
}
