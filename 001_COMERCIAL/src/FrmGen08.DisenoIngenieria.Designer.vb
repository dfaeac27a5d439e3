Namespace COMERCIAL
Partial Class FrmGen08
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label9.Location = New System.Drawing.Point(qdqztapi.xvskbzug(-1101234788), yohfuwow.iutgvaqt(81382854))
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(aphawvfk.uycgugmh(1908377014), aphawvfk.uycgugmh(1908390575))
        Me.Label9.TabIndex = sgtxqkze.chqyuzvt(-2043012458)
        Me.Label9.Text = "Catálogo de movimientos de almacén"
        Me.Panel12.BorderStyle = CType(htngamhc.mmbozrhi(-107293474), System.Windows.Forms.BorderStyle)
        Me.Panel12.Controls.Add(Me.chkEntradaLotesCompletos)
        Me.Panel12.Controls.Add(Me.chkAlmAdmon)
        Me.Panel12.Controls.Add(Me.chkFechaMov)
        Me.Panel12.Controls.Add(Me.Panel1)
        Me.Panel12.Controls.Add(Me.txtTiempoTolerancia)
        Me.Panel12.Controls.Add(Me.Label22)
        Me.Panel12.Controls.Add(Me.chkFacEmpaque)
        Me.Panel12.Controls.Add(Me.Label15)
        Me.Panel12.Location = New System.Drawing.Point(fhyztvjf.ftdvapxj(1398844432), mpzwlopn.gibvctoy(1544770290))
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(sgtxqkze.chqyuzvt(-2042764288), jmptcpdw.plknkrqu(-1145748185))
        Me.Panel12.TabIndex = 2
        '
        'chkEntradaLotesCompletos
        '
        Me.chkEntradaLotesCompletos.Location = New System.Drawing.Point(xdcxxdzj.syvlqokm(1714217780), pcjtskvx.hypoytwc(-1167724006))
        Me.chkEntradaLotesCompletos.Name = "chkEntradaLotesCompletos"
        Me.chkEntradaLotesCompletos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEntradaLotesCompletos.Size = New System.Drawing.Size(qdqztapi.xvskbzug(-1101235018), rlmdwweo.lozkltfj(921832684))
        Me.chkEntradaLotesCompletos.TabIndex = qzultemr.tfdrgwnd(-1019444355)
        Me.chkEntradaLotesCompletos.Text = "Permitir entrada de producción solo de lotes completos "
        Me.chkEntradaLotesCompletos.UseVisualStyleBackColor = True
        Me.chkEntradaLotesCompletos.Visible = False
        '
        'chkAlmAdmon
        '
        Me.chkAlmAdmon.Location = New System.Drawing.Point(cwxypwxa.hdodbdao(1953453643), oirfaqqe.pctrfbqg(-32294029))
        Me.chkAlmAdmon.Name = "chkAlmAdmon"
        Me.chkAlmAdmon.RightToLeft = CType(ulmjplgm.xwrcxgml(1056821495), System.Windows.Forms.RightToLeft)
        Me.chkAlmAdmon.Size = New System.Drawing.Size(ulkezwwz.taxjplxz(-389326862), zpvkwzyh.xhtktbnl(1394607079))
        Me.chkAlmAdmon.TabIndex = twvwoygg.asvzfkyz(-1566396313)
        Me.chkAlmAdmon.Text = "Respetar almacén del sistema administrativo"
        Me.chkAlmAdmon.UseVisualStyleBackColor = True
        '
        'chkFechaMov
        '
        Me.chkFechaMov.Location = New System.Drawing.Point(afgmbyol.acldftuc(-1010917396), aedgvgot.twkivhjf(-836663698))
        Me.chkFechaMov.Name = "chkFechaMov"
        Me.chkFechaMov.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFechaMov.Size = New System.Drawing.Size(dchftoyk.hegbfwms(906183735), vocjuckx.bjqmnxdp(1399690035))
        Me.chkFechaMov.TabIndex = oimomdzr.ujtlqqip(524477945)
        Me.chkFechaMov.Text = "Permitir modificar fechas en movimientos de almacén      "
        Me.chkFechaMov.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = CType(zpvkwzyh.xhtktbnl(1394607095), System.Windows.Forms.BorderStyle)
        Me.Panel1.Location = New System.Drawing.Point(ancjntak.kbhrirhc(-856300592), rfxgojvt.imesbzwg(-2119584687))
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(mjtktqlq.qdjjnnsy(-1209354351), zzydziyo.lzeqnqbp(1167043494))
        Me.Panel1.TabIndex = tumbmemy.dgrigcqu(-1231627114)
        Me.Panel1.Visible = False
        '
        'txtTiempoTolerancia
        '
        Me.txtTiempoTolerancia.BackColor = System.Drawing.Color.White
        Me.txtTiempoTolerancia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTiempoTolerancia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTiempoTolerancia.Location = New System.Drawing.Point(cavteadz.ooddsato(1190755730), owscelyk.dwtyzddx(-994308368))
        Me.txtTiempoTolerancia.Name = "txtTiempoTolerancia"
        Me.txtTiempoTolerancia.Size = New System.Drawing.Size(xelyoyqa.yhdmwfba(1372177266), pjswmkjy.ulrlmsuz(410371631))
        Me.txtTiempoTolerancia.TabIndex = afgmbyol.acldftuc(-1010918364)
        Me.txtTiempoTolerancia.TextAlign = CType(nohjqoyi.osrtduxo(-734073669), System.Windows.Forms.HorizontalAlignment)
        Me.txtTiempoTolerancia.Visible = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(wdfrbopj.qkflqfks(-245093039), bgnfzils.imntigja(832102088))
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(gyncpiwp.zyeiyqfr(-1896010084), mliwsdkh.nunjsqzp(-2112237399))
        Me.Label22.TabIndex = aeonqqyp.yuomciux(1139573736)
        Me.Label22.Text = "Tiempo de Tolerancia Seguimiento de Producción"
        Me.Label22.Visible = False
        '
        'chkFacEmpaque
        '
        Me.chkFacEmpaque.AutoSize = True
        Me.chkFacEmpaque.Location = New System.Drawing.Point(xpxmjssq.yvmtbjup(-1195569190), nrxlerie.tckktdzn(1683280609))
        Me.chkFacEmpaque.Name = "chkFacEmpaque"
        Me.chkFacEmpaque.Size = New System.Drawing.Size(qxebmegz.cxbdsqur(1372039953), chvjdlzo.glwevefv(978034155))
        Me.chkFacEmpaque.TabIndex = 1
        Me.chkFacEmpaque.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label15.Location = New System.Drawing.Point(obvmuzdv.kptrrwrd(-323861680), ycziqhfg.bxvywpmh(-237670124))
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(dedaewyu.snrpmzls(-2090712071), yohfuwow.iutgvaqt(81382861))
        Me.Label15.TabIndex = wxnzelkv.aiwifzon(-444228189)
        Me.Label15.Text = "Revisar factor de empaque"
        Me.Label15.TextAlign = CType(fucifcph.sjisrweg(901080954), System.Drawing.ContentAlignment)
        '
        'dgvCatAlmacenes
        '
        Me.dgvCatAlmacenes.AllowUserToAddRows = False
        Me.dgvCatAlmacenes.AllowUserToDeleteRows = False
        Me.dgvCatAlmacenes.AllowUserToResizeColumns = False
        Me.dgvCatAlmacenes.AllowUserToResizeRows = False
        Me.dgvCatAlmacenes.BackgroundColor = System.Drawing.Color.White
        Me.dgvCatAlmacenes.BorderStyle = CType(qxebmegz.cxbdsqur(1372039966), System.Windows.Forms.BorderStyle)
        DataGridViewCellStyle7.Alignment = CType(socjyljs.jwhyhtcs(1030233427), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(mliwsdkh.nunjsqzp(-2112237436), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(mdrjqrrl.ymyilcro(342427677), Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = CType(fnzfrzyw.yreuqbrg(798391986), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCatAlmacenes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvCatAlmacenes.ColumnHeadersHeightSizeMode = CType(zikuripi.hshynuhk(1581568559), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Me.dgvCatAlmacenes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Adescrip, Me.Aclave, Me.Aident})
        DataGridViewCellStyle8.Alignment = CType(otjurzga.cekyelxv(-625453506), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(qdqztapi.xvskbzug(-1101234782), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = CType(qvulqxfm.todhmjmk(592460458), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCatAlmacenes.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvCatAlmacenes.Location = New System.Drawing.Point(htngamhc.mmbozrhi(-107293476), bimbpzja.klkbovdn(-100519698))
        Me.dgvCatAlmacenes.Margin = New System.Windows.Forms.Padding(zeynacwt.ndjenyla(-1212193238))
        Me.dgvCatAlmacenes.MultiSelect = False
        Me.dgvCatAlmacenes.Name = "dgvCatAlmacenes"
        Me.dgvCatAlmacenes.ReadOnly = True
        DataGridViewCellStyle11.Alignment = CType(zpvkwzyh.xhtktbnl(1394607078), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(zeynacwt.ndjenyla(-1212193236), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCatAlmacenes.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvCatAlmacenes.RowHeadersVisible = False
        Me.dgvCatAlmacenes.ScrollBars = CType(fucifcph.sjisrweg(901080940), System.Windows.Forms.ScrollBars)
        Me.dgvCatAlmacenes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCatAlmacenes.Size = New System.Drawing.Size(socjyljs.jwhyhtcs(1030233310), kcjfrppw.shfkbaqt(563697621))
        Me.dgvCatAlmacenes.StandardTab = True
        Me.dgvCatAlmacenes.TabIndex = 3
        '
        'Adescrip
        '
        Me.Adescrip.AutoSizeMode = CType(ildhvcmw.lekotjvu(-97510941), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.Adescrip.DataPropertyName = "descrip"
        Me.Adescrip.HeaderText = "Descripción"
        Me.Adescrip.Name = "Adescrip"
        Me.Adescrip.ReadOnly = True
        Me.Adescrip.Resizable = CType(xpxmjssq.yvmtbjup(-1195569194), System.Windows.Forms.DataGridViewTriState)
        Me.Adescrip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Aclave
        '
        Me.Aclave.DataPropertyName = "clave"
        Me.Aclave.HeaderText = "Clave"
        Me.Aclave.Name = "Aclave"
        Me.Aclave.ReadOnly = True
        Me.Aclave.Visible = False
        Me.Aclave.Width = xpxmjssq.yvmtbjup(-1195569366)
        '
        'Aident
        '
        Me.Aident.DataPropertyName = "ident"
        Me.Aident.HeaderText = "ident"
        Me.Aident.Name = "Aident"
        Me.Aident.ReadOnly = True
        Me.Aident.Visible = False
        '
        'dgvCatAConcep
        '
        Me.dgvCatAConcep.AllowUserToAddRows = False
        Me.dgvCatAConcep.AllowUserToDeleteRows = False
        Me.dgvCatAConcep.AllowUserToResizeColumns = False
        Me.dgvCatAConcep.AllowUserToResizeRows = False
        Me.dgvCatAConcep.BackgroundColor = System.Drawing.Color.White
        Me.dgvCatAConcep.BorderStyle = CType(ulodjipi.ejdbyzur(824194482), System.Windows.Forms.BorderStyle)
        DataGridViewCellStyle12.Alignment = CType(yqguzjvj.vkypezqp(682347612), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(wmyeifnt.opxgjwgw(2009406538), Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = CType(wxnzelkv.aiwifzon(-444228190), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCatAConcep.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvCatAConcep.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCatAConcep.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ACdescrip, Me.ACselec})
        DataGridViewCellStyle5.Alignment = CType(dedaewyu.snrpmzls(-2090712194), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(dchftoyk.hegbfwms(906184473), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = CType(dedaewyu.snrpmzls(-2090712208), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCatAConcep.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvCatAConcep.Location = New System.Drawing.Point(zpvkwzyh.xhtktbnl(1394607097), aeonqqyp.yuomciux(1139572865))
        Me.dgvCatAConcep.Margin = New System.Windows.Forms.Padding(bimbpzja.klkbovdn(-100519676))
        Me.dgvCatAConcep.MultiSelect = False
        Me.dgvCatAConcep.Name = "dgvCatAConcep"
        DataGridViewCellStyle13.Alignment = CType(oyxwgrxj.aioilfms(1477640177), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(ulodjipi.ejdbyzur(824194484), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(gyncpiwp.zyeiyqfr(-1896010194), Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = CType(gyncpiwp.zyeiyqfr(-1896010207), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCatAConcep.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvCatAConcep.RowHeadersVisible = False
        Me.dgvCatAConcep.ScrollBars = CType(aedgvgot.twkivhjf(-836663695), System.Windows.Forms.ScrollBars)
        Me.dgvCatAConcep.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCatAConcep.Size = New System.Drawing.Size(zikuripi.hshynuhk(1581568178), wpoxrqom.relycciq(-271287760))
        Me.dgvCatAConcep.StandardTab = True
        Me.dgvCatAConcep.TabIndex = pjswmkjy.ulrlmsuz(410371622)
        '
        'ACdescrip
        '
        Me.ACdescrip.AutoSizeMode = CType(wmyeifnt.opxgjwgw(2009400250), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.ACdescrip.DataPropertyName = "descrip"
        Me.ACdescrip.HeaderText = "Descripción"
        Me.ACdescrip.Name = "ACdescrip"
        Me.ACdescrip.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ACdescrip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ACselec
        '
        Me.ACselec.DataPropertyName = "selec"
        Me.ACselec.HeaderText = "Selección"
        Me.ACselec.Name = "ACselec"
        Me.ACselec.Resizable = CType(ycziqhfg.bxvywpmh(-237670122), System.Windows.Forms.DataGridViewTriState)
        Me.ACselec.Width = fucifcph.sjisrweg(901080214)
        '
        'tbpIngenieria
        '
        Me.tbpIngenieria.BackColor = System.Drawing.Color.Transparent
        Me.tbpIngenieria.Controls.Add(Me.Panel28)
        Me.tbpIngenieria.Controls.Add(Me.Panel5)
        Me.tbpIngenieria.Controls.Add(Me.Panel18)
        Me.tbpIngenieria.Controls.Add(Me.dgvCatIngenieria)
        Me.tbpIngenieria.Controls.Add(Me.dgvCatIMoldes)
        Me.tbpIngenieria.Location = New System.Drawing.Point(fhyztvjf.ftdvapxj(1398844433), mliwsdkh.nunjsqzp(-2112237396))
        Me.tbpIngenieria.Name = "tbpIngenieria"
        Me.tbpIngenieria.Padding = New System.Windows.Forms.Padding(oimomdzr.ujtlqqip(524477879))
        Me.tbpIngenieria.Size = New System.Drawing.Size(grtdnbvz.tgqnvpns(1695970029), grtdnbvz.tgqnvpns(1695970014))
        Me.tbpIngenieria.TabIndex = zeynacwt.ndjenyla(-1212193238)
        Me.tbpIngenieria.Text = "Ingeniería"
        Me.tbpIngenieria.UseVisualStyleBackColor = True
        '
        'Panel28
        '
        Me.Panel28.Anchor = CType(rfxgojvt.imesbzwg(-2119584644), System.Windows.Forms.AnchorStyles)
        Me.Panel28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel28.BackgroundImage = Global.My.Resources.Resources.degradado2
        Me.Panel28.BackgroundImageLayout = CType(gyncpiwp.zyeiyqfr(-1896010205), System.Windows.Forms.ImageLayout)
        Me.Panel28.Controls.Add(Me.Label29)
        Me.Panel28.Location = New System.Drawing.Point(ulkezwwz.taxjplxz(-389327084), xdcxxdzj.syvlqokm(1714220118))
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(dchftoyk.hegbfwms(906184100), jcwqjebg.wzpwfbka(-289507912))
        Me.Panel28.TabIndex = fucifcph.sjisrweg(901080251)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label29.Location = New System.Drawing.Point(zeynacwt.ndjenyla(-1212193242), dedaewyu.snrpmzls(-2090712208))
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(sbchsqdu.sbtdztic(1435653770), rlmdwweo.lozkltfj(921832658))
        Me.Label29.TabIndex = owscelyk.dwtyzddx(-994308456)
        Me.Label29.Text = "Catálogo de propietarios de operaciones"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(nrxlerie.tckktdzn(1683280635), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.BackgroundImage = Global.My.Resources.Resources.degradado2
        Me.Panel5.BackgroundImageLayout = CType(twvwoygg.asvzfkyz(-1566395980), System.Windows.Forms.ImageLayout)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(xpxmjssq.yvmtbjup(-1195569190), zzydziyo.lzeqnqbp(1167043521))
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(ctluylri.ahdafbqh(1103606814), edxggdvo.gpyxuibn(1888357271))
        Me.Panel5.TabIndex = yohfuwow.iutgvaqt(81382408)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(qiuhmrfh.eatrdann(-136063638), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label5.Location = New System.Drawing.Point(ejfiewph.tfglxifi(175808082), oimomdzr.ujtlqqip(524477876))
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(afgmbyol.acldftuc(-1010918195), bgnfzils.imntigja(832102084))
        Me.Label5.TabIndex = oyxwgrxj.aioilfms(1477640078)
        Me.Label5.Text = "Catálogo de elementos en la estructura"
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = CType(ctluylri.ahdafbqh(1103604378), System.Windows.Forms.BorderStyle)
        Me.Panel18.Controls.Add(Me.chkLoteProd)
        Me.Panel18.Controls.Add(Me.Label67)
        Me.Panel18.Controls.Add(Me.lblTexto)
        Me.Panel18.Controls.Add(Me.chkDecimalProd)
        Me.Panel18.Controls.Add(Me.Label30)
        Me.Panel18.Controls.Add(Me.chkRangoDesv)
        Me.Panel18.Controls.Add(Me.nuddecimales)
        Me.Panel18.Controls.Add(Me.lbldecimal)
        Me.Panel18.Controls.Add(Me.chkCartaAprob)
        Me.Panel18.Controls.Add(Me.Label17)
        Me.Panel18.Controls.Add(Me.Label18)
        Me.Panel18.Controls.Add(Me.chkEstructura)
        Me.Panel18.Location = New System.Drawing.Point(sgziwnps.zoebkkrv(-1582271168), oimomdzr.ujtlqqip(524477879))
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(xpxmjssq.yvmtbjup(-1195569060), ycziqhfg.bxvywpmh(-237670017))
        Me.Panel18.TabIndex = twvwoygg.asvzfkyz(-1566395977)
        '
        'chkLoteProd
        '
        Me.chkLoteProd.AutoSize = True
        Me.chkLoteProd.Location = New System.Drawing.Point(wmyeifnt.opxgjwgw(2009406529), rfxgojvt.imesbzwg(-2119584674))
        Me.chkLoteProd.Name = "chkLoteProd"
        Me.chkLoteProd.Size = New System.Drawing.Size(ulkezwwz.taxjplxz(-389327091), qdqztapi.xvskbzug(-1101234796))
        Me.chkLoteProd.TabIndex = mdoyxbeu.difuxznp(-1065516259)
        Me.chkLoteProd.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Location = New System.Drawing.Point(eeevnglp.qlncsmjn(674315785), mdrjqrrl.ymyilcro(342427686))
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(mysyhrdz.matbzqcz(2130675899), lxzkqvbb.rllphgqb(-394928386))
        Me.Label67.TabIndex = ulkezwwz.taxjplxz(-389327031)
        Me.Label67.Text = "Solicitar lote productivo de entrega"
        '
        'lblTexto
        '
        Me.lblTexto.BackColor = System.Drawing.Color.Transparent
        Me.lblTexto.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTexto.Location = New System.Drawing.Point(edxggdvo.gpyxuibn(1888356981), zizdrgpo.uiyikdvh(1657699181))
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(srcjlnoh.fphctomi(1313515043), ulmjplgm.xwrcxgml(1056821280))
        Me.lblTexto.TabIndex = mdoyxbeu.difuxznp(-1065516261)
        Me.lblTexto.Text = "Nota: Los cálculos de costos e inventario se tomarán en base a los decimales del S" & _
            "istema Administrativo"
        '
        'chkDecimalProd
        '
        Me.chkDecimalProd.AutoSize = True
        Me.chkDecimalProd.Location = New System.Drawing.Point(ilejnoim.zhsdimsx(-1546013645), wgkhetse.dnbukuez(-1371045196))
        Me.chkDecimalProd.Name = "chkDecimalProd"
        Me.chkDecimalProd.Size = New System.Drawing.Size(tymozqfx.ssthdbpe(1638126045), htngamhc.mmbozrhi(-107293463))
        Me.chkDecimalProd.TabIndex = oyxwgrxj.aioilfms(1477639984)
        Me.chkDecimalProd.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(fnzfrzyw.yreuqbrg(798376326), xcgckazk.ghljsdmq(-902017584))
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(dedaewyu.snrpmzls(-2090712294), ulodjipi.ejdbyzur(824194441))
        Me.Label30.TabIndex = eeevnglp.qlncsmjn(674315826)
        Me.Label30.Text = "Rango de desviación"
        '
        'chkRangoDesv
        '
        Me.chkRangoDesv.AutoSize = True
        Me.chkRangoDesv.Location = New System.Drawing.Point(qiuhmrfh.eatrdann(-136063469), sgziwnps.zoebkkrv(-1582271106))
        Me.chkRangoDesv.Name = "chkRangoDesv"
        Me.chkRangoDesv.Size = New System.Drawing.Size(mpzwlopn.gibvctoy(1544770311), vocjuckx.bjqmnxdp(1399690038))
        Me.chkRangoDesv.TabIndex = rfxgojvt.imesbzwg(-2119584710)
        Me.chkRangoDesv.UseVisualStyleBackColor = True
        '
        'nuddecimales
        '
        Me.nuddecimales.Location = New System.Drawing.Point(zeynacwt.ndjenyla(-1212193561), otjurzga.cekyelxv(-625453515))
        Me.nuddecimales.Maximum = New Decimal(New Integer() {kcjfrppw.shfkbaqt(563697597), 0, 0, 0})
        Me.nuddecimales.Name = "nuddecimales"
        Me.nuddecimales.Size = New System.Drawing.Size(yqguzjvj.vkypezqp(682347570), jmptcpdw.plknkrqu(-1145748205))
        Me.nuddecimales.TabIndex = fnzfrzyw.yreuqbrg(798376269)
        Me.nuddecimales.TextAlign = CType(pjswmkjy.ulrlmsuz(410371620), System.Windows.Forms.HorizontalAlignment)
        '
        'lbldecimal
        '
        Me.lbldecimal.AutoSize = True
        Me.lbldecimal.BackColor = System.Drawing.Color.Transparent
        Me.lbldecimal.Location = New System.Drawing.Point(bgnfzils.imntigja(832101895), nohjqoyi.osrtduxo(-734073710))
        Me.lbldecimal.Name = "lbldecimal"
        Me.lbldecimal.Size = New System.Drawing.Size(qiuhmrfh.eatrdann(-136063587), skafdgsf.jaopvjry(-1217430400))
        Me.lbldecimal.TabIndex = lmbfrcvg.wzffliti(-301259701)
        Me.lbldecimal.Text = "Decimales"
        '
        'chkCartaAprob
        '
        Me.chkCartaAprob.AutoSize = True
        Me.chkCartaAprob.Location = New System.Drawing.Point(sgziwnps.zoebkkrv(-1582271107), nohjqoyi.osrtduxo(-734073715))
        Me.chkCartaAprob.Name = "chkCartaAprob"
        Me.chkCartaAprob.Size = New System.Drawing.Size(oirfaqqe.pctrfbqg(-32294045), zpvkwzyh.xhtktbnl(1394607076))
        Me.chkCartaAprob.TabIndex = fhyztvjf.ftdvapxj(1398844435)
        Me.chkCartaAprob.UseVisualStyleBackColor = True
        Me.chkCartaAprob.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(yohfuwow.iutgvaqt(81382879), qvulqxfm.todhmjmk(592460457))
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(tumbmemy.dgrigcqu(-1231627096), rfxgojvt.imesbzwg(-2119584644))
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Revisar estructura"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(tumbmemy.dgrigcqu(-1231627030), xcgckazk.ghljsdmq(-902017593))
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(ulkezwwz.taxjplxz(-389326963), rfxgojvt.imesbzwg(-2119584644))
        Me.Label18.TabIndex = zeynacwt.ndjenyla(-1212193236)
        Me.Label18.Text = "Revisar Carta de Aprobación"
        Me.Label18.Visible = False
        '
        'chkEstructura
        '
        Me.chkEstructura.AutoSize = True
        Me.chkEstructura.Enabled = False
        Me.chkEstructura.Location = New System.Drawing.Point(vqlaautl.sutptlwu(-606850344), htzohitr.fnxgeshl(1535764257))
        Me.chkEstructura.Name = "chkEstructura"
        Me.chkEstructura.Size = New System.Drawing.Size(wzwbiqhn.sfelgrqe(-1719043434), eeevnglp.qlncsmjn(674316020))
        Me.chkEstructura.TabIndex = mjtktqlq.qdjjnnsy(-1209354247)
        Me.chkEstructura.UseVisualStyleBackColor = True
        '
        'dgvCatIngenieria
        '
        Me.dgvCatIngenieria.AllowUserToAddRows = False
        Me.dgvCatIngenieria.AllowUserToDeleteRows = False
        Me.dgvCatIngenieria.AllowUserToResizeColumns = False
        Me.dgvCatIngenieria.AllowUserToResizeRows = False
        Me.dgvCatIngenieria.BackgroundColor = System.Drawing.Color.White
        Me.dgvCatIngenieria.BorderStyle = CType(fnzfrzyw.yreuqbrg(798391987), System.Windows.Forms.BorderStyle)
        DataGridViewCellStyle14.Alignment = CType(sgtxqkze.chqyuzvt(-2043012459), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(xcgckazk.ghljsdmq(-902017617), Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = CType(fucifcph.sjisrweg(901080939), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCatIngenieria.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvCatIngenieria.ColumnHeadersHeightSizeMode = CType(sgtxqkze.chqyuzvt(-2043012459), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Me.dgvCatIngenieria.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Iclave, Me.Idescrip, Me.Iident, Me.cSelec1, Me.cSelec2})
        DataGridViewCellStyle9.Alignment = CType(aeonqqyp.yuomciux(1139573712), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(htzohitr.fnxgeshl(1535764286), Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = CType(otjurzga.cekyelxv(-625453504), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCatIngenieria.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvCatIngenieria.Location = New System.Drawing.Point(ulodjipi.ejdbyzur(824194446), owscelyk.dwtyzddx(-994308594))
        Me.dgvCatIngenieria.Margin = New System.Windows.Forms.Padding(ulkezwwz.taxjplxz(-389327080))
        Me.dgvCatIngenieria.MultiSelect = False
        Me.dgvCatIngenieria.Name = "dgvCatIngenieria"
        DataGridViewCellStyle10.Alignment = CType(xrsxcdpv.xrpblrod(-924670566), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(grtdnbvz.tgqnvpns(1695972673), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = CType(gikdlpwq.dlpdbvcp(706025441), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCatIngenieria.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvCatIngenieria.RowHeadersVisible = False
        Me.dgvCatIngenieria.ScrollBars = CType(yluqxhpv.axfhulqn(384045175), System.Windows.Forms.ScrollBars)
        Me.dgvCatIngenieria.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCatIngenieria.Size = New System.Drawing.Size(nrxlerie.tckktdzn(1683280739), aeonqqyp.yuomciux(1139573516))
        Me.dgvCatIngenieria.StandardTab = True
        Me.dgvCatIngenieria.TabIndex = 3
        '
        'Iclave
        '
        Me.Iclave.DataPropertyName = "clave"
        Me.Iclave.HeaderText = "Clave"
        Me.Iclave.Name = "Iclave"
        Me.Iclave.Resizable = CType(ycziqhfg.bxvywpmh(-237670122), System.Windows.Forms.DataGridViewTriState)
        Me.Iclave.SortMode = CType(aedgvgot.twkivhjf(-836663681), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.Iclave.Width = zzydziyo.lzeqnqbp(1167043535)
        '
        'Idescrip
        '
        Me.Idescrip.DataPropertyName = "descrip"
        Me.Idescrip.HeaderText = "Descripción"
        Me.Idescrip.Name = "Idescrip"
        Me.Idescrip.Resizable = CType(zeynacwt.ndjenyla(-1212193238), System.Windows.Forms.DataGridViewTriState)
        Me.Idescrip.SortMode = CType(aeonqqyp.yuomciux(1139573728), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.Idescrip.Width = lmbfrcvg.wzffliti(-301262016)
        '
        'Iident
        '
        Me.Iident.DataPropertyName = "ident"
        Me.Iident.HeaderText = "ident"
        Me.Iident.Name = "Iident"
        Me.Iident.ReadOnly = True
        Me.Iident.Visible = False
        '
        'cSelec1
        '
        Me.cSelec1.AutoSizeMode = CType(wgkhetse.dnbukuez(-1371045187), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.cSelec1.HeaderText = "Selec"
        Me.cSelec1.Name = "cSelec1"
        Me.cSelec1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cSelec1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'cSelec2
        '
        Me.cSelec2.HeaderText = "Selec2"
        Me.cSelec2.Name = "cSelec2"
        Me.cSelec2.Visible = False
        '
        'dgvCatIMoldes
        '
        Me.dgvCatIMoldes.AllowUserToDeleteRows = False
        Me.dgvCatIMoldes.AllowUserToResizeColumns = False
        Me.dgvCatIMoldes.AllowUserToResizeRows = False
        Me.dgvCatIMoldes.BackgroundColor = System.Drawing.Color.White
        Me.dgvCatIMoldes.BorderStyle = CType(pcjtskvx.hypoytwc(-1167723791), System.Windows.Forms.BorderStyle)
        DataGridViewCellStyle1.Alignment = CType(xpxmjssq.yvmtbjup(-1195569194), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(kcjfrppw.shfkbaqt(563697574), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCatIMoldes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCatIMoldes.ColumnHeadersHeightSizeMode = CType(zeynacwt.ndjenyla(-1212193238), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Me.dgvCatIMoldes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IMclave, Me.IMdescrip, Me.IMident})
        DataGridViewCellStyle2.Alignment = CType(ildhvcmw.lekotjvu(-97510941), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(ojzbimzk.gdtnltki(1378940258), Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCatIMoldes.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCatIMoldes.Location = New System.Drawing.Point(zpvkwzyh.xhtktbnl(1394607100), ycziqhfg.bxvywpmh(-237669863))
        Me.dgvCatIMoldes.Margin = New System.Windows.Forms.Padding(gyncpiwp.zyeiyqfr(-1896010208))
        Me.dgvCatIMoldes.MultiSelect = False
        Me.dgvCatIMoldes.Name = "dgvCatIMoldes"
        DataGridViewCellStyle3.Alignment = CType(dedaewyu.snrpmzls(-2090712194), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(fnzfrzyw.yreuqbrg(798391985), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(qiuhmrfh.eatrdann(-136063659), Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = CType(mdrjqrrl.ymyilcro(342427676), System.Windows.Forms.DataGridViewTriState)
        Me.dgvCatIMoldes.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvCatIMoldes.RowHeadersVisible = False
        Me.dgvCatIMoldes.ScrollBars = CType(twvwoygg.asvzfkyz(-1566395977), System.Windows.Forms.ScrollBars)
        Me.dgvCatIMoldes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCatIMoldes.Size = New System.Drawing.Size(wmyeifnt.opxgjwgw(2009400005), socjyljs.jwhyhtcs(1030233557))
        Me.dgvCatIMoldes.StandardTab = True
        Me.dgvCatIMoldes.TabIndex = ayxefwfl.ibyrhvku(-421179239)
        '
        'IMclave
        '
        Me.IMclave.AutoSizeMode = CType(tymozqfx.ssthdbpe(1638126042), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.IMclave.DataPropertyName = "clave"
        Me.IMclave.HeaderText = "Descripción"
        Me.IMclave.Name = "IMclave"
        Me.IMclave.Resizable = CType(mliwsdkh.nunjsqzp(-2112237438), System.Windows.Forms.DataGridViewTriState)
        Me.IMclave.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'IMdescrip
        '
        Me.IMdescrip.DataPropertyName = "descrip"
        Me.IMdescrip.HeaderText = "descrip"
        Me.IMdescrip.Name = "IMdescrip"
        Me.IMdescrip.ReadOnly = True
        Me.IMdescrip.Visible = False
        Me.IMdescrip.Width = yqguzjvj.vkypezqp(682348428)
        '
        'IMident
        '
        Me.IMident.DataPropertyName = "ident"
        Me.IMident.HeaderText = "ident"
        Me.IMident.Name = "IMident"
        Me.IMident.ReadOnly = True
        Me.IMident.Visible = False
        '
        'tbpPlaneacion
        '
        Me.tbpPlaneacion.BackColor = System.Drawing.Color.Transparent
        Me.tbpPlaneacion.Controls.Add(Me.Panel10)
        Me.tbpPlaneacion.Controls.Add(Me.Panel23)
        Me.tbpPlaneacion.Controls.Add(Me.Panel20)
        Me.tbpPlaneacion.Controls.Add(Me.Panel17)
        Me.tbpPlaneacion.Controls.Add(Me.dgvCatPlaneacion)
        Me.tbpPlaneacion.Controls.Add(Me.Panel24)
        Me.tbpPlaneacion.Location = New System.Drawing.Point(tymozqfx.ssthdbpe(1638126038), chvjdlzo.glwevefv(978034129))
        Me.tbpPlaneacion.Name = "tbpPlaneacion"
        Me.tbpPlaneacion.Padding = New System.Windows.Forms.Padding(dcaqycav.lwtpnyeh(-356417753))
        Me.tbpPlaneacion.Size = New System.Drawing.Size(vocjuckx.bjqmnxdp(1399690412), tymozqfx.ssthdbpe(1638126377))
        Me.tbpPlaneacion.TabIndex = 1
        Me.tbpPlaneacion.Text = "Planeación"
        Me.tbpPlaneacion.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType(nrxlerie.tckktdzn(1683280635), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel10.BackgroundImage = Global.My.Resources.Resources.degradado2
        Me.Panel10.BackgroundImageLayout = CType(qiuhmrfh.eatrdann(-136063640), System.Windows.Forms.ImageLayout)
        Me.Panel10.Controls.Add(Me.Label11)
        Me.Panel10.Location = New System.Drawing.Point(sbchsqdu.sbtdztic(1435653520), aedgvgot.twkivhjf(-836663824))
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(socjyljs.jwhyhtcs(1030233302), ejfiewph.tfglxifi(175808099))
        Me.Panel10.TabIndex = ulmjplgm.xwrcxgml(1056821252)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(oimomdzr.ujtlqqip(524477768), Byte))
        Me.Label11.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label11.Location = New System.Drawing.Point(nrxlerie.tckktdzn(1683280636), dchftoyk.hegbfwms(906184487))
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(ojzbimzk.gdtnltki(1378939937), zizdrgpo.uiyikdvh(1657699152))
        Me.Label11.TabIndex = dchftoyk.hegbfwms(906184486)
        Me.Label11.Text = "Catálogo de tiempos muertos"
        '
        'Panel23
        '
        Me.Panel23.BackgroundImage = Global.My.Resources.Resources.degradado2
        Me.Panel23.BackgroundImageLayout = CType(vqlaautl.sutptlwu(-606850338), System.Windows.Forms.ImageLayout)
        Me.Panel23.BorderStyle = CType(ildhvcmw.lekotjvu(-97510932), System.Windows.Forms.BorderStyle)
        Me.Panel23.Controls.Add(Me.Label4)
        Me.Panel23.Location = New System.Drawing.Point(bgnfzils.imntigja(832102093), xcgckazk.ghljsdmq(-902017552))
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(mysyhrdz.matbzqcz(2130676141), cwxypwxa.hdodbdao(1953453657))
        Me.Panel23.TabIndex = vqlaautl.sutptlwu(-606850267)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(gyncpiwp.zyeiyqfr(-1896010207), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(oimomdzr.ujtlqqip(524477768), Byte))
        Me.Label4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label4.Location = New System.Drawing.Point(yqguzjvj.vkypezqp(682347612), xausjvtt.ihkvgnbo(-1370596498))
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(qvulqxfm.todhmjmk(592460413), eeqbjlsk.eptvlhzs(-1070480843))
        Me.Label4.TabIndex = xrsxcdpv.xrpblrod(-924670554)
        Me.Label4.Text = "Cliente stock"
        '
        'Panel20
        '
        Me.Panel20.BorderStyle = CType(qdqztapi.xvskbzug(-1101234781), System.Windows.Forms.BorderStyle)
        Me.Panel20.Controls.Add(Me.Panel16)
        Me.Panel20.Controls.Add(Me.Panel6)
        Me.Panel20.Controls.Add(Me.TextBox2)
        Me.Panel20.Controls.Add(Me.btnF3CA)
        Me.Panel20.Controls.Add(Me.TextBox1)
        Me.Panel20.Controls.Add(Me.btnF3CS)
        Me.Panel20.Controls.Add(Me.Label24)
        Me.Panel20.Controls.Add(Me.Panel21)
        Me.Panel20.Controls.Add(Me.Label23)
        Me.Panel20.Controls.Add(Me.txtNCS)
        Me.Panel20.Controls.Add(Me.Panel22)
        Me.Panel20.Controls.Add(Me.txtCS)
        Me.Panel20.Location = New System.Drawing.Point(yohfuwow.iutgvaqt(81382850), twvwoygg.asvzfkyz(-1566396292))
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(ayxefwfl.ibyrhvku(-421178598), ejfiewph.tfglxifi(175808151))
        Me.Panel20.TabIndex = skafdgsf.jaopvjry(-1217430334)
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = CType(mjtktqlq.qdjjnnsy(-1209354247), System.Windows.Forms.BorderStyle)
        Me.Panel16.Location = New System.Drawing.Point(edxggdvo.gpyxuibn(1888357051), bimbpzja.klkbovdn(-100519717))
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(wmyeifnt.opxgjwgw(2009400119), vocjuckx.bjqmnxdp(1399689923))
        Me.Panel16.TabIndex = aeonqqyp.yuomciux(1139573561)
        Me.Panel16.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = CType(ojzbimzk.gdtnltki(1378940259), System.Windows.Forms.BorderStyle)
        Me.Panel6.Location = New System.Drawing.Point(dukleedn.mvufbmcd(1891833644), uxaclete.lsauystl(-1351880637))
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(sgziwnps.zoebkkrv(-1582271179), mdrjqrrl.ymyilcro(342427676))
        Me.Panel6.TabIndex = mpzwlopn.gibvctoy(1544770350)
        Me.Panel6.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.BorderStyle = CType(fnzfrzyw.yreuqbrg(798391985), System.Windows.Forms.BorderStyle)
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(lgleoxgm.zzfxprcz(384711633), ctluylri.ahdafbqh(1103604472))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(zzydziyo.lzeqnqbp(1166562324), eeqbjlsk.eptvlhzs(-1070480845))
        Me.TextBox2.TabIndex = lmbfrcvg.wzffliti(-301259715)
        Me.TextBox2.TabStop = False
        Me.TextBox2.Visible = False
        '
        'btnF3CA
        '
        Me.btnF3CA.Image = Global.My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnF3CA.ImageAlign = CType(oimomdzr.ujtlqqip(524477880), System.Drawing.ContentAlignment)
        Me.btnF3CA.Location = New System.Drawing.Point(edxggdvo.gpyxuibn(1888356940), fucifcph.sjisrweg(901080948))
        Me.btnF3CA.Name = "btnF3CA"
        Me.btnF3CA.Size = New System.Drawing.Size(pjswmkjy.ulrlmsuz(410371659), dedaewyu.snrpmzls(-2090712251))
        Me.btnF3CA.TabIndex = ildhvcmw.lekotjvu(-97511009)
        Me.btnF3CA.Text = "F3"
        Me.btnF3CA.TextAlign = CType(yqguzjvj.vkypezqp(682347550), System.Drawing.ContentAlignment)
        Me.btnF3CA.UseVisualStyleBackColor = True
        Me.btnF3CA.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = CType(rfxgojvt.imesbzwg(-2119584661), System.Windows.Forms.BorderStyle)
        Me.TextBox1.Location = New System.Drawing.Point(xdcxxdzj.syvlqokm(1714217937), mdrjqrrl.ymyilcro(342427698))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(oipaatgm.sqdtgfjb(-1613166329), oimomdzr.ujtlqqip(524477885))
        Me.TextBox1.TabIndex = oyxwgrxj.aioilfms(1477640158)
        Me.TextBox1.TextAlign = CType(aphawvfk.uycgugmh(1908390588), System.Windows.Forms.HorizontalAlignment)
        Me.TextBox1.Visible = False
        '
        'btnF3CS
        '
        Me.btnF3CS.Image = Global.My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnF3CS.ImageAlign = CType(pjswmkjy.ulrlmsuz(410371634), System.Drawing.ContentAlignment)
        Me.btnF3CS.Location = New System.Drawing.Point(jmptcpdw.plknkrqu(-1145748055), vqlaautl.sutptlwu(-606850338))
        Me.btnF3CS.Name = "btnF3CS"
        Me.btnF3CS.Size = New System.Drawing.Size(eeevnglp.qlncsmjn(674315803), pcjtskvx.hypoytwc(-1167724020))
        Me.btnF3CS.TabIndex = zizdrgpo.uiyikdvh(1657699189)
        Me.btnF3CS.Text = "F3"
        Me.btnF3CS.TextAlign = CType(ulkezwwz.taxjplxz(-389327010), System.Drawing.ContentAlignment)
        Me.btnF3CS.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(ancjntak.kbhrirhc(-856298249), fnzfrzyw.yreuqbrg(798376272))
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(yluqxhpv.axfhulqn(384046043), eeqbjlsk.eptvlhzs(-1070480845))
        Me.Label24.TabIndex = wgkhetse.dnbukuez(-1371045203)
        Me.Label24.Text = "Cliente Agrupador:"
        Me.Label24.Visible = False
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Location = New System.Drawing.Point(oyxwgrxj.aioilfms(1477638312), xcgckazk.ghljsdmq(-902017597))
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(qzultemr.tfdrgwnd(-1019444294), pjswmkjy.ulrlmsuz(410371619))
        Me.Panel21.TabIndex = qxebmegz.cxbdsqur(1372039984)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(tumbmemy.dgrigcqu(-1231627070), kcjfrppw.shfkbaqt(563697597))
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(eeevnglp.qlncsmjn(674315837), zizdrgpo.uiyikdvh(1657699154))
        Me.Label23.TabIndex = skafdgsf.jaopvjry(-1217430304)
        Me.Label23.Text = "Cliente stock:"
        '
        'txtNCS
        '
        Me.txtNCS.BackColor = System.Drawing.SystemColors.Control
        Me.txtNCS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNCS.Enabled = False
        Me.txtNCS.Location = New System.Drawing.Point(nohjqoyi.osrtduxo(-734073438), chvjdlzo.glwevefv(978034162))
        Me.txtNCS.Name = "txtNCS"
        Me.txtNCS.ReadOnly = True
        Me.txtNCS.Size = New System.Drawing.Size(srcjlnoh.fphctomi(1313515235), srcjlnoh.fphctomi(1313515353))
        Me.txtNCS.TabIndex = jmptcpdw.plknkrqu(-1145748172)
        Me.txtNCS.TabStop = False
        '
        'Panel22
        '
        Me.Panel22.BorderStyle = CType(gikdlpwq.dlpdbvcp(706025441), System.Windows.Forms.BorderStyle)
        Me.Panel22.Location = New System.Drawing.Point(ojzbimzk.gdtnltki(1378940033), ctluylri.ahdafbqh(1103604364))
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(ycziqhfg.bxvywpmh(-237670079), xpxmjssq.yvmtbjup(-1195569193))
        Me.Panel22.TabIndex = ildhvcmw.lekotjvu(-97511012)
        '
        'txtCS
        '
        Me.txtCS.BackColor = System.Drawing.SystemColors.Control
    End Sub

End Class
End Namespace
