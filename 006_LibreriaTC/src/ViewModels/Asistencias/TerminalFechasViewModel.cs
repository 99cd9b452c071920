/*
 * Adds an integer Terminal to the inherited date range, and an unset Terminal is zero.
 */
namespace LibreriaTC.ViewModels.Asistencias
{
    public class TerminalFechasViewModel : RangoFechasViewModel
    {
        public int Terminal { get; set; }
    }
}
