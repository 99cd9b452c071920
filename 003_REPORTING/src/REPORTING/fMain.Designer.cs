namespace REPORTING
{
    partial class fMain
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
                components.Dispose();
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.tsHerramientas = new System.Windows.Forms.ToolStrip();
            this.tsbAbrir = new System.Windows.Forms.ToolStripButton();
            this.tsbGuardar = new System.Windows.Forms.ToolStripButton();
            this.tsbVistaPrevia = new System.Windows.Forms.ToolStripButton();
            this.txtPlantilla = new System.Windows.Forms.TextBox();
            this.dlgAbrir = new System.Windows.Forms.OpenFileDialog();
            this.tsHerramientas.SuspendLayout();
            this.SuspendLayout();
            //
            // tsHerramientas
            //
            this.tsHerramientas.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { this.tsbAbrir, this.tsbGuardar, this.tsbVistaPrevia });
            this.tsHerramientas.Name = "tsHerramientas";
            //
            // tsbAbrir
            //
            this.tsbAbrir.Name = "tsbAbrir";
            this.tsbAbrir.Text = "Abrir";
            this.tsbAbrir.Click += new System.EventHandler(this.tsbAbrir_Click);
            //
            // tsbGuardar
            //
            this.tsbGuardar.Enabled = false;
            this.tsbGuardar.Name = "tsbGuardar";
            this.tsbGuardar.Text = "Guardar";
            this.tsbGuardar.Click += new System.EventHandler(this.tsbGuardar_Click);
            //
            // tsbVistaPrevia
            //
            this.tsbVistaPrevia.Enabled = false;
            this.tsbVistaPrevia.Name = "tsbVistaPrevia";
            this.tsbVistaPrevia.Text = "Vista previa";
            this.tsbVistaPrevia.Click += new System.EventHandler(this.tsbVistaPrevia_Click);
            //
            // txtPlantilla
            //
            this.txtPlantilla.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtPlantilla.Multiline = true;
            this.txtPlantilla.Name = "txtPlantilla";
            this.txtPlantilla.ScrollBars = System.Windows.Forms.ScrollBars.Both;
            this.txtPlantilla.WordWrap = false;
            //
            // dlgAbrir
            //
            this.dlgAbrir.Filter = "Reportes (*.mrt;*.frx)|*.mrt;*.frx|Todos los archivos (*.*)|*.*";
            //
            // fMain
            //
            this.ClientSize = new System.Drawing.Size(800, 600);
            this.Controls.Add(this.txtPlantilla);
            this.Controls.Add(this.tsHerramientas);
            this.Name = "fMain";
            this.Text = "Editor de reportes";
            this.tsHerramientas.ResumeLayout(false);
            this.tsHerramientas.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.ToolStrip tsHerramientas;
        private System.Windows.Forms.ToolStripButton tsbAbrir;
        private System.Windows.Forms.ToolStripButton tsbGuardar;
        private System.Windows.Forms.ToolStripButton tsbVistaPrevia;
        private System.Windows.Forms.TextBox txtPlantilla;
        private System.Windows.Forms.OpenFileDialog dlgAbrir;
    }
}
