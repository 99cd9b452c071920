namespace VIEWERi
{
    partial class FrmViewer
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
            this.txtReporte = new System.Windows.Forms.TextBox();
            this.dlgAbrir = new System.Windows.Forms.OpenFileDialog();
            this.tsHerramientas.SuspendLayout();
            this.SuspendLayout();
            //
            // tsHerramientas
            //
            this.tsHerramientas.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { this.tsbAbrir });
            this.tsHerramientas.Name = "tsHerramientas";
            //
            // tsbAbrir
            //
            this.tsbAbrir.Name = "tsbAbrir";
            this.tsbAbrir.Text = "Abrir";
            this.tsbAbrir.Click += new System.EventHandler(this.tsbAbrir_Click);
            //
            // txtReporte
            //
            this.txtReporte.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtReporte.Multiline = true;
            this.txtReporte.Name = "txtReporte";
            this.txtReporte.ReadOnly = true;
            this.txtReporte.ScrollBars = System.Windows.Forms.ScrollBars.Both;
            this.txtReporte.WordWrap = false;
            //
            // dlgAbrir
            //
            this.dlgAbrir.Filter = "Reportes (*.mrt;*.frx)|*.mrt;*.frx|Todos los archivos (*.*)|*.*";
            //
            // FrmViewer
            //
            this.ClientSize = new System.Drawing.Size(800, 600);
            this.Controls.Add(this.txtReporte);
            this.Controls.Add(this.tsHerramientas);
            this.Name = "FrmViewer";
            this.Text = "Visor de reportes";
            this.tsHerramientas.ResumeLayout(false);
            this.tsHerramientas.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.ToolStrip tsHerramientas;
        private System.Windows.Forms.ToolStripButton tsbAbrir;
        private System.Windows.Forms.TextBox txtReporte;
        private System.Windows.Forms.OpenFileDialog dlgAbrir;
    }
}
