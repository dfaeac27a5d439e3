/*
 * First page of a setup wizard: the user picks one of two systems from a fixed list, and the Next
 * button stores that choice in a static field and opens FrmComercial modally in place of this
 * form.
 */
using System;
using System.Windows.Forms;

namespace Inicializacion
{
    // The wizard's first page: the system to set up, then "Siguiente>" goes on to FrmComercial.
    public class FrmPrincipal : Form
    {
        public static string sTipo;
        private System.ComponentModel.IContainer components = null;

        public FrmPrincipal()
        {
            InitializeComponent();
        }

        private void Button1_Click(System.Object sender, System.EventArgs e)
        {
            // Static, so the choice is still held after this form closes.
            sTipo = cmbTipo.Text;
            FrmComercial frmComercial = new FrmComercial();
            this.Hide();
            frmComercial.ShowDialog();
            // ShowDialog blocks until FrmComercial closes; closing this form, the one Program
            // runs, then ends the application.
            Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            lblTipo = new Label();
            cmbTipo = new ComboBox();
            Button1 = new Button();
            SuspendLayout();
            //
            // lblTipo
            //
            lblTipo.AutoSize = true;
            lblTipo.Location = new System.Drawing.Point(50, 40);
            lblTipo.Name = "lblTipo";
            lblTipo.Text = "Sistema";
            //
            // cmbTipo
            //
            cmbTipo.DropDownStyle = ComboBoxStyle.DropDownList;
            cmbTipo.Items.AddRange(new object[] { "AdminPAQ", "LORLEREL I COMERCIAL" });
            cmbTipo.Location = new System.Drawing.Point(174, 37);
            cmbTipo.Name = "cmbTipo";
            cmbTipo.Size = new System.Drawing.Size(262, 21);
            cmbTipo.SelectedIndex = 0;
            //
            // Button1
            //
            Button1.Location = new System.Drawing.Point(357, 90);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(79, 29);
            Button1.Text = "Siguiente>";
            Button1.Click += new System.EventHandler(Button1_Click);
            //
            // FrmPrincipal
            //
            ClientSize = new System.Drawing.Size(508, 140);
            Controls.Add(lblTipo);
            Controls.Add(cmbTipo);
            Controls.Add(Button1);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            MaximizeBox = false;
            Name = "FrmPrincipal";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "Inicialización";
            ResumeLayout(false);
            PerformLayout();
        }

        internal Label lblTipo;
        internal ComboBox cmbTipo;
        internal Button Button1;
    }
}
