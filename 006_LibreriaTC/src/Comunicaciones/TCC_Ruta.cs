namespace LibreriaTC.Comunicaciones
{
    /// <summary>
    /// One request of TCC_Conexion: the full address (built from Tools.Constantes), the token sent
    /// as bearer when there is one, and the body when the call takes none of its own.
    /// </summary>
    public class TCC_Ruta
    {
        public string Url { get; set; }
        public string Token { get; set; }
        public object Contenido { get; set; }
    }

    /// <summary>
    /// Request for one terminal by its serial (Nombre) and mode, as LibTC.Terminales sends it in a
    /// PetTerminal.
    /// </summary>
    public class TCC_RutaTerminal : TCC_Ruta
    {
        public string Nombre { get; set; }
        public int Modo { get; set; }
    }
}
