/*
 * Handles the editor window's toolbar. Abrir loads a file into the single StiReport and shows its
 * serialized template as text. Guardar parses that text back and writes it to the same file. Vista
 * previa saves first, then opens FrmViewer on that path. Any exception from these actions is shown
 * in a message box, and the window stays open.
 */
using System;
using System.Windows.Forms;
using Stimulsoft.Report;

namespace REPORTING
{
    /// <summary>
    /// Report editor: opens a report file of the report engine, lets its template be edited and
    /// saved, and previews it in the viewer for the company and user given to IniciarEmpresa.
    /// </summary>
    public partial class fMain : Form
    {
        string nombreEmpresa;
        int idEmpresa;
        int idUsuario;
        string archivo;
        /// <summary>
        /// One report object is reused for every open and save. archivo is the path Guardar writes
        /// back to.
        /// </summary>
        readonly StiReport reporte = new StiReport();

        public fMain()
        {
            InitializeComponent();
        }

        public void IniciarEmpresa(string pNombreEmpresa, int pIdEmpresa, int pIdUsuario)
        {
            nombreEmpresa = pNombreEmpresa;
            idEmpresa = pIdEmpresa;
            idUsuario = pIdUsuario;
            Text = "Editor de reportes - " + pNombreEmpresa;
        }

        public void AbrirReporte(string pArchivo)
        {
            // Load runs before archivo is set, so a file that fails to load keeps the earlier
            // path.
            reporte.Load(pArchivo);
            archivo = pArchivo;
            txtPlantilla.Text = reporte.SaveToString();
            // Guardar and Vista previa are first enabled here, so neither can run before a file
            // has been opened.
            tsbGuardar.Enabled = true;
            tsbVistaPrevia.Enabled = true;
        }

        public void GuardarReporte()
        {
            // An edit that the engine cannot parse throws here, before the file is overwritten.
            reporte.LoadFromString(txtPlantilla.Text);
            reporte.Save(archivo);
        }

        private void tsbAbrir_Click(object sender, EventArgs e)
        {
            if (dlgAbrir.ShowDialog(this) == DialogResult.OK)
                Ejecutar(() => AbrirReporte(dlgAbrir.FileName));
        }

        private void tsbGuardar_Click(object sender, EventArgs e)
        {
            Ejecutar(GuardarReporte);
        }

        private void tsbVistaPrevia_Click(object sender, EventArgs e)
        {
            Ejecutar(() =>
            {
                // FrmViewer reads the report from disk by path, so the preview shows the current
                // text only because it is saved first.
                GuardarReporte();
                new VIEWERi.FrmViewer(nombreEmpresa, idEmpresa, archivo, idUsuario).Show();
            });
        }

        private void Ejecutar(Action accion)
        {
            try
            {
                accion();
            }
            catch (Exception ex)
            {
                MessageBox.Show(this, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }
    }
}
