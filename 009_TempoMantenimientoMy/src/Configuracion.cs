namespace TempoMantenimiento
{
    /// <summary>
    /// Shared formats of the programs (008 FrmGafete imports this class for them).
    /// </summary>
    public static class Configuracion
    {
        /// <summary>
        /// Date shown as text ("29/feb/2024"); CType reads it back as a Date in the same culture (the
        /// badge's expiry date is computed from it).
        /// </summary>
        public const string gc_FormatoFechaATexto = "dd/MMM/yyyy";

        /// <summary>Font family of the Code 39 barcode printed on the badge ("*code*").</summary>
        public const string gc_FuenteCode39 = "Code 39";
    }
}
