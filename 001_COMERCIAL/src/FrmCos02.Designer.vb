Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCos02
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tstNuevo = New System.Windows.Forms.ToolStripButton
        Me.tstAnalizar = New System.Windows.Forms.ToolStripButton
        Me.tstGrafico = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.lblinfo = New System.Windows.Forms.Label
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.pnlBuscaProd = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.txtUnidMed = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbmonedas = New System.Windows.Forms.ComboBox
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtNombreP = New System.Windows.Forms.TextBox
        Me.txtCantidad = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdF3P = New System.Windows.Forms.Button
        Me.txtCodigoP = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.pnlMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBuscaProd.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pnlMenu.Controls.Add(Me.ToolStrip1)
        Me.pnlMenu.Location = New System.Drawing.Point(1, 2)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(884, 40)
        Me.pnlMenu.TabIndex = 2
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstNuevo, Me.tstAnalizar, Me.tstGrafico, Me.ToolStripSeparator1, Me.ToolStripButton1, Me.tstSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(901, 816)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(563, 39)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tstNuevo
        '
        Me.tstNuevo.BackColor = System.Drawing.Color.Transparent
        Me.tstNuevo.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstNuevo.Image = My.Resources.Resources.nuevo1
        Me.tstNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstNuevo.Name = "tstNuevo"
        Me.tstNuevo.Size = New System.Drawing.Size(61, 36)
        Me.tstNuevo.Text = "Nuevo"
        Me.tstNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstAnalizar
        '
        Me.tstAnalizar.Image = My.Resources.Resources.guardar1
        Me.tstAnalizar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstAnalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAnalizar.Name = "tstAnalizar"
        Me.tstAnalizar.Size = New System.Drawing.Size(59, 36)
        Me.tstAnalizar.Text = "Guardar"
        Me.tstAnalizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstAnalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstGrafico
        '
        Me.tstGrafico.Image = My.Resources.Resources.eliminar2
        Me.tstGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGrafico.Name = "tstGrafico"
        Me.tstGrafico.Size = New System.Drawing.Size(61, 36)
        Me.tstGrafico.Text = "Eliminar"
        Me.tstGrafico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.Ver
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(61, 36)
        Me.ToolStripButton1.Text = "Ver Historico"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.Color.Transparent
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(52, 36)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pnlMsg.Controls.Add(Me.lblinfo)
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(0, 23)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(645, 34)
        Me.pnlMsg.TabIndex = 18
        '
        'lblinfo
        '
        Me.lblinfo.AutoSize = True
        Me.lblinfo.BackColor = System.Drawing.Color.Transparent
        Me.lblinfo.Location = New System.Drawing.Point(477, 122)
        Me.lblinfo.Name = "lblinfo"
        Me.lblinfo.Size = New System.Drawing.Size(660, 13)
        Me.lblinfo.TabIndex = 15
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.information_white
        Me.picMensajes.Location = New System.Drawing.Point(1399, 110)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(43, 48)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMensajes.TabIndex = 14
        Me.picMensajes.TabStop = False
        Me.picMensajes.Visible = False
        '
        'pnlBuscaProd
        '
        Me.pnlBuscaProd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlBuscaProd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBuscaProd.Controls.Add(Me.Panel6)
        Me.pnlBuscaProd.Controls.Add(Me.txtUnidMed)
        Me.pnlBuscaProd.Controls.Add(Me.Label1)
        Me.pnlBuscaProd.Controls.Add(Me.Label5)
        Me.pnlBuscaProd.Controls.Add(Me.cmbmonedas)
        Me.pnlBuscaProd.Controls.Add(Me.dtpFecha)
        Me.pnlBuscaProd.Controls.Add(Me.Label2)
        Me.pnlBuscaProd.Controls.Add(Me.Label4)
        Me.pnlBuscaProd.Controls.Add(Me.Panel4)
        Me.pnlBuscaProd.Controls.Add(Me.txtNombreP)
        Me.pnlBuscaProd.Controls.Add(Me.txtCantidad)
        Me.pnlBuscaProd.Controls.Add(Me.Panel5)
        Me.pnlBuscaProd.Controls.Add(Me.Label3)
        Me.pnlBuscaProd.Controls.Add(Me.cmdF3P)
        Me.pnlBuscaProd.Controls.Add(Me.txtCodigoP)
        Me.pnlBuscaProd.Controls.Add(Me.Label21)
        Me.pnlBuscaProd.Location = New System.Drawing.Point(25, 45)
        Me.pnlBuscaProd.Name = "pnlBuscaProd"
        Me.pnlBuscaProd.Size = New System.Drawing.Size(832, 625)
        Me.pnlBuscaProd.TabIndex = 57
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(434, 401)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(330, 1)
        Me.Panel6.TabIndex = 85
        '
        'txtUnidMed
        '
        Me.txtUnidMed.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtUnidMed.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUnidMed.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidMed.Enabled = False
        Me.txtUnidMed.Location = New System.Drawing.Point(438, 413)
        Me.txtUnidMed.Name = "txtUnidMed"
        Me.txtUnidMed.Size = New System.Drawing.Size(324, 20)
        Me.txtUnidMed.TabIndex = 84
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(437, 389)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Unidad de Medida"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(28, 480)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "Moneda"
        '
        'cmbmonedas
        '
        Me.cmbmonedas.BackColor = System.Drawing.SystemColors.Control
        Me.cmbmonedas.DisplayMember = "Cnombrem01"
        Me.cmbmonedas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmonedas.FormattingEnabled = True
        Me.cmbmonedas.ItemHeight = 13
        Me.cmbmonedas.Location = New System.Drawing.Point(29, 497)
        Me.cmbmonedas.Name = "cmbmonedas"
        Me.cmbmonedas.Size = New System.Drawing.Size(249, 21)
        Me.cmbmonedas.TabIndex = 15
        Me.cmbmonedas.ValueMember = "Cidmoneda"
        '
        'dtpFecha
        '
        Me.dtpFecha.Enabled = False
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFecha.Location = New System.Drawing.Point(622, 347)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(142, 20)
        Me.dtpFecha.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(347, 331)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 13)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "Fecha Actualización"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(30, 409)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Costo Estandar"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(27, 394)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(320, 0)
        Me.Panel4.TabIndex = 32
        '
        'txtNombreP
        '
        Me.txtNombreP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNombreP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNombreP.Enabled = False
        Me.txtNombreP.Location = New System.Drawing.Point(109, 200)
        Me.txtNombreP.Name = "txtNombreP"
        Me.txtNombreP.Size = New System.Drawing.Size(655, 24)
        Me.txtNombreP.TabIndex = 2
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(58, 601)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(92, 20)
        Me.txtCantidad.TabIndex = 1
        Me.txtCantidad.Text = "0"
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(60, 579)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(90, 1)
        Me.Panel5.TabIndex = 36
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(728, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Descripción M.P."
        '
        'cmdF3P
        '
        Me.cmdF3P.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdF3P.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdF3P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdF3P.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3P.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3P.Location = New System.Drawing.Point(433, 100)
        Me.cmdF3P.Name = "cmdF3P"
        Me.cmdF3P.Size = New System.Drawing.Size(55, 27)
        Me.cmdF3P.TabIndex = 1
        Me.cmdF3P.Text = "F3"
        Me.cmdF3P.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3P.UseVisualStyleBackColor = False
        '
        'txtCodigoP
        '
        Me.txtCodigoP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCodigoP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCodigoP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoP.Location = New System.Drawing.Point(25, 105)
        Me.txtCodigoP.Name = "txtCodigoP"
        Me.txtCodigoP.Size = New System.Drawing.Size(405, 13)
        Me.txtCodigoP.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(27, 90)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 13)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "Código M.P."
        '
        'FrmCos02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 675)
        Me.Controls.Add(Me.pnlBuscaProd)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmCos02"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmCos02"
        Me.pnlMenu.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBuscaProd.ResumeLayout(False)
        Me.pnlBuscaProd.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstAnalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstGrafico As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents lblinfo As System.Windows.Forms.Label
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBuscaProd As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtNombreP As System.Windows.Forms.TextBox
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdF3P As System.Windows.Forms.Button
    Friend WithEvents txtCodigoP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbmonedas As System.Windows.Forms.ComboBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtUnidMed As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
