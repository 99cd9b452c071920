using System;
using System.IO;
using System.Windows.Forms;
using Stimulsoft.Report;

namespace VIEWERi
{
    /// <summary>
    /// Report viewer: renders a report file through the report engine, with the company and user
    /// passed in as the report variables NombreEmpresa, IdEmpresa and IdUsuario. Given anything
    /// but an existing file (the menu passes an item caption to open it empty), it opens empty
    /// and a report is chosen with Abrir.
    /// </summary>
    public partial class FrmViewer : Form
    {
        readonly string nombreEmpresa;
        readonly int idEmpresa;
        readonly int idUsuario;

        public FrmViewer(string pNombreEmpresa, int pIdEmpresa, string pReporte, int pIdUsuario)
        {
            InitializeComponent();
            nombreEmpresa = pNombreEmpresa;
            idEmpresa = pIdEmpresa;
            idUsuario = pIdUsuario;
            Text = "Visor de reportes - " + pNombreEmpresa;
            if (File.Exists(pReporte))
                AbrirReporte(pReporte);
        }

        public void AbrirReporte(string pArchivo)
        {
            StiReport reporte = new StiReport();
            reporte.Load(pArchivo);
            reporte["NombreEmpresa"] = nombreEmpresa;
            reporte["IdEmpresa"] = idEmpresa;
            reporte["IdUsuario"] = idUsuario;
            reporte.Render();
            txtReporte.Text = reporte.RenderedText;
            Text = "Visor de reportes - " + nombreEmpresa + " - " + reporte.ReportName;
        }

        private void tsbAbrir_Click(object sender, EventArgs e)
        {
            if (dlgAbrir.ShowDialog(this) != DialogResult.OK)
                return;
            try
            {
                AbrirReporte(dlgAbrir.FileName);
            }
            catch (Exception ex)
            {
                MessageBox.Show(this, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }
    }
}
