namespace UpdateDBTP
{
    partial class FrmCng03
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.pbEmblema = new System.Windows.Forms.PictureBox();
            this.lblTitulo = new System.Windows.Forms.Label();
            this.lblRuta = new System.Windows.Forms.Label();
            this.txtRuta = new System.Windows.Forms.TextBox();
            this.pbPaso1 = new System.Windows.Forms.PictureBox();
            this.lblPaso1 = new System.Windows.Forms.Label();
            this.pbEstado1 = new System.Windows.Forms.PictureBox();
            this.pbPaso2 = new System.Windows.Forms.PictureBox();
            this.lblPaso2 = new System.Windows.Forms.Label();
            this.pbEstado2 = new System.Windows.Forms.PictureBox();
            this.pbPaso3 = new System.Windows.Forms.PictureBox();
            this.lblPaso3 = new System.Windows.Forms.Label();
            this.pbEstado3 = new System.Windows.Forms.PictureBox();
            this.pbPaso4 = new System.Windows.Forms.PictureBox();
            this.lblPaso4 = new System.Windows.Forms.Label();
            this.pbEstado4 = new System.Windows.Forms.PictureBox();
            this.pbPaso5 = new System.Windows.Forms.PictureBox();
            this.lblPaso5 = new System.Windows.Forms.Label();
            this.pbEstado5 = new System.Windows.Forms.PictureBox();
            this.btnActualizar = new System.Windows.Forms.Button();
            this.btnSalir = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.pbEmblema)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbPaso1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbEstado1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbPaso2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbEstado2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbPaso3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbEstado3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbPaso4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbEstado4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbPaso5)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbEstado5)).BeginInit();
            this.SuspendLayout();
            // 
            // pbEmblema
            // 
            this.pbEmblema.Image = global::UpdateDBTP.Properties.Resources.EMBLEMA_B;
            this.pbEmblema.Location = new System.Drawing.Point(12, 12);
            this.pbEmblema.Name = "pbEmblema";
            this.pbEmblema.Size = new System.Drawing.Size(64, 64);
            this.pbEmblema.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbEmblema.TabIndex = 0;
            this.pbEmblema.TabStop = false;
            // 
            // lblTitulo
            // 
            this.lblTitulo.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.lblTitulo.Location = new System.Drawing.Point(90, 30);
            this.lblTitulo.Name = "lblTitulo";
            this.lblTitulo.Size = new System.Drawing.Size(350, 24);
            this.lblTitulo.TabIndex = 1;
            this.lblTitulo.Text = "Actualización de la base de datos";
            // 
            // lblRuta
            // 
            this.lblRuta.Location = new System.Drawing.Point(12, 93);
            this.lblRuta.Name = "lblRuta";
            this.lblRuta.Size = new System.Drawing.Size(62, 20);
            this.lblRuta.TabIndex = 2;
            this.lblRuta.Text = "Empresa:";
            // 
            // txtRuta
            // 
            this.txtRuta.Location = new System.Drawing.Point(80, 90);
            this.txtRuta.Name = "txtRuta";
            this.txtRuta.Size = new System.Drawing.Size(360, 20);
            this.txtRuta.TabIndex = 3;
            // 
            // pbPaso1
            // 
            this.pbPaso1.Image = global::UpdateDBTP.Properties.Resources.rver;
            this.pbPaso1.Location = new System.Drawing.Point(12, 125);
            this.pbPaso1.Name = "pbPaso1";
            this.pbPaso1.Size = new System.Drawing.Size(24, 24);
            this.pbPaso1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbPaso1.TabIndex = 4;
            this.pbPaso1.TabStop = false;
            // 
            // lblPaso1
            // 
            this.lblPaso1.Location = new System.Drawing.Point(45, 130);
            this.lblPaso1.Name = "lblPaso1";
            this.lblPaso1.Size = new System.Drawing.Size(300, 20);
            this.lblPaso1.TabIndex = 5;
            this.lblPaso1.Text = "Revisar la versión de las tablas";
            // 
            // pbEstado1
            // 
            this.pbEstado1.Location = new System.Drawing.Point(410, 125);
            this.pbEstado1.Name = "pbEstado1";
            this.pbEstado1.Size = new System.Drawing.Size(24, 24);
            this.pbEstado1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbEstado1.TabIndex = 6;
            this.pbEstado1.TabStop = false;
            // 
            // pbPaso2
            // 
            this.pbPaso2.Image = global::UpdateDBTP.Properties.Resources.respaldo;
            this.pbPaso2.Location = new System.Drawing.Point(12, 157);
            this.pbPaso2.Name = "pbPaso2";
            this.pbPaso2.Size = new System.Drawing.Size(24, 24);
            this.pbPaso2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbPaso2.TabIndex = 7;
            this.pbPaso2.TabStop = false;
            // 
            // lblPaso2
            // 
            this.lblPaso2.Location = new System.Drawing.Point(45, 162);
            this.lblPaso2.Name = "lblPaso2";
            this.lblPaso2.Size = new System.Drawing.Size(300, 20);
            this.lblPaso2.TabIndex = 8;
            this.lblPaso2.Text = "Respaldo de las tablas";
            // 
            // pbEstado2
            // 
            this.pbEstado2.Location = new System.Drawing.Point(410, 157);
            this.pbEstado2.Name = "pbEstado2";
            this.pbEstado2.Size = new System.Drawing.Size(24, 24);
            this.pbEstado2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbEstado2.TabIndex = 9;
            this.pbEstado2.TabStop = false;
            // 
            // pbPaso3
            // 
            this.pbPaso3.Image = global::UpdateDBTP.Properties.Resources.verificar;
            this.pbPaso3.Location = new System.Drawing.Point(12, 189);
            this.pbPaso3.Name = "pbPaso3";
            this.pbPaso3.Size = new System.Drawing.Size(24, 24);
            this.pbPaso3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbPaso3.TabIndex = 10;
            this.pbPaso3.TabStop = false;
            // 
            // lblPaso3
            // 
            this.lblPaso3.Location = new System.Drawing.Point(45, 194);
            this.lblPaso3.Name = "lblPaso3";
            this.lblPaso3.Size = new System.Drawing.Size(300, 20);
            this.lblPaso3.TabIndex = 11;
            this.lblPaso3.Text = "Verificar la estructura";
            // 
            // pbEstado3
            // 
            this.pbEstado3.Location = new System.Drawing.Point(410, 189);
            this.pbEstado3.Name = "pbEstado3";
            this.pbEstado3.Size = new System.Drawing.Size(24, 24);
            this.pbEstado3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbEstado3.TabIndex = 12;
            this.pbEstado3.TabStop = false;
            // 
            // pbPaso4
            // 
            this.pbPaso4.Image = global::UpdateDBTP.Properties.Resources.registros;
            this.pbPaso4.Location = new System.Drawing.Point(12, 221);
            this.pbPaso4.Name = "pbPaso4";
            this.pbPaso4.Size = new System.Drawing.Size(24, 24);
            this.pbPaso4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbPaso4.TabIndex = 13;
            this.pbPaso4.TabStop = false;
            // 
            // lblPaso4
            // 
            this.lblPaso4.Location = new System.Drawing.Point(45, 226);
            this.lblPaso4.Name = "lblPaso4";
            this.lblPaso4.Size = new System.Drawing.Size(300, 20);
            this.lblPaso4.TabIndex = 14;
            this.lblPaso4.Text = "Actualizar los registros";
            // 
            // pbEstado4
            // 
            this.pbEstado4.Location = new System.Drawing.Point(410, 221);
            this.pbEstado4.Name = "pbEstado4";
            this.pbEstado4.Size = new System.Drawing.Size(24, 24);
            this.pbEstado4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbEstado4.TabIndex = 15;
            this.pbEstado4.TabStop = false;
            // 
            // pbPaso5
            // 
            this.pbPaso5.Image = global::UpdateDBTP.Properties.Resources.version2;
            this.pbPaso5.Location = new System.Drawing.Point(12, 253);
            this.pbPaso5.Name = "pbPaso5";
            this.pbPaso5.Size = new System.Drawing.Size(24, 24);
            this.pbPaso5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbPaso5.TabIndex = 16;
            this.pbPaso5.TabStop = false;
            // 
            // lblPaso5
            // 
            this.lblPaso5.Location = new System.Drawing.Point(45, 258);
            this.lblPaso5.Name = "lblPaso5";
            this.lblPaso5.Size = new System.Drawing.Size(300, 20);
            this.lblPaso5.TabIndex = 17;
            this.lblPaso5.Text = "Registrar la versión";
            // 
            // pbEstado5
            // 
            this.pbEstado5.Location = new System.Drawing.Point(410, 253);
            this.pbEstado5.Name = "pbEstado5";
            this.pbEstado5.Size = new System.Drawing.Size(24, 24);
            this.pbEstado5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbEstado5.TabIndex = 18;
            this.pbEstado5.TabStop = false;
            // 
            // btnActualizar
            // 
            this.btnActualizar.Image = global::UpdateDBTP.Properties.Resources.actualizar21;
            this.btnActualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnActualizar.Location = new System.Drawing.Point(230, 295);
            this.btnActualizar.Name = "btnActualizar";
            this.btnActualizar.Size = new System.Drawing.Size(100, 30);
            this.btnActualizar.TabIndex = 19;
            this.btnActualizar.Text = "Actualizar";
            this.btnActualizar.UseVisualStyleBackColor = true;
            this.btnActualizar.Click += new System.EventHandler(this.btnActualizar_Click);
            // 
            // btnSalir
            // 
            this.btnSalir.Location = new System.Drawing.Point(340, 295);
            this.btnSalir.Name = "btnSalir";
            this.btnSalir.Size = new System.Drawing.Size(100, 30);
            this.btnSalir.TabIndex = 20;
            this.btnSalir.Text = "Salir";
            this.btnSalir.UseVisualStyleBackColor = true;
            this.btnSalir.Click += new System.EventHandler(this.btnSalir_Click);
            // 
            // FrmCng03
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(454, 337);
            this.Controls.Add(this.btnSalir);
            this.Controls.Add(this.btnActualizar);
            this.Controls.Add(this.pbEstado5);
            this.Controls.Add(this.lblPaso5);
            this.Controls.Add(this.pbPaso5);
            this.Controls.Add(this.pbEstado4);
            this.Controls.Add(this.lblPaso4);
            this.Controls.Add(this.pbPaso4);
            this.Controls.Add(this.pbEstado3);
            this.Controls.Add(this.lblPaso3);
            this.Controls.Add(this.pbPaso3);
            this.Controls.Add(this.pbEstado2);
            this.Controls.Add(this.lblPaso2);
            this.Controls.Add(this.pbPaso2);
            this.Controls.Add(this.pbEstado1);
            this.Controls.Add(this.lblPaso1);
            this.Controls.Add(this.pbPaso1);
            this.Controls.Add(this.txtRuta);
            this.Controls.Add(this.lblRuta);
            this.Controls.Add(this.lblTitulo);
            this.Controls.Add(this.pbEmblema);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.Name = "FrmCng03";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "UpdateDBTP";
            this.Load += new System.EventHandler(this.FrmCng03_Load);
            ((System.ComponentModel.ISupportInitialize)(this.pbEmblema)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbPaso1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbEstado1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbPaso2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbEstado2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbPaso3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbEstado3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbPaso4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbEstado4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbPaso5)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbEstado5)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.PictureBox pbEmblema;
        private System.Windows.Forms.Label lblTitulo;
        private System.Windows.Forms.Label lblRuta;
        private System.Windows.Forms.TextBox txtRuta;
        private System.Windows.Forms.PictureBox pbPaso1;
        private System.Windows.Forms.Label lblPaso1;
        private System.Windows.Forms.PictureBox pbEstado1;
        private System.Windows.Forms.PictureBox pbPaso2;
        private System.Windows.Forms.Label lblPaso2;
        private System.Windows.Forms.PictureBox pbEstado2;
        private System.Windows.Forms.PictureBox pbPaso3;
        private System.Windows.Forms.Label lblPaso3;
        private System.Windows.Forms.PictureBox pbEstado3;
        private System.Windows.Forms.PictureBox pbPaso4;
        private System.Windows.Forms.Label lblPaso4;
        private System.Windows.Forms.PictureBox pbEstado4;
        private System.Windows.Forms.PictureBox pbPaso5;
        private System.Windows.Forms.Label lblPaso5;
        private System.Windows.Forms.PictureBox pbEstado5;
        private System.Windows.Forms.Button btnActualizar;
        private System.Windows.Forms.Button btnSalir;
    }
}
