namespace REPORTING
{
    /// <summary>
    /// What the signed-in user may open; the main program enables its menus and buttons from
    /// these. Everything is allowed until the program sets them otherwise.
    /// </summary>
    public static class PermisosDeUsuario
    {
        public static bool Reportes = true;
        public static bool ReportesComedor = true;
        public static bool MenuEditorReportes = true;
        public static bool MenuVisorReportes = true;
        public static bool MenuActualizarMenuReportes = true;
        public static bool MenuAsistenciasManuales = true;
    }
}
