/*
 * A Windows Forms setup step that collects a SQL Server instance, a login and, in one mode, a
 * database name, tests them and stores them in the registry. On load it picks a registry branch,
 * fills the server name from it and lists the SQL Server instances it can find. The designer
 * starts the save button disabled, and only a successful connection test enables it. Saving writes
 * the values, with the password passed through Encriptar, and then calls
 * clsObtenerInfo.creaArchivo. The branch chosen at load, kept in iTipoSisBit, decides which key
 * saving and cancelling later touch.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.Win32;
using System.Text;
using System.Security.Cryptography;
using System.Data.Sql;
using System.Data.SqlClient;

namespace Inicializacion
{
    public class FrmComercial : Form
    {
        /// <summary>
        /// Triple DES provider reused by Encriptar, which sets its key and mode on every call.
        /// </summary>
        private readonly TripleDESCryptoServiceProvider des = new TripleDESCryptoServiceProvider();
        /// <summary>
        /// Hashes the key string into the 16-byte value used as the Triple DES key.
        /// </summary>
        private readonly MD5CryptoServiceProvider hasHmd5 = new MD5CryptoServiceProvider();
        private readonly string sMyKet = "YOUR_ENCRYPTION_KEY";

        /// <summary>
        /// Shared by the connection test and the database listing; each handler replaces it with a
        /// new connection.
        /// </summary>
        private SqlConnection SQLCon;

        /// <summary>
        /// Set only in the Load handler: 64 when the Wow6432Node key already exists, and 32 when
        /// the plain key has to be opened or created instead.
        /// </summary>
        private int iTipoSisBit;
        private System.ComponentModel.IContainer components = null;

        public FrmComercial()
        {
            InitializeComponent();
        }

        private void FrmComercial_Load(System.Object sender, System.EventArgs e)
        {
            // The database picker and its search button are shown only when the shared type string
            // in FrmPrincipal equals this one value. Otherwise saving and testing use a fixed
            // database name.
            if (FrmPrincipal.sTipo == "LORLEREL I COMERCIAL")
            {
                cmbDB.Visible = true;
                label3.Visible = true;
                btnBuca.Visible = true;
            }
            else
            {
                cmbDB.Visible = false;
                label3.Visible = false;
                btnBuca.Visible = false;
            }
            RegistryKey infogral = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Wow6432Node\Computación en Acción, SA CV\LORLEREL I PRODUCCION", true);

            iTipoSisBit = 64;
            // A null result means the Wow6432Node branch is missing. CreateSubKey then opens or
            // creates the plain branch, so the key is writable from here on.
            if (infogral == null)
            {
                infogral = Registry.LocalMachine.CreateSubKey(@"SOFTWARE\Computación en Acción, SA CV\LORLEREL I PRODUCCION");
                iTipoSisBit = 32;
            }
            if ((infogral != null))
            {
                // Falls back to this machine's name when no server name was saved yet.
                txtIP.Text = infogral.GetValue("NOMBRESERVIDOR", Environment.MachineName).ToString().Trim();
            }

            SqlDataSourceEnumerator instance = SqlDataSourceEnumerator.Instance;

            System.Data.DataTable dataTable = new System.Data.DataTable();
            // If enumeration throws NotImplementedException, the empty table is kept and the
            // instance list stays empty.
            try
            {
                dataTable = instance.GetDataSources();
            }
            catch (NotImplementedException)
            {
            }
            for (int i = 0; i < dataTable.Rows.Count; i++)
            {

                // Column 0 is the server name and column 1 the instance name, joined as
                // "server\instance" so the text can be used directly as a data source.
                cmbInstancia.Items.Add(dataTable.Rows[i][0] + @"\" + dataTable.Rows[i][1]);
            }
        }

        private void Button2_Click(System.Object sender, System.EventArgs e)
        {
            // Removes the whole branch picked at load, with everything under it, before closing
            // the form.
            if (iTipoSisBit == 64)
            {
                Registry.LocalMachine.DeleteSubKeyTree(@"SOFTWARE\Wow6432Node\Computación en Acción, SA CV\LORLEREL I PRODUCCION");
            }
            else if (iTipoSisBit == 32)
            {
                Registry.LocalMachine.DeleteSubKeyTree(@"SOFTWARE\Computación en Acción, SA CV\LORLEREL I PRODUCCION");
            }
            Close();
        }

        private void Button1_Click(System.Object sender, System.EventArgs e)
        {
            // All four fields must be non-empty. The non-short-circuit & is harmless here because
            // every operand is a plain comparison.
            if ((txtIP.Text != "" & cmbInstancia.Text != "" & txtUsuario.Text != "" & mskContraseña.Text != ""))
            {
                RegistryKey infogral;
                string clave = Encriptar(mskContraseña.Text);
                if (iTipoSisBit == 64)
                {
                    infogral = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Wow6432Node\Computación en Acción, SA CV\LORLEREL I PRODUCCION", true);
                }
                else
                {
                    infogral = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Computación en Acción, SA CV\LORLEREL I PRODUCCION", true);
                }
                if ((infogral != null))
                {
                    // The value names are the labels' display texts set in InitializeComponent.
                    // Changing a label's Text therefore changes the registry value name that is
                    // written.
                    infogral.SetValue(lblIP.Text, txtIP.Text);
                    infogral.SetValue(lblInstancia.Text, cmbInstancia.Text);
                    infogral.SetValue(lblUsuario.Text, txtUsuario.Text);
                    infogral.SetValue(lblContraseña.Text, clave);
                    infogral.SetValue("NOMBRESERVIDOR", txtIP.Text);

                    // Mirrors the choice made in Button3_Click, so the saved database matches the
                    // one that was tested.
                    if (cmbDB.Visible)
                    {
                        infogral.SetValue("BASE DE DATOS", cmbDB.Text);
                    }
                    else
                    {
                        infogral.SetValue("BASE DE DATOS", "CompacWAdmin");
                    }

                    infogral.Close();
                }

                MessageBox.Show("El proceso concluyó de forma satisfactoria");
                var nuevo = new clsObtenerInfo();
                nuevo.creaArchivo();
                Close();
            }
            else
            {
                MessageBox.Show("Faltan datos por introducir");
            }
        }

        /// <summary>
        /// The key is the MD5 hash of sMyKet. The text is encoded as ASCII, encrypted as a single
        /// final block in ECB mode, and returned as Base64. Non-ASCII characters become '?' before
        /// encryption.
        /// </summary>
        public string Encriptar(string texto)
        {
            string result = "";

            des.Key = hasHmd5.ComputeHash(Encoding.UTF8.GetBytes(sMyKet));
            des.Mode = CipherMode.ECB;
            var desdencrip = des.CreateEncryptor();
            var buff = ASCIIEncoding.ASCII.GetBytes(texto);
            result = Convert.ToBase64String(desdencrip.TransformFinalBlock(buff, 0, buff.Length));

            return result;
        }

        private void Button3_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                //Connection
                string sInstancia = cmbInstancia.Text;
                string sUsuario = txtUsuario.Text;
                string sPass = mskContraseña.Text;
                string sDB;

                if (cmbDB.Visible)
                {
                    sDB = cmbDB.Text;
                }

                else
                {
                    sDB = "CompacWAdmin";
                }

                var builder = new SqlConnectionStringBuilder();
                builder.DataSource = sInstancia;
                builder.InitialCatalog = sDB;
                builder.UserID = sUsuario;
                builder.Password = sPass;
                SQLCon = new SqlConnection(builder.ConnectionString);
                // Open throws on a bad instance, login or database, which skips the line that
                // enables the save button.
                SQLCon.Open();
                MessageBox.Show("La conexión ocurrió de forma satisfactoria");
                Button1.Enabled = true;
            }
            catch (Exception)
            {


                MessageBox.Show("Error al intentar la Conexión");
            }
            finally
            {
                // The finally block closes whichever connection SQLCon holds, whether the test
                // passed or failed.
                if (SQLCon != null)
                {
                    SQLCon.Close();
                }
            }
        }

        private void button4_Click(System.Object sender, System.EventArgs e)
        {
            // The main form is shown modally. This form stays hidden until that form closes and is
            // then closed itself.
            FrmPrincipal frmInicio = new FrmPrincipal();
            this.Hide();
            frmInicio.ShowDialog();
            Close();
        }

        private void btnGrid_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                string sInstancia = cmbInstancia.Text;
                string sUsuario = txtUsuario.Text;
                string sPass = mskContraseña.Text;
                // The old list and text are cleared first, so a failed lookup leaves the picker
                // empty instead of showing a stale database.
                cmbDB.Items.Clear();
                cmbDB.ResetText();

                if (sInstancia != "" && sUsuario != "" && sPass != "")
                {

                    var builder = new SqlConnectionStringBuilder();
                    builder.DataSource = sInstancia;
                    // The query goes to master, which can list every database on the instance, and
                    // the four system databases are filtered out.
                    builder.InitialCatalog = "master";
                    builder.UserID = sUsuario;
                    builder.Password = sPass;
                    SQLCon = new SqlConnection(builder.ConnectionString);
                    SQLCon.Open();
                    string sQry = "select name from sys.databases where name not in ('master', 'model', 'msdb', 'tempdb') order by name asc";
                    SqlCommand cmd = new SqlCommand(sQry, SQLCon);
                    SqlDataReader myReaderDB = cmd.ExecuteReader();


                    while (myReaderDB.Read())
                    {
                        cmbDB.Items.Add(myReaderDB[0].ToString());
                    }

                    cmbDB.Enabled = true;
                    // The first name in alphabetical order is preselected, so saving or testing
                    // straight away uses a real database.
                    if (cmbDB.Items.Count > 0)
                    {
                        cmbDB.Text = cmbDB.Items[0].ToString();
                    }
                    SQLCon.Close();
                }

                else
                {
                    MessageBox.Show("Selecciona datos validos");
                }
            }

            catch (Exception)
            {
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }


        /// <summary>
        /// Builds every control and wires the Load and Click handlers. Button1 starts disabled,
        /// txtIP is read-only for the user, and the database controls start hidden until the Load
        /// handler decides.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmComercial));
            GroupBox1 = new GroupBox();
            btnBuca = new Button();
            label3 = new Label();
            cmbDB = new ComboBox();
            button4 = new Button();
            panel3 = new Panel();
            Button3 = new Button();
            mskContraseña = new MaskedTextBox();
            cmbInstancia = new ComboBox();
            Button2 = new Button();
            Button1 = new Button();
            txtUsuario = new TextBox();
            txtIP = new TextBox();
            lblContraseña = new Label();
            lblUsuario = new Label();
            lblInstancia = new Label();
            lblIP = new Label();
            Panel1 = new Panel();
            label2 = new Label();
            label1 = new Label();
            GroupBox1.SuspendLayout();
            Panel1.SuspendLayout();
            SuspendLayout();
            //
            // GroupBox1
            //
            GroupBox1.BackColor = System.Drawing.SystemColors.Control;
            GroupBox1.Controls.Add(btnBuca);
            GroupBox1.Controls.Add(label3);
            GroupBox1.Controls.Add(cmbDB);
            GroupBox1.Controls.Add(button4);
            GroupBox1.Controls.Add(panel3);
            GroupBox1.Controls.Add(Button3);
            GroupBox1.Controls.Add(mskContraseña);
            GroupBox1.Controls.Add(cmbInstancia);
            GroupBox1.Controls.Add(Button2);
            GroupBox1.Controls.Add(Button1);
            GroupBox1.Controls.Add(txtUsuario);
            GroupBox1.Controls.Add(txtIP);
            GroupBox1.Controls.Add(lblContraseña);
            GroupBox1.Controls.Add(lblUsuario);
            GroupBox1.Controls.Add(lblInstancia);
            GroupBox1.Controls.Add(lblIP);
            GroupBox1.Location = new System.Drawing.Point(4, 62);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(499, 243);
            GroupBox1.TabIndex = 2;
            GroupBox1.TabStop = false;
            //
            // btnBuca
            //
            btnBuca.Font = new System.Drawing.Font("Microsoft Sans Serif", 6.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            btnBuca.Image = ((System.Drawing.Image)(resources.GetObject("btnBuca.Image")));
            btnBuca.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
            btnBuca.Location = new System.Drawing.Point(410, 136);
            btnBuca.Name = "btnBuca";
            btnBuca.Size = new System.Drawing.Size(27, 23);
            btnBuca.TabIndex = 28;
            btnBuca.UseVisualStyleBackColor = true;
            btnBuca.Visible = false;
            btnBuca.Click += new System.EventHandler(btnGrid_Click);
            //
            // label3
            //
            label3.AutoSize = true;
            label3.Location = new System.Drawing.Point(50, 141);
            label3.Name = "label3";
            label3.Size = new System.Drawing.Size(77, 13);
            label3.TabIndex = 11;
            label3.Text = "Base de Datos";
            //
            // cmbDB
            //
            cmbDB.FlatStyle = System.Windows.Forms.FlatStyle.System;
            cmbDB.FormattingEnabled = true;
            cmbDB.Location = new System.Drawing.Point(174, 137);
            cmbDB.Name = "cmbDB";
            cmbDB.Size = new System.Drawing.Size(236, 21);
            cmbDB.TabIndex = 10;
            //
            // button4
            //
            button4.BackColor = System.Drawing.SystemColors.Control;
            button4.FlatStyle = System.Windows.Forms.FlatStyle.System;
            button4.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            button4.ForeColor = System.Drawing.SystemColors.ControlText;
            button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight;
            button4.Location = new System.Drawing.Point(225, 202);
            button4.Name = "button4";
            button4.Size = new System.Drawing.Size(79, 29);
            button4.TabIndex = 9;
            button4.Text = "<Atrás";
            button4.UseVisualStyleBackColor = false;
            button4.Click += new System.EventHandler(button4_Click);
            //
            // panel3
            //
            panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            panel3.Location = new System.Drawing.Point(14, 181);
            panel3.Name = "panel3";
            panel3.Size = new System.Drawing.Size(469, 4);
            panel3.TabIndex = 8;
            //
            // Button3
            //
            Button3.BackColor = System.Drawing.SystemColors.Control;
            Button3.FlatStyle = System.Windows.Forms.FlatStyle.System;
            Button3.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            Button3.ForeColor = System.Drawing.SystemColors.ControlText;
            Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            Button3.Location = new System.Drawing.Point(18, 202);
            Button3.Name = "Button3";
            Button3.Size = new System.Drawing.Size(102, 29);
            Button3.TabIndex = 5;
            Button3.Text = "  Test de conexión";
            Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            Button3.UseVisualStyleBackColor = false;
            Button3.Click += new System.EventHandler(Button3_Click);
            //
            // mskContraseña
            //
            mskContraseña.BackColor = System.Drawing.Color.White;
            mskContraseña.Location = new System.Drawing.Point(174, 115);
            mskContraseña.Name = "mskContraseña";
            mskContraseña.PasswordChar = '*';
            mskContraseña.Size = new System.Drawing.Size(262, 20);
            mskContraseña.TabIndex = 4;
            mskContraseña.UseSystemPasswordChar = true;
            //
            // cmbInstancia
            //
            cmbInstancia.FlatStyle = System.Windows.Forms.FlatStyle.System;
            cmbInstancia.FormattingEnabled = true;
            cmbInstancia.Location = new System.Drawing.Point(174, 70);
            cmbInstancia.Name = "cmbInstancia";
            cmbInstancia.Size = new System.Drawing.Size(262, 21);
            cmbInstancia.TabIndex = 2;
            //
            // Button2
            //
            Button2.BackColor = System.Drawing.SystemColors.Control;
            Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            Button2.FlatStyle = System.Windows.Forms.FlatStyle.System;
            Button2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            Button2.ForeColor = System.Drawing.SystemColors.ControlText;
            Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight;
            Button2.Location = new System.Drawing.Point(411, 202);
            Button2.Name = "Button2";
            Button2.Size = new System.Drawing.Size(81, 29);
            Button2.TabIndex = 7;
            Button2.Text = "Cancelar";
            Button2.UseVisualStyleBackColor = false;
            Button2.Click += new System.EventHandler(Button2_Click);
            //
            // Button1
            //
            Button1.BackColor = System.Drawing.SystemColors.Control;
            Button1.Enabled = false;
            Button1.FlatStyle = System.Windows.Forms.FlatStyle.System;
            Button1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            Button1.ForeColor = System.Drawing.SystemColors.ControlText;
            Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight;
            Button1.Location = new System.Drawing.Point(304, 202);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(79, 29);
            Button1.TabIndex = 6;
            Button1.Text = "Siguiente>";
            Button1.UseVisualStyleBackColor = false;
            Button1.Click += new System.EventHandler(Button1_Click);
            //
            // txtUsuario
            //
            txtUsuario.Location = new System.Drawing.Point(174, 93);
            txtUsuario.Name = "txtUsuario";
            txtUsuario.Size = new System.Drawing.Size(262, 20);
            txtUsuario.TabIndex = 3;
            //
            // txtIP
            //
            txtIP.Enabled = false;
            txtIP.Location = new System.Drawing.Point(174, 48);
            txtIP.Name = "txtIP";
            txtIP.Size = new System.Drawing.Size(262, 20);
            txtIP.TabIndex = 1;
            //
            // lblContraseña
            //
            lblContraseña.AutoSize = true;
            lblContraseña.Location = new System.Drawing.Point(50, 118);
            lblContraseña.Name = "lblContraseña";
            lblContraseña.Size = new System.Drawing.Size(61, 13);
            lblContraseña.TabIndex = 3;
            lblContraseña.Text = "Contraseña";
            //
            // lblUsuario
            //
            lblUsuario.AutoSize = true;
            lblUsuario.Location = new System.Drawing.Point(50, 96);
            lblUsuario.Name = "lblUsuario";
            lblUsuario.Size = new System.Drawing.Size(43, 13);
            lblUsuario.TabIndex = 2;
            lblUsuario.Text = "Usuario";
            //
            // lblInstancia
            //
            lblInstancia.AutoSize = true;
            lblInstancia.Location = new System.Drawing.Point(50, 73);
            lblInstancia.Name = "lblInstancia";
            lblInstancia.Size = new System.Drawing.Size(50, 13);
            lblInstancia.TabIndex = 1;
            lblInstancia.Text = "Instancia";
            //
            // lblIP
            //
            lblIP.AutoSize = true;
            lblIP.Location = new System.Drawing.Point(50, 52);
            lblIP.Name = "lblIP";
            lblIP.Size = new System.Drawing.Size(68, 13);
            lblIP.TabIndex = 0;
            lblIP.Text = "Dirección IP.";
            //
            // Panel1
            //
            Panel1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("Panel1.BackgroundImage")));
            Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            Panel1.Controls.Add(label2);
            Panel1.Controls.Add(label1);
            Panel1.Location = new System.Drawing.Point(0, 0);
            Panel1.Name = "Panel1";
            Panel1.Size = new System.Drawing.Size(508, 65);
            Panel1.TabIndex = 3;
            //
            // label2
            //
            label2.BackColor = System.Drawing.Color.Transparent;
            label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            label2.ForeColor = System.Drawing.Color.White;
            label2.Location = new System.Drawing.Point(250, 36);
            label2.Name = "label2";
            label2.Size = new System.Drawing.Size(238, 21);
            label2.TabIndex = 4;
            label2.Text = "Seleccione el servidor de base de datos";
            //
            // label1
            //
            label1.AutoSize = true;
            label1.BackColor = System.Drawing.Color.Transparent;
            label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            label1.ForeColor = System.Drawing.Color.White;
            label1.Location = new System.Drawing.Point(301, 9);
            label1.Name = "label1";
            label1.Size = new System.Drawing.Size(193, 16);
            label1.TabIndex = 3;
            label1.Text = "Servidor de base de datos";
            //
            // FrmComercial
            //
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            BackColor = System.Drawing.SystemColors.Control;
            ClientSize = new System.Drawing.Size(508, 314);
            Controls.Add(Panel1);
            Controls.Add(GroupBox1);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "FrmComercial";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "CONTPAQi® Producción";
            Load += new System.EventHandler(FrmComercial_Load);
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            Panel1.ResumeLayout(false);
            Panel1.PerformLayout();
            ResumeLayout(false);
        }

        /// <summary>
        /// Controls created in InitializeComponent. The label texts of lblIP, lblInstancia,
        /// lblUsuario and lblContraseña double as registry value names.
        /// </summary>
        internal GroupBox GroupBox1;
        internal Button Button3;
        internal MaskedTextBox mskContraseña;
        internal ComboBox cmbInstancia;
        internal Button Button2;
        internal Button Button1;
        internal TextBox txtUsuario;
        internal TextBox txtIP;
        internal Label lblContraseña;
        internal Label lblUsuario;
        internal Label lblInstancia;
        internal Label lblIP;
        internal Panel Panel1;
        private Label label2;
        private Label label1;
        internal Button button4;
        private Panel panel3;
        internal Label label3;
        internal ComboBox cmbDB;
        internal Button btnBuca;
    }
}
