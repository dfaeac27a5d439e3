Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGen12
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGen12))
        Me.Version = New System.Windows.Forms.Label()
        Me.Derechos = New System.Windows.Forms.Label()
        Me.Proteccion = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Aceptar = New System.Windows.Forms.Button()
        Me.Accesos = New System.Windows.Forms.Label()
        Me.Serie = New System.Windows.Forms.Label()
        Me.Clave = New System.Windows.Forms.Label()
        Me.lblGuid = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Version
        '
        Me.Version.AutoSize = True
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.ForeColor = System.Drawing.Color.Black
        Me.Version.Location = New System.Drawing.Point(68, 22)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(54, 13)
        Me.Version.TabIndex = 13
        Me.Version.Text = "Versión"
        '
        'Derechos
        '
        Me.Derechos.AutoSize = True
        Me.Derechos.ForeColor = System.Drawing.Color.Black
        Me.Derechos.Location = New System.Drawing.Point(227, 560)
        Me.Derechos.Name = "Derechos"
        Me.Derechos.Size = New System.Drawing.Size(226, 13)
        Me.Derechos.TabIndex = 12
        Me.Derechos.Text = "Copyright© (2015) LORLEREL i® COMERCIAL"
        '
        'Proteccion
        '
        Me.Proteccion.BackColor = System.Drawing.Color.Transparent
        Me.Proteccion.ForeColor = System.Drawing.Color.Black
        Me.Proteccion.Location = New System.Drawing.Point(830, 530)
        Me.Proteccion.Name = "Proteccion"
        Me.Proteccion.Size = New System.Drawing.Size(320, 106)
        Me.Proteccion.TabIndex = 11
        Me.Proteccion.Text = resources.GetString("Proteccion.Text")
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(51, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(349, 71)
        Me.Panel1.TabIndex = 6
        '
        'Aceptar
        '
        Me.Aceptar.Location = New System.Drawing.Point(12, 803)
        Me.Aceptar.Name = "Aceptar"
        Me.Aceptar.Size = New System.Drawing.Size(718, 37)
        Me.Aceptar.TabIndex = 4
        Me.Aceptar.Text = "Aceptar"
        Me.Aceptar.UseVisualStyleBackColor = False
        '
        'Accesos
        '
        Me.Accesos.AutoSize = True
        Me.Accesos.BackColor = System.Drawing.Color.Transparent
        Me.Accesos.ForeColor = System.Drawing.Color.Black
        Me.Accesos.Location = New System.Drawing.Point(53, 493)
        Me.Accesos.Name = "Accesos"
        Me.Accesos.Size = New System.Drawing.Size(321, 13)
        Me.Accesos.TabIndex = 4
        Me.Accesos.Text = "Usuarios - Estaciones"
        '
        'Serie
        '
        Me.Serie.AutoSize = True
        Me.Serie.BackColor = System.Drawing.Color.Transparent
        Me.Serie.ForeColor = System.Drawing.Color.Black
        Me.Serie.Location = New System.Drawing.Point(55, 118)
        Me.Serie.Name = "Serie"
        Me.Serie.Size = New System.Drawing.Size(203, 15)
        Me.Serie.TabIndex = 3
        Me.Serie.Text = "Número de Serie:"
        '
        'Clave
        '
        Me.Clave.AutoSize = True
        Me.Clave.BackColor = System.Drawing.Color.Transparent
        Me.Clave.ForeColor = System.Drawing.Color.Black
        Me.Clave.Location = New System.Drawing.Point(68, 325)
        Me.Clave.Name = "Clave"
        Me.Clave.Size = New System.Drawing.Size(166, 15)
        Me.Clave.TabIndex = 2
        Me.Clave.Text = "Clave de Activación"
        '
        'lblGuid
        '
        Me.lblGuid.AutoSize = True
        Me.lblGuid.BackColor = System.Drawing.Color.Transparent
        Me.lblGuid.ForeColor = System.Drawing.Color.Black
        Me.lblGuid.Location = New System.Drawing.Point(649, 804)
        Me.lblGuid.Name = "lblGuid"
        Me.lblGuid.Size = New System.Drawing.Size(45, 13)
        Me.lblGuid.TabIndex = 17
        Me.lblGuid.Text = "GuidL"
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Black
        Me.lblVersion.Location = New System.Drawing.Point(786, 39)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(150, 13)
        Me.lblVersion.TabIndex = 19
        Me.lblVersion.Text = "Ver"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(49, 218)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(296, 11)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "V Programador 08 Febrero 2015 Rev 4.1.04"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.bannerIng
        Me.PictureBox2.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(780, 123)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'FrmGen12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.tapizProd
        Me.ClientSize = New System.Drawing.Size(741, 857)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblGuid)
        Me.Controls.Add(Me.Clave)
        Me.Controls.Add(Me.Serie)
        Me.Controls.Add(Me.Accesos)
        Me.Controls.Add(Me.Aceptar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Proteccion)
        Me.Controls.Add(Me.Derechos)
        Me.Controls.Add(Me.Version)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGen12"
        Me.Text = "FrmGen12"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents Derechos As System.Windows.Forms.Label
    Friend WithEvents Proteccion As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Aceptar As System.Windows.Forms.Button
    Friend WithEvents Accesos As System.Windows.Forms.Label
    Friend WithEvents Serie As System.Windows.Forms.Label
    Friend WithEvents Clave As System.Windows.Forms.Label
    Friend WithEvents lblGuid As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
End Namespace
