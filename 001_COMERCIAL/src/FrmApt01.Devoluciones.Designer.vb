Namespace COMERCIAL
Partial Class FrmApt01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmApt01))
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle105 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle106 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle110 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle113 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle114 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle115 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle97.Alignment = CType(Constant01.Value(-1371045187), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle97.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Constant02.Value(-1582271164), System.Drawing.FontStyle), CType(Constant03.Value(-1019444470), System.Drawing.GraphicsUnit), CType(Constant04.Value(-1351880600), Byte))
        DataGridViewCellStyle97.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle97.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle97.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle97.WrapMode = CType(Constant05.Value(901080940), System.Windows.Forms.DataGridViewTriState)
        Me.dgvSubProd.DefaultCellStyle = DataGridViewCellStyle97
        Me.dgvSubProd.Location = New System.Drawing.Point(Constant06.Value(674316000), Constant07.Value(-1231627044))
        Me.dgvSubProd.Name = "dgvSubProd"
        DataGridViewCellStyle98.Alignment = CType(Constant07.Value(-1231627049), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle98.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Constant08.Value(-2043012461), System.Drawing.FontStyle), CType(Constant09.Value(-734073672), System.Drawing.GraphicsUnit), CType(Constant10.Value(1398844437), Byte))
        DataGridViewCellStyle98.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle98.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle98.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle98.WrapMode = CType(Constant11.Value(-1010917399), System.Windows.Forms.DataGridViewTriState)
        Me.dgvSubProd.RowHeadersDefaultCellStyle = DataGridViewCellStyle98
        Me.dgvSubProd.RowHeadersVisible = Constant12.Value(524477768) <> 0
        Me.dgvSubProd.RowHeadersWidth = Constant13.Value(81382852)
        Me.dgvSubProd.Size = New System.Drawing.Size(Constant14.Value(-1145747684), Constant15.Value(-994308599))
        Me.dgvSubProd.TabIndex = Constant16.Value(-100519736)
        DataGridViewCellStyle99.Alignment = CType(Constant17.Value(-1613166264), System.Windows.Forms.DataGridViewContentAlignment)
        Me.cSubCod.DefaultCellStyle = DataGridViewCellStyle99
        Me.cSubCod.HeaderText = "Código"
        Me.cSubCod.Name = "cSubCod"
        Me.cSubCod.ReadOnly = Constant18.Value(-1538767304) <> 0
        Me.cSubCod.Resizable = CType(Constant19.Value(824194482), System.Windows.Forms.DataGridViewTriState)
        Me.cSubCod.SortMode = CType(Constant20.Value(-356417756), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.cSubCod.Width = Constant21.Value(-924670387)
        Me.cSubProd.HeaderText = "Subproducto"
        Me.cSubProd.Name = "cSubProd"
        Me.cSubProd.ReadOnly = Constant22.Value(-2112237437) <> 0
        Me.cSubProd.Width = Constant23.Value(-323861602)
        DataGridViewCellStyle100.Alignment = CType(Constant24.Value(-1719043419), System.Windows.Forms.DataGridViewContentAlignment)
        Me.cSubCos.DefaultCellStyle = DataGridViewCellStyle100
        Me.cSubCos.HeaderText = "Costo"
        Me.cSubCos.Name = "cSubCos"
        Me.cSubCos.ReadOnly = Constant25.Value(1544770293) <> 0
        Me.cSubCos.Resizable = CType(Constant26.Value(-606850352), System.Windows.Forms.DataGridViewTriState)
        Me.cSubCos.Width = Constant27.Value(1394607019)
        DataGridViewCellStyle101.Alignment = CType(Constant28.Value(-1212193300), System.Windows.Forms.DataGridViewContentAlignment)
        Me.cSubCant.DefaultCellStyle = DataGridViewCellStyle101
        Me.cSubCant.HeaderText = "Cantidad"
        Me.cSubCant.Name = "cSubCant"
        Me.cSubCant.Width = Constant29.Value(-902018046)
        Me.cSubSel.AutoSizeMode = CType(Constant30.Value(1056821447), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.cSubSel.HeaderText = "Sel"
        Me.cSubSel.Name = "cSubSel"
        Me.cSubSel.Resizable = CType(Constant31.Value(-136063638), System.Windows.Forms.DataGridViewTriState)
        Me.cSubSel.SortMode = CType(Constant29.Value(-902017618), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.cIdSel.HeaderText = "idSel"
        Me.cIdSel.Name = "cIdSel"
        Me.cIdSel.Visible = Constant32.Value(2130676520) <> 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.dgvCapasDev)
        Me.GroupBox6.Location = New System.Drawing.Point(Constant13.Value(81382904), Constant33.Value(1638126078))
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(Constant34.Value(-444227793), Constant35.Value(-245093187))
        Me.GroupBox6.TabIndex = Constant36.Value(410371651)
        Me.GroupBox6.TabStop = Constant37.Value(-421179243) <> 0
        '
        'dgvCapasDev
        '
        Me.dgvCapasDev.AllowUserToAddRows = Constant38.Value(1891833729) <> 0
        Me.dgvCapasDev.AllowUserToDeleteRows = Constant39.Value(-586293646) <> 0
        Me.dgvCapasDev.AllowUserToResizeColumns = Constant19.Value(824194484) <> 0
        Me.dgvCapasDev.AllowUserToResizeRows = Constant38.Value(1891833729) <> 0
        Me.dgvCapasDev.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvCapasDev.BorderStyle = CType(Constant04.Value(-1351880598), System.Windows.Forms.BorderStyle)
        DataGridViewCellStyle102.Alignment = CType(Constant40.Value(682347598), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle102.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Constant41.Value(592460452), System.Drawing.FontStyle), CType(Constant42.Value(921832670), System.Drawing.GraphicsUnit), CType(Constant43.Value(978034169), Byte))
        DataGridViewCellStyle102.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle102.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle102.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle102.WrapMode = CType(Constant44.Value(-1217430380), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCapasDev.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle102
        Me.dgvCapasDev.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CIDMOVIMIENTO, Me.LOTEOP, Me.LOTEPROD, Me.LOTECOM, Me.COSTO_LOTE, Me.CFECHAFABRICACION, Me.CFECHACADUCIDAD, Me.CEXISTENCIA, Me.CCANTIDAD, Me.CIDCAPA, Me.CFOLIO})
        DataGridViewCellStyle103.Alignment = CType(Constant21.Value(-924670566), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle103.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Constant49.Value(-1896010194), System.Drawing.FontStyle), CType(Constant50.Value(-1065516214), System.Drawing.GraphicsUnit), CType(Constant36.Value(410371618), Byte))
        DataGridViewCellStyle103.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle103.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle103.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle103.WrapMode = CType(Constant51.Value(-625453504), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCapasDev.DefaultCellStyle = DataGridViewCellStyle103
        Me.dgvCapasDev.Location = New System.Drawing.Point(Constant52.Value(-1699698397), Constant53.Value(1103604354))
        Me.dgvCapasDev.Name = "dgvCapasDev"
        DataGridViewCellStyle104.Alignment = CType(Constant26.Value(-606850335), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle104.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Constant02.Value(-1582271164), System.Drawing.FontStyle), CType(Constant22.Value(-2112237439), System.Drawing.GraphicsUnit), CType(Constant17.Value(-1613166248), Byte))
        DataGridViewCellStyle104.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle104.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle104.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle104.WrapMode = CType(Constant27.Value(1394607095), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCapasDev.RowHeadersDefaultCellStyle = DataGridViewCellStyle104
        Me.dgvCapasDev.RowHeadersVisible = Constant54.Value(1581568545) <> 0
        Me.dgvCapasDev.RowHeadersWidth = Constant55.Value(-237670124)
        Me.dgvCapasDev.SelectionMode = CType(Constant02.Value(-1582271164), System.Windows.Forms.DataGridViewSelectionMode)
        Me.dgvCapasDev.Size = New System.Drawing.Size(Constant56.Value(906185352), Constant57.Value(175808193))
        Me.dgvCapasDev.TabIndex = Constant42.Value(921832451)
        '
        'CIDMOVIMIENTO
        '
        Me.CIDMOVIMIENTO.Frozen = Constant13.Value(81382905) <> 0
        Me.CIDMOVIMIENTO.HeaderText = "Movto"
        Me.CIDMOVIMIENTO.Name = "CIDMOVIMIENTO"
        Me.CIDMOVIMIENTO.Visible = Constant31.Value(-136063659) <> 0
        Me.CIDMOVIMIENTO.Width = Constant56.Value(906184513)
        '
        'LOTEOP
        '
        DataGridViewCellStyle105.Alignment = CType(Constant45.Value(384045957), System.Windows.Forms.DataGridViewContentAlignment)
        Me.LOTEOP.DefaultCellStyle = DataGridViewCellStyle105
        Me.LOTEOP.Frozen = Constant58.Value(-1546013708) <> 0
        Me.LOTEOP.HeaderText = "L.Operativo"
        Me.LOTEOP.Name = "LOTEOP"
        Me.LOTEOP.ReadOnly = Constant59.Value(563697575) <> 0
        Me.LOTEOP.Resizable = CType(Constant60.Value(1657699141), System.Windows.Forms.DataGridViewTriState)
        Me.LOTEOP.SortMode = CType(Constant61.Value(832102091), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.LOTEOP.Width = Constant47.Value(-107292881)
        '
        'LOTEPROD
        '
        Me.LOTEPROD.Frozen = Constant04.Value(-1351880599) <> 0
        Me.LOTEPROD.HeaderText = "L.Productivo"
        Me.LOTEPROD.Name = "LOTEPROD"
        Me.LOTEPROD.ReadOnly = Constant62.Value(-97510932) <> 0
        Me.LOTEPROD.Resizable = CType(Constant44.Value(-1217430379), System.Windows.Forms.DataGridViewTriState)
        Me.LOTEPROD.SortMode = CType(Constant08.Value(-2043012461), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.LOTEPROD.Width = Constant63.Value(1313515174)
        '
        'LOTECOM
        '
        Me.LOTECOM.Frozen = Constant54.Value(1581568558) <> 0
        Me.LOTECOM.HeaderText = "L.Comercial"
        Me.LOTECOM.Name = "LOTECOM"
        Me.LOTECOM.ReadOnly = Constant64.Value(-1101234781) <> 0
        Me.LOTECOM.Resizable = CType(Constant14.Value(-1145748767), System.Windows.Forms.DataGridViewTriState)
        Me.LOTECOM.SortMode = CType(Constant20.Value(-356417756), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.LOTECOM.Width = Constant22.Value(-2112237484)
        '
        'COSTO_LOTE
        '
        Me.COSTO_LOTE.Frozen = Constant63.Value(1313515349) <> 0
        Me.COSTO_LOTE.HeaderText = "Costo"
        Me.COSTO_LOTE.Name = "COSTO_LOTE"
        Me.COSTO_LOTE.ReadOnly = Constant65.Value(-1070480825) <> 0
        Me.COSTO_LOTE.Resizable = CType(Constant37.Value(-421179241), System.Windows.Forms.DataGridViewTriState)
        Me.COSTO_LOTE.SortMode = CType(Constant25.Value(1544770292), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.COSTO_LOTE.Width = Constant15.Value(-994308387)
        '
        'CFECHAFABRICACION
        '
        Me.CFECHAFABRICACION.Frozen = Constant66.Value(1477640064) <> 0
        Me.CFECHAFABRICACION.HeaderText = "F. Fabricación"
        Me.CFECHAFABRICACION.Name = "CFECHAFABRICACION"
        Me.CFECHAFABRICACION.Resizable = CType(Constant67.Value(1167043495), System.Windows.Forms.DataGridViewTriState)
        Me.CFECHAFABRICACION.SortMode = CType(Constant68.Value(1372177621), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.CFECHAFABRICACION.Width = Constant69.Value(1535764206)
        '
        'CFECHACADUCIDAD
        '
        DataGridViewCellStyle106.Alignment = CType(Constant68.Value(1372177626), System.Windows.Forms.DataGridViewContentAlignment)
        Me.CFECHACADUCIDAD.DefaultCellStyle = DataGridViewCellStyle106
        Me.CFECHACADUCIDAD.Frozen = Constant46.Value(-389327073) <> 0
        Me.CFECHACADUCIDAD.HeaderText = "F. Caducidad"
        Me.CFECHACADUCIDAD.Name = "CFECHACADUCIDAD"
        Me.CFECHACADUCIDAD.Resizable = CType(Constant40.Value(682347612), System.Windows.Forms.DataGridViewTriState)
        Me.CFECHACADUCIDAD.SortMode = CType(Constant70.Value(384711370), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.CFECHACADUCIDAD.Width = Constant71.Value(1190754880)
        '
        'CEXISTENCIA
        '
        Me.CEXISTENCIA.Frozen = Constant46.Value(-389327073) <> 0
        Me.CEXISTENCIA.HeaderText = "Existencia"
        Me.CEXISTENCIA.Name = "CEXISTENCIA"
        Me.CEXISTENCIA.ReadOnly = Constant29.Value(-902017618) <> 0
        Me.CEXISTENCIA.Resizable = CType(Constant46.Value(-389327080), System.Windows.Forms.DataGridViewTriState)
        Me.CEXISTENCIA.SortMode = CType(Constant62.Value(-97510957), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.CEXISTENCIA.Width = Constant35.Value(-245093255)
        '
        'CCANTIDAD
        '
        DataGridViewCellStyle107.Alignment = CType(Constant69.Value(1535764222), System.Windows.Forms.DataGridViewContentAlignment)
        Me.CCANTIDAD.DefaultCellStyle = DataGridViewCellStyle107
        Me.CCANTIDAD.Frozen = Constant42.Value(921832668) <> 0
        Me.CCANTIDAD.HeaderText = "Cantidad"
        Me.CCANTIDAD.Name = "CCANTIDAD"
        Me.CCANTIDAD.Width = Constant42.Value(921832495)
        '
        'CIDCAPA
        '
        Me.CIDCAPA.Frozen = Constant32.Value(2130676521) <> 0
        Me.CIDCAPA.HeaderText = "CIDCAPA"
        Me.CIDCAPA.Name = "CIDCAPA"
        Me.CIDCAPA.Visible = Constant24.Value(-1719043355) <> 0
        '
        'CFOLIO
        '
        Me.CFOLIO.Frozen = Constant18.Value(-1538767304) <> 0
        Me.CFOLIO.HeaderText = "CFOLIO"
        Me.CFOLIO.Name = "CFOLIO"
        Me.CFOLIO.Visible = Constant55.Value(-237670128) <> 0
        '
        'Panel28
        '
        Me.Panel28.AutoSize = Constant72.Value(-301259703) <> 0
        Me.Panel28.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel28.BackgroundImageLayout = CType(Constant62.Value(-97510930), System.Windows.Forms.ImageLayout)
        Me.Panel28.Controls.Add(Me.ToolStrip9)
        Me.Panel28.Controls.Add(Me.Label28)
        Me.Panel28.Location = New System.Drawing.Point(Constant61.Value(832102091), Constant35.Value(-245093311))
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(Constant03.Value(-1019444223), Constant49.Value(-1896010044))
        Me.Panel28.TabIndex = Constant38.Value(1891833754)
        '
        'ToolStrip9
        '
        Me.ToolStrip9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip9.GripStyle = CType(Constant58.Value(-1546013707), System.Windows.Forms.ToolStripGripStyle)
        Me.ToolStrip9.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarDev, Me.tsbCancelarDev, Me.ToolStripSeparator6, Me.ToolStripButton17})
        Me.ToolStrip9.Location = New System.Drawing.Point(Constant03.Value(-1019444467), Constant35.Value(-245093313))
        Me.ToolStrip9.Name = "ToolStrip9"
        Me.ToolStrip9.RenderMode = CType(Constant06.Value(674316003), System.Windows.Forms.ToolStripRenderMode)
        Me.ToolStrip9.Size = New System.Drawing.Size(Constant41.Value(592461744), Constant37.Value(-421179269))
        Me.ToolStrip9.TabIndex = Constant69.Value(1535764265)
        Me.ToolStrip9.Text = "ToolStrip9"
        '
        'tsbAceptarDev
        '
        Me.tsbAceptarDev.Image = My.Resources.Resources.si
        Me.tsbAceptarDev.ImageAlign = CType(Constant64.Value(-1101234784), System.Drawing.ContentAlignment)
        Me.tsbAceptarDev.ImageScaling = CType(Constant48.Value(-856298254), System.Windows.Forms.ToolStripItemImageScaling)
        Me.tsbAceptarDev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarDev.Name = "tsbAceptarDev"
        Me.tsbAceptarDev.Size = New System.Drawing.Size(Constant48.Value(-856298298), Constant13.Value(81382439))
        Me.tsbAceptarDev.Text = "Aceptar"
        Me.tsbAceptarDev.TextImageRelation = CType(Constant08.Value(-2043012460), System.Windows.Forms.TextImageRelation)
        '
        'tsbCancelarDev
        '
        Me.tsbCancelarDev.Image = My.Resources.Resources.cross
        Me.tsbCancelarDev.ImageAlign = CType(Constant45.Value(384045175), System.Drawing.ContentAlignment)
        Me.tsbCancelarDev.ImageScaling = CType(Constant56.Value(906184473), System.Windows.Forms.ToolStripItemImageScaling)
        Me.tsbCancelarDev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarDev.Name = "tsbCancelarDev"
        Me.tsbCancelarDev.Size = New System.Drawing.Size(Constant58.Value(-1546013748), Constant10.Value(1398844464))
        Me.tsbCancelarDev.Text = "Cancelar"
        Me.tsbCancelarDev.TextAlign = CType(Constant76.Value(2009399882), System.Drawing.ContentAlignment)
        Me.tsbCancelarDev.TextImageRelation = CType(Constant21.Value(-924670549), System.Windows.Forms.TextImageRelation)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(Constant16.Value(-100519680), Constant77.Value(1888357368))
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageAlign = CType(Constant14.Value(-1145748767), System.Drawing.ContentAlignment)
        Me.ToolStripButton17.ImageScaling = CType(Constant49.Value(-1896010194), System.Windows.Forms.ToolStripItemImageScaling)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(Constant27.Value(1394607005), Constant44.Value(-1217430278))
        Me.ToolStripButton17.Text = "  Salir"
        Me.ToolStripButton17.TextAlign = CType(Constant74.Value(1714220338), System.Drawing.ContentAlignment)
        Me.ToolStripButton17.TextImageRelation = CType(Constant61.Value(832102088), System.Windows.Forms.TextImageRelation)
        Me.ToolStripButton17.Visible = Constant32.Value(2130676520) <> 0
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType(Constant20.Value(-356417755), System.Drawing.FontStyle), CType(Constant46.Value(-389327079), System.Drawing.GraphicsUnit), CType(Constant52.Value(-1699698399), Byte))
        Me.Label28.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label28.Location = New System.Drawing.Point(Constant55.Value(-237669984), Constant35.Value(-245093317))
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(Constant66.Value(1477640042), Constant78.Value(-1195569232))
        Me.Label28.TabIndex = Constant77.Value(1888357251)
        Me.Label28.Text = "Asignación de Lotes"
        Me.Label28.TextAlign = CType(Constant61.Value(832102123), System.Drawing.ContentAlignment)
        '
        'pnlMovCapasDev
        '
        Me.pnlMovCapasDev.BorderStyle = CType(Constant21.Value(-924670549), System.Windows.Forms.BorderStyle)
        Me.pnlMovCapasDev.Controls.Add(Me.Label30)
        Me.pnlMovCapasDev.Controls.Add(Me.Panel28)
        Me.pnlMovCapasDev.Controls.Add(Me.GroupBox6)
        Me.pnlMovCapasDev.Location = New System.Drawing.Point(Constant47.Value(-107292891), Constant05.Value(901080187))
        Me.pnlMovCapasDev.Name = "pnlMovCapasDev"
        Me.pnlMovCapasDev.Size = New System.Drawing.Size(Constant79.Value(-2119584237), Constant34.Value(-444228240))
        Me.pnlMovCapasDev.TabIndex = Constant57.Value(175808156)
        Me.pnlMovCapasDev.Visible = Constant34.Value(-444228189) <> 0
        '
        'Label30
        '
        Me.Label30.AutoSize = Constant24.Value(-1719043356) <> 0
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Constant61.Value(832102091), System.Drawing.FontStyle), CType(Constant68.Value(1372177624), System.Drawing.GraphicsUnit), CType(Constant31.Value(-136063659), Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(Constant32.Value(2130676521), Constant30.Value(1056821494))
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(Constant27.Value(1394607081), Constant80.Value(-1167723782))
        Me.Label30.TabIndex = Constant10.Value(1398844643)
        Me.Label30.Text = ">>"
        '
        'pnlSeriesDev
        '
        Me.pnlSeriesDev.BorderStyle = CType(Constant81.Value(-1370596498), System.Windows.Forms.BorderStyle)
        Me.pnlSeriesDev.Controls.Add(Me.Panel29)
        Me.pnlSeriesDev.Controls.Add(Me.GroupBox7)
        Me.pnlSeriesDev.Location = New System.Drawing.Point(Constant13.Value(81382640), Constant28.Value(-1212193489))
        Me.pnlSeriesDev.Name = "pnlSeriesDev"
        Me.pnlSeriesDev.Size = New System.Drawing.Size(Constant49.Value(-1896013517), Constant82.Value(-289535370))
        Me.pnlSeriesDev.TabIndex = Constant40.Value(682347555)
        Me.pnlSeriesDev.Visible = Constant53.Value(1103604379) <> 0
        '
        'Panel29
        '
        Me.Panel29.AutoSize = Constant82.Value(-289507932) <> 0
        Me.Panel29.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel29.BackgroundImageLayout = CType(Constant36.Value(410371621), System.Windows.Forms.ImageLayout)
        Me.Panel29.Controls.Add(Me.Label31)
        Me.Panel29.Controls.Add(Me.ToolStrip10)
        Me.Panel29.Location = New System.Drawing.Point(Constant74.Value(1714217778), Constant39.Value(-586293645))
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(Constant19.Value(824194795), Constant26.Value(-606850309))
        Me.Panel29.TabIndex = Constant41.Value(592460477)
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType(Constant01.Value(-1371045204), System.Drawing.FontStyle), CType(Constant78.Value(-1195569195), System.Drawing.GraphicsUnit), CType(Constant81.Value(-1370596497), Byte))
        Me.Label31.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label31.Location = New System.Drawing.Point(Constant83.Value(1953453881), Constant40.Value(682347612))
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(Constant08.Value(-2043012232), Constant84.Value(1695972705))
        Me.Label31.TabIndex = Constant25.Value(1544770293)
        Me.Label31.Text = "Asignación de Series"
        Me.Label31.TextAlign = CType(Constant85.Value(1372039968), System.Drawing.ContentAlignment)
        '
        'ToolStrip10
        '
        Me.ToolStrip10.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip10.GripStyle = CType(Constant21.Value(-924670550), System.Windows.Forms.ToolStripGripStyle)
        Me.ToolStrip10.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarSerieDev, Me.tsbCancelarSerieDev, Me.tsbAgregarSerie, Me.ToolStripSeparator7})
        Me.ToolStrip10.Location = New System.Drawing.Point(Constant68.Value(1372177621), Constant32.Value(2130676520))
        Me.ToolStrip10.Name = "ToolStrip10"
        Me.ToolStrip10.RenderMode = CType(Constant87.Value(706025441), System.Windows.Forms.ToolStripRenderMode)
        Me.ToolStrip10.Size = New System.Drawing.Size(Constant88.Value(-1566396276), Constant19.Value(824194542))
        Me.ToolStrip10.TabIndex = Constant89.Value(-836663701)
        Me.ToolStrip10.Text = "ToolStrip10"
        '
        'tsbAceptarSerieDev
        '
        Me.tsbAceptarSerieDev.Image = My.Resources.Resources.si
        Me.tsbAceptarSerieDev.ImageAlign = CType(Constant67.Value(1167043495), System.Drawing.ContentAlignment)
        Me.tsbAceptarSerieDev.ImageScaling = CType(Constant10.Value(1398844437), System.Windows.Forms.ToolStripItemImageScaling)
        Me.tsbAceptarSerieDev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarSerieDev.Name = "tsbAceptarSerieDev"
        Me.tsbAceptarSerieDev.Size = New System.Drawing.Size(Constant79.Value(-2119584681), Constant14.Value(-1145748224))
        Me.tsbAceptarSerieDev.Text = "Aceptar"
        Me.tsbAceptarSerieDev.TextImageRelation = CType(Constant36.Value(410371619), System.Windows.Forms.TextImageRelation)
        '
        'tsbCancelarSerieDev
        '
        Me.tsbCancelarSerieDev.Image = My.Resources.Resources.cross
        Me.tsbCancelarSerieDev.ImageAlign = CType(Constant45.Value(384045175), System.Drawing.ContentAlignment)
        Me.tsbCancelarSerieDev.ImageScaling = CType(Constant89.Value(-836663681), System.Windows.Forms.ToolStripItemImageScaling)
        Me.tsbCancelarSerieDev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarSerieDev.Name = "tsbCancelarSerieDev"
        Me.tsbCancelarSerieDev.Size = New System.Drawing.Size(Constant66.Value(1477640152), Constant47.Value(-107293444))
        Me.tsbCancelarSerieDev.Text = "Cancelar"
        Me.tsbCancelarSerieDev.TextAlign = CType(Constant67.Value(1166562721), System.Drawing.ContentAlignment)
        Me.tsbCancelarSerieDev.TextImageRelation = CType(Constant40.Value(682347613), System.Windows.Forms.TextImageRelation)
        '
        'tsbAgregarSerie
        '
        Me.tsbAgregarSerie.Image = My.Resources.Resources.cards_stack
        Me.tsbAgregarSerie.ImageAlign = CType(Constant50.Value(-1065516213), System.Drawing.ContentAlignment)
        Me.tsbAgregarSerie.ImageScaling = CType(Constant56.Value(906184473), System.Windows.Forms.ToolStripItemImageScaling)
        Me.tsbAgregarSerie.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregarSerie.Name = "tsbAgregarSerie"
        Me.tsbAgregarSerie.Size = New System.Drawing.Size(Constant76.Value(2009400207), Constant89.Value(-836663728))
        Me.tsbAgregarSerie.Text = "  Agregar"
        Me.tsbAgregarSerie.TextImageRelation = CType(Constant24.Value(-1719043356), System.Windows.Forms.TextImageRelation)
        Me.tsbAgregarSerie.ToolTipText = "Agregar"
        Me.tsbAgregarSerie.Visible = Constant36.Value(410371618) <> 0
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(Constant21.Value(-924670556), Constant75.Value(-32294022))
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnSelecTodo)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.txtCantidadSerie)
        Me.GroupBox7.Controls.Add(Me.dgvSeriesDev)
        Me.GroupBox7.Location = New System.Drawing.Point(Constant85.Value(1372039966), Constant17.Value(-1613166282))
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(Constant72.Value(-301262000), Constant90.Value(-1209354718))
        Me.GroupBox7.TabIndex = Constant29.Value(-902017586)
        Me.GroupBox7.TabStop = Constant66.Value(1477640065) <> 0
        '
        'btnSelecTodo
        '
        Me.btnSelecTodo.Image = My.Resources.Resources.si
        Me.btnSelecTodo.ImageAlign = CType(Constant42.Value(921832685), System.Drawing.ContentAlignment)
        Me.btnSelecTodo.Location = New System.Drawing.Point(Constant31.Value(-136063642), Constant03.Value(-1019444343))
        Me.btnSelecTodo.Name = "btnSelecTodo"
        Me.btnSelecTodo.Size = New System.Drawing.Size(Constant77.Value(1888357332), Constant45.Value(384045955))
        Me.btnSelecTodo.TabIndex = Constant41.Value(592460406)
        Me.btnSelecTodo.Text = "Total Req."
        Me.btnSelecTodo.TextAlign = CType(Constant87.Value(706025376), System.Drawing.ContentAlignment)
        Me.btnSelecTodo.UseVisualStyleBackColor = Constant36.Value(410371619) <> 0
        '
        'Label32
        '
        Me.Label32.AutoSize = Constant43.Value(978034168) <> 0
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Constant58.Value(-1546013707), System.Drawing.FontStyle), CType(Constant63.Value(1313515347), System.Drawing.GraphicsUnit), CType(Constant24.Value(-1719043355), Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(Constant12.Value(524477500), Constant91.Value(-394928812))
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(Constant90.Value(-1209354327), Constant14.Value(-1145748198))
        Me.Label32.TabIndex = Constant21.Value(-924670369)
        Me.Label32.Text = "Cantidad"
        '
        'txtCantidadSerie
        '
        Me.txtCantidadSerie.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCantidadSerie.CharacterCasing = CType(Constant77.Value(1888357251), System.Windows.Forms.CharacterCasing)
        Me.txtCantidadSerie.Enabled = Constant92.Value(1683280614) <> 0
        Me.txtCantidadSerie.Location = New System.Drawing.Point(Constant93.Value(1399690238), Constant35.Value(-245093192))
        Me.txtCantidadSerie.Name = "txtCantidadSerie"
        Me.txtCantidadSerie.Size = New System.Drawing.Size(Constant43.Value(978034235), Constant94.Value(-2090712254))
        Me.txtCantidadSerie.TabIndex = Constant85.Value(1372040020)
        Me.txtCantidadSerie.TextAlign = CType(Constant18.Value(-1538767304), System.Windows.Forms.HorizontalAlignment)
        '
        'dgvSeriesDev
        '
        Me.dgvSeriesDev.AllowUserToAddRows = Constant01.Value(-1371045203) <> 0
        Me.dgvSeriesDev.AllowUserToDeleteRows = Constant72.Value(-301259706) <> 0
        Me.dgvSeriesDev.AllowUserToResizeColumns = Constant47.Value(-107293473) <> 0
        Me.dgvSeriesDev.AllowUserToResizeRows = Constant37.Value(-421179243) <> 0
        Me.dgvSeriesDev.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvSeriesDev.BorderStyle = CType(Constant76.Value(2009406536), System.Windows.Forms.BorderStyle)
        DataGridViewCellStyle108.Alignment = CType(Constant74.Value(1714217730), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle108.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Constant18.Value(-1538767297), System.Drawing.FontStyle), CType(Constant45.Value(384045168), System.Drawing.GraphicsUnit), CType(Constant10.Value(1398844437), Byte))
        DataGridViewCellStyle108.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle108.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle108.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle108.WrapMode = CType(Constant90.Value(-1209354247), System.Windows.Forms.DataGridViewTriState)
        Me.dgvSeriesDev.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle108
        Me.dgvSeriesDev.ColumnHeadersHeightSizeMode = CType(Constant75.Value(-32294115), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Me.dgvSeriesDev.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn45, Me.cSelec, Me.DataGridViewTextBoxColumn46, Me.DataGridViewImageColumn1, Me.DataGridViewTextBoxColumn47, Me.cfolioDoc})
        DataGridViewCellStyle109.Alignment = CType(Constant68.Value(1372177605), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle109.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Constant77.Value(1888357250), System.Drawing.FontStyle), CType(Constant46.Value(-389327079), System.Drawing.GraphicsUnit), CType(Constant61.Value(832102091), Byte))
        DataGridViewCellStyle109.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle109.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle109.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle109.WrapMode = CType(Constant72.Value(-301259704), System.Windows.Forms.DataGridViewTriState)
        Me.dgvSeriesDev.DefaultCellStyle = DataGridViewCellStyle109
        Me.dgvSeriesDev.Location = New System.Drawing.Point(Constant57.Value(175808082), Constant34.Value(-444228139))
        Me.dgvSeriesDev.Name = "dgvSeriesDev"
        Me.dgvSeriesDev.RowHeadersVisible = Constant52.Value(-1699698399) <> 0
        Me.dgvSeriesDev.RowHeadersWidth = Constant34.Value(-444228129)
        Me.dgvSeriesDev.Size = New System.Drawing.Size(Constant84.Value(1695969887), Constant54.Value(1581568934))
        Me.dgvSeriesDev.TabIndex = Constant26.Value(-606850285)
        '
        'DataGridViewTextBoxColumn45
        '
        DataGridViewCellStyle110.Alignment = CType(Constant02.Value(-1582271163), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn45.DefaultCellStyle = DataGridViewCellStyle110
        Me.DataGridViewTextBoxColumn45.HeaderText = "Series"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.Resizable = CType(Constant18.Value(-1538767303), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn45.SortMode = CType(Constant45.Value(384045173), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn45.Width = Constant53.Value(1103607107)
        '
        'cSelec
        '
        Me.cSelec.HeaderText = "Seleccion"
        Me.cSelec.Name = "cSelec"
        Me.cSelec.Visible = Constant05.Value(901080938) <> 0
        '
        'DataGridViewTextBoxColumn46
        '
        DataGridViewCellStyle111.Alignment = CType(Constant90.Value(-1209354298), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn46.DefaultCellStyle = DataGridViewCellStyle111
        Me.DataGridViewTextBoxColumn46.HeaderText = "idCapa"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = Constant61.Value(832102088) <> 0
        Me.DataGridViewTextBoxColumn46.Visible = Constant22.Value(-2112237436) <> 0
        Me.DataGridViewTextBoxColumn46.Width = Constant69.Value(1535764180)
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = CType(Constant71.Value(1190754944), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle112.Alignment = CType(Constant07.Value(-1231627067), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle112.NullValue = CType(resources.GetObject("DataGridViewCellStyle40.NullValue"), Object)
        Me.DataGridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle112
        Me.DataGridViewImageColumn1.HeaderText = "Sel."
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Resizable = CType(Constant13.Value(81382905), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewImageColumn1.SortMode = CType(Constant57.Value(175808087), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "ccosto"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.Visible = Constant52.Value(-1699698399) <> 0
        '
        'cfolioDoc
        '
        Me.cfolioDoc.HeaderText = "cfolioDoc"
        Me.cfolioDoc.Name = "cfolioDoc"
        Me.cfolioDoc.Visible = Constant78.Value(-1195569200) <> 0
        '
        'pnlSeguimiento
        '
        Me.pnlSeguimiento.BorderStyle = CType(Constant76.Value(2009406537), System.Windows.Forms.BorderStyle)
        Me.pnlSeguimiento.Controls.Add(Me.Button3)
        Me.pnlSeguimiento.Controls.Add(Me.TreeGridView1)
        Me.pnlSeguimiento.Controls.Add(Me.Label33)
        Me.pnlSeguimiento.Location = New System.Drawing.Point(Constant52.Value(-1699695082), Constant45.Value(384045170))
        Me.pnlSeguimiento.Name = "pnlSeguimiento"
        Me.pnlSeguimiento.Size = New System.Drawing.Size(Constant16.Value(-100479131), Constant71.Value(1190755500))
        Me.pnlSeguimiento.TabIndex = Constant60.Value(1657698974)
        Me.pnlSeguimiento.Visible = Constant47.Value(-107293473) <> 0
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, CType(Constant08.Value(-2043012460), System.Drawing.FontStyle), CType(Constant73.Value(342427678), System.Drawing.GraphicsUnit), CType(Constant49.Value(-1896010194), Byte))
        Me.Button3.Image = My.Resources.Resources.cross
        Me.Button3.ImageAlign = CType(Constant44.Value(-1217430393), System.Drawing.ContentAlignment)
        Me.Button3.Location = New System.Drawing.Point(Constant57.Value(175806485), Constant25.Value(1544770302))
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(Constant70.Value(384711201), Constant29.Value(-902017600))
        Me.Button3.TabIndex = Constant72.Value(-301259541)
        Me.Button3.TextAlign = CType(Constant66.Value(1477640177), System.Drawing.ContentAlignment)
        Me.Button3.UseVisualStyleBackColor = Constant33.Value(1638125995) <> 0
        '
        'TreeGridView1
        '
        Me.TreeGridView1.AllowUserToAddRows = Constant96.Value(1139573728) <> 0
        Me.TreeGridView1.AllowUserToDeleteRows = Constant64.Value(-1101234782) <> 0
        Me.TreeGridView1.AllowUserToResizeColumns = Constant26.Value(-606850351) <> 0
        Me.TreeGridView1.AllowUserToResizeRows = Constant58.Value(-1546013707) <> 0
        Me.TreeGridView1.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.TreeGridView1.CellBorderStyle = CType(Constant36.Value(410371622), System.Windows.Forms.DataGridViewCellBorderStyle)
        Me.TreeGridView1.ColumnHeadersHeightSizeMode = CType(Constant96.Value(1139573731), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Me.TreeGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cCodigo, Me.cDescrip, Me.cProd, Me.cEntrega, Me.cSaldo})
        Me.TreeGridView1.EditMode = CType(Constant43.Value(978034165), System.Windows.Forms.DataGridViewEditMode)
        Me.TreeGridView1.ImageList = Me.ImageList2
        Me.TreeGridView1.Location = New System.Drawing.Point(Constant44.Value(-1217430373), Constant71.Value(1190754965))
        Me.TreeGridView1.Name = "TreeGridView1"
        Me.TreeGridView1.RowHeadersVisible = Constant29.Value(-902017617) <> 0
        Me.TreeGridView1.RowHeadersWidth = Constant13.Value(81382868)
        Me.TreeGridView1.RowHeadersWidthSizeMode = CType(Constant44.Value(-1217430380), System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode)
        Me.TreeGridView1.Size = New System.Drawing.Size(Constant98.Value(1908376726), Constant83.Value(1953452047))
        Me.TreeGridView1.TabIndex = Constant34.Value(-444228347)
        '
        'cCodigo
        '
        Me.cCodigo.DefaultNodeImage = Nothing
        Me.cCodigo.HeaderText = "Código"
        Me.cCodigo.Name = "cCodigo"
        Me.cCodigo.SortMode = CType(Constant43.Value(978034169), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'cDescrip
        '
        Me.cDescrip.HeaderText = "Descripción"
        Me.cDescrip.Name = "cDescrip"
        Me.cDescrip.SortMode = CType(Constant72.Value(-301259706), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'cProd
        '
        Me.cProd.HeaderText = "Producir"
        Me.cProd.Name = "cProd"
        Me.cProd.SortMode = CType(Constant56.Value(906184473), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'cEntrega
        '
        Me.cEntrega.HeaderText = "Entrega"
        Me.cEntrega.Name = "cEntrega"
        Me.cEntrega.SortMode = CType(Constant60.Value(1657699143), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'cSaldo
        '
        Me.cSaldo.HeaderText = "Saldo"
        Me.cSaldo.Name = "cSaldo"
        Me.cSaldo.SortMode = CType(Constant25.Value(1544770292), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(Constant62.Value(-97510957), "jar.png")
        Me.ImageList2.Images.SetKeyName(Constant43.Value(978034168), "configuracion.png")
        Me.ImageList2.Images.SetKeyName(Constant77.Value(1888357252), "VICE01D.ICO")
        Me.ImageList2.Images.SetKeyName(Constant21.Value(-924670551), "SCREW00A.ICO")
        Me.ImageList2.Images.SetKeyName(Constant08.Value(-2043012457), "flask.png")
        Me.ImageList2.Images.SetKeyName(Constant74.Value(1714217783), "COGS02C.ICO")
        Me.ImageList2.Images.SetKeyName(Constant67.Value(1167043483), "box-label.png")
        Me.ImageList2.Images.SetKeyName(Constant50.Value(-1065516210), "Calc 1.ico")
        Me.ImageList2.Images.SetKeyName(Constant38.Value(1891833737), "1262723459.png")
        Me.ImageList2.Images.SetKeyName(Constant29.Value(-902017578), "industria.png")
        Me.ImageList2.Images.SetKeyName(Constant75.Value(-32294042), "flask-empty.png")
        Me.ImageList2.Images.SetKeyName(Constant11.Value(-1010917405), "car-red.png")
        Me.ImageList2.Images.SetKeyName(Constant38.Value(1891833749), "cog.png")
        Me.ImageList2.Images.SetKeyName(Constant49.Value(-1896010179), "kde6.png")
        Me.ImageList2.Images.SetKeyName(Constant60.Value(1657699153), "Run.png")
        Me.ImageList2.Images.SetKeyName(Constant50.Value(-1065516218), "DRILL01C.ICO")
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.SteelBlue
        Me.Label33.BorderStyle = CType(Constant47.Value(-107293474), System.Windows.Forms.BorderStyle)
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType(Constant98.Value(1908390589), System.Drawing.FontStyle), CType(Constant41.Value(592460459), System.Drawing.GraphicsUnit), CType(Constant82.Value(-289507929), Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(Constant51.Value(-625453503), Constant47.Value(-107293475))
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(Constant29.Value(-902017142), Constant50.Value(-1065516202))
        Me.Label33.TabIndex = Constant74.Value(1714217930)
        Me.Label33.Text = "      Seguimiento de Producción"
        Me.Label33.TextAlign = CType(Constant08.Value(-2043012477), System.Drawing.ContentAlignment)
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = Constant11.Value(-1010917399) <> 0
        Me.DataGridViewTextBoxColumn1.Width = Constant11.Value(-1010918307)
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = Constant19.Value(824194485) <> 0
        Me.DataGridViewTextBoxColumn2.Width = Constant65.Value(-1070480988)
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle113.Alignment = CType(Constant56.Value(906183705), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle113.Format = "N3"
        DataGridViewCellStyle113.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle113
        Me.DataGridViewTextBoxColumn3.HeaderText = "Almacén"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = Constant55.Value(-237670127) <> 0
        Me.DataGridViewTextBoxColumn3.Width = Constant38.Value(1891833794)
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle114.Alignment = CType(Constant43.Value(978034233), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle114
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = Constant10.Value(1398844434) <> 0
        Me.DataGridViewTextBoxColumn4.Width = Constant01.Value(-1371045123)
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = CType(Constant24.Value(-1719043435), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn5.FillWeight = 180.8511!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Ord. Prod."
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = Constant95.Value(1378940259) <> 0
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = CType(Constant67.Value(1167043473), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn6.FillWeight = 19.14894!
        Me.DataGridViewTextBoxColumn6.HeaderText = "idProd"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = Constant72.Value(-301259703) <> 0
        Me.DataGridViewTextBoxColumn6.Visible = Constant94.Value(-2090712210) <> 0
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "idAlm"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = Constant47.Value(-107293474) <> 0
        Me.DataGridViewTextBoxColumn7.Visible = Constant27.Value(1394607094) <> 0
        Me.DataGridViewTextBoxColumn7.Width = Constant59.Value(563697552)
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "idUnidad"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = Constant02.Value(-1582271163) <> 0
        Me.DataGridViewTextBoxColumn8.Visible = Constant09.Value(-734073675) <> 0
        Me.DataGridViewTextBoxColumn8.Width = Constant67.Value(1167043575)
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = CType(Constant29.Value(-902017569), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn9.HeaderText = "Lote"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = Constant73.Value(342427676) <> 0
        Me.DataGridViewTextBoxColumn9.Visible = Constant92.Value(1683280614) <> 0
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = Constant62.Value(-97510932) <> 0
        Me.DataGridViewTextBoxColumn10.Visible = Constant86.Value(1435653526) <> 0
        Me.DataGridViewTextBoxColumn10.Width = Constant19.Value(824194507)
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = CType(Constant39.Value(-586293662), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn11.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = Constant23.Value(-323861691) <> 0
        Me.DataGridViewTextBoxColumn11.Visible = Constant40.Value(682347614) <> 0
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle115.Alignment = CType(Constant24.Value(-1719043419), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle115.Format = "N3"
        DataGridViewCellStyle115.NullValue = Nothing
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle115
        Me.DataGridViewTextBoxColumn12.HeaderText = "Almacén"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = Constant93.Value(1399689923) <> 0
        Me.DataGridViewTextBoxColumn12.Visible = Constant84.Value(1695972673) <> 0
        Me.DataGridViewTextBoxColumn12.Width = Constant37.Value(-421179328)
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle116.Alignment = CType(Constant84.Value(1695972609), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle116
        Me.DataGridViewTextBoxColumn13.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = Constant09.Value(-734073670) <> 0
        Me.DataGridViewTextBoxColumn13.Width = Constant80.Value(-1167723976)

    End Sub

End Class
End Namespace
