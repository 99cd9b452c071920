using System.Drawing;
using System.Windows.Forms;

namespace REPORTING
{
    /// <summary>
    /// The areas window of the catalogue menu. Neither its caller (which only opens it as a
    /// dialog) nor any file says what it lists, so it opens empty.
    /// </summary>
    public class FrmAreas : Form
    {
        public FrmAreas()
        {
            Text = "Áreas";
            ClientSize = new Size(480, 360);
            StartPosition = FormStartPosition.CenterParent;
            MinimizeBox = false;
            ShowInTaskbar = false;
        }
    }
}
