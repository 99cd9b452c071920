namespace TempoMantenimiento
{
    /// <summary>
    /// General members of the library (008 FrmRecursos imports this class).
    /// </summary>
    public static class modFunciones
    {
        /// <summary>Title of the programs' messages.</summary>
        public const string gc_NombreAplicacion = "TalviVan";
    }
}
