Namespace COMERCIAL
Partial Class FrmRptIng22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        jjeatuca.knqazxfg()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PnlRango = New System.Windows.Forms.Panel()
        Me.gb5 = New System.Windows.Forms.GroupBox()
        Me.txtMPFinId = New System.Windows.Forms.TextBox()
        Me.txtMPIniId = New System.Windows.Forms.TextBox()
        Me.btnMPFin = New System.Windows.Forms.Button()
        Me.btnMPIni = New System.Windows.Forms.Button()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.txtMPFin = New System.Windows.Forms.TextBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.txtMPIni = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.chkMP = New System.Windows.Forms.CheckBox()
        Me.gb0 = New System.Windows.Forms.GroupBox()
        Me.txtFolioFinId = New System.Windows.Forms.TextBox()
        Me.txtFolioIniId = New System.Windows.Forms.TextBox()
        Me.btnFolioFin = New System.Windows.Forms.Button()
        Me.btnFolioIni = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtFolioFin = New System.Windows.Forms.TextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.txtFolioIni = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.chkFolioOP = New System.Windows.Forms.CheckBox()
        Me.gb6 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtpFechaMovFin = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaMovIni = New System.Windows.Forms.DateTimePicker()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.chkFechaMov = New System.Windows.Forms.CheckBox()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PicMsg = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.gb4 = New System.Windows.Forms.GroupBox()
        Me.txtLoteComFinId = New System.Windows.Forms.TextBox()
        Me.txtLoteComIniId = New System.Windows.Forms.TextBox()
        Me.btnLoteComFin = New System.Windows.Forms.Button()
        Me.btnLoteComIni = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.txtLoteComFin = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.txtLoteComIni = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkLoteCom = New System.Windows.Forms.CheckBox()
        Me.gb3 = New System.Windows.Forms.GroupBox()
        Me.txtLoteProdFinId = New System.Windows.Forms.TextBox()
        Me.txtLoteProdIniId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnLoteProdFin = New System.Windows.Forms.Button()
        Me.btnLoteProdIni = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.txtLoteProdFin = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtLoteProdIni = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chkLoteProd = New System.Windows.Forms.CheckBox()
        Me.gb2 = New System.Windows.Forms.GroupBox()
        Me.txtProdPadreFinId = New System.Windows.Forms.TextBox()
        Me.txtProdPadreIniId = New System.Windows.Forms.TextBox()
        Me.btnProdPadreFin = New System.Windows.Forms.Button()
        Me.btnProdPadreIni = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtProdPadreFin = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtProdPadreIni = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.chkProdPadre = New System.Windows.Forms.CheckBox()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtpFechaOpFin = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaOPIni = New System.Windows.Forms.DateTimePicker()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkFechaOP = New System.Windows.Forms.CheckBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.dgvReporte = New System.Windows.Forms.DataGridView()
        Me.C01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C07 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C08 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C09 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlRango.SuspendLayout()
        Me.gb5.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.gb0.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.gb6.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gb3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.gb2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gb1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        CType(Me.dgvReporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlRango
        '
        Me.PnlRango.BorderStyle = CType(ancjntak.kbhrirhc(-856298255), System.Windows.Forms.BorderStyle)
        Me.PnlRango.Controls.Add(Me.gb5)
        Me.PnlRango.Controls.Add(Me.gb0)
        Me.PnlRango.Controls.Add(Me.gb6)
        Me.PnlRango.Controls.Add(Me.pnlMsg)
        Me.PnlRango.Controls.Add(Me.gb4)
        Me.PnlRango.Controls.Add(Me.gb3)
        Me.PnlRango.Controls.Add(Me.gb2)
        Me.PnlRango.Controls.Add(Me.gb1)
        Me.PnlRango.Controls.Add(Me.Panel13)
        Me.PnlRango.Location = New System.Drawing.Point(bgnfzils.imntigja(832102088), oirfaqqe.pctrfbqg(-32294115))
        Me.PnlRango.Name = "PnlRango"
        Me.PnlRango.Size = New System.Drawing.Size(gikdlpwq.dlpdbvcp(706024754), xrsxcdpv.xrpblrod(-924671919))
        Me.PnlRango.TabIndex = qdqztapi.xvskbzug(-1101234708)
        Me.PnlRango.Visible = ayxefwfl.ibyrhvku(-421179243)
        '
        'gb5
        '
        Me.gb5.Controls.Add(Me.txtMPFinId)
        Me.gb5.Controls.Add(Me.txtMPIniId)
        Me.gb5.Controls.Add(Me.btnMPFin)
        Me.gb5.Controls.Add(Me.btnMPIni)
        Me.gb5.Controls.Add(Me.Panel16)
        Me.gb5.Controls.Add(Me.txtMPFin)
        Me.gb5.Controls.Add(Me.Panel17)
        Me.gb5.Controls.Add(Me.txtMPIni)
        Me.gb5.Controls.Add(Me.Label11)
        Me.gb5.Controls.Add(Me.Label12)
        Me.gb5.Controls.Add(Me.Label14)
        Me.gb5.Controls.Add(Me.Panel18)
        Me.gb5.Location = New System.Drawing.Point(oyxwgrxj.aioilfms(1477640078), grtdnbvz.tgqnvpns(1695969807))
        Me.gb5.Name = "gb5"
        Me.gb5.Size = New System.Drawing.Size(bimbpzja.klkbovdn(-100479072), zzydziyo.lzeqnqbp(1167043550))
        Me.gb5.TabIndex = lgleoxgm.zzfxprcz(384711179)
        Me.gb5.TabStop = aeonqqyp.yuomciux(1139573728)
        '
        'txtMPFinId
        '
        Me.txtMPFinId.Location = New System.Drawing.Point(ctluylri.ahdafbqh(1103606830), xrsxcdpv.xrpblrod(-924670574))
        Me.txtMPFinId.Name = "txtMPFinId"
        Me.txtMPFinId.Size = New System.Drawing.Size(oyxwgrxj.aioilfms(1477640168), zeynacwt.ndjenyla(-1212193224))
        Me.txtMPFinId.TabIndex = tymozqfx.ssthdbpe(1638126150)
        Me.txtMPFinId.Visible = zeynacwt.ndjenyla(-1212193236)
        '
        'txtMPIniId
        '
        Me.txtMPIniId.Location = New System.Drawing.Point(xausjvtt.ihkvgnbo(-1370596366), xelyoyqa.yhdmwfba(1372177613))
        Me.txtMPIniId.Name = "txtMPIniId"
        Me.txtMPIniId.Size = New System.Drawing.Size(ojzbimzk.gdtnltki(1378940235), xelyoyqa.yhdmwfba(1372177609))
        Me.txtMPIniId.TabIndex = lgleoxgm.zzfxprcz(384711615)
        Me.txtMPIniId.Visible = qvulqxfm.todhmjmk(592460452)
        '
        'btnMPFin
        '
        Me.btnMPFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnMPFin.ImageAlign = CType(eeevnglp.qlncsmjn(674316018), System.Drawing.ContentAlignment)
        Me.btnMPFin.Location = New System.Drawing.Point(tumbmemy.dgrigcqu(-1231627344), lxzkqvbb.rllphgqb(-394928395))
        Me.btnMPFin.Name = "btnMPFin"
        Me.btnMPFin.Size = New System.Drawing.Size(qxebmegz.cxbdsqur(1372039991), pjswmkjy.ulrlmsuz(410371641))
        Me.btnMPFin.TabIndex = xausjvtt.ihkvgnbo(-1370596359)
        Me.btnMPFin.Text = "F3"
        Me.btnMPFin.TextAlign = CType(dukleedn.mvufbmcd(1891833793), System.Drawing.ContentAlignment)
        Me.btnMPFin.UseVisualStyleBackColor = wxnzelkv.aiwifzon(-444228190)
        '
        'btnMPIni
        '
        Me.btnMPIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnMPIni.ImageAlign = CType(fhyztvjf.ftdvapxj(1398844453), System.Drawing.ContentAlignment)
        Me.btnMPIni.Location = New System.Drawing.Point(yohfuwow.iutgvaqt(81382493), wxnzelkv.aiwifzon(-444228107))
        Me.btnMPIni.Name = "btnMPIni"
        Me.btnMPIni.Size = New System.Drawing.Size(lxzkqvbb.rllphgqb(-394928396), lxzkqvbb.rllphgqb(-394928442))
        Me.btnMPIni.TabIndex = aedgvgot.twkivhjf(-836663826)
        Me.btnMPIni.Text = "F3"
        Me.btnMPIni.TextAlign = CType(sgtxqkze.chqyuzvt(-2043012269), System.Drawing.ContentAlignment)
        Me.btnMPIni.UseVisualStyleBackColor = lmbfrcvg.wzffliti(-301259703)
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = CType(wgkhetse.dnbukuez(-1371045204), System.Windows.Forms.BorderStyle)
        Me.Panel16.Location = New System.Drawing.Point(afgmbyol.acldftuc(-1010918185), zikuripi.hshynuhk(1581568609))
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(obvmuzdv.kptrrwrd(-323861552), sgtxqkze.chqyuzvt(-2043012460))
        Me.Panel16.TabIndex = sgziwnps.zoebkkrv(-1582270988)
        '
        'txtMPFin
        '
        Me.txtMPFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtMPFin.BorderStyle = CType(dedaewyu.snrpmzls(-2090712210), System.Windows.Forms.BorderStyle)
        Me.txtMPFin.CharacterCasing = CType(cavteadz.ooddsato(1190754993), System.Windows.Forms.CharacterCasing)
        Me.txtMPFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(fucifcph.sjisrweg(901080938), System.Drawing.FontStyle), CType(wdfrbopj.qkflqfks(-245093318), System.Drawing.GraphicsUnit), CType(htngamhc.mmbozrhi(-107293473), Byte))
        Me.txtMPFin.Location = New System.Drawing.Point(qzultemr.tfdrgwnd(-1019444242), edxggdvo.gpyxuibn(1888357364))
        Me.txtMPFin.Name = "txtMPFin"
        Me.txtMPFin.Size = New System.Drawing.Size(hxogvrnn.bevwjjte(-1538767195), ayxefwfl.ibyrhvku(-421179262))
        Me.txtMPFin.TabIndex = eeevnglp.qlncsmjn(674315893)
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = CType(mysyhrdz.matbzqcz(2130676521), System.Windows.Forms.BorderStyle)
        Me.Panel17.Location = New System.Drawing.Point(chvjdlzo.glwevefv(978034161), jcwqjebg.wzpwfbka(-289507865))
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(paogwzrp.zlosybhv(-1699698505), chvjdlzo.glwevefv(978034168))
        Me.Panel17.TabIndex = yohfuwow.iutgvaqt(81382474)
        '
        'txtMPIni
        '
        Me.txtMPIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtMPIni.BorderStyle = CType(ilejnoim.zhsdimsx(-1546013707), System.Windows.Forms.BorderStyle)
        Me.txtMPIni.CharacterCasing = CType(afgmbyol.acldftuc(-1010917399), System.Windows.Forms.CharacterCasing)
        Me.txtMPIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(vocjuckx.bjqmnxdp(1399689920), System.Drawing.FontStyle), CType(htzohitr.fnxgeshl(1535764259), System.Drawing.GraphicsUnit), CType(ancjntak.kbhrirhc(-856298254), Byte))
        Me.txtMPIni.Location = New System.Drawing.Point(sgziwnps.zoebkkrv(-1582271108), yqguzjvj.vkypezqp(682347564))
        Me.txtMPIni.Name = "txtMPIni"
        Me.txtMPIni.Size = New System.Drawing.Size(bimbpzja.klkbovdn(-100519760), jmptcpdw.plknkrqu(-1145748198))
        Me.txtMPIni.TabIndex = xdcxxdzj.syvlqokm(1714217919)
        '
        'Label11
        '
        Me.Label11.AutoSize = jmptcpdw.plknkrqu(-1145748762)
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(qdqztapi.xvskbzug(-1101234782), System.Drawing.FontStyle), CType(xcgckazk.ghljsdmq(-902017620), System.Drawing.GraphicsUnit), CType(skafdgsf.jaopvjry(-1217430377), Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(paogwzrp.zlosybhv(-1699698674), ulmjplgm.xwrcxgml(1056821304))
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(ayxefwfl.ibyrhvku(-421179303), fhyztvjf.ftdvapxj(1398844454))
        Me.Label11.TabIndex = mdoyxbeu.difuxznp(-1065516347)
        Me.Label11.Text = "Actividad fin:"
        '
        'Label12
        '
        Me.Label12.AutoSize = wgkhetse.dnbukuez(-1371045204)
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(wzwbiqhn.sfelgrqe(-1719043355), System.Drawing.FontStyle), CType(ulkezwwz.taxjplxz(-389327079), System.Drawing.GraphicsUnit), CType(pcjtskvx.hypoytwc(-1167723785), Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(oimomdzr.ujtlqqip(524477548), lgleoxgm.zzfxprcz(384711211))
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(yluqxhpv.axfhulqn(384046006), afgmbyol.acldftuc(-1010917403))
        Me.Label12.TabIndex = zikuripi.hshynuhk(1581568585)
        Me.Label12.Text = "Código final:"
        '
        'Label14
        '
        Me.Label14.AutoSize = rwknxqvx.kjjftger(-586293645)
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(mysyhrdz.matbzqcz(2130676520), System.Drawing.FontStyle), CType(zpvkwzyh.xhtktbnl(1394607097), System.Drawing.GraphicsUnit), CType(oimomdzr.ujtlqqip(524477768), Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(qvulqxfm.todhmjmk(592460463), pcjtskvx.hypoytwc(-1167724012))
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(vocjuckx.bjqmnxdp(1399690104), skafdgsf.jaopvjry(-1217430400))
        Me.Label14.TabIndex = zikuripi.hshynuhk(1581568587)
        Me.Label14.Text = "Código inicial:"
        '
        'Panel18
        '
        Me.Panel18.Anchor = CType(xausjvtt.ihkvgnbo(-1370596510), System.Windows.Forms.AnchorStyles)
        Me.Panel18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel18.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel18.BackgroundImageLayout = CType(ejfiewph.tfglxifi(175808085), System.Windows.Forms.ImageLayout)
        Me.Panel18.Controls.Add(Me.chkMP)
        Me.Panel18.Location = New System.Drawing.Point(ejfiewph.tfglxifi(175808088), lxzkqvbb.rllphgqb(-394928417))
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(rlmdwweo.lozkltfj(921833338), mdrjqrrl.ymyilcro(342427700))
        Me.Panel18.TabIndex = tumbmemy.dgrigcqu(-1231627068)
        '
        'chkMP
        '
        Me.chkMP.BackColor = System.Drawing.Color.Transparent
        Me.chkMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(srcjlnoh.fphctomi(1313515349), System.Drawing.FontStyle), CType(rlmdwweo.lozkltfj(921832670), System.Drawing.GraphicsUnit), CType(htzohitr.fnxgeshl(1535764286), Byte))
        Me.chkMP.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkMP.Location = New System.Drawing.Point(uxaclete.lsauystl(-1351880607), qvulqxfm.todhmjmk(592460459))
        Me.chkMP.Name = "chkMP"
        Me.chkMP.Size = New System.Drawing.Size(bgnfzils.imntigja(832102250), yluqxhpv.axfhulqn(384045952))
        Me.chkMP.TabIndex = wgkhetse.dnbukuez(-1371045235)
        Me.chkMP.Text = "Rango por materia prima"
        Me.chkMP.UseVisualStyleBackColor = bimbpzja.klkbovdn(-100519674)
        '
        'gb0
        '
        Me.gb0.Controls.Add(Me.txtFolioFinId)
        Me.gb0.Controls.Add(Me.txtFolioIniId)
        Me.gb0.Controls.Add(Me.btnFolioFin)
        Me.gb0.Controls.Add(Me.btnFolioIni)
        Me.gb0.Controls.Add(Me.Panel1)
        Me.gb0.Controls.Add(Me.txtFolioFin)
        Me.gb0.Controls.Add(Me.Panel14)
        Me.gb0.Controls.Add(Me.txtFolioIni)
        Me.gb0.Controls.Add(Me.Label7)
        Me.gb0.Controls.Add(Me.Label8)
        Me.gb0.Controls.Add(Me.Panel15)
        Me.gb0.Location = New System.Drawing.Point(pjswmkjy.ulrlmsuz(410371621), mjtktqlq.qdjjnnsy(-1209354345))
        Me.gb0.Name = "gb0"
        Me.gb0.Size = New System.Drawing.Size(sbchsqdu.sbtdztic(1435653936), mdrjqrrl.ymyilcro(342427844))
        Me.gb0.TabIndex = grtdnbvz.tgqnvpns(1695972611)
        Me.gb0.TabStop = paogwzrp.zlosybhv(-1699698399)
        '
        'txtFolioFinId
        '
        Me.txtFolioFinId.Location = New System.Drawing.Point(mdrjqrrl.ymyilcro(342428138), wgkhetse.dnbukuez(-1371045195))
        Me.txtFolioFinId.Name = "txtFolioFinId"
        Me.txtFolioFinId.Size = New System.Drawing.Size(ulkezwwz.taxjplxz(-389327049), qvulqxfm.todhmjmk(592460472))
        Me.txtFolioFinId.TabIndex = xausjvtt.ihkvgnbo(-1370596380)
        Me.txtFolioFinId.Visible = rfxgojvt.imesbzwg(-2119584661)
        '
        'txtFolioIniId
        '
        Me.txtFolioIniId.Location = New System.Drawing.Point(skafdgsf.jaopvjry(-1217432720), yqguzjvj.vkypezqp(682347590))
        Me.txtFolioIniId.Name = "txtFolioIniId"
        Me.txtFolioIniId.Size = New System.Drawing.Size(qxebmegz.cxbdsqur(1372039991), eeqbjlsk.eptvlhzs(-1070480840))
        Me.txtFolioIniId.TabIndex = xpxmjssq.yvmtbjup(-1195569318)
        Me.txtFolioIniId.Visible = ycziqhfg.bxvywpmh(-237670128)
        '
        'btnFolioFin
        '
        Me.btnFolioFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolioFin.ImageAlign = CType(kcjfrppw.shfkbaqt(563697590), System.Drawing.ContentAlignment)
        Me.btnFolioFin.Location = New System.Drawing.Point(lmbfrcvg.wzffliti(-301261828), xelyoyqa.yhdmwfba(1372177185))
        Me.btnFolioFin.Name = "btnFolioFin"
        Me.btnFolioFin.Size = New System.Drawing.Size(qdqztapi.xvskbzug(-1101234693), qxebmegz.cxbdsqur(1372039977))
        Me.btnFolioFin.TabIndex = jmptcpdw.plknkrqu(-1145748126)
        Me.btnFolioFin.Text = "F3"
        Me.btnFolioFin.TextAlign = CType(wzwbiqhn.sfelgrqe(-1719043419), System.Drawing.ContentAlignment)
        Me.btnFolioFin.UseVisualStyleBackColor = pjswmkjy.ulrlmsuz(410371619)
        '
        'btnFolioIni
        '
        Me.btnFolioIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolioIni.ImageAlign = CType(paogwzrp.zlosybhv(-1699698383), System.Drawing.ContentAlignment)
        Me.btnFolioIni.Location = New System.Drawing.Point(zikuripi.hshynuhk(1581568898), ilejnoim.zhsdimsx(-1546013759))
        Me.btnFolioIni.Name = "btnFolioIni"
        Me.btnFolioIni.Size = New System.Drawing.Size(ancjntak.kbhrirhc(-856298295), fhyztvjf.ftdvapxj(1398844476))
        Me.btnFolioIni.TabIndex = oipaatgm.sqdtgfjb(-1613166124)
        Me.btnFolioIni.Text = "F3"
        Me.btnFolioIni.TextAlign = CType(lxzkqvbb.rllphgqb(-394928865), System.Drawing.ContentAlignment)
        Me.btnFolioIni.UseVisualStyleBackColor = vqlaautl.sutptlwu(-606850352)
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = CType(wdfrbopj.qkflqfks(-245093316), System.Windows.Forms.BorderStyle)
        Me.Panel1.Location = New System.Drawing.Point(qdqztapi.xvskbzug(-1101234878), jmptcpdw.plknkrqu(-1145748191))
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(rfxgojvt.imesbzwg(-2119584523), tymozqfx.ssthdbpe(1638125995))
        Me.Panel1.TabIndex = otjurzga.cekyelxv(-625453117)
        '
        'txtFolioFin
        '
        Me.txtFolioFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolioFin.BorderStyle = CType(ejfiewph.tfglxifi(175808086), System.Windows.Forms.BorderStyle)
        Me.txtFolioFin.CharacterCasing = CType(htzohitr.fnxgeshl(1535764285), System.Windows.Forms.CharacterCasing)
        Me.txtFolioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(edxggdvo.gpyxuibn(1888357250), System.Drawing.FontStyle), CType(otjurzga.cekyelxv(-625453501), System.Drawing.GraphicsUnit), CType(ojzbimzk.gdtnltki(1378940258), Byte))
        Me.txtFolioFin.Location = New System.Drawing.Point(dcaqycav.lwtpnyeh(-356417596), eeqbjlsk.eptvlhzs(-1070480872))
        Me.txtFolioFin.Name = "txtFolioFin"
        Me.txtFolioFin.Size = New System.Drawing.Size(lgleoxgm.zzfxprcz(384711612), oirfaqqe.pctrfbqg(-32294047))
        Me.txtFolioFin.TabIndex = lgleoxgm.zzfxprcz(384711240)
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = CType(jcwqjebg.wzpwfbka(-289507932), System.Windows.Forms.BorderStyle)
        Me.Panel14.Location = New System.Drawing.Point(xcgckazk.ghljsdmq(-902017578), lgleoxgm.zzfxprcz(384711176))
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(rwknxqvx.kjjftger(-586293544), htzohitr.fnxgeshl(1535764285))
        Me.Panel14.TabIndex = cavteadz.ooddsato(1190754865)
        '
        'txtFolioIni
        '
        Me.txtFolioIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolioIni.BorderStyle = CType(wmyeifnt.opxgjwgw(2009406538), System.Windows.Forms.BorderStyle)
        Me.txtFolioIni.CharacterCasing = CType(zpvkwzyh.xhtktbnl(1394607095), System.Windows.Forms.CharacterCasing)
        Me.txtFolioIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(xrsxcdpv.xrpblrod(-924670550), System.Drawing.FontStyle), CType(qiuhmrfh.eatrdann(-136063640), System.Drawing.GraphicsUnit), CType(qvulqxfm.todhmjmk(592460452), Byte))
        Me.txtFolioIni.Location = New System.Drawing.Point(aeonqqyp.yuomciux(1139573739), eeqbjlsk.eptvlhzs(-1070480872))
        Me.txtFolioIni.Name = "txtFolioIni"
        Me.txtFolioIni.Size = New System.Drawing.Size(zeynacwt.ndjenyla(-1212193354), rlmdwweo.lozkltfj(921832656))
        Me.txtFolioIni.TabIndex = owscelyk.dwtyzddx(-994308581)
        '
        'Label7
        '
        Me.Label7.AutoSize = mdoyxbeu.difuxznp(-1065516216)
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(fhyztvjf.ftdvapxj(1398844437), System.Drawing.FontStyle), CType(fucifcph.sjisrweg(901080941), System.Drawing.GraphicsUnit), CType(sgtxqkze.chqyuzvt(-2043012461), Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(yohfuwow.iutgvaqt(81382557), tumbmemy.dgrigcqu(-1231627034))
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(qxebmegz.cxbdsqur(1372040010), bimbpzja.klkbovdn(-100519623))
        Me.Label7.TabIndex = wzwbiqhn.sfelgrqe(-1719043519)
        Me.Label7.Text = "Folio final:"
        '
        'Label8
        '
        Me.Label8.AutoSize = cavteadz.ooddsato(1190754993)
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(jmptcpdw.plknkrqu(-1145748761), System.Drawing.FontStyle), CType(nrxlerie.tckktdzn(1683280609), System.Drawing.GraphicsUnit), CType(xcgckazk.ghljsdmq(-902017617), Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(dcaqycav.lwtpnyeh(-356417758), htzohitr.fnxgeshl(1535764255))
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(wgkhetse.dnbukuez(-1371045232), ctluylri.ahdafbqh(1103604358))
        Me.Label8.TabIndex = ctluylri.ahdafbqh(1103607098)
        Me.Label8.Text = "Folio inicial:"
        '
        'Panel15
        '
        Me.Panel15.Anchor = CType(qiuhmrfh.eatrdann(-136063642), System.Windows.Forms.AnchorStyles)
        Me.Panel15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel15.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel15.BackgroundImageLayout = CType(qvulqxfm.todhmjmk(592460459), System.Windows.Forms.ImageLayout)
        Me.Panel15.Controls.Add(Me.chkFolioOP)
        Me.Panel15.Location = New System.Drawing.Point(oyxwgrxj.aioilfms(1477640067), wxnzelkv.aiwifzon(-444228189))
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(srcjlnoh.fphctomi(1313516031), hxogvrnn.bevwjjte(-1538767328))
        Me.Panel15.TabIndex = mjtktqlq.qdjjnnsy(-1209354247)
        '
        'chkFolioOP
        '
        Me.chkFolioOP.BackColor = System.Drawing.Color.Transparent
        Me.chkFolioOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(dukleedn.mvufbmcd(1891833730), System.Drawing.FontStyle), CType(zeynacwt.ndjenyla(-1212193239), System.Drawing.GraphicsUnit), CType(ulkezwwz.taxjplxz(-389327074), Byte))
        Me.chkFolioOP.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkFolioOP.Location = New System.Drawing.Point(ulkezwwz.taxjplxz(-389327081), ojzbimzk.gdtnltki(1378940257))
        Me.chkFolioOP.Name = "chkFolioOP"
        Me.chkFolioOP.Size = New System.Drawing.Size(vocjuckx.bjqmnxdp(1399690401), obvmuzdv.kptrrwrd(-323861677))
        Me.chkFolioOP.TabIndex = aeonqqyp.yuomciux(1139573696)
        Me.chkFolioOP.Text = "Rango por folio OP"
        Me.chkFolioOP.UseVisualStyleBackColor = uxaclete.lsauystl(-1351880600)
        '
        'gb6
        '
        Me.gb6.Controls.Add(Me.Label9)
        Me.gb6.Controls.Add(Me.Label10)
        Me.gb6.Controls.Add(Me.dtpFechaMovFin)
        Me.gb6.Controls.Add(Me.dtpFechaMovIni)
        Me.gb6.Controls.Add(Me.Panel12)
        Me.gb6.Location = New System.Drawing.Point(aedgvgot.twkivhjf(-836663696), nohjqoyi.osrtduxo(-734073211))
        Me.gb6.Name = "gb6"
        Me.gb6.Size = New System.Drawing.Size(chvjdlzo.glwevefv(978034515), paogwzrp.zlosybhv(-1699698311))
        Me.gb6.TabIndex = twvwoygg.asvzfkyz(-1566396302)
        Me.gb6.TabStop = oimomdzr.ujtlqqip(524477768)
        '
        'Label9
        '
        Me.Label9.AutoSize = dedaewyu.snrpmzls(-2090712209)
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(mjtktqlq.qdjjnnsy(-1209354246), System.Drawing.FontStyle), CType(xpxmjssq.yvmtbjup(-1195569195), System.Drawing.GraphicsUnit), CType(mjtktqlq.qdjjnnsy(-1209354246), Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(xdcxxdzj.syvlqokm(1714220111), ildhvcmw.lekotjvu(-97511035))
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(xelyoyqa.yhdmwfba(1372177175), tumbmemy.dgrigcqu(-1231627048))
        Me.Label9.TabIndex = qxebmegz.cxbdsqur(1372038276)
        Me.Label9.Text = "Fecha final:"
        '
        'Label10
        '
        Me.Label10.AutoSize = ilejnoim.zhsdimsx(-1546013708)
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(grtdnbvz.tgqnvpns(1695972673), System.Drawing.FontStyle), CType(jcwqjebg.wzpwfbka(-289507926), System.Drawing.GraphicsUnit), CType(xcgckazk.ghljsdmq(-902017617), Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(skafdgsf.jaopvjry(-1217430375), otjurzga.cekyelxv(-625453544))
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(wgkhetse.dnbukuez(-1371045144), eeevnglp.qlncsmjn(674316023))
        Me.Label10.TabIndex = xpxmjssq.yvmtbjup(-1195569331)
        Me.Label10.Text = "Fecha inicial:"
        '
        'dtpFechaMovFin
        '
        Me.dtpFechaMovFin.Format = CType(xelyoyqa.yhdmwfba(1372177627), System.Windows.Forms.DateTimePickerFormat)
        Me.dtpFechaMovFin.Location = New System.Drawing.Point(afgmbyol.acldftuc(-1010918133), kcjfrppw.shfkbaqt(563697565))
        Me.dtpFechaMovFin.Name = "dtpFechaMovFin"
        Me.dtpFechaMovFin.Size = New System.Drawing.Size(sbchsqdu.sbtdztic(1435653661), mdoyxbeu.difuxznp(-1065516195))
        Me.dtpFechaMovFin.TabIndex = tymozqfx.ssthdbpe(1638126112)
        '
        'dtpFechaMovIni
        '
        Me.dtpFechaMovIni.Format = CType(grtdnbvz.tgqnvpns(1695972703), System.Windows.Forms.DateTimePickerFormat)
        Me.dtpFechaMovIni.Location = New System.Drawing.Point(ulmjplgm.xwrcxgml(1056821275), obvmuzdv.kptrrwrd(-323861697))
        Me.dtpFechaMovIni.Name = "dtpFechaMovIni"
        Me.dtpFechaMovIni.Size = New System.Drawing.Size(tymozqfx.ssthdbpe(1638126136), yohfuwow.iutgvaqt(81382868))
        Me.dtpFechaMovIni.TabIndex = htzohitr.fnxgeshl(1535764149)
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType(zeynacwt.ndjenyla(-1212193217), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel12.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel12.BackgroundImageLayout = CType(wdfrbopj.qkflqfks(-245093318), System.Windows.Forms.ImageLayout)
        Me.Panel12.Controls.Add(Me.chkFechaMov)
        Me.Panel12.Location = New System.Drawing.Point(wzwbiqhn.sfelgrqe(-1719043353), eeevnglp.qlncsmjn(674316002))
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(lmbfrcvg.wzffliti(-301261905), jmptcpdw.plknkrqu(-1145748210))
        Me.Panel12.TabIndex = zzydziyo.lzeqnqbp(1167043494)
        '
        'chkFechaMov
        '
        Me.chkFechaMov.BackColor = System.Drawing.Color.Transparent
        Me.chkFechaMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(qvulqxfm.todhmjmk(592460453), System.Drawing.FontStyle), CType(wgkhetse.dnbukuez(-1371045202), System.Drawing.GraphicsUnit), CType(wzwbiqhn.sfelgrqe(-1719043355), Byte))
        Me.chkFechaMov.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkFechaMov.Location = New System.Drawing.Point(jcwqjebg.wzpwfbka(-289507924), wmyeifnt.opxgjwgw(2009406535))
        Me.chkFechaMov.Name = "chkFechaMov"
        Me.chkFechaMov.Size = New System.Drawing.Size(oyxwgrxj.aioilfms(1477638242), wxnzelkv.aiwifzon(-444228148))
        Me.chkFechaMov.TabIndex = ilejnoim.zhsdimsx(-1546013739)
        Me.chkFechaMov.Text = "Rango por fecha de movimiento"
        Me.chkFechaMov.UseVisualStyleBackColor = ojzbimzk.gdtnltki(1378940258)
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = CType(oipaatgm.sqdtgfjb(-1613166251), System.Windows.Forms.ImageLayout)
        Me.pnlMsg.Controls.Add(Me.PicMsg)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(kcjfrppw.shfkbaqt(563697578), mjtktqlq.qdjjnnsy(-1209354332))
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(xpxmjssq.yvmtbjup(-1195569141), wgkhetse.dnbukuez(-1371045244))
        Me.pnlMsg.TabIndex = nrxlerie.tckktdzn(1683280426)
        '
        'PicMsg
        '
        Me.PicMsg.BackColor = System.Drawing.Color.Transparent
        Me.PicMsg.Image = My.Resources.Resources.Info
        Me.PicMsg.Location = New System.Drawing.Point(tumbmemy.dgrigcqu(-1231627072), jmptcpdw.plknkrqu(-1145748196))
        Me.PicMsg.Name = "PicMsg"
        Me.PicMsg.Size = New System.Drawing.Size(fucifcph.sjisrweg(901080946), bgnfzils.imntigja(832102099))
        Me.PicMsg.SizeMode = CType(nohjqoyi.osrtduxo(-734073669), System.Windows.Forms.PictureBoxSizeMode)
        Me.PicMsg.TabIndex = sbchsqdu.sbtdztic(1435653509)
        Me.PicMsg.TabStop = ycziqhfg.bxvywpmh(-237670128)
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = lxzkqvbb.rllphgqb(-394928420)
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType(ulmjplgm.xwrcxgml(1056821495), System.Drawing.FontStyle), CType(obvmuzdv.kptrrwrd(-323861693), System.Drawing.GraphicsUnit), CType(rwknxqvx.kjjftger(-586293646), Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(zikuripi.hshynuhk(1581568515), mjtktqlq.qdjjnnsy(-1209354302))
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(lmbfrcvg.wzffliti(-301259690), lxzkqvbb.rllphgqb(-394928433))
        Me.LblInfo.TabIndex = pjswmkjy.ulrlmsuz(410371636)
        Me.LblInfo.Text = "a"
        '
        'gb4
        '
        Me.gb4.Controls.Add(Me.txtLoteComFinId)
        Me.gb4.Controls.Add(Me.txtLoteComIniId)
        Me.gb4.Controls.Add(Me.btnLoteComFin)
        Me.gb4.Controls.Add(Me.btnLoteComIni)
        Me.gb4.Controls.Add(Me.Panel10)
        Me.gb4.Controls.Add(Me.txtLoteComFin)
        Me.gb4.Controls.Add(Me.Panel11)
        Me.gb4.Controls.Add(Me.txtLoteComIni)
        Me.gb4.Controls.Add(Me.Label4)
        Me.gb4.Controls.Add(Me.Label1)
        Me.gb4.Controls.Add(Me.Label2)
        Me.gb4.Controls.Add(Me.Panel2)
        Me.gb4.Location = New System.Drawing.Point(oimomdzr.ujtlqqip(524477879), lgleoxgm.zzfxprcz(384697484))
        Me.gb4.Name = "gb4"
        Me.gb4.Size = New System.Drawing.Size(oimomdzr.ujtlqqip(524479250), cwxypwxa.hdodbdao(1953453718))
        Me.gb4.TabIndex = dcaqycav.lwtpnyeh(-356417778)
        Me.gb4.TabStop = lxzkqvbb.rllphgqb(-394928417)
        '
        'txtLoteComFinId
        '
        Me.txtLoteComFinId.Location = New System.Drawing.Point(dukleedn.mvufbmcd(1891832894), twvwoygg.asvzfkyz(-1566396007))
        Me.txtLoteComFinId.Name = "txtLoteComFinId"
        Me.txtLoteComFinId.Size = New System.Drawing.Size(zeynacwt.ndjenyla(-1212193277), htngamhc.mmbozrhi(-107293453))
        Me.txtLoteComFinId.TabIndex = srcjlnoh.fphctomi(1313515234)
        Me.txtLoteComFinId.Visible = fnzfrzyw.yreuqbrg(798391985)
        '
        'txtLoteComIniId
        '
        Me.txtLoteComIniId.Location = New System.Drawing.Point(wgkhetse.dnbukuez(-1371045328), tumbmemy.dgrigcqu(-1231627025))
        Me.txtLoteComIniId.Name = "txtLoteComIniId"
        Me.txtLoteComIniId.Size = New System.Drawing.Size(ancjntak.kbhrirhc(-856298295), ancjntak.kbhrirhc(-856298266))
        Me.txtLoteComIniId.TabIndex = wgkhetse.dnbukuez(-1371045314)
        Me.txtLoteComIniId.Visible = oipaatgm.sqdtgfjb(-1613166248)
        '
        'btnLoteComFin
        '
        Me.btnLoteComFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnLoteComFin.ImageAlign = CType(qdqztapi.xvskbzug(-1101234798), System.Drawing.ContentAlignment)
        Me.btnLoteComFin.Location = New System.Drawing.Point(edxggdvo.gpyxuibn(1888355639), xausjvtt.ihkvgnbo(-1370596607))
        Me.btnLoteComFin.Name = "btnLoteComFin"
        Me.btnLoteComFin.Size = New System.Drawing.Size(zpvkwzyh.xhtktbnl(1394607007), wmyeifnt.opxgjwgw(2009400243))
        Me.btnLoteComFin.TabIndex = lgleoxgm.zzfxprcz(384711608)
        Me.btnLoteComFin.Text = "F3"
        Me.btnLoteComFin.TextAlign = CType(ulkezwwz.taxjplxz(-389327010), System.Drawing.ContentAlignment)
        Me.btnLoteComFin.UseVisualStyleBackColor = uxaclete.lsauystl(-1351880599)
        '
        'btnLoteComIni
        '
        Me.btnLoteComIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnLoteComIni.ImageAlign = CType(mjtktqlq.qdjjnnsy(-1209354294), System.Drawing.ContentAlignment)
        Me.btnLoteComIni.Location = New System.Drawing.Point(dedaewyu.snrpmzls(-2090712117), vqlaautl.sutptlwu(-606850297))
        Me.btnLoteComIni.Name = "btnLoteComIni"
        Me.btnLoteComIni.Size = New System.Drawing.Size(bgnfzils.imntigja(832102112), fucifcph.sjisrweg(901080945))
        Me.btnLoteComIni.TabIndex = ulodjipi.ejdbyzur(824194309)
        Me.btnLoteComIni.Text = "F3"
        Me.btnLoteComIni.TextAlign = CType(vqlaautl.sutptlwu(-606850287), System.Drawing.ContentAlignment)
        Me.btnLoteComIni.UseVisualStyleBackColor = wmyeifnt.opxgjwgw(2009406537)
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = CType(tymozqfx.ssthdbpe(1638125995), System.Windows.Forms.BorderStyle)
        Me.Panel10.Location = New System.Drawing.Point(wpoxrqom.relycciq(-271286815), grtdnbvz.tgqnvpns(1695972609))
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(lgleoxgm.zzfxprcz(384711612), lmbfrcvg.wzffliti(-301259703))
        Me.Panel10.TabIndex = ctluylri.ahdafbqh(1103607051)
        '
        'txtLoteComFin
        '
        Me.txtLoteComFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtLoteComFin.BorderStyle = CType(xelyoyqa.yhdmwfba(1372177621), System.Windows.Forms.BorderStyle)
        Me.txtLoteComFin.CharacterCasing = CType(bgnfzils.imntigja(832102088), System.Windows.Forms.CharacterCasing)
        Me.txtLoteComFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(rlmdwweo.lozkltfj(921832669), System.Drawing.FontStyle), CType(mjtktqlq.qdjjnnsy(-1209354297), System.Drawing.GraphicsUnit), CType(pjswmkjy.ulrlmsuz(410371618), Byte))
        Me.txtLoteComFin.Location = New System.Drawing.Point(wxnzelkv.aiwifzon(-444228480), cavteadz.ooddsato(1190754914))
        Me.txtLoteComFin.Name = "txtLoteComFin"
        Me.txtLoteComFin.Size = New System.Drawing.Size(tumbmemy.dgrigcqu(-1231627183), oyxwgrxj.aioilfms(1477640180))
        Me.txtLoteComFin.TabIndex = wgkhetse.dnbukuez(-1371045342)
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = CType(mjtktqlq.qdjjnnsy(-1209354247), System.Windows.Forms.BorderStyle)
        Me.Panel11.Location = New System.Drawing.Point(rfxgojvt.imesbzwg(-2119584669), jmptcpdw.plknkrqu(-1145748185))
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(mliwsdkh.nunjsqzp(-2112237538), ulkezwwz.taxjplxz(-389327073))
        Me.Panel11.TabIndex = cwxypwxa.hdodbdao(1953453779)
        '
        'txtLoteComIni
        '
        Me.txtLoteComIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtLoteComIni.BorderStyle = CType(htngamhc.mmbozrhi(-107293473), System.Windows.Forms.BorderStyle)
        Me.txtLoteComIni.CharacterCasing = CType(oirfaqqe.pctrfbqg(-32294115), System.Windows.Forms.CharacterCasing)
        Me.txtLoteComIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(mdoyxbeu.difuxznp(-1065516215), System.Drawing.FontStyle), CType(mdoyxbeu.difuxznp(-1065516214), System.Drawing.GraphicsUnit), CType(qzultemr.tfdrgwnd(-1019444467), Byte))
        Me.txtLoteComIni.Location = New System.Drawing.Point(ojzbimzk.gdtnltki(1378940266), xcgckazk.ghljsdmq(-902017539))
        Me.txtLoteComIni.Name = "txtLoteComIni"
        Me.txtLoteComIni.Size = New System.Drawing.Size(wmyeifnt.opxgjwgw(2009400116), aphawvfk.uycgugmh(1908390561))
        Me.txtLoteComIni.TabIndex = twvwoygg.asvzfkyz(-1566396382)
        '
        'Label4
        '
        Me.Label4.AutoSize = qzultemr.tfdrgwnd(-1019444468)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(ancjntak.kbhrirhc(-856298254), System.Drawing.FontStyle), CType(ycziqhfg.bxvywpmh(-237670121), System.Drawing.GraphicsUnit), CType(qiuhmrfh.eatrdann(-136063659), Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(wxnzelkv.aiwifzon(-444228474), htzohitr.fnxgeshl(1535764211))
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(wgkhetse.dnbukuez(-1371045143), xdcxxdzj.syvlqokm(1714217791))
        Me.Label4.TabIndex = vocjuckx.bjqmnxdp(1399690164)
        Me.Label4.Text = "Actividad fin:"
        '
        'Label1
        '
        Me.Label1.AutoSize = zizdrgpo.uiyikdvh(1657699142)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(xelyoyqa.yhdmwfba(1372177621), System.Drawing.FontStyle), CType(qdqztapi.xvskbzug(-1101234783), System.Drawing.GraphicsUnit), CType(mpzwlopn.gibvctoy(1544770292), Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(chvjdlzo.glwevefv(978034333), dedaewyu.snrpmzls(-2090712243))
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(sbchsqdu.sbtdztic(1435653539), obvmuzdv.kptrrwrd(-323861671))
        Me.Label1.TabIndex = qzultemr.tfdrgwnd(-1019444379)
        Me.Label1.Text = "Lote final:"
        '
        'Label2
        '
        Me.Label2.AutoSize = rwknxqvx.kjjftger(-586293645)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(eeevnglp.qlncsmjn(674316002), System.Drawing.FontStyle), CType(fhyztvjf.ftdvapxj(1398844432), System.Drawing.GraphicsUnit), CType(dchftoyk.hegbfwms(906184473), Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(aedgvgot.twkivhjf(-836663692), aeonqqyp.yuomciux(1139573697))
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(wgkhetse.dnbukuez(-1371045231), htngamhc.mmbozrhi(-107293462))
        Me.Label2.TabIndex = aphawvfk.uycgugmh(1908390424)
        Me.Label2.Text = "Lote inicial:"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(dedaewyu.snrpmzls(-2090712197), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel2.BackgroundImageLayout = CType(paogwzrp.zlosybhv(-1699698396), System.Windows.Forms.ImageLayout)
        Me.Panel2.Controls.Add(Me.chkLoteCom)
        Me.Panel2.Location = New System.Drawing.Point(bgnfzils.imntigja(832101685), eeevnglp.qlncsmjn(674316002))
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(qdqztapi.xvskbzug(-1101235075), wgkhetse.dnbukuez(-1371045196))
        Me.Panel2.TabIndex = ildhvcmw.lekotjvu(-97510932)
        '
        'chkLoteCom
        '
        Me.chkLoteCom.BackColor = System.Drawing.Color.Transparent
        Me.chkLoteCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(dukleedn.mvufbmcd(1891833730), System.Drawing.FontStyle), CType(zzydziyo.lzeqnqbp(1167043492), System.Drawing.GraphicsUnit), CType(sgtxqkze.chqyuzvt(-2043012461), Byte))
        Me.chkLoteCom.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkLoteCom.Location = New System.Drawing.Point(qiuhmrfh.eatrdann(-136063646), zizdrgpo.uiyikdvh(1657699140))
        Me.chkLoteCom.Name = "chkLoteCom"
        Me.chkLoteCom.Size = New System.Drawing.Size(ctluylri.ahdafbqh(1103606904), hxogvrnn.bevwjjte(-1538767318))
        Me.chkLoteCom.TabIndex = ulodjipi.ejdbyzur(824194452)
        Me.chkLoteCom.Text = "Rango por lote comercial"
        Me.chkLoteCom.UseVisualStyleBackColor = kcjfrppw.shfkbaqt(563697574)
        '
        'gb3
        '
        Me.gb3.Controls.Add(Me.txtLoteProdFinId)
        Me.gb3.Controls.Add(Me.txtLoteProdIniId)
        Me.gb3.Controls.Add(Me.Label3)
        Me.gb3.Controls.Add(Me.btnLoteProdFin)
        Me.gb3.Controls.Add(Me.btnLoteProdIni)
        Me.gb3.Controls.Add(Me.Panel8)
        Me.gb3.Controls.Add(Me.txtLoteProdFin)
        Me.gb3.Controls.Add(Me.Panel9)
        Me.gb3.Controls.Add(Me.txtLoteProdIni)
        Me.gb3.Controls.Add(Me.Label5)
        Me.gb3.Controls.Add(Me.Label6)
        Me.gb3.Controls.Add(Me.Panel5)
        Me.gb3.Location = New System.Drawing.Point(wgkhetse.dnbukuez(-1371045202), cavteadz.ooddsato(1190755644))
        Me.gb3.Name = "gb3"
        Me.gb3.Size = New System.Drawing.Size(gyncpiwp.zyeiyqfr(-1896013756), oimomdzr.ujtlqqip(524477937))
        Me.gb3.TabIndex = fnzfrzyw.yreuqbrg(798376268)
        Me.gb3.TabStop = pcjtskvx.hypoytwc(-1167723785)
        '
        'txtLoteProdFinId
        '
        Me.txtLoteProdFinId.Location = New System.Drawing.Point(tymozqfx.ssthdbpe(1638126375), dukleedn.mvufbmcd(1891833753))
        Me.txtLoteProdFinId.Name = "txtLoteProdFinId"
        Me.txtLoteProdFinId.Size = New System.Drawing.Size(jcwqjebg.wzpwfbka(-289507956), ctluylri.ahdafbqh(1103604367))
        Me.txtLoteProdFinId.TabIndex = oyxwgrxj.aioilfms(1477640051)
        Me.txtLoteProdFinId.Visible = ulmjplgm.xwrcxgml(1056821495)
        '
        'txtLoteProdIniId
        '
        Me.txtLoteProdIniId.Location = New System.Drawing.Point(gikdlpwq.dlpdbvcp(706024517), ulodjipi.ejdbyzur(824194460))
        Me.txtLoteProdIniId.Name = "txtLoteProdIniId"
        Me.txtLoteProdIniId.Size = New System.Drawing.Size(ayxefwfl.ibyrhvku(-421179266), tymozqfx.ssthdbpe(1638126022))
        Me.txtLoteProdIniId.TabIndex = uxaclete.lsauystl(-1351880475)
        Me.txtLoteProdIniId.Visible = zeynacwt.ndjenyla(-1212193236)
        '
        'Label3
        '
        Me.Label3.AutoSize = jmptcpdw.plknkrqu(-1145748762)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(qxebmegz.cxbdsqur(1372039936), System.Drawing.FontStyle), CType(ycziqhfg.bxvywpmh(-237670121), System.Drawing.GraphicsUnit), CType(obvmuzdv.kptrrwrd(-323861690), Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(ulodjipi.ejdbyzur(824194393), fhyztvjf.ftdvapxj(1398844468))
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(owscelyk.dwtyzddx(-994308402), ildhvcmw.lekotjvu(-97510944))
        Me.Label3.TabIndex = pjswmkjy.ulrlmsuz(410371758)
        Me.Label3.Text = "Lote final:"
        '
        'btnLoteProdFin
        '
        Me.btnLoteProdFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnLoteProdFin.ImageAlign = CType(cavteadz.ooddsato(1190754944), System.Drawing.ContentAlignment)
        Me.btnLoteProdFin.Location = New System.Drawing.Point(ulmjplgm.xwrcxgml(1056821626), obvmuzdv.kptrrwrd(-323861702))
        Me.btnLoteProdFin.Name = "btnLoteProdFin"
        Me.btnLoteProdFin.Size = New System.Drawing.Size(lxzkqvbb.rllphgqb(-394928396), pcjtskvx.hypoytwc(-1167724020))
        Me.btnLoteProdFin.TabIndex = qvulqxfm.todhmjmk(592460339)
        Me.btnLoteProdFin.Text = "F3"
        Me.btnLoteProdFin.TextAlign = CType(qdqztapi.xvskbzug(-1101234718), System.Drawing.ContentAlignment)
        Me.btnLoteProdFin.UseVisualStyleBackColor = skafdgsf.jaopvjry(-1217430380)
        '
        'btnLoteProdIni
        '
        Me.btnLoteProdIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnLoteProdIni.ImageAlign = CType(dchftoyk.hegbfwms(906184489), System.Drawing.ContentAlignment)
        Me.btnLoteProdIni.Location = New System.Drawing.Point(yqguzjvj.vkypezqp(682348481), zizdrgpo.uiyikdvh(1657699187))
        Me.btnLoteProdIni.Name = "btnLoteProdIni"
        Me.btnLoteProdIni.Size = New System.Drawing.Size(xpxmjssq.yvmtbjup(-1195569217), rlmdwweo.lozkltfj(921832682))
        Me.btnLoteProdIni.TabIndex = ulodjipi.ejdbyzur(824194314)
        Me.btnLoteProdIni.Text = "F3"
        Me.btnLoteProdIni.TextAlign = CType(gyncpiwp.zyeiyqfr(-1896010002), System.Drawing.ContentAlignment)
        Me.btnLoteProdIni.UseVisualStyleBackColor = sgziwnps.zoebkkrv(-1582271163)
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = CType(kcjfrppw.shfkbaqt(563697575), System.Windows.Forms.BorderStyle)
        Me.Panel8.Location = New System.Drawing.Point(ejfiewph.tfglxifi(175808313), rlmdwweo.lozkltfj(921832479))
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(dukleedn.mvufbmcd(1891833631), oimomdzr.ujtlqqip(524477769))
        Me.Panel8.TabIndex = uxaclete.lsauystl(-1351880479)
        '
        'txtLoteProdFin
        '
        Me.txtLoteProdFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtLoteProdFin.BorderStyle = CType(qdqztapi.xvskbzug(-1101234782), System.Windows.Forms.BorderStyle)
        Me.txtLoteProdFin.CharacterCasing = CType(qxebmegz.cxbdsqur(1372039967), System.Windows.Forms.CharacterCasing)
        Me.txtLoteProdFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(dedaewyu.snrpmzls(-2090712210), System.Drawing.FontStyle), CType(ilejnoim.zhsdimsx(-1546013702), System.Drawing.GraphicsUnit), CType(yohfuwow.iutgvaqt(81382904), Byte))
        Me.txtLoteProdFin.Location = New System.Drawing.Point(aeonqqyp.yuomciux(1139572865), mysyhrdz.matbzqcz(2130675932))
        Me.txtLoteProdFin.Name = "txtLoteProdFin"
        Me.txtLoteProdFin.Size = New System.Drawing.Size(ilejnoim.zhsdimsx(-1546013585), wmyeifnt.opxgjwgw(2009400253))
        Me.txtLoteProdFin.TabIndex = mysyhrdz.matbzqcz(2130675872)
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = CType(dcaqycav.lwtpnyeh(-356417755), System.Windows.Forms.BorderStyle)
        Me.Panel9.Location = New System.Drawing.Point(zeynacwt.ndjenyla(-1212193244), ilejnoim.zhsdimsx(-1546013765))
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(wxnzelkv.aiwifzon(-444228279), xrsxcdpv.xrpblrod(-924670549))
        Me.Panel9.TabIndex = sgtxqkze.chqyuzvt(-2043012342)
        '
        'txtLoteProdIni
        '
        Me.txtLoteProdIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtLoteProdIni.BorderStyle = CType(nohjqoyi.osrtduxo(-734073675), System.Windows.Forms.BorderStyle)
        Me.txtLoteProdIni.CharacterCasing = CType(sgtxqkze.chqyuzvt(-2043012460), System.Windows.Forms.CharacterCasing)
        Me.txtLoteProdIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(nohjqoyi.osrtduxo(-734073675), System.Drawing.FontStyle), CType(sgtxqkze.chqyuzvt(-2043012458), System.Drawing.GraphicsUnit), CType(oimomdzr.ujtlqqip(524477768), Byte))
        Me.txtLoteProdIni.Location = New System.Drawing.Point(socjyljs.jwhyhtcs(1030233429), wdfrbopj.qkflqfks(-245093269))
        Me.txtLoteProdIni.Name = "txtLoteProdIni"
        Me.txtLoteProdIni.Size = New System.Drawing.Size(mysyhrdz.matbzqcz(2130675890), htngamhc.mmbozrhi(-107293462))
        Me.txtLoteProdIni.TabIndex = wxnzelkv.aiwifzon(-444228263)
        '
        'Label5
        '
        Me.Label5.AutoSize = tumbmemy.dgrigcqu(-1231627068)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(otjurzga.cekyelxv(-625453490), System.Drawing.FontStyle), CType(eeqbjlsk.eptvlhzs(-1070480823), System.Drawing.GraphicsUnit), CType(owscelyk.dwtyzddx(-994308453), Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(nohjqoyi.osrtduxo(-734073770), ilejnoim.zhsdimsx(-1546013752))
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(qdqztapi.xvskbzug(-1101234722), wxnzelkv.aiwifzon(-444228138))
        Me.Label5.TabIndex = fucifcph.sjisrweg(901080258)
        Me.Label5.Text = "Actividad fin:"
        '
        'Label6
        '
        Me.Label6.AutoSize = oirfaqqe.pctrfbqg(-32294115)
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(ycziqhfg.bxvywpmh(-237670128), System.Drawing.FontStyle), CType(grtdnbvz.tgqnvpns(1695972702), System.Drawing.GraphicsUnit), CType(sbchsqdu.sbtdztic(1435653526), Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(tymozqfx.ssthdbpe(1638126037), qzultemr.tfdrgwnd(-1019444434))
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(yqguzjvj.vkypezqp(682347554), dchftoyk.hegbfwms(906184492))
        Me.Label6.TabIndex = lmbfrcvg.wzffliti(-301259540)
        Me.Label6.Text = "Lote inicial:"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(wmyeifnt.opxgjwgw(2009400253), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel5.BackgroundImageLayout = CType(jcwqjebg.wzpwfbka(-289507926), System.Windows.Forms.ImageLayout)
        Me.Panel5.Controls.Add(Me.chkLoteProd)
        Me.Panel5.Location = New System.Drawing.Point(afgmbyol.acldftuc(-1010917388), rwknxqvx.kjjftger(-586293646))
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(oirfaqqe.pctrfbqg(-32294149), skafdgsf.jaopvjry(-1217430388))
        Me.Panel5.TabIndex = qdqztapi.xvskbzug(-1101234781)
        '
        'chkLoteProd
        '
        Me.chkLoteProd.BackColor = System.Drawing.Color.Transparent
        Me.chkLoteProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(dcaqycav.lwtpnyeh(-356417755), System.Drawing.FontStyle), CType(ulmjplgm.xwrcxgml(1056821448), System.Drawing.GraphicsUnit), CType(xrsxcdpv.xrpblrod(-924670550), Byte))
        Me.chkLoteProd.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkLoteProd.Location = New System.Drawing.Point(lgleoxgm.zzfxprcz(384711217), wzwbiqhn.sfelgrqe(-1719043358))
        Me.chkLoteProd.Name = "chkLoteProd"
        Me.chkLoteProd.Size = New System.Drawing.Size(sgtxqkze.chqyuzvt(-2042764238), dchftoyk.hegbfwms(906184502))
        Me.chkLoteProd.TabIndex = oipaatgm.sqdtgfjb(-1613166280)
        Me.chkLoteProd.Text = "Rango por lote productivo"
        Me.chkLoteProd.UseVisualStyleBackColor = gikdlpwq.dlpdbvcp(706025440)
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.txtProdPadreFinId)
        Me.gb2.Controls.Add(Me.txtProdPadreIniId)
        Me.gb2.Controls.Add(Me.btnProdPadreFin)
        Me.gb2.Controls.Add(Me.btnProdPadreIni)
        Me.gb2.Controls.Add(Me.Panel7)
        Me.gb2.Controls.Add(Me.txtProdPadreFin)
        Me.gb2.Controls.Add(Me.Panel6)
        Me.gb2.Controls.Add(Me.txtProdPadreIni)
        Me.gb2.Controls.Add(Me.Label19)
        Me.gb2.Controls.Add(Me.Label13)
        Me.gb2.Controls.Add(Me.Panel4)
        Me.gb2.Location = New System.Drawing.Point(oimomdzr.ujtlqqip(524477879), wdfrbopj.qkflqfks(-245093081))
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(pjswmkjy.ulrlmsuz(410372040), yohfuwow.iutgvaqt(81382401))
        Me.gb2.TabIndex = zikuripi.hshynuhk(1581568559)
        Me.gb2.TabStop = wzwbiqhn.sfelgrqe(-1719043355)
        '
        'txtProdPadreFinId
        '
        Me.txtProdPadreFinId.Location = New System.Drawing.Point(lgleoxgm.zzfxprcz(384711491), lmbfrcvg.wzffliti(-301259682))
        Me.txtProdPadreFinId.Name = "txtProdPadreFinId"
        Me.txtProdPadreFinId.Size = New System.Drawing.Size(ildhvcmw.lekotjvu(-97511036), wzwbiqhn.sfelgrqe(-1719043439))
        Me.txtProdPadreFinId.TabIndex = qvulqxfm.todhmjmk(592460335)
        Me.txtProdPadreFinId.Visible = yqguzjvj.vkypezqp(682347614)
        '
        'txtProdPadreIniId
        '
        Me.txtProdPadreIniId.Location = New System.Drawing.Point(mdrjqrrl.ymyilcro(342427824), ulodjipi.ejdbyzur(824194460))
        Me.txtProdPadreIniId.Name = "txtProdPadreIniId"
        Me.txtProdPadreIniId.Size = New System.Drawing.Size(qvulqxfm.todhmjmk(592460429), oirfaqqe.pctrfbqg(-32294040))
        Me.txtProdPadreIniId.TabIndex = eeevnglp.qlncsmjn(674315900)
        Me.txtProdPadreIniId.Visible = paogwzrp.zlosybhv(-1699698399)
        '
        'btnProdPadreFin
        '
        Me.btnProdPadreFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProdPadreFin.ImageAlign = CType(wzwbiqhn.sfelgrqe(-1719043435), System.Drawing.ContentAlignment)
        Me.btnProdPadreFin.Location = New System.Drawing.Point(gyncpiwp.zyeiyqfr(-1896013420), lmbfrcvg.wzffliti(-301259726))
        Me.btnProdPadreFin.Name = "btnProdPadreFin"
        Me.btnProdPadreFin.Size = New System.Drawing.Size(skafdgsf.jaopvjry(-1217430276), wmyeifnt.opxgjwgw(2009400243))
        Me.btnProdPadreFin.TabIndex = eeqbjlsk.eptvlhzs(-1070480949)
        Me.btnProdPadreFin.Text = "F3"
        Me.btnProdPadreFin.TextAlign = CType(wgkhetse.dnbukuez(-1371045139), System.Drawing.ContentAlignment)
        Me.btnProdPadreFin.UseVisualStyleBackColor = xpxmjssq.yvmtbjup(-1195569193)
        '
        'btnProdPadreIni
        '
        Me.btnProdPadreIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProdPadreIni.ImageAlign = CType(sbchsqdu.sbtdztic(1435653510), System.Drawing.ContentAlignment)
        Me.btnProdPadreIni.Location = New System.Drawing.Point(sgziwnps.zoebkkrv(-1582270999), tumbmemy.dgrigcqu(-1231627013))
        Me.btnProdPadreIni.Name = "btnProdPadreIni"
        Me.btnProdPadreIni.Size = New System.Drawing.Size(oyxwgrxj.aioilfms(1477640168), nrxlerie.tckktdzn(1683280589))
        Me.btnProdPadreIni.TabIndex = gyncpiwp.zyeiyqfr(-1896010078)
        Me.btnProdPadreIni.Text = "F3"
        Me.btnProdPadreIni.TextAlign = CType(rwknxqvx.kjjftger(-586293582), System.Drawing.ContentAlignment)
        Me.btnProdPadreIni.UseVisualStyleBackColor = fhyztvjf.ftdvapxj(1398844434)
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = CType(zpvkwzyh.xhtktbnl(1394607095), System.Windows.Forms.BorderStyle)
        Me.Panel7.Location = New System.Drawing.Point(kcjfrppw.shfkbaqt(563697478), tumbmemy.dgrigcqu(-1231627131))
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(xausjvtt.ihkvgnbo(-1370596363), ildhvcmw.lekotjvu(-97510932))
        Me.Panel7.TabIndex = wmyeifnt.opxgjwgw(2009400263)
        '
        'txtProdPadreFin
        '
        Me.txtProdPadreFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtProdPadreFin.BorderStyle = CType(eeqbjlsk.eptvlhzs(-1070480828), System.Windows.Forms.BorderStyle)
        Me.txtProdPadreFin.CharacterCasing = CType(zizdrgpo.uiyikdvh(1657699142), System.Windows.Forms.CharacterCasing)
        Me.txtProdPadreFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(zikuripi.hshynuhk(1581568545), System.Drawing.FontStyle), CType(qvulqxfm.todhmjmk(592460459), System.Drawing.GraphicsUnit), CType(lmbfrcvg.wzffliti(-301259706), Byte))
        Me.txtProdPadreFin.Location = New System.Drawing.Point(lxzkqvbb.rllphgqb(-394928705), rlmdwweo.lozkltfj(921832457))
        Me.txtProdPadreFin.Name = "txtProdPadreFin"
        Me.txtProdPadreFin.Size = New System.Drawing.Size(ojzbimzk.gdtnltki(1378940156), dcaqycav.lwtpnyeh(-356417735))
        Me.txtProdPadreFin.TabIndex = owscelyk.dwtyzddx(-994308583)
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = CType(yohfuwow.iutgvaqt(81382905), System.Windows.Forms.BorderStyle)
        Me.Panel6.Location = New System.Drawing.Point(sbchsqdu.sbtdztic(1435653519), ilejnoim.zhsdimsx(-1546013765))
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(wgkhetse.dnbukuez(-1371045317), zizdrgpo.uiyikdvh(1657699142))
        Me.Panel6.TabIndex = dcaqycav.lwtpnyeh(-356417627)
        '
        'txtProdPadreIni
        '
        Me.txtProdPadreIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtProdPadreIni.BorderStyle = CType(ctluylri.ahdafbqh(1103604379), System.Windows.Forms.BorderStyle)
        Me.txtProdPadreIni.CharacterCasing = CType(dukleedn.mvufbmcd(1891833730), System.Windows.Forms.CharacterCasing)
        Me.txtProdPadreIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(vqlaautl.sutptlwu(-606850351), System.Drawing.FontStyle), CType(htzohitr.fnxgeshl(1535764259), System.Drawing.GraphicsUnit), CType(ejfiewph.tfglxifi(175808086), Byte))
        Me.txtProdPadreIni.Location = New System.Drawing.Point(hxogvrnn.bevwjjte(-1538767312), xrsxcdpv.xrpblrod(-924670346))
        Me.txtProdPadreIni.Name = "txtProdPadreIni"
        Me.txtProdPadreIni.Size = New System.Drawing.Size(yohfuwow.iutgvaqt(81382482), zizdrgpo.uiyikdvh(1657699154))
        Me.txtProdPadreIni.TabIndex = chvjdlzo.glwevefv(978034297)
        '
        'Label19
        '
        Me.Label19.AutoSize = jcwqjebg.wzpwfbka(-289507932)
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(ayxefwfl.ibyrhvku(-421179243), System.Drawing.FontStyle), CType(owscelyk.dwtyzddx(-994308456), System.Drawing.GraphicsUnit), CType(htngamhc.mmbozrhi(-107293473), Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(oimomdzr.ujtlqqip(524477549), tumbmemy.dgrigcqu(-1231627034))
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(qzultemr.tfdrgwnd(-1019444404), ildhvcmw.lekotjvu(-97510944))
        Me.Label19.TabIndex = paogwzrp.zlosybhv(-1699698555)
        Me.Label19.Text = "Código final:"
        '
        'Label13
        '
        Me.Label13.AutoSize = afgmbyol.acldftuc(-1010917399)
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(xcgckazk.ghljsdmq(-902017617), System.Drawing.FontStyle), CType(pcjtskvx.hypoytwc(-1167723792), System.Drawing.GraphicsUnit), CType(ejfiewph.tfglxifi(175808086), Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(htzohitr.fnxgeshl(1535764256), ancjntak.kbhrirhc(-856298285))
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(pcjtskvx.hypoytwc(-1167723969), uxaclete.lsauystl(-1351880603))
        Me.Label13.TabIndex = zikuripi.hshynuhk(1581568590)
        Me.Label13.Text = "Código inicial:"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(wdfrbopj.qkflqfks(-245093312), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel4.BackgroundImageLayout = CType(skafdgsf.jaopvjry(-1217430374), System.Windows.Forms.ImageLayout)
        Me.Panel4.Controls.Add(Me.chkProdPadre)
        Me.Panel4.Location = New System.Drawing.Point(qvulqxfm.todhmjmk(592460454), ildhvcmw.lekotjvu(-97510957))
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(srcjlnoh.fphctomi(1313516031), lxzkqvbb.rllphgqb(-394928444))
        Me.Panel4.TabIndex = eeqbjlsk.eptvlhzs(-1070480825)
        '
        'chkProdPadre
        '
        Me.chkProdPadre.BackColor = System.Drawing.Color.Transparent
        Me.chkProdPadre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(wpoxrqom.relycciq(-271287673), System.Drawing.FontStyle), CType(htngamhc.mmbozrhi(-107293476), System.Drawing.GraphicsUnit), CType(fucifcph.sjisrweg(901080938), Byte))
        Me.chkProdPadre.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkProdPadre.Location = New System.Drawing.Point(oipaatgm.sqdtgfjb(-1613166257), cavteadz.ooddsato(1190754995))
        Me.chkProdPadre.Name = "chkProdPadre"
        Me.chkProdPadre.Size = New System.Drawing.Size(ejfiewph.tfglxifi(175808505), zizdrgpo.uiyikdvh(1657699156))
        Me.chkProdPadre.TabIndex = nrxlerie.tckktdzn(1683280582)
        Me.chkProdPadre.Text = "Rango por producto padre"
        Me.chkProdPadre.UseVisualStyleBackColor = mjtktqlq.qdjjnnsy(-1209354246)
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.Label21)
        Me.gb1.Controls.Add(Me.Label20)
        Me.gb1.Controls.Add(Me.dtpFechaOpFin)
        Me.gb1.Controls.Add(Me.dtpFechaOPIni)
        Me.gb1.Controls.Add(Me.Panel3)
        Me.gb1.Location = New System.Drawing.Point(xpxmjssq.yvmtbjup(-1195569195), ulodjipi.ejdbyzur(824194326))
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(xelyoyqa.yhdmwfba(1372177087), ulkezwwz.taxjplxz(-389327018))
        Me.gb1.TabIndex = hxogvrnn.bevwjjte(-1538767304)
        Me.gb1.TabStop = xdcxxdzj.syvlqokm(1714217778)
        '
        'Label21
        '
        Me.Label21.AutoSize = vqlaautl.sutptlwu(-606850352)
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(nohjqoyi.osrtduxo(-734073675), System.Drawing.FontStyle), CType(htngamhc.mmbozrhi(-107293476), System.Drawing.GraphicsUnit), CType(cwxypwxa.hdodbdao(1953453645), Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(oipaatgm.sqdtgfjb(-1613164933), sgtxqkze.chqyuzvt(-2043012435))
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(xdcxxdzj.syvlqokm(1714217964), twvwoygg.asvzfkyz(-1566395998))
        Me.Label21.TabIndex = mliwsdkh.nunjsqzp(-2112237448)
        Me.Label21.Text = "Fecha final:"
        '
        'Label20
        '
        Me.Label20.AutoSize = hxogvrnn.bevwjjte(-1538767304)
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(dcaqycav.lwtpnyeh(-356417756), System.Drawing.FontStyle), CType(xcgckazk.ghljsdmq(-902017620), System.Drawing.GraphicsUnit), CType(fhyztvjf.ftdvapxj(1398844437), Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(qzultemr.tfdrgwnd(-1019444473), jcwqjebg.wzpwfbka(-289507955))
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(zikuripi.hshynuhk(1581568618), fnzfrzyw.yreuqbrg(798376262))
        Me.Label20.TabIndex = edxggdvo.gpyxuibn(1888356877)
        Me.Label20.Text = "Fecha inicial:"
        '
        'dtpFechaOpFin
        '
        Me.dtpFechaOpFin.Format = CType(wdfrbopj.qkflqfks(-245093315), System.Windows.Forms.DateTimePickerFormat)
        Me.dtpFechaOpFin.Location = New System.Drawing.Point(sbchsqdu.sbtdztic(1435653813), ycziqhfg.bxvywpmh(-237670101))
        Me.dtpFechaOpFin.Name = "dtpFechaOpFin"
        Me.dtpFechaOpFin.Size = New System.Drawing.Size(oipaatgm.sqdtgfjb(-1613166115), yohfuwow.iutgvaqt(81382868))
        Me.dtpFechaOpFin.TabIndex = htzohitr.fnxgeshl(1535764148)
        '
        'dtpFechaOPIni
        '
        Me.dtpFechaOPIni.Format = CType(dedaewyu.snrpmzls(-2090712208), System.Windows.Forms.DateTimePickerFormat)
        Me.dtpFechaOPIni.Location = New System.Drawing.Point(xrsxcdpv.xrpblrod(-924670378), ojzbimzk.gdtnltki(1378940237))
        Me.dtpFechaOPIni.Name = "dtpFechaOPIni"
        Me.dtpFechaOPIni.Size = New System.Drawing.Size(oimomdzr.ujtlqqip(524477894), wdfrbopj.qkflqfks(-245093301))
        Me.dtpFechaOPIni.TabIndex = ulkezwwz.taxjplxz(-389327001)
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(ojzbimzk.gdtnltki(1378940279), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel3.BackgroundImageLayout = CType(chvjdlzo.glwevefv(978034166), System.Windows.Forms.ImageLayout)
        Me.Panel3.Controls.Add(Me.chkFechaOP)
        Me.Panel3.Location = New System.Drawing.Point(fhyztvjf.ftdvapxj(1398844439), lxzkqvbb.rllphgqb(-394928417))
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(ulodjipi.ejdbyzur(824194671), qiuhmrfh.eatrdann(-136063630))
        Me.Panel3.TabIndex = rwknxqvx.kjjftger(-586293645)
        '
        'chkFechaOP
        '
        Me.chkFechaOP.BackColor = System.Drawing.Color.Transparent
        Me.chkFechaOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(zzydziyo.lzeqnqbp(1167043494), System.Drawing.FontStyle), CType(xcgckazk.ghljsdmq(-902017620), System.Drawing.GraphicsUnit), CType(oirfaqqe.pctrfbqg(-32294116), Byte))
        Me.chkFechaOP.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkFechaOP.Location = New System.Drawing.Point(htngamhc.mmbozrhi(-107293466), twvwoygg.asvzfkyz(-1566395980))
        Me.chkFechaOP.Name = "chkFechaOP"
        Me.chkFechaOP.Size = New System.Drawing.Size(jmptcpdw.plknkrqu(-1145748348), nrxlerie.tckktdzn(1683280625))
        Me.chkFechaOP.TabIndex = cavteadz.ooddsato(1190754960)
        Me.chkFechaOP.Text = "Rango por fecha OP"
        Me.chkFechaOP.UseVisualStyleBackColor = tumbmemy.dgrigcqu(-1231627065)
        '
        'Panel13
        '
        Me.Panel13.AutoSize = yohfuwow.iutgvaqt(81382905)
        Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel13.BackgroundImageLayout = CType(xelyoyqa.yhdmwfba(1372177624), System.Windows.Forms.ImageLayout)
        Me.Panel13.Controls.Add(Me.lblTitulo)
        Me.Panel13.Controls.Add(Me.ToolStrip6)
        Me.Panel13.Location = New System.Drawing.Point(eeqbjlsk.eptvlhzs(-1070480828), xcgckazk.ghljsdmq(-902017618))
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(xpxmjssq.yvmtbjup(-1195569148), ctluylri.ahdafbqh(1103604449))
        Me.Panel13.TabIndex = fnzfrzyw.yreuqbrg(798376282)
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType(cavteadz.ooddsato(1190754993), System.Drawing.FontStyle), CType(skafdgsf.jaopvjry(-1217430374), System.Drawing.GraphicsUnit), CType(mliwsdkh.nunjsqzp(-2112237436), Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblTitulo.Location = New System.Drawing.Point(oimomdzr.ujtlqqip(524477913), gyncpiwp.zyeiyqfr(-1896010205))
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(uxaclete.lsauystl(-1351878799), mliwsdkh.nunjsqzp(-2112237402))
        Me.lblTitulo.TabIndex = qvulqxfm.todhmjmk(592460453)
        Me.lblTitulo.Text = "Kardex Global"
        Me.lblTitulo.TextAlign = CType(aeonqqyp.yuomciux(1139573712), System.Drawing.ContentAlignment)
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = CType(ildhvcmw.lekotjvu(-97510957), System.Windows.Forms.ToolStripGripStyle)
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.tsbCancelarMovEnl, Me.ToolStripSeparator2})
        Me.ToolStrip6.Location = New System.Drawing.Point(fnzfrzyw.yreuqbrg(798391985), dchftoyk.hegbfwms(906184473))
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = CType(lxzkqvbb.rllphgqb(-394928420), System.Windows.Forms.ToolStripRenderMode)
        Me.ToolStrip6.Size = New System.Drawing.Size(mliwsdkh.nunjsqzp(-2112237264), dukleedn.mvufbmcd(1891833839))
        Me.ToolStrip6.TabIndex = pjswmkjy.ulrlmsuz(410371630)
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptarMovEnl
        '
        Me.tsbAceptarMovEnl.Image = My.Resources.Resources.si
        Me.tsbAceptarMovEnl.ImageAlign = CType(qdqztapi.xvskbzug(-1101234784), System.Drawing.ContentAlignment)
        Me.tsbAceptarMovEnl.ImageScaling = CType(sbchsqdu.sbtdztic(1435653526), System.Windows.Forms.ToolStripItemImageScaling)
        Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(tumbmemy.dgrigcqu(-1231627021), oimomdzr.ujtlqqip(524477847))
        Me.tsbAceptarMovEnl.Text = "Aceptar"
        Me.tsbAceptarMovEnl.TextImageRelation = CType(qdqztapi.xvskbzug(-1101234781), System.Windows.Forms.TextImageRelation)
        '
        'tsbCancelarMovEnl
        '
        Me.tsbCancelarMovEnl.Image = My.Resources.Resources.cross
        Me.tsbCancelarMovEnl.ImageAlign = CType(wpoxrqom.relycciq(-271287674), System.Drawing.ContentAlignment)
        Me.tsbCancelarMovEnl.ImageScaling = CType(ulmjplgm.xwrcxgml(1056821495), System.Windows.Forms.ToolStripItemImageScaling)
        Me.tsbCancelarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarMovEnl.Name = "tsbCancelarMovEnl"
        Me.tsbCancelarMovEnl.Size = New System.Drawing.Size(gikdlpwq.dlpdbvcp(706025385), chvjdlzo.glwevefv(978034134))
        Me.tsbCancelarMovEnl.Text = "Cancelar"
        Me.tsbCancelarMovEnl.TextAlign = CType(yohfuwow.iutgvaqt(81383416), System.Drawing.ContentAlignment)
        Me.tsbCancelarMovEnl.TextImageRelation = CType(mdoyxbeu.difuxznp(-1065516216), System.Windows.Forms.TextImageRelation)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(eeevnglp.qlncsmjn(674316028), mliwsdkh.nunjsqzp(-2112237394))
        '
        'dgvReporte
        '
        Me.dgvReporte.AllowUserToAddRows = hxogvrnn.bevwjjte(-1538767297)
        Me.dgvReporte.AllowUserToDeleteRows = gyncpiwp.zyeiyqfr(-1896010194)
        Me.dgvReporte.AllowUserToResizeColumns = aphawvfk.uycgugmh(1908390590)
        Me.dgvReporte.AllowUserToResizeRows = lgleoxgm.zzfxprcz(384711370)
        Me.dgvReporte.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvReporte.BorderStyle = CType(cwxypwxa.hdodbdao(1953453647), System.Windows.Forms.BorderStyle)
        Me.dgvReporte.CellBorderStyle = CType(lxzkqvbb.rllphgqb(-394928429), System.Windows.Forms.DataGridViewCellBorderStyle)
        DataGridViewCellStyle1.Alignment = CType(wpoxrqom.relycciq(-271287632), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(ayxefwfl.ibyrhvku(-421179243), System.Drawing.FontStyle), CType(skafdgsf.jaopvjry(-1217430374), System.Drawing.GraphicsUnit), CType(zzydziyo.lzeqnqbp(1167043489), Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = CType(rlmdwweo.lozkltfj(921832668), System.Windows.Forms.DataGridViewTriState)
        Me.dgvReporte.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvReporte.ColumnHeadersHeightSizeMode = CType(ctluylri.ahdafbqh(1103604381), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Me.dgvReporte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C01, Me.C02, Me.C03, Me.C04, Me.C05, Me.C06, Me.C07, Me.C08, Me.C09, Me.C10, Me.C11, Me.C12, Me.C13, Me.C14, Me.C15, Me.C16, Me.C17, Me.C18})
        DataGridViewCellStyle2.Alignment = CType(aedgvgot.twkivhjf(-836663697), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(qvulqxfm.todhmjmk(592460452), System.Drawing.FontStyle), CType(yluqxhpv.axfhulqn(384045168), System.Drawing.GraphicsUnit), CType(chvjdlzo.glwevefv(978034169), Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = CType(mpzwlopn.gibvctoy(1544770290), System.Windows.Forms.DataGridViewTriState)
        Me.dgvReporte.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvReporte.Location = New System.Drawing.Point(ilejnoim.zhsdimsx(-1546013803), nrxlerie.tckktdzn(1683280891))
        Me.dgvReporte.Name = "dgvReporte"
        DataGridViewCellStyle3.Alignment = CType(gikdlpwq.dlpdbvcp(706025438), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(rlmdwweo.lozkltfj(921832669), System.Drawing.FontStyle), CType(yluqxhpv.axfhulqn(384045168), System.Drawing.GraphicsUnit), CType(htzohitr.fnxgeshl(1535764286), Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = CType(zzydziyo.lzeqnqbp(1167043494), System.Windows.Forms.DataGridViewTriState)
        Me.dgvReporte.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvReporte.RowHeadersVisible = aeonqqyp.yuomciux(1139573728)
        Me.dgvReporte.RowHeadersWidth = jmptcpdw.plknkrqu(-1145748765)
        Me.dgvReporte.Size = New System.Drawing.Size(htzohitr.fnxgeshl(1535764045), vqlaautl.sutptlwu(-606850274))
        Me.dgvReporte.TabIndex = fhyztvjf.ftdvapxj(1398844566)
        Me.dgvReporte.Visible = qzultemr.tfdrgwnd(-1019444467)
        '
        'C01
        '
        Me.C01.HeaderText = "Concepto"
        Me.C01.Name = "C01"
        Me.C01.Width = sbchsqdu.sbtdztic(1435653756)
        '
        'C02
        '
        DataGridViewCellStyle4.Alignment = CType(htngamhc.mmbozrhi(-107292897), System.Windows.Forms.DataGridViewContentAlignment)
        Me.C02.DefaultCellStyle = DataGridViewCellStyle4
        Me.C02.HeaderText = "Folio Doc"
        Me.C02.Name = "C02"
        Me.C02.Width = cavteadz.ooddsato(1190754906)
        '
        'C03
        '
        Me.C03.HeaderText = "Serie Doc"
        Me.C03.Name = "C03"
        '
        'C04
        '
        Me.C04.HeaderText = "Fecha Mov"
        Me.C04.Name = "C04"
        '
        'C05
        '
        Me.C05.HeaderText = "Folio OP"
        Me.C05.Name = "C05"
        '
        'C06
        '
        Me.C06.HeaderText = "Fecha OP"
        Me.C06.Name = "C06"
        '
        'C07
        '
        Me.C07.HeaderText = "Lote Productivo"
        Me.C07.Name = "C07"
        '
        'C08
        '
        Me.C08.HeaderText = "Lote Comercial"
        Me.C08.Name = "C08"
        '
        'C09
        '
        Me.C09.HeaderText = "Codigo Prod"
        Me.C09.Name = "C09"
        '
        'C10
        '
        Me.C10.HeaderText = "Nombre Prod"
        Me.C10.Name = "C10"
        '
        'C11
        '
        Me.C11.HeaderText = "Tipo Prod"
        Me.C11.Name = "C11"
        '
        'C12
        '
        Me.C12.HeaderText = "Codigo MP"
        Me.C12.Name = "C12"
        '
        'C13
        '
        Me.C13.HeaderText = "Nombre MP"
        Me.C13.Name = "C13"
        '
        'C14
        '
        Me.C14.HeaderText = "Cantidad"
        Me.C14.Name = "C14"
        '
        'C15
        '
        Me.C15.HeaderText = "UM"
        Me.C15.Name = "C15"
        '
        'C16
        '
        Me.C16.HeaderText = "Costo Unitario"
        Me.C16.Name = "C16"
        '
        'C17
        '
        Me.C17.HeaderText = "Costo Movimiento"
        Me.C17.Name = "C17"
        '
        'C18
        '
        Me.C18.HeaderText = "Lote Capa"
        Me.C18.Name = "C18"
        '
        'FrmRptIng22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = CType(hxogvrnn.bevwjjte(-1538767304), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(socjyljs.jwhyhtcs(1030233341), zizdrgpo.uiyikdvh(1657698467))
        Me.Controls.Add(Me.dgvReporte)
        Me.Controls.Add(Me.PnlRango)
        Me.Name = "FrmRptIng22"
        Me.StartPosition = CType(qzultemr.tfdrgwnd(-1019444468), System.Windows.Forms.FormStartPosition)
        Me.Text = "FrmRptIng22"
        Me.PnlRango.ResumeLayout(qvulqxfm.todhmjmk(592460452))
        Me.PnlRango.PerformLayout()
        Me.gb5.ResumeLayout(wmyeifnt.opxgjwgw(2009406538))
        Me.gb5.PerformLayout()
        Me.Panel18.ResumeLayout(ejfiewph.tfglxifi(175808086))
        Me.gb0.ResumeLayout(zizdrgpo.uiyikdvh(1657699143))
        Me.gb0.PerformLayout()
        Me.Panel15.ResumeLayout(cwxypwxa.hdodbdao(1953453645))
        Me.gb6.ResumeLayout(htzohitr.fnxgeshl(1535764286))
        Me.gb6.PerformLayout()
        Me.Panel12.ResumeLayout(oirfaqqe.pctrfbqg(-32294116))
        Me.pnlMsg.ResumeLayout(vocjuckx.bjqmnxdp(1399689920))
        Me.pnlMsg.PerformLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb4.ResumeLayout(qzultemr.tfdrgwnd(-1019444467))
        Me.gb4.PerformLayout()
        Me.Panel2.ResumeLayout(cavteadz.ooddsato(1190754992))
        Me.gb3.ResumeLayout(edxggdvo.gpyxuibn(1888357250))
        Me.gb3.PerformLayout()
        Me.Panel5.ResumeLayout(mliwsdkh.nunjsqzp(-2112237436))
        Me.gb2.ResumeLayout(paogwzrp.zlosybhv(-1699698399))
        Me.gb2.PerformLayout()
        Me.Panel4.ResumeLayout(mliwsdkh.nunjsqzp(-2112237436))
        Me.gb1.ResumeLayout(fucifcph.sjisrweg(901080938))
        Me.gb1.PerformLayout()
        Me.Panel3.ResumeLayout(wzwbiqhn.sfelgrqe(-1719043355))
        Me.Panel13.ResumeLayout(zzydziyo.lzeqnqbp(1167043489))
        Me.Panel13.PerformLayout()
        Me.ToolStrip6.ResumeLayout(dchftoyk.hegbfwms(906184473))
        Me.ToolStrip6.PerformLayout()
        CType(Me.dgvReporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(bgnfzils.imntigja(832102091))

    End Sub
End Class
End Namespace
