Namespace COMERCIAL
Partial Class FrmPln02
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.CANTIDAD_U.Visible = lmbfrcvg.wzffliti(-301259706) <> 0
        Me.RESERVADO.DataPropertyName = "RESERVADO"
        Me.RESERVADO.HeaderText = "RESERVADO"
        Me.RESERVADO.Name = "RESERVADO"
        Me.RESERVADO.ReadOnly = oimomdzr.ujtlqqip(524477769) <> 0
        Me.RESERVADO.Visible = ildhvcmw.lekotjvu(-97510957) <> 0
        Me.PRODUCIR.DataPropertyName = "PRODUCIR"
        Me.PRODUCIR.HeaderText = "PRODUCIR"
        Me.PRODUCIR.Name = "PRODUCIR"
        Me.PRODUCIR.ReadOnly = otjurzga.cekyelxv(-625453503) <> 0
        Me.PRODUCIR.Visible = fnzfrzyw.yreuqbrg(798391985) <> 0
        Me.TOTALPROD.DataPropertyName = "TOTALPROD"
        Me.TOTALPROD.HeaderText = "TOTALPROD"
        Me.TOTALPROD.Name = "TOTALPROD"
        Me.TOTALPROD.ReadOnly = xdcxxdzj.syvlqokm(1714217779) <> 0
        Me.TOTALPROD.Visible = xelyoyqa.yhdmwfba(1372177621) <> 0
        Me.MOLDE.DataPropertyName = "MOLDE"
        Me.MOLDE.HeaderText = "MOLDE"
        Me.MOLDE.Name = "MOLDE"
        Me.MOLDE.ReadOnly = owscelyk.dwtyzddx(-994308454) <> 0
        Me.MOLDE.Visible = zpvkwzyh.xhtktbnl(1394607094) <> 0
        Me.MAQUINA.DataPropertyName = "MAQUINA"
        Me.MAQUINA.HeaderText = "MAQUINA"
        Me.MAQUINA.Name = "MAQUINA"
        Me.MAQUINA.ReadOnly = ojzbimzk.gdtnltki(1378940259) <> 0
        Me.MAQUINA.Visible = bgnfzils.imntigja(832102091) <> 0
        Me.BTCAMBIOM.DataPropertyName = "BTCAMBIOM"
        Me.BTCAMBIOM.HeaderText = "BTCAMBIOM"
        Me.BTCAMBIOM.Name = "BTCAMBIOM"
        Me.BTCAMBIOM.ReadOnly = ojzbimzk.gdtnltki(1378940259) <> 0
        Me.BTCAMBIOM.Visible = tymozqfx.ssthdbpe(1638125994) <> 0
        Me.SUFIJO.DataPropertyName = "SUFIJO"
        Me.SUFIJO.HeaderText = "SUFIJO"
        Me.SUFIJO.Name = "SUFIJO"
        Me.SUFIJO.ReadOnly = gikdlpwq.dlpdbvcp(706025441) <> 0
        Me.SUFIJO.Visible = ojzbimzk.gdtnltki(1378940258) <> 0
        Me.IDENT.DataPropertyName = "IDENT"
        Me.IDENT.HeaderText = "IDENT"
        Me.IDENT.Name = "IDENT"
        Me.IDENT.ReadOnly = mdoyxbeu.difuxznp(-1065516216) <> 0
        Me.IDENT.Visible = gyncpiwp.zyeiyqfr(-1896010194) <> 0
        Me.CODIGO.DataPropertyName = "CODIGO"
        Me.CODIGO.HeaderText = "CODIGO"
        Me.CODIGO.Name = "CODIGO"
        Me.CODIGO.ReadOnly = mdoyxbeu.difuxznp(-1065516216) <> 0
        Me.CODIGO.Visible = zeynacwt.ndjenyla(-1212193236) <> 0
        Me.ORDEN.DataPropertyName = "ORDEN"
        Me.ORDEN.HeaderText = "ORDEN"
        Me.ORDEN.Name = "ORDEN"
        Me.ORDEN.ReadOnly = xdcxxdzj.syvlqokm(1714217779) <> 0
        Me.ORDEN.Visible = fucifcph.sjisrweg(901080938) <> 0
        Me.FOLIO.DataPropertyName = "FOLIO"
        Me.FOLIO.HeaderText = "FOLIO"
        Me.FOLIO.Name = "FOLIO"
        Me.FOLIO.ReadOnly = eeevnglp.qlncsmjn(674316003) <> 0
        Me.FOLIO.Visible = ctluylri.ahdafbqh(1103604379) <> 0
        Me.BMANTO.DataPropertyName = "BMANTO"
        Me.BMANTO.HeaderText = "BMANTO"
        Me.BMANTO.Name = "BMANTO"
        Me.BMANTO.ReadOnly = pjswmkjy.ulrlmsuz(410371619) <> 0
        Me.BMANTO.Visible = xausjvtt.ihkvgnbo(-1370596497) <> 0
        Me.BNOLABORAL.DataPropertyName = "BNOLABORAL"
        Me.BNOLABORAL.HeaderText = "BNOLABORAL"
        Me.BNOLABORAL.Name = "BNOLABORAL"
        Me.BNOLABORAL.ReadOnly = hxogvrnn.bevwjjte(-1538767304) <> 0
        Me.BNOLABORAL.Visible = eeqbjlsk.eptvlhzs(-1070480828) <> 0
        Me.PXHORA.DataPropertyName = "PXHORA"
        Me.PXHORA.HeaderText = "PXHORA"
        Me.PXHORA.Name = "PXHORA"
        Me.PXHORA.ReadOnly = owscelyk.dwtyzddx(-994308454) <> 0
        Me.PXHORA.Visible = rlmdwweo.lozkltfj(921832669) <> 0
        Me.PROCESO.DataPropertyName = "PROCESO"
        Me.PROCESO.HeaderText = "PROCESO"
        Me.PROCESO.Name = "PROCESO"
        Me.PROCESO.ReadOnly = rwknxqvx.kjjftger(-586293645) <> 0
        Me.PROCESO.Visible = qxebmegz.cxbdsqur(1372039936) <> 0
        Me.SECCION.DataPropertyName = "SECCION"
        Me.SECCION.HeaderText = "SECCION"
        Me.SECCION.Name = "SECCION"
        Me.SECCION.ReadOnly = oipaatgm.sqdtgfjb(-1613166249) <> 0
        Me.SECCION.Visible = zpvkwzyh.xhtktbnl(1394607094) <> 0
        Me.UNIDAD.DataPropertyName = "UNIDAD"
        Me.UNIDAD.HeaderText = "UNIDAD"
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.ReadOnly = pcjtskvx.hypoytwc(-1167723786) <> 0
        Me.UNIDAD.Visible = dchftoyk.hegbfwms(906184473) <> 0
        Me.PADRE.DataPropertyName = "PADRE"
        Me.PADRE.HeaderText = "PADRE"
        Me.PADRE.Name = "PADRE"
        Me.PADRE.ReadOnly = xdcxxdzj.syvlqokm(1714217779) <> 0
        Me.PADRE.Visible = ulodjipi.ejdbyzur(824194484) <> 0
        Me.RECHUMANO.DataPropertyName = "RECHUMANO"
        Me.RECHUMANO.HeaderText = "RECHUMANO"
        Me.RECHUMANO.Name = "RECHUMANO"
        Me.RECHUMANO.ReadOnly = otjurzga.cekyelxv(-625453503) <> 0
        Me.RECHUMANO.Visible = ycziqhfg.bxvywpmh(-237670128) <> 0
        Me.MRP.DataPropertyName = "MRP"
        Me.MRP.HeaderText = "MRP"
        Me.MRP.Name = "MRP"
        Me.MRP.ReadOnly = twvwoygg.asvzfkyz(-1566395978) <> 0
        Me.MRP.Visible = fucifcph.sjisrweg(901080938) <> 0
        Me.CTEXTOEX01.DataPropertyName = "CTEXTOEX01"
        Me.CTEXTOEX01.HeaderText = "CTEXTOEX01"
        Me.CTEXTOEX01.Name = "CTEXTOEX01"
        Me.CTEXTOEX01.ReadOnly = bimbpzja.klkbovdn(-100519675) <> 0
        Me.CTEXTOEX01.Visible = mpzwlopn.gibvctoy(1544770292) <> 0
        Me.CIMPORTE01.DataPropertyName = "CIMPORTE01"
        Me.CIMPORTE01.HeaderText = "CIMPORTE01"
        Me.CIMPORTE01.Name = "CIMPORTE01"
        Me.CIMPORTE01.ReadOnly = htzohitr.fnxgeshl(1535764285) <> 0
        Me.CIMPORTE01.Visible = qzultemr.tfdrgwnd(-1019444467) <> 0
        Me.CANCEL_VIR.DataPropertyName = "CANCEL_VIR"
        Me.CANCEL_VIR.HeaderText = "CANCEL_VIR"
        Me.CANCEL_VIR.Name = "CANCEL_VIR"
        Me.CANCEL_VIR.ReadOnly = ejfiewph.tfglxifi(175808087) <> 0
        Me.CANCEL_VIR.Visible = rlmdwweo.lozkltfj(921832669) <> 0
        Me.IDPRODU01B.DataPropertyName = "IDPRODU01B"
        Me.IDPRODU01B.HeaderText = "IDPRODU01B"
        Me.IDPRODU01B.Name = "IDPRODU01B"
        Me.IDPRODU01B.ReadOnly = qxebmegz.cxbdsqur(1372039967) <> 0
        Me.IDPRODU01B.Visible = aeonqqyp.yuomciux(1139573728) <> 0
        Me.PRODUCTO.DataPropertyName = "PRODUCTO"
        Me.PRODUCTO.HeaderText = "PRODUCTO"
        Me.PRODUCTO.Name = "PRODUCTO"
        Me.PRODUCTO.ReadOnly = srcjlnoh.fphctomi(1313515349) <> 0
        Me.PRODUCTO.Visible = uxaclete.lsauystl(-1351880600) <> 0
        Me.CFECHAEX01.DataPropertyName = "CFECHAEX01"
        Me.CFECHAEX01.HeaderText = "CFECHAEX01"
        Me.CFECHAEX01.Name = "CFECHAEX01"
        Me.CFECHAEX01.ReadOnly = rlmdwweo.lozkltfj(921832668) <> 0
        Me.CFECHAEX01.Visible = wdfrbopj.qkflqfks(-245093313) <> 0
        Me.DURHORAS.DataPropertyName = "DURHORAS"
        Me.DURHORAS.HeaderText = "DURHORAS"
        Me.DURHORAS.Name = "DURHORAS"
        Me.DURHORAS.ReadOnly = owscelyk.dwtyzddx(-994308454) <> 0
        Me.DURHORAS.Visible = bimbpzja.klkbovdn(-100519674) <> 0
        Me.Horas_ext.DataPropertyName = "Horas_ext"
        Me.Horas_ext.HeaderText = "Horas_ext"
        Me.Horas_ext.Name = "Horas_ext"
        Me.Horas_ext.ReadOnly = srcjlnoh.fphctomi(1313515349) <> 0
        Me.Horas_ext.Visible = wpoxrqom.relycciq(-271287680) <> 0
        Me.CIDVALOR04.DataPropertyName = "CIDVALOR04"
        Me.CIDVALOR04.HeaderText = "CIDVALOR04"
        Me.CIDVALOR04.Name = "CIDVALOR04"
        Me.CIDVALOR04.ReadOnly = wdfrbopj.qkflqfks(-245093316) <> 0
        Me.CIDVALOR04.Visible = qvulqxfm.todhmjmk(592460452) <> 0
        Me.CIDMOVIM01.DataPropertyName = "CIDMOVIM01"
        Me.CIDMOVIM01.HeaderText = "CIDMOVIM01"
        Me.CIDMOVIM01.Name = "CIDMOVIM01"
        Me.CIDMOVIM01.ReadOnly = ycziqhfg.bxvywpmh(-237670127) <> 0
        Me.CIDMOVIM01.Visible = wgkhetse.dnbukuez(-1371045203) <> 0
        Me.DIAS.DataPropertyName = "DIAS"
        Me.DIAS.HeaderText = "DIAS"
        Me.DIAS.Name = "DIAS"
        Me.DIAS.ReadOnly = sbchsqdu.sbtdztic(1435653527) <> 0
        Me.DIAS.Visible = oyxwgrxj.aioilfms(1477640065) <> 0
        Me.TURNOS.DataPropertyName = "TURNOS"
        Me.TURNOS.HeaderText = "TURNOS"
        Me.TURNOS.Name = "TURNOS"
        Me.TURNOS.ReadOnly = rwknxqvx.kjjftger(-586293645) <> 0
        Me.TURNOS.Visible = wgkhetse.dnbukuez(-1371045203) <> 0
        Me.TURNO_EX.DataPropertyName = "TURNO_EX"
        Me.TURNO_EX.HeaderText = "TURNO_EX"
        Me.TURNO_EX.Name = "TURNO_EX"
        Me.TURNO_EX.ReadOnly = pcjtskvx.hypoytwc(-1167723786) <> 0
        Me.TURNO_EX.Visible = yohfuwow.iutgvaqt(81382904) <> 0
        Me.SALIDA_ACT.DataPropertyName = "SALIDA_ACT"
        Me.SALIDA_ACT.HeaderText = "SALIDA_ACT"
        Me.SALIDA_ACT.Name = "SALIDA_ACT"
        Me.SALIDA_ACT.ReadOnly = owscelyk.dwtyzddx(-994308454) <> 0
        Me.SALIDA_ACT.Visible = twvwoygg.asvzfkyz(-1566395983) <> 0
        Me.GOP.DataPropertyName = "GOP"
        Me.GOP.HeaderText = "GOP"
        Me.GOP.Name = "GOP"
        Me.GOP.ReadOnly = bgnfzils.imntigja(832102088) <> 0
        Me.GOP.Visible = rwknxqvx.kjjftger(-586293646) <> 0
        Me.Secuencia.DataPropertyName = "ZSecuencia"
        Me.Secuencia.HeaderText = "Secuencia"
        Me.Secuencia.Name = "Secuencia"
        Me.Secuencia.ReadOnly = ulodjipi.ejdbyzur(824194485) <> 0
        Me.Secuencia.Visible = gyncpiwp.zyeiyqfr(-1896010194) <> 0
        Me.MovDestino.DataPropertyName = "MovDestino"
        Me.MovDestino.HeaderText = "MovDestino"
        Me.MovDestino.Name = "MovDestino"
        Me.MovDestino.ReadOnly = edxggdvo.gpyxuibn(1888357251) <> 0
        Me.MovDestino.Visible = afgmbyol.acldftuc(-1010917386) <> 0
        Me.TMuerto.DataPropertyName = "TMuerto"
        Me.TMuerto.HeaderText = "TMuerto"
        Me.TMuerto.Name = "TMuerto"
        Me.TMuerto.ReadOnly = edxggdvo.gpyxuibn(1888357251) <> 0
        Me.TMuerto.Visible = qiuhmrfh.eatrdann(-136063659) <> 0
        Me.TIPODOC.DataPropertyName = "TIPODOC"
        Me.TIPODOC.HeaderText = "TIPODOC"
        Me.TIPODOC.Name = "TIPODOC"
        Me.TIPODOC.ReadOnly = pcjtskvx.hypoytwc(-1167723786) <> 0
        Me.TIPODOC.Visible = wzwbiqhn.sfelgrqe(-1719043355) <> 0
        '
        'pnlRecursos
        '
        Me.pnlRecursos.AutoSize = dchftoyk.hegbfwms(906184472) <> 0
        Me.pnlRecursos.BackColor = System.Drawing.Color.Transparent
        Me.pnlRecursos.BorderStyle = fucifcph.sjisrweg(901080939)
        Me.pnlRecursos.Controls.Add(Me.Panel5)
        Me.pnlRecursos.Controls.Add(Me.Panel4)
        Me.pnlRecursos.Controls.Add(Me.lblmaquina)
        Me.pnlRecursos.Controls.Add(Me.lblmolde)
        Me.pnlRecursos.Controls.Add(Me.cboMolde)
        Me.pnlRecursos.Controls.Add(Me.txtMolde)
        Me.pnlRecursos.Controls.Add(Me.txtMaquina)
        Me.pnlRecursos.Controls.Add(Me.cboMaquina)
        Me.pnlRecursos.Location = New System.Drawing.Point(aphawvfk.uycgugmh(1908390584), mysyhrdz.matbzqcz(2130675712))
        Me.pnlRecursos.Name = "pnlRecursos"
        Me.pnlRecursos.Size = New System.Drawing.Size(ojzbimzk.gdtnltki(1378940487), uxaclete.lsauystl(-1351880643))
        Me.pnlRecursos.TabIndex = wpoxrqom.relycciq(-271287676)
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = ilejnoim.zhsdimsx(-1546013708)
        Me.Panel5.Location = New System.Drawing.Point(wzwbiqhn.sfelgrqe(-1719043581), aedgvgot.twkivhjf(-836663721))
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(vocjuckx.bjqmnxdp(1399690206), rwknxqvx.kjjftger(-586293645))
        Me.Panel5.TabIndex = mdrjqrrl.ymyilcro(342427777)
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = ulmjplgm.xwrcxgml(1056821494)
        Me.Panel4.Location = New System.Drawing.Point(tymozqfx.ssthdbpe(1638126586), mdrjqrrl.ymyilcro(342427706))
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(dedaewyu.snrpmzls(-2090712172), dchftoyk.hegbfwms(906184472))
        Me.Panel4.TabIndex = ctluylri.ahdafbqh(1103607044)
        '
        'lblmaquina
        '
        Me.lblmaquina.AutoSize = hxogvrnn.bevwjjte(-1538767304) <> 0
        Me.lblmaquina.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, uxaclete.lsauystl(-1351880600), ancjntak.kbhrirhc(-856298249), CType(nrxlerie.tckktdzn(1683280614), Byte))
        Me.lblmaquina.Location = New System.Drawing.Point(xdcxxdzj.syvlqokm(1714220160), vqlaautl.sutptlwu(-606850339))
        Me.lblmaquina.Name = "lblmaquina"
        Me.lblmaquina.Size = New System.Drawing.Size(ulmjplgm.xwrcxgml(1056821267), zizdrgpo.uiyikdvh(1657699154))
        Me.lblmaquina.TabIndex = twvwoygg.asvzfkyz(-1566396356)
        Me.lblmaquina.Text = "Centro de Trabajo"
        '
        'lblmolde
        '
        Me.lblmolde.AutoSize = ulodjipi.ejdbyzur(824194485) <> 0
        Me.lblmolde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, vqlaautl.sutptlwu(-606850351), sbchsqdu.sbtdztic(1435653525), CType(owscelyk.dwtyzddx(-994308453), Byte))
        Me.lblmolde.Location = New System.Drawing.Point(yqguzjvj.vkypezqp(682347607), ctluylri.ahdafbqh(1103604383))
        Me.lblmolde.Name = "lblmolde"
        Me.lblmolde.Size = New System.Drawing.Size(lgleoxgm.zzfxprcz(384711170), obvmuzdv.kptrrwrd(-323861671))
        Me.lblmolde.TabIndex = ancjntak.kbhrirhc(-856300680)
        Me.lblmolde.Text = "Operación"
        '
        'cboMolde
        '
        Me.cboMolde.AutoCompleteMode = ctluylri.ahdafbqh(1103604380)
        Me.cboMolde.BackColor = System.Drawing.SystemColors.Window
        Me.cboMolde.DropDownWidth = wpoxrqom.relycciq(-271286828)
        Me.cboMolde.Location = New System.Drawing.Point(ejfiewph.tfglxifi(175808110), oyxwgrxj.aioilfms(1477640191))
        Me.cboMolde.MaxDropDownItems = pjswmkjy.ulrlmsuz(410371630)
        Me.cboMolde.Name = "cboMolde"
        Me.cboMolde.Size = New System.Drawing.Size(mdoyxbeu.difuxznp(-1065516333), yluqxhpv.axfhulqn(384045954))
        Me.cboMolde.TabIndex = jcwqjebg.wzpwfbka(-289507929)
        '
        'txtMolde
        '
        Me.txtMolde.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtMolde.BorderStyle = skafdgsf.jaopvjry(-1217430377)
        Me.txtMolde.Enabled = wpoxrqom.relycciq(-271287680) <> 0
        Me.txtMolde.Location = New System.Drawing.Point(qxebmegz.cxbdsqur(1372038332), skafdgsf.jaopvjry(-1217430385))
        Me.txtMolde.Name = "txtMolde"
        Me.txtMolde.ReadOnly = gikdlpwq.dlpdbvcp(706025441) <> 0
        Me.txtMolde.Size = New System.Drawing.Size(jcwqjebg.wzpwfbka(-289535415), dcaqycav.lwtpnyeh(-356417735))
        Me.txtMolde.TabIndex = xcgckazk.ghljsdmq(-902018009)
        '
        'txtMaquina
        '
        Me.txtMaquina.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtMaquina.BorderStyle = zikuripi.hshynuhk(1581568545)
        Me.txtMaquina.Enabled = pcjtskvx.hypoytwc(-1167723785) <> 0
        Me.txtMaquina.Location = New System.Drawing.Point(xausjvtt.ihkvgnbo(-1370597095), qxebmegz.cxbdsqur(1372039977))
        Me.txtMaquina.Name = "txtMaquina"
        Me.txtMaquina.ReadOnly = xdcxxdzj.syvlqokm(1714217779) <> 0
        Me.txtMaquina.Size = New System.Drawing.Size(fhyztvjf.ftdvapxj(1398844687), rwknxqvx.kjjftger(-586293657))
        Me.txtMaquina.TabIndex = jmptcpdw.plknkrqu(-1145748114)
        '
        'cboMaquina
        '
        Me.cboMaquina.AutoCompleteMode = wxnzelkv.aiwifzon(-444228132)
        Me.cboMaquina.AutoCompleteSource = eeqbjlsk.eptvlhzs(-1070481084)
        Me.cboMaquina.DisplayMember = "CLAVE_MAQ"
        Me.cboMaquina.DropDownWidth = xausjvtt.ihkvgnbo(-1370596453)
        Me.cboMaquina.Location = New System.Drawing.Point(tumbmemy.dgrigcqu(-1231627438), owscelyk.dwtyzddx(-994308375))
        Me.cboMaquina.MaxDropDownItems = wzwbiqhn.sfelgrqe(-1719043431)
        Me.cboMaquina.Name = "cboMaquina"
        Me.cboMaquina.Size = New System.Drawing.Size(nrxlerie.tckktdzn(1683280459), socjyljs.jwhyhtcs(1030233446))
        Me.cboMaquina.TabIndex = grtdnbvz.tgqnvpns(1695972672)
        Me.cboMaquina.ValueMember = "CLAVE_MAQ"
        '
        'pnlSemana
        '
        Me.pnlSemana.AutoSize = wzwbiqhn.sfelgrqe(-1719043356) <> 0
        Me.pnlSemana.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlSemana.BorderStyle = tymozqfx.ssthdbpe(1638125995)
        Me.pnlSemana.Controls.Add(Me.txtGturnos)
        Me.pnlSemana.Controls.Add(Me.lblHorasT)
        Me.pnlSemana.Controls.Add(Me.Panel1)
        Me.pnlSemana.Controls.Add(Me.chkNoLaboral)
        Me.pnlSemana.Controls.Add(Me.txtTurnoE)
        Me.pnlSemana.Controls.Add(Me.txtturnos)
        Me.pnlSemana.Controls.Add(Me.lblTExtra)
        Me.pnlSemana.Controls.Add(Me.txtdSemana)
        Me.pnlSemana.Controls.Add(Me.Panel7)
        Me.pnlSemana.Controls.Add(Me.lblTurnos)
        Me.pnlSemana.Controls.Add(Me.lblDias)
        Me.pnlSemana.Controls.Add(Me.Panel6)
        Me.pnlSemana.Controls.Add(Me.Panel2)
        Me.pnlSemana.Location = New System.Drawing.Point(yqguzjvj.vkypezqp(682347608), ulmjplgm.xwrcxgml(1056821567))
        Me.pnlSemana.Name = "pnlSemana"
        Me.pnlSemana.Size = New System.Drawing.Size(oirfaqqe.pctrfbqg(-32294428), uxaclete.lsauystl(-1351880632))
        Me.pnlSemana.TabIndex = eeevnglp.qlncsmjn(674316031)
        '
        'txtGturnos
        '
        Me.txtGturnos.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtGturnos.BorderStyle = mliwsdkh.nunjsqzp(-2112237436)
        Me.txtGturnos.Enabled = sgtxqkze.chqyuzvt(-2043012461) <> 0
        Me.txtGturnos.Location = New System.Drawing.Point(dcaqycav.lwtpnyeh(-356417901), mdrjqrrl.ymyilcro(342427675))
        Me.txtGturnos.Name = "txtGturnos"
        Me.txtGturnos.ReadOnly = paogwzrp.zlosybhv(-1699698398) <> 0
        Me.txtGturnos.Size = New System.Drawing.Size(ctluylri.ahdafbqh(1103604461), aeonqqyp.yuomciux(1139573743))
        Me.txtGturnos.TabIndex = mysyhrdz.matbzqcz(2130676527)
        Me.txtGturnos.TextAlign = pjswmkjy.ulrlmsuz(410371619)
        '
        'lblHorasT
        '
        Me.lblHorasT.AutoSize = cavteadz.ooddsato(1190754993) <> 0
        Me.lblHorasT.BackColor = System.Drawing.Color.Transparent
        Me.lblHorasT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, ayxefwfl.ibyrhvku(-421179243), paogwzrp.zlosybhv(-1699698396), CType(obvmuzdv.kptrrwrd(-323861690), Byte))
        Me.lblHorasT.Location = New System.Drawing.Point(xcgckazk.ghljsdmq(-902017222), mjtktqlq.qdjjnnsy(-1209354303))
        Me.lblHorasT.Name = "lblHorasT"
        Me.lblHorasT.Size = New System.Drawing.Size(wgkhetse.dnbukuez(-1371045151), lmbfrcvg.wzffliti(-301259691))
        Me.lblHorasT.TabIndex = gikdlpwq.dlpdbvcp(706025439)
        Me.lblHorasT.Text = "Grupo de ciclo"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = uxaclete.lsauystl(-1351880599)
        Me.Panel1.Location = New System.Drawing.Point(dedaewyu.snrpmzls(-2090705755), yohfuwow.iutgvaqt(81382869))
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(mjtktqlq.qdjjnnsy(-1209354328), xausjvtt.ihkvgnbo(-1370596498))
        Me.Panel1.TabIndex = socjyljs.jwhyhtcs(1030233567)
        '
        'chkNoLaboral
        '
        Me.chkNoLaboral.AutoSize = ulodjipi.ejdbyzur(824194485) <> 0
        Me.chkNoLaboral.BackColor = System.Drawing.Color.Transparent
        Me.chkNoLaboral.Location = New System.Drawing.Point(fhyztvjf.ftdvapxj(1398844933), afgmbyol.acldftuc(-1010917394))
        Me.chkNoLaboral.Name = "chkNoLaboral"
        Me.chkNoLaboral.Size = New System.Drawing.Size(wzwbiqhn.sfelgrqe(-1719043564), lgleoxgm.zzfxprcz(384711225))
        Me.chkNoLaboral.TabIndex = fnzfrzyw.yreuqbrg(798376269)
        Me.chkNoLaboral.Text = "Utilizar días no Laborales"
        Me.chkNoLaboral.UseVisualStyleBackColor = paogwzrp.zlosybhv(-1699698399) <> 0
        '
        'txtTurnoE
        '
        Me.txtTurnoE.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTurnoE.BorderStyle = yohfuwow.iutgvaqt(81382904)
        Me.txtTurnoE.Location = New System.Drawing.Point(bgnfzils.imntigja(832102386), otjurzga.cekyelxv(-625453500))
        Me.txtTurnoE.Name = "txtTurnoE"
        Me.txtTurnoE.Size = New System.Drawing.Size(nrxlerie.tckktdzn(1683280592), ildhvcmw.lekotjvu(-97510944))
        Me.txtTurnoE.TabIndex = htzohitr.fnxgeshl(1535764284)
        Me.txtTurnoE.Text = "0"
        Me.txtTurnoE.TextAlign = cavteadz.ooddsato(1190754994)
        '
        'txtturnos
        '
        Me.txtturnos.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtturnos.BorderStyle = sgtxqkze.chqyuzvt(-2043012461)
        Me.txtturnos.Enabled = htzohitr.fnxgeshl(1535764286) <> 0
        Me.txtturnos.Location = New System.Drawing.Point(afgmbyol.acldftuc(-1010918229), xdcxxdzj.syvlqokm(1714217780))
        Me.txtturnos.Name = "txtturnos"
        Me.txtturnos.Size = New System.Drawing.Size(qzultemr.tfdrgwnd(-1019444389), pjswmkjy.ulrlmsuz(410371631))
        Me.txtturnos.TabIndex = xausjvtt.ihkvgnbo(-1370596498)
        Me.txtturnos.Text = "0"
        Me.txtturnos.TextAlign = bimbpzja.klkbovdn(-100519676)
        '
        'lblTExtra
        '
        Me.lblTExtra.AutoSize = sbchsqdu.sbtdztic(1435653527) <> 0
        Me.lblTExtra.BackColor = System.Drawing.Color.Transparent
        Me.lblTExtra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, sgziwnps.zoebkkrv(-1582271164), twvwoygg.asvzfkyz(-1566395980), CType(ctluylri.ahdafbqh(1103604379), Byte))
        Me.lblTExtra.Location = New System.Drawing.Point(oyxwgrxj.aioilfms(1477638298), xelyoyqa.yhdmwfba(1372177602))
        Me.lblTExtra.Name = "lblTExtra"
        Me.lblTExtra.Size = New System.Drawing.Size(ilejnoim.zhsdimsx(-1546013748), ulkezwwz.taxjplxz(-389327085))
        Me.lblTExtra.TabIndex = bimbpzja.klkbovdn(-100519750)
        Me.lblTExtra.Text = "Ciclo Extra"
        '
        'txtdSemana
        '
        Me.txtdSemana.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtdSemana.BorderStyle = ayxefwfl.ibyrhvku(-421179243)
        Me.txtdSemana.Location = New System.Drawing.Point(rlmdwweo.lozkltfj(921832697), rwknxqvx.kjjftger(-586293656))
        Me.txtdSemana.Name = "txtdSemana"
        Me.txtdSemana.Size = New System.Drawing.Size(wdfrbopj.qkflqfks(-245093267), xdcxxdzj.syvlqokm(1714217791))
        Me.txtdSemana.TabIndex = tymozqfx.ssthdbpe(1638125994)
        Me.txtdSemana.Text = "0"
        Me.txtdSemana.TextAlign = obvmuzdv.kptrrwrd(-323861692)
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = ycziqhfg.bxvywpmh(-237670127)
        Me.Panel7.Location = New System.Drawing.Point(yohfuwow.iutgvaqt(81383218), pjswmkjy.ulrlmsuz(410371639))
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(gikdlpwq.dlpdbvcp(706025390), ojzbimzk.gdtnltki(1378940259))
        Me.Panel7.TabIndex = htzohitr.fnxgeshl(1535764139)
        '
        'lblTurnos
        '
        Me.lblTurnos.AutoSize = qdqztapi.xvskbzug(-1101234781) <> 0
        Me.lblTurnos.BackColor = System.Drawing.Color.Transparent
        Me.lblTurnos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, ulmjplgm.xwrcxgml(1056821495), bgnfzils.imntigja(832102094), CType(srcjlnoh.fphctomi(1313515350), Byte))
        Me.lblTurnos.Location = New System.Drawing.Point(wzwbiqhn.sfelgrqe(-1719043507), xpxmjssq.yvmtbjup(-1195569185))
        Me.lblTurnos.Name = "lblTurnos"
        Me.lblTurnos.Size = New System.Drawing.Size(lxzkqvbb.rllphgqb(-394928854), bgnfzils.imntigja(832102084))
        Me.lblTurnos.TabIndex = ancjntak.kbhrirhc(-856300690)
        Me.lblTurnos.Text = "Ciclos de Producción"
        '
        'lblDias
        '
        Me.lblDias.AutoSize = twvwoygg.asvzfkyz(-1566395978) <> 0
        Me.lblDias.BackColor = System.Drawing.Color.Transparent
        Me.lblDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, pcjtskvx.hypoytwc(-1167723785), oimomdzr.ujtlqqip(524477879), CType(grtdnbvz.tgqnvpns(1695972673), Byte))
        Me.lblDias.Location = New System.Drawing.Point(mysyhrdz.matbzqcz(2130676527), oyxwgrxj.aioilfms(1477640072))
        Me.lblDias.Name = "lblDias"
        Me.lblDias.Size = New System.Drawing.Size(htzohitr.fnxgeshl(1535764248), jmptcpdw.plknkrqu(-1145748198))
        Me.lblDias.TabIndex = zikuripi.hshynuhk(1581568950)
        Me.lblDias.Text = "Días"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = sbchsqdu.sbtdztic(1435653527)
        Me.Panel6.Location = New System.Drawing.Point(xcgckazk.ghljsdmq(-902017939), yohfuwow.iutgvaqt(81382869))
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(jmptcpdw.plknkrqu(-1145748175), mysyhrdz.matbzqcz(2130676521))
        Me.Panel6.TabIndex = nohjqoyi.osrtduxo(-734073856)
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = qxebmegz.cxbdsqur(1372039967)
        Me.Panel2.Location = New System.Drawing.Point(qxebmegz.cxbdsqur(1372039997), skafdgsf.jaopvjry(-1217430392))
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(fnzfrzyw.yreuqbrg(798376291), socjyljs.jwhyhtcs(1030233426))
        Me.Panel2.TabIndex = qdqztapi.xvskbzug(-1101234917)
        '
        'pnlOrden
        '
        Me.pnlOrden.BackColor = System.Drawing.Color.Transparent
        Me.pnlOrden.BackgroundImageLayout = paogwzrp.zlosybhv(-1699698396)
        Me.pnlOrden.BorderStyle = vqlaautl.sutptlwu(-606850337)
        Me.pnlOrden.Controls.Add(Me.cboOrdenP)
        Me.pnlOrden.Controls.Add(Me.lblorden)
        Me.pnlOrden.Location = New System.Drawing.Point(dcaqycav.lwtpnyeh(-356417708), ilejnoim.zhsdimsx(-1546013707))
        Me.pnlOrden.Name = "pnlOrden"
        Me.pnlOrden.Size = New System.Drawing.Size(oirfaqqe.pctrfbqg(-32294366), dedaewyu.snrpmzls(-2090712245))
        Me.pnlOrden.TabIndex = rlmdwweo.lozkltfj(921832668)
        '
        'cboOrdenP
        '
        Me.cboOrdenP.AutoCompleteMode = ayxefwfl.ibyrhvku(-421179240)
        Me.cboOrdenP.AutoCompleteSource = rwknxqvx.kjjftger(-586293390)
        Me.cboOrdenP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cboOrdenP.DisplayMember = "lote"
        Me.cboOrdenP.DropDownWidth = dedaewyu.snrpmzls(-2090712312)
        Me.cboOrdenP.ImeMode = lxzkqvbb.rllphgqb(-394928430)
        Me.cboOrdenP.Location = New System.Drawing.Point(pcjtskvx.hypoytwc(-1167723964), tymozqfx.ssthdbpe(1638125993))
        Me.cboOrdenP.MaxDropDownItems = paogwzrp.zlosybhv(-1699698371)
        Me.cboOrdenP.Name = "cboOrdenP"
        Me.cboOrdenP.Size = New System.Drawing.Size(dchftoyk.hegbfwms(906183825), mliwsdkh.nunjsqzp(-2112237409))
        Me.cboOrdenP.TabIndex = gyncpiwp.zyeiyqfr(-1896010194)
        Me.cboOrdenP.ValueMember = "IDENT"
        '
        'lblorden
        '
        Me.lblorden.BackColor = System.Drawing.Color.Transparent
        Me.lblorden.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, lgleoxgm.zzfxprcz(384711369), yohfuwow.iutgvaqt(81382855), CType(edxggdvo.gpyxuibn(1888357250), Byte))
        Me.lblorden.Location = New System.Drawing.Point(nrxlerie.tckktdzn(1683280609), yohfuwow.iutgvaqt(81382905))
        Me.lblorden.Name = "lblorden"
        Me.lblorden.Size = New System.Drawing.Size(mliwsdkh.nunjsqzp(-2112237491), oyxwgrxj.aioilfms(1477640167))
        Me.lblorden.TabIndex = twvwoygg.asvzfkyz(-1566396348)
        Me.lblorden.Text = "Orden de Producción"
        '
        'pnlEstado
        '
        Me.pnlEstado.AutoSize = ctluylri.ahdafbqh(1103604378) <> 0
        Me.pnlEstado.BackColor = System.Drawing.Color.Bisque
        Me.pnlEstado.BorderStyle = cwxypwxa.hdodbdao(1953453647)
        Me.pnlEstado.Controls.Add(Me.rbtAceptado)
        Me.pnlEstado.Controls.Add(Me.rbtAsignar)
        Me.pnlEstado.Location = New System.Drawing.Point(ilejnoim.zhsdimsx(-1546013702), qvulqxfm.todhmjmk(592460463))
        Me.pnlEstado.Name = "pnlEstado"
        Me.pnlEstado.Size = New System.Drawing.Size(pjswmkjy.ulrlmsuz(410371731), wgkhetse.dnbukuez(-1371045132))
        Me.pnlEstado.TabIndex = xausjvtt.ihkvgnbo(-1370596497)
        '
        'rbtAceptado
        '
        Me.rbtAceptado.Appearance = oyxwgrxj.aioilfms(1477640064)
        Me.rbtAceptado.BackColor = System.Drawing.SystemColors.ControlLight
        Me.rbtAceptado.CheckAlign = dchftoyk.hegbfwms(906184505)
        Me.rbtAceptado.Image = My.Resources.Resources.programado
        Me.rbtAceptado.ImageAlign = afgmbyol.acldftuc(-1010917402)
        Me.rbtAceptado.Location = New System.Drawing.Point(ulkezwwz.taxjplxz(-389327073), qzultemr.tfdrgwnd(-1019444445))
        Me.rbtAceptado.Name = "rbtAceptado"
        Me.rbtAceptado.Size = New System.Drawing.Size(wxnzelkv.aiwifzon(-444228294), zizdrgpo.uiyikdvh(1657699183))
        Me.rbtAceptado.TabIndex = wmyeifnt.opxgjwgw(2009406537)
        Me.rbtAceptado.TabStop = jmptcpdw.plknkrqu(-1145748762) <> 0
        Me.rbtAceptado.Text = "Programado"
        Me.rbtAceptado.TextAlign = ildhvcmw.lekotjvu(-97511021)
        Me.rbtAceptado.TextImageRelation = wmyeifnt.opxgjwgw(2009406534)
        Me.rbtAceptado.UseVisualStyleBackColor = oyxwgrxj.aioilfms(1477640065) <> 0
        '
        'rbtAsignar
        '
        Me.rbtAsignar.Appearance = jcwqjebg.wzpwfbka(-289507932)
        Me.rbtAsignar.CheckAlign = ilejnoim.zhsdimsx(-1546013739)
        Me.rbtAsignar.Image = My.Resources.Resources.listaMt1
        Me.rbtAsignar.ImageAlign = fhyztvjf.ftdvapxj(1398844453)
        Me.rbtAsignar.Location = New System.Drawing.Point(xrsxcdpv.xrpblrod(-924670552), xpxmjssq.yvmtbjup(-1195569193))
        Me.rbtAsignar.Name = "rbtAsignar"
        Me.rbtAsignar.Size = New System.Drawing.Size(chvjdlzo.glwevefv(978034194), aedgvgot.twkivhjf(-836663721))
        Me.rbtAsignar.TabIndex = ulodjipi.ejdbyzur(824194484)
        Me.rbtAsignar.TabStop = fucifcph.sjisrweg(901080939) <> 0
        Me.rbtAsignar.Text = "Asignar Recursos"
        Me.rbtAsignar.TextAlign = skafdgsf.jaopvjry(-1217430313)
        Me.rbtAsignar.TextImageRelation = gyncpiwp.zyeiyqfr(-1896010206)
        Me.rbtAsignar.UseVisualStyleBackColor = dukleedn.mvufbmcd(1891833730) <> 0
        '
        'pnlfechas
        '
        Me.pnlfechas.AutoSize = kcjfrppw.shfkbaqt(563697575) <> 0
        Me.pnlfechas.BackColor = System.Drawing.Color.Transparent
        Me.pnlfechas.BorderStyle = eeqbjlsk.eptvlhzs(-1070480825)
        Me.pnlfechas.Controls.Add(Me.Panel10)
        Me.pnlfechas.Controls.Add(Me.txtCantidadP)
        Me.pnlfechas.Controls.Add(Me.Panel3)
        Me.pnlfechas.Controls.Add(Me.Panel23)
        Me.pnlfechas.Controls.Add(Me.txtTurnoI)
        Me.pnlfechas.Controls.Add(Me.txtProducir)
        Me.pnlfechas.Controls.Add(Me.Panel24)
        Me.pnlfechas.Controls.Add(Me.Panel22)
        Me.pnlfechas.Controls.Add(Me.lblProducir)
        Me.pnlfechas.Controls.Add(Me.txtReservados)
        Me.pnlfechas.Controls.Add(Me.lblTProducir)
        Me.pnlfechas.Controls.Add(Me.txtTurnoF)
        Me.pnlfechas.Controls.Add(Me.Panel18)
        Me.pnlfechas.Controls.Add(Me.Panel21)
        Me.pnlfechas.Controls.Add(Me.dtpFechaF)
        Me.pnlfechas.Controls.Add(Me.TxtTotal)
        Me.pnlfechas.Controls.Add(Me.dtpFechaI)
        Me.pnlfechas.Controls.Add(Me.lblTurnoF)
        Me.pnlfechas.Controls.Add(Me.Panel20)
        Me.pnlfechas.Controls.Add(Me.lblTurnoI)
        Me.pnlfechas.Controls.Add(Me.lblReservados)
        Me.pnlfechas.Controls.Add(Me.lblFechaF)
        Me.pnlfechas.Controls.Add(Me.lblTOrden)
        Me.pnlfechas.Controls.Add(Me.lblFechaI)
        Me.pnlfechas.Controls.Add(Me.chkTCambioM)
        Me.pnlfechas.Controls.Add(Me.CheckBox2)
        Me.pnlfechas.Location = New System.Drawing.Point(edxggdvo.gpyxuibn(1888357254), ejfiewph.tfglxifi(175808450))
        Me.pnlfechas.Name = "pnlfechas"
        Me.pnlfechas.Size = New System.Drawing.Size(otjurzga.cekyelxv(-625453789), socjyljs.jwhyhtcs(1030233487))
        Me.pnlfechas.TabIndex = mdoyxbeu.difuxznp(-1065516209)
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(eeqbjlsk.eptvlhzs(-1070480892), tymozqfx.ssthdbpe(1638126058), lmbfrcvg.wzffliti(-301259770))
        Me.Panel10.BorderStyle = oimomdzr.ujtlqqip(524477878)
        Me.Panel10.Location = New System.Drawing.Point(ulkezwwz.taxjplxz(-389326629), xausjvtt.ihkvgnbo(-1370596498))
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(aedgvgot.twkivhjf(-836663695), vqlaautl.sutptlwu(-606850293))
        Me.Panel10.TabIndex = ayxefwfl.ibyrhvku(-421178383)
        '
        'txtCantidadP
        '
        Me.txtCantidadP.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtCantidadP.BorderStyle = sbchsqdu.sbtdztic(1435653526)
        Me.txtCantidadP.ImeMode = wgkhetse.dnbukuez(-1371045203)
        Me.txtCantidadP.Location = New System.Drawing.Point(xpxmjssq.yvmtbjup(-1195568876), ancjntak.kbhrirhc(-856298285))
        Me.txtCantidadP.MaxLength = uxaclete.lsauystl(-1351880618)
        Me.txtCantidadP.Name = "txtCantidadP"
        Me.txtCantidadP.Size = New System.Drawing.Size(ilejnoim.zhsdimsx(-1546013805), oipaatgm.sqdtgfjb(-1613166261))
        Me.txtCantidadP.TabIndex = wpoxrqom.relycciq(-271287675)
        Me.txtCantidadP.Text = "0"
        Me.txtCantidadP.TextAlign = aedgvgot.twkivhjf(-836663682)
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = pjswmkjy.ulrlmsuz(410371619)
        Me.Panel3.Location = New System.Drawing.Point(yluqxhpv.axfhulqn(384045947), yohfuwow.iutgvaqt(81382865))
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(oipaatgm.sqdtgfjb(-1613166273), xcgckazk.ghljsdmq(-902017618))
        Me.Panel3.TabIndex = wpoxrqom.relycciq(-271286833)
        '
        'Panel23
        '
        Me.Panel23.BorderStyle = jmptcpdw.plknkrqu(-1145748762)
        Me.Panel23.Location = New System.Drawing.Point(zeynacwt.ndjenyla(-1212193944), zikuripi.hshynuhk(1581568531))
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(ayxefwfl.ibyrhvku(-421179313), paogwzrp.zlosybhv(-1699698398))
        Me.Panel23.TabIndex = afgmbyol.acldftuc(-1010918251)
        '
        'txtTurnoI
        '
        Me.txtTurnoI.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTurnoI.BorderStyle = ejfiewph.tfglxifi(175808086)
        Me.txtTurnoI.Location = New System.Drawing.Point(vqlaautl.sutptlwu(-606850093), xcgckazk.ghljsdmq(-902017579))
        Me.txtTurnoI.MaxLength = cwxypwxa.hdodbdao(1953453647)
        Me.txtTurnoI.Name = "txtTurnoI"
        Me.txtTurnoI.Size = New System.Drawing.Size(ctluylri.ahdafbqh(1103604466), rfxgojvt.imesbzwg(-2119584644))
        Me.txtTurnoI.TabIndex = gyncpiwp.zyeiyqfr(-1896010207)
        Me.txtTurnoI.Text = "1"
        Me.txtTurnoI.TextAlign = rfxgojvt.imesbzwg(-2119584663)
        '
        'txtProducir
        '
        Me.txtProducir.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtProducir.BorderStyle = wgkhetse.dnbukuez(-1371045203)
        Me.txtProducir.Enabled = mliwsdkh.nunjsqzp(-2112237436) <> 0
        Me.txtProducir.Location = New System.Drawing.Point(fhyztvjf.ftdvapxj(1398845123), jmptcpdw.plknkrqu(-1145748220))
        Me.txtProducir.Name = "txtProducir"
        Me.txtProducir.ReadOnly = ulodjipi.ejdbyzur(824194485) <> 0
        Me.txtProducir.Size = New System.Drawing.Size(sbchsqdu.sbtdztic(1435653756), ycziqhfg.bxvywpmh(-237670131))
        Me.txtProducir.TabIndex = cavteadz.ooddsato(1190754844)
        Me.txtProducir.TextAlign = dchftoyk.hegbfwms(906184472)
        '
        'Panel24
        '
        Me.Panel24.BorderStyle = nrxlerie.tckktdzn(1683280615)
        Me.Panel24.Location = New System.Drawing.Point(hxogvrnn.bevwjjte(-1538767555), zzydziyo.lzeqnqbp(1167043574))
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(bimbpzja.klkbovdn(-100519635), lxzkqvbb.rllphgqb(-394928420))
        Me.Panel24.TabIndex = sbchsqdu.sbtdztic(1435653841)
        '
        'Panel22
        '
        Me.Panel22.BorderStyle = mdoyxbeu.difuxznp(-1065516216)
        Me.Panel22.Location = New System.Drawing.Point(aeonqqyp.yuomciux(1139573042), eeqbjlsk.eptvlhzs(-1070480878))
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(wgkhetse.dnbukuez(-1371045129), jcwqjebg.wzpwfbka(-289507932))
        Me.Panel22.TabIndex = owscelyk.dwtyzddx(-994308512)
        '
        'lblProducir
        '
        Me.lblProducir.AutoSize = sgziwnps.zoebkkrv(-1582271163) <> 0
        Me.lblProducir.BackColor = System.Drawing.Color.Transparent
        Me.lblProducir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, ctluylri.ahdafbqh(1103604379), ildhvcmw.lekotjvu(-97510930), CType(hxogvrnn.bevwjjte(-1538767297), Byte))
        Me.lblProducir.Location = New System.Drawing.Point(eeqbjlsk.eptvlhzs(-1070477389), bgnfzils.imntigja(832102121))
        Me.lblProducir.Name = "lblProducir"
        Me.lblProducir.Size = New System.Drawing.Size(socjyljs.jwhyhtcs(1030233471), ildhvcmw.lekotjvu(-97510944))
        Me.lblProducir.TabIndex = twvwoygg.asvzfkyz(-1566396391)
        Me.lblProducir.Text = "Producir"
        '
        'txtReservados
        '
        Me.txtReservados.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtReservados.BorderStyle = tumbmemy.dgrigcqu(-1231627065)
        Me.txtReservados.Enabled = gikdlpwq.dlpdbvcp(706025440) <> 0
        Me.txtReservados.Location = New System.Drawing.Point(nohjqoyi.osrtduxo(-734073223), jcwqjebg.wzpwfbka(-289507923))
        Me.txtReservados.Name = "txtReservados"
        Me.txtReservados.ReadOnly = vqlaautl.sutptlwu(-606850352) <> 0
        Me.txtReservados.Size = New System.Drawing.Size(ulkezwwz.taxjplxz(-389327040), ancjntak.kbhrirhc(-856298259))
        Me.txtReservados.TabIndex = hxogvrnn.bevwjjte(-1538767199)
        Me.txtReservados.TextAlign = aedgvgot.twkivhjf(-836663682)
        '
        'lblTProducir
        '
        Me.lblTProducir.AutoSize = tumbmemy.dgrigcqu(-1231627068) <> 0
        Me.lblTProducir.BackColor = System.Drawing.Color.Transparent
        Me.lblTProducir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, zikuripi.hshynuhk(1581568545), wmyeifnt.opxgjwgw(2009406535), CType(pjswmkjy.ulrlmsuz(410371618), Byte))
        Me.lblTProducir.Location = New System.Drawing.Point(fnzfrzyw.yreuqbrg(798376078), ayxefwfl.ibyrhvku(-421179273))
        Me.lblTProducir.Name = "lblTProducir"
        Me.lblTProducir.Size = New System.Drawing.Size(mdoyxbeu.difuxznp(-1065516253), pjswmkjy.ulrlmsuz(410371631))
        Me.lblTProducir.TabIndex = ancjntak.kbhrirhc(-856300709)
        Me.lblTProducir.Text = "Pendiente a Producir"
        '
        'txtTurnoF
        '
        Me.txtTurnoF.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTurnoF.BorderStyle = ojzbimzk.gdtnltki(1378940258)
        Me.txtTurnoF.Location = New System.Drawing.Point(wxnzelkv.aiwifzon(-444228447), wzwbiqhn.sfelgrqe(-1719043453))
        Me.txtTurnoF.Name = "txtTurnoF"
        Me.txtTurnoF.Size = New System.Drawing.Size(xcgckazk.ghljsdmq(-902017594), fucifcph.sjisrweg(901080935))
        Me.txtTurnoF.TabIndex = sbchsqdu.sbtdztic(1435653841)
        Me.txtTurnoF.Text = "0"
        Me.txtTurnoF.TextAlign = ancjntak.kbhrirhc(-856298256)
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(tumbmemy.dgrigcqu(-1231627129), twvwoygg.asvzfkyz(-1566396303), yohfuwow.iutgvaqt(81382456))
        Me.Panel18.BorderStyle = ulkezwwz.taxjplxz(-389327080)
        Me.Panel18.Location = New System.Drawing.Point(uxaclete.lsauystl(-1351878827), tymozqfx.ssthdbpe(1638125992))
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(cavteadz.ooddsato(1190754994), wgkhetse.dnbukuez(-1371045221))
        Me.Panel18.TabIndex = skafdgsf.jaopvjry(-1217432718)
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = jmptcpdw.plknkrqu(-1145748762)
        Me.Panel21.Location = New System.Drawing.Point(qiuhmrfh.eatrdann(-136062935), grtdnbvz.tgqnvpns(1695972712))
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(zizdrgpo.uiyikdvh(1657698973), ilejnoim.zhsdimsx(-1546013708))
        Me.Panel21.TabIndex = tumbmemy.dgrigcqu(-1231627156)
        '
        'dtpFechaF
        '
        Me.dtpFechaF.Format = sbchsqdu.sbtdztic(1435653524)
        Me.dtpFechaF.Location = New System.Drawing.Point(cwxypwxa.hdodbdao(1953453717), yqguzjvj.vkypezqp(682347583))
        Me.dtpFechaF.Name = "dtpFechaF"
        Me.dtpFechaF.Size = New System.Drawing.Size(dedaewyu.snrpmzls(-2090712091), rfxgojvt.imesbzwg(-2119584649))
        Me.dtpFechaF.TabIndex = sgtxqkze.chqyuzvt(-2043012350)
        '
        'TxtTotal
        '
        Me.TxtTotal.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtTotal.BorderStyle = sbchsqdu.sbtdztic(1435653526)
        Me.TxtTotal.Enabled = xausjvtt.ihkvgnbo(-1370596497) <> 0
        Me.TxtTotal.Location = New System.Drawing.Point(obvmuzdv.kptrrwrd(-323855052), ilejnoim.zhsdimsx(-1546013725))
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = xpxmjssq.yvmtbjup(-1195569193) <> 0
        Me.TxtTotal.Size = New System.Drawing.Size(hxogvrnn.bevwjjte(-1538767135), sgtxqkze.chqyuzvt(-2043012480))
        Me.TxtTotal.TabIndex = ilejnoim.zhsdimsx(-1546013586)
        Me.TxtTotal.TextAlign = aeonqqyp.yuomciux(1139573731)
        '
        'dtpFechaI
        '
        Me.dtpFechaI.Format = afgmbyol.acldftuc(-1010917400)
        Me.dtpFechaI.Location = New System.Drawing.Point(eeevnglp.qlncsmjn(674315834), oyxwgrxj.aioilfms(1477640075))
        Me.dtpFechaI.MinDate = New Date(afgmbyol.acldftuc(-1011259482), pcjtskvx.hypoytwc(-1167723786), ayxefwfl.ibyrhvku(-421179242), mdrjqrrl.ymyilcro(342427677), aedgvgot.twkivhjf(-836663681), zzydziyo.lzeqnqbp(1167043489), rlmdwweo.lozkltfj(921832669))
        Me.dtpFechaI.Name = "dtpFechaI"
        Me.dtpFechaI.Size = New System.Drawing.Size(dedaewyu.snrpmzls(-2090712091), xrsxcdpv.xrpblrod(-924670570))
        Me.dtpFechaI.TabIndex = xpxmjssq.yvmtbjup(-1195569200)
        '
        'lblTurnoF
        '
        Me.lblTurnoF.AutoSize = rfxgojvt.imesbzwg(-2119584664) <> 0
        Me.lblTurnoF.BackColor = System.Drawing.Color.Transparent
        Me.lblTurnoF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, wxnzelkv.aiwifzon(-444228189), wpoxrqom.relycciq(-271287675), CType(yluqxhpv.axfhulqn(384045173), Byte))
        Me.lblTurnoF.Location = New System.Drawing.Point(xcgckazk.ghljsdmq(-902017937), afgmbyol.acldftuc(-1010918388))
        Me.lblTurnoF.Name = "lblTurnoF"
        Me.lblTurnoF.Size = New System.Drawing.Size(nohjqoyi.osrtduxo(-734073620), cwxypwxa.hdodbdao(1953453650))
        Me.lblTurnoF.TabIndex = xdcxxdzj.syvlqokm(1714217917)
        Me.lblTurnoF.Text = "Ciclo Final"
        '
        'Panel20
        '
        Me.Panel20.BorderStyle = rfxgojvt.imesbzwg(-2119584664)
        Me.Panel20.Location = New System.Drawing.Point(lgleoxgm.zzfxprcz(384697368), nohjqoyi.osrtduxo(-734073710))
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(aphawvfk.uycgugmh(1908390420), ulkezwwz.taxjplxz(-389327073))
        Me.Panel20.TabIndex = gikdlpwq.dlpdbvcp(706024522)
        '
        'lblTurnoI
        '
        Me.lblTurnoI.AutoSize = qdqztapi.xvskbzug(-1101234781) <> 0
        Me.lblTurnoI.BackColor = System.Drawing.Color.Transparent
        Me.lblTurnoI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, rlmdwweo.lozkltfj(921832669), yohfuwow.iutgvaqt(81382855), CType(xrsxcdpv.xrpblrod(-924670550), Byte))
        Me.lblTurnoI.Location = New System.Drawing.Point(ejfiewph.tfglxifi(175808278), fhyztvjf.ftdvapxj(1398844454))
        Me.lblTurnoI.Name = "lblTurnoI"
        Me.lblTurnoI.Size = New System.Drawing.Size(cavteadz.ooddsato(1190754940), qzultemr.tfdrgwnd(-1019444480))
        Me.lblTurnoI.TabIndex = bimbpzja.klkbovdn(-100519752)
        Me.lblTurnoI.Text = "Ciclo Inicial"
        '
        'lblReservados
        '
        Me.lblReservados.AutoSize = ejfiewph.tfglxifi(175808087) <> 0
        Me.lblReservados.BackColor = System.Drawing.Color.Transparent
        Me.lblReservados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, grtdnbvz.tgqnvpns(1695972673), dukleedn.mvufbmcd(1891833740), CType(obvmuzdv.kptrrwrd(-323861690), Byte))
        Me.lblReservados.Location = New System.Drawing.Point(ejfiewph.tfglxifi(175806699), mliwsdkh.nunjsqzp(-2112237417))
        Me.lblReservados.Name = "lblReservados"
        Me.lblReservados.Size = New System.Drawing.Size(fhyztvjf.ftdvapxj(1398844632), dchftoyk.hegbfwms(906184492))
        Me.lblReservados.TabIndex = ayxefwfl.ibyrhvku(-421179381)
        Me.lblReservados.Text = "Reservado"
        '
        'lblFechaF
        '
        Me.lblFechaF.AutoSize = chvjdlzo.glwevefv(978034168) <> 0
        Me.lblFechaF.BackColor = System.Drawing.Color.Transparent
        Me.lblFechaF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, rfxgojvt.imesbzwg(-2119584661), jmptcpdw.plknkrqu(-1145748768), CType(zeynacwt.ndjenyla(-1212193236), Byte))
        Me.lblFechaF.Location = New System.Drawing.Point(vocjuckx.bjqmnxdp(1399690044), zpvkwzyh.xhtktbnl(1394607003))
        Me.lblFechaF.Name = "lblFechaF"
        Me.lblFechaF.Size = New System.Drawing.Size(lmbfrcvg.wzffliti(-301259772), bimbpzja.klkbovdn(-100519623))
        Me.lblFechaF.TabIndex = oirfaqqe.pctrfbqg(-32293918)
        Me.lblFechaF.Text = "Fecha Final"
        '
        'lblTOrden
        '
        Me.lblTOrden.AutoSize = obvmuzdv.kptrrwrd(-323861691) <> 0
        Me.lblTOrden.BackColor = System.Drawing.Color.Transparent
        Me.lblTOrden.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, ulkezwwz.taxjplxz(-389327074), wpoxrqom.relycciq(-271287675), CType(ycziqhfg.bxvywpmh(-237670128), Byte))
        Me.lblTOrden.Location = New System.Drawing.Point(cavteadz.ooddsato(1190755574), wzwbiqhn.sfelgrqe(-1719043432))
        Me.lblTOrden.Name = "lblTOrden"
        Me.lblTOrden.Size = New System.Drawing.Size(afgmbyol.acldftuc(-1010918319), srcjlnoh.fphctomi(1313515353))
        Me.lblTOrden.TabIndex = obvmuzdv.kptrrwrd(-323861692)
        Me.lblTOrden.Text = "Total de la Orden"
        '
        'lblFechaI
        '
        Me.lblFechaI.AutoSize = pcjtskvx.hypoytwc(-1167723786) <> 0
        Me.lblFechaI.BackColor = System.Drawing.Color.Transparent
        Me.lblFechaI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, gyncpiwp.zyeiyqfr(-1896010194), nohjqoyi.osrtduxo(-734073672), CType(lxzkqvbb.rllphgqb(-394928417), Byte))
        Me.lblFechaI.Location = New System.Drawing.Point(lxzkqvbb.rllphgqb(-394928429), yohfuwow.iutgvaqt(81382861))
        Me.lblFechaI.Name = "lblFechaI"
        Me.lblFechaI.Size = New System.Drawing.Size(tymozqfx.ssthdbpe(1638126057), xdcxxdzj.syvlqokm(1714217791))
        Me.lblFechaI.TabIndex = xrsxcdpv.xrpblrod(-924670433)
        Me.lblFechaI.Text = "Fecha Inicial"
        '
        'chkTCambioM
        '
        Me.chkTCambioM.AutoSize = mliwsdkh.nunjsqzp(-2112237437) <> 0
        Me.chkTCambioM.BackColor = System.Drawing.Color.Transparent
        Me.chkTCambioM.Location = New System.Drawing.Point(wmyeifnt.opxgjwgw(2009399976), zizdrgpo.uiyikdvh(1657699155))
        Me.chkTCambioM.Name = "chkTCambioM"
        Me.chkTCambioM.Size = New System.Drawing.Size(uxaclete.lsauystl(-1351880498), wgkhetse.dnbukuez(-1371045188))
        Me.chkTCambioM.TabIndex = eeevnglp.qlncsmjn(674316000)
    End Sub
End Class
End Namespace
