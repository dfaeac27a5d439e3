Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGen23
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGen23))
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.LblInfo = New System.Windows.Forms.Label
        Me.btnConcepto = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkIng = New System.Windows.Forms.CheckBox
        Me.mskAcceso = New System.Windows.Forms.MaskedTextBox
        Me.l12 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(903, 800)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(480, 71)
        Me.pnlMsg.TabIndex = 7
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picMensajes.Image = My.Resources.Resources.loading
        Me.picMensajes.Location = New System.Drawing.Point(2, 17)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(45, 32)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMensajes.TabIndex = 1
        Me.picMensajes.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(54, 25)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(1, 17)
        Me.LblInfo.TabIndex = 15
        Me.LblInfo.Text = " "
        '
        'btnConcepto
        '
        Me.btnConcepto.ForeColor = System.Drawing.Color.Brown
        Me.btnConcepto.Image = My.Resources.Resources.deleteitsmall
        Me.btnConcepto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConcepto.Location = New System.Drawing.Point(903, 1071)
        Me.btnConcepto.Name = "btnConcepto"
        Me.btnConcepto.Size = New System.Drawing.Size(75, 20)
        Me.btnConcepto.TabIndex = 46
        Me.btnConcepto.Text = "Saldo cero"
        Me.btnConcepto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnConcepto.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(1007, 990)
        Me.ProgressBar1.Maximum = 18
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(376, 20)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 49
        Me.ProgressBar1.Value = 1
        Me.ProgressBar1.Visible = False
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label1.ForeColor = System.Drawing.Color.Brown
        Me.Label1.Location = New System.Drawing.Point(903, 880)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(373, 101)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'chkIng
        '
        Me.chkIng.AutoSize = True
        Me.chkIng.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIng.Location = New System.Drawing.Point(1160, 1015)
        Me.chkIng.Name = "chkIng"
        Me.chkIng.Size = New System.Drawing.Size(112, 17)
        Me.chkIng.TabIndex = 52
        Me.chkIng.Text = "Incluir Ingeniería"
        Me.chkIng.UseVisualStyleBackColor = False
        '
        'mskAcceso
        '
        Me.mskAcceso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mskAcceso.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mskAcceso.Location = New System.Drawing.Point(990, 1016)
        Me.mskAcceso.Name = "mskAcceso"
        Me.mskAcceso.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.mskAcceso.Size = New System.Drawing.Size(152, 15)
        Me.mskAcceso.TabIndex = 3
        Me.mskAcceso.UseSystemPasswordChar = True
        '
        'l12
        '
        Me.l12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l12.Location = New System.Drawing.Point(2210, 1096)
        Me.l12.Name = "l12"
        Me.l12.Size = New System.Drawing.Size(252, 51)
        Me.l12.TabIndex = 50
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(903, 1018)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Contraseña:"
        '
        'FrmGen23
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 13)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2160, 1099)
        Me.Controls.Add(Me.mskAcceso)
        Me.Controls.Add(Me.l12)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkIng)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnConcepto)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmGen23"
        Me.Text = "FrmGen23"
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents btnConcepto As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkIng As System.Windows.Forms.CheckBox
    Friend WithEvents mskAcceso As System.Windows.Forms.MaskedTextBox
    Friend WithEvents l12 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
End Namespace
