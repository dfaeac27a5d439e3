Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"


#End Region

#Region "Designer"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGen08))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label83.Location = New System.Drawing.Point(29, 264)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(123, 16)
        Me.Label83.TabIndex = 1
        Me.Label83.Text = "Salidas"
        Me.Label83.UseWaitCursor = True
        '
        'Panel61
        '
        Me.Panel61.BackColor = System.Drawing.Color.White
        Me.Panel61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel61.Controls.Add(Me.Label86)
        Me.Panel61.Controls.Add(Me.Panel70)
        Me.Panel61.Controls.Add(Me.txtDesAlmEnt)
        Me.Panel61.Controls.Add(Me.Panel71)
        Me.Panel61.Controls.Add(Me.Button8)
        Me.Panel61.Controls.Add(Me.txtCodAlmEnt)
        Me.Panel61.Controls.Add(Me.Label87)
        Me.Panel61.Controls.Add(Me.Label79)
        Me.Panel61.Controls.Add(Me.Panel62)
        Me.Panel61.Controls.Add(Me.txtDesConcepEnt)
        Me.Panel61.Controls.Add(Me.Panel63)
        Me.Panel61.Controls.Add(Me.Button5)
        Me.Panel61.Controls.Add(Me.txtCodConcepEnt)
        Me.Panel61.Controls.Add(Me.Label80)
        Me.Panel61.Location = New System.Drawing.Point(172, 31)
        Me.Panel61.Name = "Panel61"
        Me.Panel61.Size = New System.Drawing.Size(1137, 82)
        Me.Panel61.TabIndex = 5
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label86.Location = New System.Drawing.Point(528, 37)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(79, 13)
        Me.Label86.TabIndex = 200
        Me.Label86.Text = "Descripción"
        '
        'Panel70
        '
        Me.Panel70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel70.Location = New System.Drawing.Point(530, 25)
        Me.Panel70.Name = "Panel70"
        Me.Panel70.Size = New System.Drawing.Size(599, 31)
        Me.Panel70.TabIndex = 199
        '
        'txtDesAlmEnt
        '
        Me.txtDesAlmEnt.BackColor = System.Drawing.Color.White
        Me.txtDesAlmEnt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesAlmEnt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesAlmEnt.Location = New System.Drawing.Point(532, 28)
        Me.txtDesAlmEnt.Name = "txtDesAlmEnt"
        Me.txtDesAlmEnt.Size = New System.Drawing.Size(594, 22)
        Me.txtDesAlmEnt.TabIndex = 198
        '
        'Panel71
        '
        Me.Panel71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel71.Location = New System.Drawing.Point(198, 26)
        Me.Panel71.Name = "Panel71"
        Me.Panel71.Size = New System.Drawing.Size(305, 31)
        Me.Panel71.TabIndex = 197
        '
        'Button8
        '
        Me.Button8.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(90, 28)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 26)
        Me.Button8.TabIndex = 196
        Me.Button8.Text = "F3"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button8.UseVisualStyleBackColor = True
        '
        'txtCodAlmEnt
        '
        Me.txtCodAlmEnt.BackColor = System.Drawing.Color.White
        Me.txtCodAlmEnt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodAlmEnt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodAlmEnt.Location = New System.Drawing.Point(200, 33)
        Me.txtCodAlmEnt.Name = "txtCodAlmEnt"
        Me.txtCodAlmEnt.Size = New System.Drawing.Size(300, 16)
        Me.txtCodAlmEnt.TabIndex = 194
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label87.Location = New System.Drawing.Point(2, 35)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(85, 13)
        Me.Label87.TabIndex = 195
        Me.Label87.Text = "Almacén"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label79.Location = New System.Drawing.Point(823, 2)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(79, 13)
        Me.Label79.TabIndex = 192
        Me.Label79.Text = "Descripción"
        '
        'Panel62
        '
        Me.Panel62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel62.Location = New System.Drawing.Point(825, -1)
        Me.Panel62.Name = "Panel62"
        Me.Panel62.Size = New System.Drawing.Size(305, 31)
        Me.Panel62.TabIndex = 191
        '
        'txtDesConcepEnt
        '
        Me.txtDesConcepEnt.BackColor = System.Drawing.Color.White
        Me.txtDesConcepEnt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesConcepEnt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesConcepEnt.Location = New System.Drawing.Point(823, 4)
        Me.txtDesConcepEnt.Name = "txtDesConcepEnt"
        Me.txtDesConcepEnt.Size = New System.Drawing.Size(299, 22)
        Me.txtDesConcepEnt.TabIndex = 190
        '
        'Panel63
        '
        Me.Panel63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel63.Location = New System.Drawing.Point(1130, -1)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(299, 31)
        Me.Panel63.TabIndex = 189
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(801, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(19, 25)
        Me.Button5.TabIndex = 188
        Me.Button5.Text = "F3"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = True
        '
        'txtCodConcepEnt
        '
        Me.txtCodConcepEnt.BackColor = System.Drawing.Color.White
        Me.txtCodConcepEnt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodConcepEnt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodConcepEnt.Location = New System.Drawing.Point(825, 11)
        Me.txtCodConcepEnt.Name = "txtCodConcepEnt"
        Me.txtCodConcepEnt.Size = New System.Drawing.Size(306, 16)
        Me.txtCodConcepEnt.TabIndex = 47
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label80.Location = New System.Drawing.Point(727, 13)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(78, 13)
        Me.Label80.TabIndex = 187
        Me.Label80.Text = "Concepto"
        '
        'Panel60
        '
        Me.Panel60.BackgroundImage = CType(resources.GetObject("Panel60.BackgroundImage"), System.Drawing.Image)
        Me.Panel60.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel60.Controls.Add(Me.Label78)
        Me.Panel60.Location = New System.Drawing.Point(727, 149)
        Me.Panel60.Name = "Panel60"
        Me.Panel60.Size = New System.Drawing.Size(673, 27)
        Me.Panel60.TabIndex = 6
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label78.Location = New System.Drawing.Point(15, 6)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(78, 16)
        Me.Label78.TabIndex = 1
        Me.Label78.Text = "Entradas"
        '
        'Panel59
        '
        Me.Panel59.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel59.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel59.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel59.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel59.Controls.Add(Me.Label77)
        Me.Panel59.Controls.Add(Me.ptbOpc12)
        Me.Panel59.Location = New System.Drawing.Point(1313, 437)
        Me.Panel59.Name = "Panel59"
        Me.Panel59.Size = New System.Drawing.Size(117, 19)
        Me.Panel59.TabIndex = 4
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label77.Location = New System.Drawing.Point(31, 2)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(176, 17)
        Me.Label77.TabIndex = 4
        Me.Label77.Text = "Movimientos en automático"
        '
        'ptbOpc12
        '
        Me.ptbOpc12.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc12.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc12.Location = New System.Drawing.Point(6, 163)
        Me.ptbOpc12.Name = "ptbOpc12"
        Me.ptbOpc12.Size = New System.Drawing.Size(117, 19)
        Me.ptbOpc12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ptbOpc12.TabIndex = 2
        Me.ptbOpc12.TabStop = False
        '
        'Panel44
        '
        Me.Panel44.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel44.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel44.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel44.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel44.Controls.Add(Me.Label62)
        Me.Panel44.Location = New System.Drawing.Point(14, 13)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(851, 19)
        Me.Panel44.TabIndex = 1
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label62.Location = New System.Drawing.Point(29, 3)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(52, 14)
        Me.Label62.TabIndex = 2
        Me.Label62.Text = "Usuarios"
        '
        'Panel43
        '
        Me.Panel43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel43.Controls.Add(Me.chkActPermisos)
        Me.Panel43.Controls.Add(Me.Label61)
        Me.Panel43.Controls.Add(Me.Panel41)
        Me.Panel43.Controls.Add(Me.txtDesUser)
        Me.Panel43.Controls.Add(Me.Panel42)
        Me.Panel43.Controls.Add(Me.btnUsuario)
        Me.Panel43.Controls.Add(Me.txtCodUser)
        Me.Panel43.Controls.Add(Me.Label60)
        Me.Panel43.Location = New System.Drawing.Point(541, 46)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(326, 82)
        Me.Panel43.TabIndex = 3
        '
        'chkActPermisos
        '
        Me.chkActPermisos.AutoSize = True
        Me.chkActPermisos.Location = New System.Drawing.Point(143, 38)
        Me.chkActPermisos.Name = "chkActPermisos"
        Me.chkActPermisos.Size = New System.Drawing.Size(102, 17)
        Me.chkActPermisos.TabIndex = 105
        Me.chkActPermisos.Text = "Activar permisos"
        Me.chkActPermisos.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label61.Location = New System.Drawing.Point(76, 15)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(79, 13)
        Me.Label61.TabIndex = 103
        Me.Label61.Text = "Descripción"
        '
        'Panel41
        '
        Me.Panel41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel41.Location = New System.Drawing.Point(78, 27)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(291, 31)
        Me.Panel41.TabIndex = 102
        '
        'txtDesUser
        '
        Me.txtDesUser.BackColor = System.Drawing.Color.White
        Me.txtDesUser.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesUser.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesUser.Location = New System.Drawing.Point(80, 29)
        Me.txtDesUser.Name = "txtDesUser"
        Me.txtDesUser.Size = New System.Drawing.Size(289, 22)
        Me.txtDesUser.TabIndex = 99
        '
        'Panel42
        '
        Me.Panel42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel42.Location = New System.Drawing.Point(-1, 26)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(79, 31)
        Me.Panel42.TabIndex = 100
        '
        'btnUsuario
        '
        Me.btnUsuario.Enabled = True
        Me.btnUsuario.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnUsuario.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUsuario.Location = New System.Drawing.Point(-35, 23)
        Me.btnUsuario.Name = "btnUsuario"
        Me.btnUsuario.Size = New System.Drawing.Size(75, 26)
        Me.btnUsuario.TabIndex = 74
        Me.btnUsuario.Text = "F3"
        Me.btnUsuario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUsuario.UseVisualStyleBackColor = True
        '
        'txtCodUser
        '
        Me.txtCodUser.BackColor = System.Drawing.Color.White
        Me.txtCodUser.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodUser.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodUser.Location = New System.Drawing.Point(-30, 31)
        Me.txtCodUser.Name = "txtCodUser"
        Me.txtCodUser.Size = New System.Drawing.Size(105, 16)
        Me.txtCodUser.TabIndex = 28
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label60.Location = New System.Drawing.Point(31, 17)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(42, 13)
        Me.Label60.TabIndex = 29
        Me.Label60.Text = "Código"
        '
        'tbpGenerales
        '
        Me.tbpGenerales.BackColor = System.Drawing.Color.Transparent
        Me.tbpGenerales.Controls.Add(Me.Panel11)
        Me.tbpGenerales.Controls.Add(Me.Panel7)
        Me.tbpGenerales.Controls.Add(Me.Panel19)
        Me.tbpGenerales.Controls.Add(Me.dgvCatGDNLaborales)
        Me.tbpGenerales.Controls.Add(Me.dgvCatGenerales)
        Me.tbpGenerales.Location = New System.Drawing.Point(4, 27)
        Me.tbpGenerales.Name = "tbpGenerales"
        Me.tbpGenerales.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpGenerales.Size = New System.Drawing.Size(1297, 660)
        Me.tbpGenerales.TabIndex = 10
        Me.tbpGenerales.Text = "Generales"
        Me.tbpGenerales.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel11.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel11.Controls.Add(Me.Label28)
        Me.Panel11.Location = New System.Drawing.Point(14, 509)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1268, 20)
        Me.Panel11.TabIndex = 2
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label28.Location = New System.Drawing.Point(32, 2)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(192, 17)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Catálogo de días no laborales"
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel7.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.Label8)
        Me.Panel7.Location = New System.Drawing.Point(14, -10)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1268, 20)
        Me.Panel7.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label8.Location = New System.Drawing.Point(1, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(211, 17)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Catálogo de estados de pedidos"
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.Label7)
        Me.Panel19.Controls.Add(Me.Label1)
        Me.Panel19.Controls.Add(Me.Panel9)
        Me.Panel19.Controls.Add(Me.Label10)
        Me.Panel19.Controls.Add(Me.txtIdEmpresa)
        Me.Panel19.Location = New System.Drawing.Point(372, 455)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(564, 46)
        Me.Panel19.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(179, 13)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = """Z"" Lotes de producción proyectadas. "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(316, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 13)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = """X"" Lotes de producción agrupadores."
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(316, 1)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(243, 31)
        Me.Panel9.TabIndex = 50
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(30, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(153, 13)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Identificador de Empresa"
        '
        'txtIdEmpresa
        '
        Me.txtIdEmpresa.BackColor = System.Drawing.SystemColors.Control
        Me.txtIdEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIdEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdEmpresa.Location = New System.Drawing.Point(318, 9)
        Me.txtIdEmpresa.Name = "txtIdEmpresa"
        Me.txtIdEmpresa.Size = New System.Drawing.Size(243, 16)
        Me.txtIdEmpresa.TabIndex = 49
        Me.txtIdEmpresa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgvCatGDNLaborales
        '
        Me.dgvCatGDNLaborales.AllowUserToDeleteRows = False
        Me.dgvCatGDNLaborales.AllowUserToResizeColumns = False
        Me.dgvCatGDNLaborales.AllowUserToResizeRows = False
        Me.dgvCatGDNLaborales.BackgroundColor = System.Drawing.Color.White
        Me.dgvCatGDNLaborales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCatGDNLaborales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvCatGDNLaborales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCatGDNLaborales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DNclave, Me.DNdescrip, Me.DNident})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCatGDNLaborales.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgvCatGDNLaborales.Location = New System.Drawing.Point(14, 62)
        Me.dgvCatGDNLaborales.Margin = New System.Windows.Forms.Padding(11)
        Me.dgvCatGDNLaborales.MultiSelect = False
        Me.dgvCatGDNLaborales.Name = "dgvCatGDNLaborales"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCatGDNLaborales.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvCatGDNLaborales.RowHeadersVisible = True
        Me.dgvCatGDNLaborales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvCatGDNLaborales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCatGDNLaborales.Size = New System.Drawing.Size(1268, 429)
        Me.dgvCatGDNLaborales.StandardTab = True
        Me.dgvCatGDNLaborales.TabIndex = 2
        '
        'DNclave
        '
        Me.DNclave.DataPropertyName = "clave"
        Me.DNclave.HeaderText = "Clave"
        Me.DNclave.Name = "DNclave"
        Me.DNclave.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DNclave.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DNclave.Width = 70
        '
        'DNdescrip
        '
        Me.DNdescrip.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DNdescrip.DataPropertyName = "descrip"
        Me.DNdescrip.HeaderText = "Descripción"
        Me.DNdescrip.Name = "DNdescrip"
        Me.DNdescrip.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DNdescrip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DNident
        '
        Me.DNident.DataPropertyName = "ident"
        Me.DNident.HeaderText = "ident"
        Me.DNident.Name = "DNident"
        Me.DNident.ReadOnly = True
        Me.DNident.Visible = False
        '
        'dgvCatGenerales
        '
        Me.dgvCatGenerales.AllowUserToAddRows = False
        Me.dgvCatGenerales.AllowUserToDeleteRows = False
        Me.dgvCatGenerales.AllowUserToResizeColumns = False
        Me.dgvCatGenerales.AllowUserToResizeRows = False
        Me.dgvCatGenerales.BackgroundColor = System.Drawing.Color.White
        Me.dgvCatGenerales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCatGenerales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvCatGenerales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCatGenerales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Gclave, Me.Gdescrip, Me.Gident})
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCatGenerales.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgvCatGenerales.Location = New System.Drawing.Point(17, 536)
        Me.dgvCatGenerales.Margin = New System.Windows.Forms.Padding(11)
        Me.dgvCatGenerales.MultiSelect = False
        Me.dgvCatGenerales.Name = "dgvCatGenerales"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCatGenerales.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvCatGenerales.RowHeadersVisible = True
        Me.dgvCatGenerales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvCatGenerales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCatGenerales.Size = New System.Drawing.Size(1265, 119)
        Me.dgvCatGenerales.StandardTab = True
        Me.dgvCatGenerales.TabIndex = 0
        '
        'Gclave
        '
        Me.Gclave.DataPropertyName = "clave"
        Me.Gclave.HeaderText = "Clave"
        Me.Gclave.Name = "Gclave"
        Me.Gclave.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gclave.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Gclave.Width = 70
        '
        'Gdescrip
        '
        Me.Gdescrip.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Gdescrip.DataPropertyName = "descrip"
        Me.Gdescrip.HeaderText = "Descripción"
        Me.Gdescrip.Name = "Gdescrip"
        Me.Gdescrip.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Gdescrip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Gident
        '
        Me.Gident.DataPropertyName = "ident"
        Me.Gident.HeaderText = "ident"
        Me.Gident.Name = "Gident"
        Me.Gident.ReadOnly = True
        Me.Gident.Visible = False
        '
        'tbpTesoreria
        '
        Me.tbpTesoreria.BackColor = System.Drawing.Color.Transparent
        Me.tbpTesoreria.Controls.Add(Me.Panel2)
        Me.tbpTesoreria.Controls.Add(Me.dgvCatTesoreria)
        Me.tbpTesoreria.Location = New System.Drawing.Point(4, 27)
        Me.tbpTesoreria.Name = "tbpTesoreria"
        Me.tbpTesoreria.Padding = New System.Windows.Forms.Padding(5)
        Me.tbpTesoreria.Size = New System.Drawing.Size(1272, 680)
        Me.tbpTesoreria.TabIndex = 9
        Me.tbpTesoreria.Text = "Tesorería"
        Me.tbpTesoreria.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(15, 20)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1190, 21)
        Me.Panel2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(3, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(274, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Catálogo de motivos de crédito rechazado"
        '
        'dgvCatTesoreria
        '
        Me.dgvCatTesoreria.AllowUserToDeleteRows = False
        Me.dgvCatTesoreria.AllowUserToResizeColumns = False
        Me.dgvCatTesoreria.AllowUserToResizeRows = False
        Me.dgvCatTesoreria.BackgroundColor = System.Drawing.Color.White
        Me.dgvCatTesoreria.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCatTesoreria.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvCatTesoreria.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCatTesoreria.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Tdescrip, Me.Tident, Me.Tdepto})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCatTesoreria.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgvCatTesoreria.Location = New System.Drawing.Point(172, 46)
        Me.dgvCatTesoreria.Margin = New System.Windows.Forms.Padding(8)
        Me.dgvCatTesoreria.MultiSelect = False
        Me.dgvCatTesoreria.Name = "dgvCatTesoreria"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCatTesoreria.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvCatTesoreria.RowHeadersVisible = True
        Me.dgvCatTesoreria.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvCatTesoreria.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCatTesoreria.Size = New System.Drawing.Size(1088, 607)
        Me.dgvCatTesoreria.StandardTab = True
        Me.dgvCatTesoreria.TabIndex = 2
        '
        'Tdescrip
        '
        Me.Tdescrip.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Tdescrip.DataPropertyName = "descrip"
        Me.Tdescrip.HeaderText = "Descripción"
        Me.Tdescrip.Name = "Tdescrip"
        Me.Tdescrip.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Tdescrip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Tident
        '
        Me.Tident.DataPropertyName = "ident"
        Me.Tident.HeaderText = "ident"
        Me.Tident.Name = "Tident"
        Me.Tident.ReadOnly = True
        Me.Tident.Visible = False
        '
        'Tdepto
        '
        Me.Tdepto.DataPropertyName = "depto"
        Me.Tdepto.HeaderText = "depto"
        Me.Tdepto.Name = "Tdepto"
        Me.Tdepto.Visible = False
        '
        'tbpAlmacenes
        '
        Me.tbpAlmacenes.BackColor = System.Drawing.Color.Transparent
        Me.tbpAlmacenes.Controls.Add(Me.btnConcepto)
        Me.tbpAlmacenes.Controls.Add(Me.Panel4)
        Me.tbpAlmacenes.Controls.Add(Me.txtAlm)
        Me.tbpAlmacenes.Controls.Add(Me.Label21)
        Me.tbpAlmacenes.Controls.Add(Me.Panel36)
        Me.tbpAlmacenes.Controls.Add(Me.Panel8)
        Me.tbpAlmacenes.Controls.Add(Me.Panel12)
        Me.tbpAlmacenes.Controls.Add(Me.dgvCatAlmacenes)
        Me.tbpAlmacenes.Controls.Add(Me.dgvCatAConcep)
        Me.tbpAlmacenes.Location = New System.Drawing.Point(4, 27)
        Me.tbpAlmacenes.Name = "tbpAlmacenes"
        Me.tbpAlmacenes.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpAlmacenes.Size = New System.Drawing.Size(1274, 677)
        Me.tbpAlmacenes.TabIndex = 11
        Me.tbpAlmacenes.Text = "Almacenes"
        Me.tbpAlmacenes.UseVisualStyleBackColor = True
        '
        'btnConcepto
        '
        Me.btnConcepto.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnConcepto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConcepto.Location = New System.Drawing.Point(413, 162)
        Me.btnConcepto.Name = "btnConcepto"
        Me.btnConcepto.Size = New System.Drawing.Size(75, 24)
        Me.btnConcepto.TabIndex = 1
        Me.btnConcepto.Text = "F3"
        Me.btnConcepto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConcepto.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(52, 163)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(359, 31)
        Me.Panel4.TabIndex = 2
        '
        'txtAlm
        '
        Me.txtAlm.BackColor = System.Drawing.Color.White
        Me.txtAlm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAlm.Location = New System.Drawing.Point(54, 171)
        Me.txtAlm.Name = "txtAlm"
        Me.txtAlm.Size = New System.Drawing.Size(357, 22)
        Me.txtAlm.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(16, 114)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(138, 38)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Costo promedio por almacén"
        '
        'Panel36
        '
        Me.Panel36.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel36.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel36.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel36.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel36.Controls.Add(Me.Label39)
        Me.Panel36.Location = New System.Drawing.Point(459, 502)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(810, 21)
        Me.Panel36.TabIndex = 10
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label39.Location = New System.Drawing.Point(643, 3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(499, 17)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "Catálogo de conceptos de movimientos de almacén"
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Location = New System.Drawing.Point(14, -51)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1255, 19)
        Me.Panel8.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label9.Location = New System.Drawing.Point(19, 1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(417, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Catálogo de estados de pedidos"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.txtIdAlmacen)
        Me.Panel12.Controls.Add(Me.Label14)
        Me.Panel12.Controls.Add(Me.Panel13)
        Me.Panel12.Location = New System.Drawing.Point(477, 85)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(187, 71)
        Me.Panel12.TabIndex = 11
        '
        'txtIdAlmacen
        '
        Me.txtIdAlmacen.BackColor = System.Drawing.Color.White
        Me.txtIdAlmacen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIdAlmacen.Location = New System.Drawing.Point(15, 115)
        Me.txtIdAlmacen.Name = "txtIdAlmacen"
        Me.txtIdAlmacen.Size = New System.Drawing.Size(168, 16)
        Me.txtIdAlmacen.TabIndex = 2
        Me.txtIdAlmacen.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label14.Location = New System.Drawing.Point(12, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(208, 17)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Datos del Costo Promedio"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Location = New System.Drawing.Point(13, 107)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(172, 31)
        Me.Panel13.TabIndex = 1
        '
        'dgvCatAlmacenes
        '
        Me.dgvCatAlmacenes.AllowUserToResizeColumns = False
        Me.dgvCatAlmacenes.AllowUserToResizeRows = False
        Me.dgvCatAlmacenes.BackgroundColor = System.Drawing.Color.White
        Me.dgvCatAlmacenes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.dgvCatAlmacenes.Location = New System.Drawing.Point(16, 20)
        Me.dgvCatAlmacenes.Margin = New System.Windows.Forms.Padding(11)
        Me.dgvCatAlmacenes.MultiSelect = False
        Me.dgvCatAlmacenes.Name = "dgvCatAlmacenes"
        Me.dgvCatAlmacenes.RowHeadersVisible = False
        Me.dgvCatAlmacenes.Size = New System.Drawing.Size(392, 133)
        Me.dgvCatAlmacenes.TabIndex = 6
        '
        'dgvCatAConcep
        '
        Me.dgvCatAConcep.AllowUserToResizeColumns = False
        Me.dgvCatAConcep.AllowUserToResizeRows = False
        Me.dgvCatAConcep.BackgroundColor = System.Drawing.Color.White
        Me.dgvCatAConcep.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.dgvCatAConcep.Location = New System.Drawing.Point(459, 20)
        Me.dgvCatAConcep.Margin = New System.Windows.Forms.Padding(11)
        Me.dgvCatAConcep.MultiSelect = False
        Me.dgvCatAConcep.Name = "dgvCatAConcep"
        Me.dgvCatAConcep.RowHeadersVisible = False
        Me.dgvCatAConcep.Size = New System.Drawing.Size(806, 479)
        Me.dgvCatAConcep.StandardTab = True
        Me.dgvCatAConcep.TabIndex = 5
    End Sub

#End Region

End Class
End Namespace
