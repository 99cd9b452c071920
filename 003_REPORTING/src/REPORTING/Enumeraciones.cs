namespace REPORTING
{
    /// <summary>Kind of time clock a terminal screen works with.</summary>
    public enum enuTipoTerminal
    {
        ZK
    }

    /// <summary>Access a screen is opened with.</summary>
    public enum GnPermisos
    {
        Escritura
    }

    /// <summary>How a report is shown: inside the editor window or in a viewer window of its own.</summary>
    public enum enuTipoEjecucion
    {
        Embebido,
        Ventana
    }
}
