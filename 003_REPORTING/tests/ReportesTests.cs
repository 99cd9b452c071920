/*
 * Checks that FrmViewer renders a report with the company and user filled into its placeholders,
 * and that fMain's edits reach the file the viewer later reads. The constructor writes a small
 * two-text report to a temporary file, and Dispose deletes it.
 */
using System;
using System.IO;
using System.Windows.Forms;
using VIEWERi;
using Xunit;

namespace REPORTING.Tests
{
    // Report files are read by the report engine's stand-in (stubs/Stimulsoft).
    public class ReportesTests : IDisposable
    {
        /// <summary>
        /// xUnit creates a new class instance for each test, so each test gets its own uniquely
        /// named file.
        /// </summary>
        readonly string archivo = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + ".mrt");

        public ReportesTests()
        {
            File.WriteAllText(archivo,
                "<StiSerializer><ReportName>Asistencias</ReportName><Pages><Page1><Components>" +
                "<Text1><Text>Empresa: {NombreEmpresa} ({IdEmpresa})</Text></Text1>" +
                "<Text2><Text>Usuario {IdUsuario}</Text></Text2>" +
                "</Components></Page1></Pages></StiSerializer>");
        }

        public void Dispose()
        {
            File.Delete(archivo);
        }

        static string Texto(Form forma, string control)
        {
            // Searches nested controls too and takes the first match. It throws if no control has
            // that name.
            return forma.Controls.Find(control, true)[0].Text;
        }

        [Fact]
        public void FrmViewer_muestra_el_reporte_con_la_empresa_y_el_usuario()
        {
            using (var visor = new FrmViewer("Mi Empresa", 3, archivo, 7))
            {
                // The three variables fill {NombreEmpresa}, {IdEmpresa} and {IdUsuario}, and each
                // text component becomes one line of the output.
                Assert.Equal("Empresa: Mi Empresa (3)" + Environment.NewLine + "Usuario 7", Texto(visor, "txtReporte"));
                Assert.Contains("Asistencias", visor.Text);
            }
            // The menu's "open viewer" item passes its caption, not a file: the viewer opens empty.
            using (var visor = new FrmViewer("Mi Empresa", 3, "Abrir visor", 7))
                Assert.Equal("", Texto(visor, "txtReporte"));
        }

        [Fact]
        public void fMain_abre_y_guarda_el_reporte()
        {
            using (var editor = new fMain())
            {
                editor.IniciarEmpresa("Mi Empresa", 3, 7);
                editor.AbrirReporte(archivo);
                TextBox plantilla = (TextBox)editor.Controls.Find("txtPlantilla", true)[0];
                Assert.Contains("{NombreEmpresa}", plantilla.Text);

                // Replaces Text2's content in the template text. Once saved and rendered again,
                // "Total" should be the last line.
                plantilla.Text = plantilla.Text.Replace("Usuario {IdUsuario}", "Total");
                editor.GuardarReporte();
            }
            // A new viewer reloads the file from disk, which shows that GuardarReporte wrote the
            // edited template.
            using (var visor = new FrmViewer("Mi Empresa", 3, archivo, 7))
                Assert.EndsWith(Environment.NewLine + "Total", Texto(visor, "txtReporte"));
        }
    }
}
