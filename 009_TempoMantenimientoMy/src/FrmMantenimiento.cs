using System;
using System.Windows.Forms;

namespace TempoMantenimiento
{
    /// <summary>
    /// Database set-up dialog that the programs open on their first run (no licence values yet)
    /// and from the sign-in window (F7). It shows the saved connection values (server, instance,
    /// user, password, database); Aceptar saves them to conexion.ini, where the programs read them
    /// again after the dialog, and closes with DialogResult.OK; Cancelar closes with
    /// DialogResult.Cancel and saves nothing.
    /// </summary>
    public partial class FrmMantenimiento : Form
    {
        public FrmMantenimiento()
        {
            InitializeComponent();
            modVariablesConexion.Cargar();
            txtServidor.Text = modVariablesConexion.Servidor;
            txtInstancia.Text = modVariablesConexion.Instancia;
            txtUsuario.Text = modVariablesConexion.Usuario;
            txtContrasena.Text = modVariablesConexion.Contrasena;
            txtBaseDatos.Text = modVariablesConexion.BaseDatos;
        }

        private void btnAceptar_Click(object sender, EventArgs e)
        {
            modVariablesConexion.Servidor = txtServidor.Text.Trim();
            modVariablesConexion.Instancia = txtInstancia.Text.Trim();
            modVariablesConexion.Usuario = txtUsuario.Text.Trim();
            modVariablesConexion.Contrasena = txtContrasena.Text;
            modVariablesConexion.BaseDatos = txtBaseDatos.Text.Trim();
            try
            {
                modVariablesConexion.Guardar();
            }
            catch (Exception ex)
            {
                MessageBox.Show(this, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            DialogResult = DialogResult.OK;
        }
    }
}
