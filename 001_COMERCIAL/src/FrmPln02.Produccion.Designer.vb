Namespace COMERCIAL
Partial Class FrmPln02
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'rbtBuscar
        '
        Me.rbtBuscar.Size = New System.Drawing.Size(165, 49)
        Me.rbtBuscar.TabIndex = 41
        Me.rbtBuscar.Text = "Buscar"
        Me.rbtBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rbtBuscar.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(995, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 13)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "RH"
        Me.Label19.Visible = False
        '
        'TxtRecursoHumano
        '
        Me.TxtRecursoHumano.Location = New System.Drawing.Point(1027, 1)
        Me.TxtRecursoHumano.Name = "TxtRecursoHumano"
        Me.TxtRecursoHumano.Size = New System.Drawing.Size(144, 20)
        Me.TxtRecursoHumano.TabIndex = 52
        Me.TxtRecursoHumano.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(266, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 14)
        Me.Label21.TabIndex = 639
        Me.Label21.Text = "Tiempo Extra"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(137, 366)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(157, 14)
        Me.Label10.TabIndex = 635
        Me.Label10.Text = "Motivo de Reprogramación"
        '
        'txtobservaciones
        '
        Me.txtobservaciones.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtobservaciones.Enabled = False
        Me.txtobservaciones.Location = New System.Drawing.Point(300, 361)
        Me.txtobservaciones.Multiline = True
        Me.txtobservaciones.Name = "txtobservaciones"
        Me.txtobservaciones.ReadOnly = True
        Me.txtobservaciones.Size = New System.Drawing.Size(600, 20)
        Me.txtobservaciones.TabIndex = 630
        '
        'txtCantidadp_Ant
        '
        Me.txtCantidadp_Ant.Location = New System.Drawing.Point(808, 209)
        Me.txtCantidadp_Ant.Name = "txtCantidadp_Ant"
        Me.txtCantidadp_Ant.Size = New System.Drawing.Size(88, 20)
        Me.txtCantidadp_Ant.TabIndex = 626
        Me.txtCantidadp_Ant.Visible = False
        '
        'txtRH
        '
        Me.txtRH.Location = New System.Drawing.Point(1027, 187)
        Me.txtRH.Name = "txtRH"
        Me.txtRH.Size = New System.Drawing.Size(149, 20)
        Me.txtRH.TabIndex = 624
        Me.txtRH.Visible = False
        '
        'txtDiaAdicional
        '
        Me.txtDiaAdicional.Location = New System.Drawing.Point(138, 178)
        Me.txtDiaAdicional.Name = "txtDiaAdicional"
        Me.txtDiaAdicional.Size = New System.Drawing.Size(112, 20)
        Me.txtDiaAdicional.TabIndex = 622
        Me.txtDiaAdicional.Visible = False
        '
        'txtIdGTurnos
        '
        Me.txtIdGTurnos.Location = New System.Drawing.Point(1116, 103)
        Me.txtIdGTurnos.Name = "txtIdGTurnos"
        Me.txtIdGTurnos.Size = New System.Drawing.Size(60, 20)
        Me.txtIdGTurnos.TabIndex = 620
        Me.txtIdGTurnos.Text = "0"
        Me.txtIdGTurnos.Visible = False
        '
        'txtMRP
        '
        Me.txtMRP.Enabled = False
        Me.txtMRP.Location = New System.Drawing.Point(736, 1)
        Me.txtMRP.Name = "txtMRP"
        Me.txtMRP.ReadOnly = True
        Me.txtMRP.Size = New System.Drawing.Size(112, 20)
        Me.txtMRP.TabIndex = 618
        '
        'cboMotivoHE
        '
        Me.cboMotivoHE.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboMotivoHE.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboMotivoHE.DisplayMember = "Descrip"
        Me.cboMotivoHE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMotivoHE.DropDownWidth = 149
        Me.cboMotivoHE.Location = New System.Drawing.Point(351, 176)
        Me.cboMotivoHE.MaxDropDownItems = 15
        Me.cboMotivoHE.Name = "cboMotivoHE"
        Me.cboMotivoHE.Size = New System.Drawing.Size(317, 21)
        Me.cboMotivoHE.TabIndex = 616
        Me.cboMotivoHE.ValueMember = "Ident"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(1200, 181)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 14)
        Me.Label17.TabIndex = 614
        Me.Label17.Text = "Tiempo Muerto"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(720, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 14)
        Me.Label9.TabIndex = 612
        Me.Label9.Text = "Tiempo Requerido"
        '
        'lblRequerimientos
        '
        Me.lblRequerimientos.AutoSize = True
        Me.lblRequerimientos.BackColor = System.Drawing.Color.Transparent
        Me.lblRequerimientos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRequerimientos.Location = New System.Drawing.Point(740, 7)
        Me.lblRequerimientos.Name = "lblRequerimientos"
        Me.lblRequerimientos.Size = New System.Drawing.Size(108, 14)
        Me.lblRequerimientos.TabIndex = 610
        Me.lblRequerimientos.Text = "Requerimientos"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(489, 407)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(146, 14)
        Me.Label8.TabIndex = 607
        Me.Label8.Text = "Asignación de Fechas"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(1050, 410)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(98, 13)
        Me.Label13.TabIndex = 605
        Me.Label13.Text = "Producirp_ant"
        Me.Label13.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(788, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 14)
        Me.Label7.TabIndex = 603
        Me.Label7.Text = "Producción"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(62, 181)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 597
        Me.Label16.Text = "DiaAdicional"
        Me.Label16.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(1066, 106)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 595
        Me.Label15.Text = "IdGTurnos"
        Me.Label15.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(951, 187)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 593
        Me.Label12.Text = "RH"
        Me.Label12.Visible = False
        '
        'rbtEmbarque
        '
        Me.rbtEmbarque.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtEmbarque.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.rbtEmbarque.Checked = True
        Me.rbtEmbarque.Image = My.Resources.Resources.Embarque
        Me.rbtEmbarque.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.rbtEmbarque.Location = New System.Drawing.Point(956, 43)
        Me.rbtEmbarque.Name = "rbtEmbarque"
        Me.rbtEmbarque.Size = New System.Drawing.Size(102, 50)
        Me.rbtEmbarque.TabIndex = 41
        Me.rbtEmbarque.TabStop = True
        Me.rbtEmbarque.Text = "Embarque"
        Me.rbtEmbarque.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.rbtEmbarque.UseVisualStyleBackColor = False
        Me.rbtEmbarque.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(71, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 14)
        Me.Label3.TabIndex = 191
        Me.Label3.Text = "Datos de la semana"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(67, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 14)
        Me.Label6.TabIndex = 188
        Me.Label6.Text = "Recursos"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(719, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 14)
        Me.Label14.TabIndex = 91
        Me.Label14.Text = "MRP"
        '
        'pnlSerie
        '
        Me.pnlSerie.BackColor = System.Drawing.Color.Transparent
        Me.pnlSerie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSerie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSerie.Controls.Add(Me.txtSerie)
        Me.pnlSerie.Controls.Add(Me.Panel27)
        Me.pnlSerie.Controls.Add(Me.txtSufijo)
        Me.pnlSerie.Controls.Add(Me.Label11)
        Me.pnlSerie.Controls.Add(Me.Label5)
        Me.pnlSerie.Location = New System.Drawing.Point(3, 259)
        Me.pnlSerie.Name = "pnlSerie"
        Me.pnlSerie.Size = New System.Drawing.Size(345, 25)
        Me.pnlSerie.TabIndex = 49
        '
        'txtSerie
        '
        Me.txtSerie.Enabled = False
        Me.txtSerie.Location = New System.Drawing.Point(87, -1)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(140, 13)
        Me.txtSerie.TabIndex = 18
        '
        'Panel27
        '
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel27.Location = New System.Drawing.Point(4, 4)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(75, 17)
        Me.Panel27.TabIndex = 187
        '
        'txtSufijo
        '
        Me.txtSufijo.BackColor = System.Drawing.Color.SkyBlue
        Me.txtSufijo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSufijo.Enabled = False
        Me.txtSufijo.Location = New System.Drawing.Point(308, 2)
        Me.txtSufijo.Name = "txtSufijo"
        Me.txtSufijo.ReadOnly = True
        Me.txtSufijo.Size = New System.Drawing.Size(33, 15)
        Me.txtSufijo.TabIndex = 267
        Me.txtSufijo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(233, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 14)
        Me.Label11.TabIndex = 178
        Me.Label11.Text = "Sufijo"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(-4, -1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 14)
        Me.Label5.TabIndex = 181
        Me.Label5.Text = "Parc. Planeadas"
        '
        'pnlFechaE
        '
        Me.pnlFechaE.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlFechaE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFechaE.Controls.Add(Me.Panel25)
        Me.pnlFechaE.Controls.Add(Me.lblFechaE)
        Me.pnlFechaE.Controls.Add(Me.txtFechaE)
        Me.pnlFechaE.Location = New System.Drawing.Point(858, 342)
        Me.pnlFechaE.Name = "pnlFechaE"
        Me.pnlFechaE.Size = New System.Drawing.Size(138, 22)
        Me.pnlFechaE.TabIndex = 41
        '
        'Panel25
        '
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Location = New System.Drawing.Point(41, 4)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(93, 17)
        Me.Panel25.TabIndex = 64
        '
        'lblFechaE
        '
        Me.lblFechaE.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblFechaE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaE.Location = New System.Drawing.Point(-1, 2)
        Me.lblFechaE.Name = "lblFechaE"
        Me.lblFechaE.Size = New System.Drawing.Size(69, 13)
        Me.lblFechaE.TabIndex = 91
        Me.lblFechaE.Text = "Fecha de Entrega"
        '
        'txtFechaE
        '
        Me.txtFechaE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFechaE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFechaE.Enabled = False
        Me.txtFechaE.Location = New System.Drawing.Point(9, 4)
        Me.txtFechaE.Name = "txtFechaE"
        Me.txtFechaE.ReadOnly = True
        Me.txtFechaE.Size = New System.Drawing.Size(127, 13)
        Me.txtFechaE.TabIndex = 21
        Me.txtFechaE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlpxhl
        '
        Me.pnlpxhl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlpxhl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlpxhl.Controls.Add(Me.Label1)
        Me.pnlpxhl.Location = New System.Drawing.Point(352, 311)
        Me.pnlpxhl.Name = "pnlpxhl"
        Me.pnlpxhl.Size = New System.Drawing.Size(123, 21)
        Me.pnlpxhl.TabIndex = 29
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 14)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Piezas X Hora"
        '
        'pnlproduccion
        '
        Me.pnlproduccion.AutoSize = True
        Me.pnlproduccion.BackColor = System.Drawing.Color.Transparent
        Me.pnlproduccion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlproduccion.Controls.Add(Me.cmdF3TE)
        Me.pnlproduccion.Controls.Add(Me.txtextra)
        Me.pnlproduccion.Controls.Add(Me.Label20)
        Me.pnlproduccion.Controls.Add(Me.Panel8)
        Me.pnlproduccion.Controls.Add(Me.cmdF3TM)
        Me.pnlproduccion.Controls.Add(Me.txtTMuerto)
        Me.pnlproduccion.Controls.Add(Me.lblHExtras)
        Me.pnlproduccion.Controls.Add(Me.txtHTotales)
        Me.pnlproduccion.Controls.Add(Me.Panel17)
        Me.pnlproduccion.Controls.Add(Me.txtTAdicional)
        Me.pnlproduccion.Controls.Add(Me.lblHTotales)
        Me.pnlproduccion.Controls.Add(Me.Panel16)
        Me.pnlproduccion.Controls.Add(Me.txtDTotales)
        Me.pnlproduccion.Controls.Add(Me.lblTDiarios)
        Me.pnlproduccion.Controls.Add(Me.lblDtotales)
        Me.pnlproduccion.Controls.Add(Me.Panel12)
        Me.pnlproduccion.Controls.Add(Me.Panel14)
        Me.pnlproduccion.Location = New System.Drawing.Point(71, 406)
        Me.pnlproduccion.Name = "pnlproduccion"
        Me.pnlproduccion.Size = New System.Drawing.Size(929, 101)
        Me.pnlproduccion.TabIndex = 609
        '
        'cmdF3TE
        '
        Me.cmdF3TE.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdF3TE.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdF3TE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdF3TE.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3TE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3TE.Location = New System.Drawing.Point(533, 80)
        Me.cmdF3TE.Name = "cmdF3TE"
        Me.cmdF3TE.Size = New System.Drawing.Size(84, 15)
        Me.cmdF3TE.TabIndex = 879
        Me.cmdF3TE.Text = "F3"
        Me.cmdF3TE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3TE.UseVisualStyleBackColor = False
        Me.cmdF3TE.Visible = False
        '
        'txtextra
        '
        Me.txtextra.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtextra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtextra.Enabled = False
        Me.txtextra.Location = New System.Drawing.Point(208, 32)
        Me.txtextra.Name = "txtextra"
        Me.txtextra.Size = New System.Drawing.Size(409, 17)
        Me.txtextra.TabIndex = 119
        Me.txtextra.Text = "0"
        Me.txtextra.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtextra.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(274, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(86, 13)
        Me.Label20.TabIndex = 166
        Me.Label20.Text = "Tiempo Extra"
        Me.Label20.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(533, 5)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(84, 17)
        Me.Panel8.TabIndex = 132
        '
        'cmdF3TM
        '
        Me.cmdF3TM.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdF3TM.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdF3TM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdF3TM.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3TM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3TM.Location = New System.Drawing.Point(1115, 94)
        Me.cmdF3TM.Name = "cmdF3TM"
        Me.cmdF3TM.Size = New System.Drawing.Size(84, 18)
        Me.cmdF3TM.TabIndex = 878
        Me.cmdF3TM.Text = "F3"
        Me.cmdF3TM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3TM.UseVisualStyleBackColor = True
        '
        'txtTMuerto
        '
        Me.txtTMuerto.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTMuerto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTMuerto.Enabled = False
        Me.txtTMuerto.Location = New System.Drawing.Point(1115, 7)
        Me.txtTMuerto.Name = "txtTMuerto"
        Me.txtTMuerto.Size = New System.Drawing.Size(92, 14)
        Me.txtTMuerto.TabIndex = 709
        Me.txtTMuerto.Text = "0"
        Me.txtTMuerto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHExtras
        '
        Me.lblHExtras.AutoSize = True
        Me.lblHExtras.BackColor = System.Drawing.Color.Transparent
        Me.lblHExtras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHExtras.Location = New System.Drawing.Point(1031, 8)
        Me.lblHExtras.Name = "lblHExtras"
        Me.lblHExtras.Size = New System.Drawing.Size(81, 13)
        Me.lblHExtras.TabIndex = 651
        Me.lblHExtras.Text = "Tiempo Muerto"
        '
        'txtHTotales
        '
        Me.txtHTotales.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtHTotales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHTotales.Enabled = False
        Me.txtHTotales.Location = New System.Drawing.Point(659, 33)
        Me.txtHTotales.Name = "txtHTotales"
        Me.txtHTotales.Size = New System.Drawing.Size(140, 15)
        Me.txtHTotales.TabIndex = 804
        Me.txtHTotales.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Location = New System.Drawing.Point(208, 5)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(89, 17)
        Me.Panel17.TabIndex = 637
        '
        'txtTAdicional
        '
        Me.txtTAdicional.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTAdicional.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTAdicional.Enabled = False
        Me.txtTAdicional.Location = New System.Drawing.Point(107, 62)
        Me.txtTAdicional.Name = "txtTAdicional"
        Me.txtTAdicional.ReadOnly = True
        Me.txtTAdicional.Size = New System.Drawing.Size(172, 15)
        Me.txtTAdicional.TabIndex = 804
        Me.txtTAdicional.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHTotales
        '
        Me.lblHTotales.AutoSize = True
        Me.lblHTotales.BackColor = System.Drawing.Color.Transparent
        Me.lblHTotales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHTotales.Location = New System.Drawing.Point(651, 16)
        Me.lblHTotales.Name = "lblHTotales"
        Me.lblHTotales.Size = New System.Drawing.Size(97, 14)
        Me.lblHTotales.TabIndex = 650
        Me.lblHTotales.Text = "Horas Totales"
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Location = New System.Drawing.Point(449, 46)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(114, 13)
        Me.Panel16.TabIndex = 638
        '
        'txtDTotales
        '
        Me.txtDTotales.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtDTotales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDTotales.Enabled = False
        Me.txtDTotales.Location = New System.Drawing.Point(461, 62)
        Me.txtDTotales.Name = "txtDTotales"
        Me.txtDTotales.ReadOnly = True
        Me.txtDTotales.Size = New System.Drawing.Size(110, 15)
        Me.txtDTotales.TabIndex = 18
        Me.txtDTotales.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTDiarios
        '
        Me.lblTDiarios.AutoSize = True
        Me.lblTDiarios.BackColor = System.Drawing.Color.Transparent
        Me.lblTDiarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTDiarios.Location = New System.Drawing.Point(14, 65)
        Me.lblTDiarios.Name = "lblTDiarios"
        Me.lblTDiarios.Size = New System.Drawing.Size(91, 14)
        Me.lblTDiarios.TabIndex = 180
        Me.lblTDiarios.Text = "Ciclos Adicionales"
        '
        'lblDtotales
        '
        Me.lblDtotales.AutoSize = True
        Me.lblDtotales.BackColor = System.Drawing.Color.Transparent
        Me.lblDtotales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDtotales.Location = New System.Drawing.Point(93, 35)
        Me.lblDtotales.Name = "lblDtotales"
        Me.lblDtotales.Size = New System.Drawing.Size(73, 14)
        Me.lblDtotales.TabIndex = 370
        Me.lblDtotales.Text = "Días Totales"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(9, 32)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(57, 19)
        Me.Panel12.TabIndex = 635
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(106, 46)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(173, 13)
        Me.Panel14.TabIndex = 637
        '
        'pnlpxh
        '
        Me.pnlpxh.AutoSize = True
        Me.pnlpxh.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlpxh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlpxh.Controls.Add(Me.Panel15)
        Me.pnlpxh.Controls.Add(Me.txtpxHora)
        Me.pnlpxh.Location = New System.Drawing.Point(353, 262)
        Me.pnlpxh.Name = "pnlpxh"
        Me.pnlpxh.Size = New System.Drawing.Size(327, 50)
        Me.pnlpxh.TabIndex = 36
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(0, 32)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(325, 17)
        Me.Panel15.TabIndex = 200
        '
        'txtpxHora
        '
        Me.txtpxHora.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtpxHora.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpxHora.Enabled = False
        Me.txtpxHora.Location = New System.Drawing.Point(9, 1)
        Me.txtpxHora.Name = "txtpxHora"
        Me.txtpxHora.ReadOnly = True
        Me.txtpxHora.Size = New System.Drawing.Size(313, 15)
        Me.txtpxHora.TabIndex = 35
        Me.txtpxHora.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlObservacionesl
        '
        Me.pnlObservacionesl.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlObservacionesl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlObservacionesl.Controls.Add(Me.lblObservaciones)
        Me.pnlObservacionesl.Location = New System.Drawing.Point(67, 362)
        Me.pnlObservacionesl.Name = "pnlObservacionesl"
        Me.pnlObservacionesl.Size = New System.Drawing.Size(69, 18)
        Me.pnlObservacionesl.TabIndex = 44
        '
        'lblObservaciones
        '
        Me.lblObservaciones.AutoSize = True
        Me.lblObservaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObservaciones.Location = New System.Drawing.Point(4, -1)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(83, 14)
        Me.lblObservaciones.TabIndex = 37
        Me.lblObservaciones.Text = "Observaciones"
        '
        'CboMotivoS
        '
        Me.CboMotivoS.DisplayMember = "Descrip"
        Me.CboMotivoS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMotivoS.Location = New System.Drawing.Point(434, 373)
        Me.CboMotivoS.Name = "CboMotivoS"
        Me.CboMotivoS.Size = New System.Drawing.Size(484, 21)
        Me.CboMotivoS.TabIndex = 634
        Me.CboMotivoS.ValueMember = "ident"
        '
        'cmdSuspender
        '
        Me.cmdSuspender.Location = New System.Drawing.Point(858, 1)
        Me.cmdSuspender.Name = "cmdSuspender"
        Me.cmdSuspender.Size = New System.Drawing.Size(137, 49)
        Me.cmdSuspender.TabIndex = 633
        Me.cmdSuspender.Text = "Suspender Pedido"
        Me.cmdSuspender.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(348, 380)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 632
        Me.Label2.Text = "Motivo de Suspensión"
        '
        'grdPartidas
        '
        Me.grdPartidas.AllowUserToAddRows = False
        Me.grdPartidas.AllowUserToDeleteRows = False
        Me.grdPartidas.AllowUserToOrderColumns = True
        Me.grdPartidas.AllowUserToResizeColumns = False
        Me.grdPartidas.AllowUserToResizeRows = False
        Me.grdPartidas.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grdPartidas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPartidas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.grdPartidas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdPartidas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPartidas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CCODIGOP01, Me.CNOMBREP01, Me.ASIGNA_T, Me.FINICIAL, Me.TINICIAL, Me.FFINAL, Me.TFINAL, Me.SERIE, Me.IDPRODU01, Me.CANTIDAD, Me.CANTIDAD_U, Me.RESERVADO, Me.PRODUCIR, Me.TOTALPROD, Me.MOLDE, Me.MAQUINA, Me.BTCAMBIOM, Me.SUFIJO, Me.IDENT, Me.CODIGO, Me.ORDEN, Me.FOLIO, Me.BMANTO, Me.BNOLABORAL, Me.PXHORA, Me.PROCESO, Me.SECCION, Me.UNIDAD, Me.PADRE, Me.RECHUMANO, Me.MRP, Me.CTEXTOEX01, Me.CIMPORTE01, Me.CANCEL_VIR, Me.IDPRODU01B, Me.PRODUCTO, Me.CFECHAEX01, Me.DURHORAS, Me.Horas_ext, Me.CIDVALOR04, Me.CIDMOVIM01, Me.DIAS, Me.TURNOS, Me.TURNO_EX, Me.SALIDA_ACT, Me.GOP, Me.Secuencia, Me.MovDestino, Me.TMuerto, Me.TIPODOC})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPartidas.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdPartidas.Location = New System.Drawing.Point(13, 176)
        Me.grdPartidas.MultiSelect = False
        Me.grdPartidas.Name = "grdPartidas"
        Me.grdPartidas.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPartidas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdPartidas.RowHeadersVisible = False
        Me.grdPartidas.RowHeadersWidth = 4
        Me.grdPartidas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPartidas.Size = New System.Drawing.Size(990, 179)
        Me.grdPartidas.StandardTab = True
        Me.grdPartidas.TabIndex = 631
        '
        'CCODIGOP01
        '
        Me.CCODIGOP01.DataPropertyName = "CCODIGOP01"
        Me.CCODIGOP01.HeaderText = "Código"
        Me.CCODIGOP01.Name = "CCODIGOP01"
        Me.CCODIGOP01.ReadOnly = True
        Me.CCODIGOP01.Width = 89
        '
        'CNOMBREP01
        '
        Me.CNOMBREP01.DataPropertyName = "CNOMBREP01"
        Me.CNOMBREP01.HeaderText = "Nombre"
        Me.CNOMBREP01.Name = "CNOMBREP01"
        Me.CNOMBREP01.ReadOnly = True
        Me.CNOMBREP01.Width = 175
        '
        'ASIGNA_T
        '
        Me.ASIGNA_T.DataPropertyName = "ASIGNA_T"
        Me.ASIGNA_T.HeaderText = "Asig"
        Me.ASIGNA_T.Name = "ASIGNA_T"
        Me.ASIGNA_T.ReadOnly = True
        Me.ASIGNA_T.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ASIGNA_T.ThreeState = True
        Me.ASIGNA_T.Width = 45
        '
        'FINICIAL
        '
        Me.FINICIAL.DataPropertyName = "FINICIAL"
        Me.FINICIAL.HeaderText = "Fecha Ini"
        Me.FINICIAL.Name = "FINICIAL"
        Me.FINICIAL.ReadOnly = True
        Me.FINICIAL.Width = 69
        '
        'TINICIAL
        '
        Me.TINICIAL.DataPropertyName = "TINICIAL"
        Me.TINICIAL.HeaderText = "C Ini"
        Me.TINICIAL.Name = "TINICIAL"
        Me.TINICIAL.ReadOnly = True
        Me.TINICIAL.Width = 37
        '
        'FFINAL
        '
        Me.FFINAL.DataPropertyName = "FFINAL"
        Me.FFINAL.HeaderText = "Fecha Fin"
        Me.FFINAL.Name = "FFINAL"
        Me.FFINAL.ReadOnly = True
        Me.FFINAL.Width = 66
        '
        'TFINAL
        '
        Me.TFINAL.DataPropertyName = "TFINAL"
        Me.TFINAL.HeaderText = "C Fin"
        Me.TFINAL.Name = "TFINAL"
        Me.TFINAL.ReadOnly = True
        Me.TFINAL.Width = 34
        '
        'SERIE
        '
        Me.SERIE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.SERIE.DataPropertyName = "SERIE"
        Me.SERIE.HeaderText = "Serie"
        Me.SERIE.Name = "SERIE"
        Me.SERIE.ReadOnly = True
        '
        'IDPRODU01
        '
        Me.IDPRODU01.DataPropertyName = "IDPRODU01"
        Me.IDPRODU01.HeaderText = "IDPRODU01"
        Me.IDPRODU01.Name = "IDPRODU01"
        Me.IDPRODU01.ReadOnly = True
        Me.IDPRODU01.Visible = False
        '
        'CANTIDAD
        '
        Me.CANTIDAD.DataPropertyName = "CANTIDAD"
        Me.CANTIDAD.HeaderText = "CANTIDAD"
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.ReadOnly = True
        Me.CANTIDAD.Visible = False
        '
        'CANTIDAD_U
        '
        Me.CANTIDAD_U.DataPropertyName = "CANTIDAD_U"
        Me.CANTIDAD_U.HeaderText = "CANTIDAD_U"
        Me.CANTIDAD_U.Name = "CANTIDAD_U"
        Me.CANTIDAD_U.ReadOnly = True
    End Sub

End Class
End Namespace
