' Sets up the captions and visibility of the form's shared grid columns for five report views:
' consumption, real versus estimated consumption, deliveries, shortages and services. Every view
' writes to the same column objects, C01 through C19, so whichever setup method ran last decides
' what the grid shows, and each view's meaning for a column replaces the one before it. Each
' method first makes one parameterless call and then sets HeaderText and Visible column by column.
' Each Visible value is the result of a call with a numeric argument. Only the shortages view
' touches C20, so the other views leave that column as it was last set.
Namespace COMERCIAL
Partial Public Class FrmRpCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Consumption view. It shows the codes and names of the component and raw material, the
    ''' document and its date, and the process, then paired Base and Factor columns for quantity,
    ''' returns, net, cost and total, with the unit column placed between net and cost.
    ''' </summary>
    Private Sub gridConsumos()

        ' Runs before any column is touched, so every caption and visibility change below takes
        ' effect after it.
        wzljtkug.ztqvjdnu()

        C01.HeaderText = "Código"
        C01.Visible = wdfrbopj.qkflqfks(-245093316)

        C02.HeaderText = "Componente"
        C02.Visible = oipaatgm.sqdtgfjb(-1613166249)

        C03.HeaderText = "Código"
        C03.Visible = zeynacwt.ndjenyla(-1212193237)

        C04.HeaderText = "Materia Prima"
        C04.Visible = qvulqxfm.todhmjmk(592460453)


        C05.HeaderText = "Fecha Documento"
        C05.Visible = grtdnbvz.tgqnvpns(1695972673)

        C06.HeaderText = "Documento"
        C06.Visible = obvmuzdv.kptrrwrd(-323861691)

        C07.HeaderText = "Cod. Proceso"
        C07.Visible = cwxypwxa.hdodbdao(1953453646)
        C08.HeaderText = "Proceso"
        C08.Visible = dchftoyk.hegbfwms(906184472)


        ' From here the columns come in Base/Factor pairs, and the captions must stay in that
        ' order because each pair sits in adjacent columns.
        C09.HeaderText = "Cantidad Base"
        C09.Visible = wpoxrqom.relycciq(-271287673)
        C10.HeaderText = "Cantidad Factor"
        C10.Visible = mjtktqlq.qdjjnnsy(-1209354247)

        C11.HeaderText = "Devoluciones Base"
        C11.Visible = vqlaautl.sutptlwu(-606850352)
        C12.HeaderText = "Devoluciones Factor"
        C12.Visible = mdoyxbeu.difuxznp(-1065516216)

        C13.HeaderText = "Neto Base"
        C13.Visible = mjtktqlq.qdjjnnsy(-1209354247)
        C14.HeaderText = "Neto Factor"
        C14.Visible = rwknxqvx.kjjftger(-586293645)

        C15.HeaderText = "Unidad"
        C15.Visible = pcjtskvx.hypoytwc(-1167723786)

        C16.HeaderText = "Costo Base"
        C16.Visible = mjtktqlq.qdjjnnsy(-1209354247)
        C17.HeaderText = "Costo Factor"
        C17.Visible = eeevnglp.qlncsmjn(674316003)

        C18.HeaderText = "Total Base"
        C18.Visible = skafdgsf.jaopvjry(-1217430380)
        C19.HeaderText = "Total Factor"
        C19.Visible = pcjtskvx.hypoytwc(-1167723786)

    End Sub
    ''' <summary>
    ''' Real-consumption view. Per production order, product and input, it sets columns that put
    ''' what was really consumed, reserved and returned (with a subtotal) beside the estimate,
    ''' followed by the difference and percentage, first for quantities and then for costs.
    ''' </summary>
    Private Sub gridRealConsumo()

        ojehtyez.bibyiegn()

        C01.HeaderText = "Ord Prod"
        C01.Visible = vocjuckx.bjqmnxdp(1399689923)
        C02.HeaderText = "Código"
        C02.Visible = wgkhetse.dnbukuez(-1371045204)
        C03.HeaderText = "Producto"
        C03.Visible = htzohitr.fnxgeshl(1535764285)
        C04.HeaderText = "Cód. Insumo"
        C04.Visible = zzydziyo.lzeqnqbp(1167043494)

        C05.HeaderText = "Insumos"
        C05.Visible = aphawvfk.uycgugmh(1908390589)

        ' C06 to C09 build up the actual side (consumed, reserved, returns, subtotal), and C10 to
        ' C12 set the estimate beside it with its difference and percent.
        C06.HeaderText = "Real Consumido"
        C06.Visible = sgtxqkze.chqyuzvt(-2043012460)
        C07.HeaderText = "Reservado"
        C07.Visible = oipaatgm.sqdtgfjb(-1613166249)
        C08.HeaderText = "Devoluciones"
        C08.Visible = fucifcph.sjisrweg(901080939)
        C09.HeaderText = "SubTotal"
        C09.Visible = qvulqxfm.todhmjmk(592460453)

        C10.HeaderText = "Estimado"
        C10.Visible = aphawvfk.uycgugmh(1908390589)
        C11.HeaderText = "Diferencia"
        C11.Visible = uxaclete.lsauystl(-1351880599)
        C12.HeaderText = "%"
        C12.Visible = wpoxrqom.relycciq(-271287673)

        C13.HeaderText = "Costo Real"
        C13.Visible = aedgvgot.twkivhjf(-836663682)
        C14.HeaderText = "Costo Estimado"
        C14.Visible = jcwqjebg.wzpwfbka(-289507932)
        C15.HeaderText = "Costo Diferencia"
        C15.Visible = wpoxrqom.relycciq(-271287673)
        C16.HeaderText = "Costo %"
        C16.Visible = zikuripi.hshynuhk(1581568558)
        ' This view has captions only up to C16. Blank text on C17 to C19 replaces whatever
        ' caption an earlier view left on these shared columns, while their visibility is still
        ' set from the calls.
        C17.HeaderText = ""
        C17.Visible = ejfiewph.tfglxifi(175808086)
        C18.HeaderText = ""

        C18.Visible = rlmdwweo.lozkltfj(921832669)
        C19.HeaderText = ""
        C19.Visible = ctluylri.ahdafbqh(1103604379)

    End Sub
    ''' <summary>
    ''' Deliveries view. Per production order, it covers the product code, the produced component,
    ''' the cost type, the quantity to produce, the amount reserved, the quantity delivered, the
    ''' unit, the cost and the total, all in C01 to C10.
    ''' </summary>
    Private Sub gridEntregas()

        bierjiom.etjektzc()

        C01.HeaderText = "Ord Prod"
        C01.Visible = ilejnoim.zhsdimsx(-1546013708)
        C02.HeaderText = "Cod Prod"
        C02.Visible = ayxefwfl.ibyrhvku(-421179242)
        C03.HeaderText = "Prod  Comp"
        C03.Visible = dcaqycav.lwtpnyeh(-356417755)
        C04.HeaderText = "Tipo costo"
        C04.Visible = gikdlpwq.dlpdbvcp(706025441)

        C05.HeaderText = "Cantidad a Producir"
        C05.Visible = mjtktqlq.qdjjnnsy(-1209354247)
        C06.HeaderText = "Reservado"
        C06.Visible = ulmjplgm.xwrcxgml(1056821494)
        C07.HeaderText = "Cantidad Entregada"
        C07.Visible = fucifcph.sjisrweg(901080939)
        C08.HeaderText = "Unidad"
        C08.Visible = xelyoyqa.yhdmwfba(1372177626)
        C09.HeaderText = "Costo"
        C09.Visible = htngamhc.mmbozrhi(-107293474)
        C10.HeaderText = "Total"
        C10.Visible = yohfuwow.iutgvaqt(81382905)

        ' C11 to C19 carry no caption in this view. Clearing each one stops a caption from the
        ' consumption or real-consumption layouts from showing over data it no longer describes.
        C11.HeaderText = ""
        C11.Visible = fnzfrzyw.yreuqbrg(798391985)
        C12.HeaderText = ""
        C12.Visible = zeynacwt.ndjenyla(-1212193236)
        C13.HeaderText = ""
        C13.Visible = tymozqfx.ssthdbpe(1638125994)
        C14.HeaderText = ""
        C14.Visible = ctluylri.ahdafbqh(1103604379)
        C15.HeaderText = ""
        C15.Visible = srcjlnoh.fphctomi(1313515350)
        C16.HeaderText = ""
        C16.Visible = pcjtskvx.hypoytwc(-1167723785)
        C17.HeaderText = ""
        C17.Visible = mpzwlopn.gibvctoy(1544770292)
        C18.HeaderText = ""
        C18.Visible = qvulqxfm.todhmjmk(592460452)
        C19.HeaderText = ""
        C19.Visible = srcjlnoh.fphctomi(1313515350)

    End Sub
    ''' <summary>
    ''' Shortages view. This is the only setup that uses all twenty columns: order, component, input
    ''' and process identifiers, required quantity, reserved, quantity still to consume, returns,
    ''' subtotal, unit and cost, then blank columns C15 to C20.
    ''' </summary>
    Private Sub gridFaltantes()

        zhpprjij.qogkiewf()

        ' Here C01 holds the production order, unlike the consumption view, where C01 holds the
        ' component code.
        C01.HeaderText = "Orden Producción"
        C01.Visible = ulkezwwz.taxjplxz(-389327073)


        C02.HeaderText = "Código"
        C02.Visible = bimbpzja.klkbovdn(-100519675)
        C03.HeaderText = "Componente"
        C03.Visible = ildhvcmw.lekotjvu(-97510932)
        C04.HeaderText = "Cod Insumos"
        C04.Visible = aeonqqyp.yuomciux(1139573731)
        C05.HeaderText = "Insumos"
        C05.Visible = zzydziyo.lzeqnqbp(1167043494)
        C06.HeaderText = "Cod Proceso"
        C06.Visible = lgleoxgm.zzfxprcz(384711369)
        C07.HeaderText = "Proceso"
        C07.Visible = ancjntak.kbhrirhc(-856298255)
        C08.HeaderText = "Cantidad Requerida"
        C08.Visible = oimomdzr.ujtlqqip(524477769)
        C09.HeaderText = "Reservado"
        C09.Visible = bimbpzja.klkbovdn(-100519675)
        C10.HeaderText = "Cantidad por Consumir"
        C10.Visible = ulodjipi.ejdbyzur(824194485)
        C11.HeaderText = "Devoluciones"
        C11.Visible = zikuripi.hshynuhk(1581568558)
        C12.HeaderText = "SubTotal"
        C12.Visible = lxzkqvbb.rllphgqb(-394928420)

        C13.HeaderText = "Unidad"
        C13.Visible = ulodjipi.ejdbyzur(824194485)

        C14.HeaderText = "Costo"
        C14.Visible = eeevnglp.qlncsmjn(674316003)

        C15.HeaderText = ""
        C15.Visible = ilejnoim.zhsdimsx(-1546013707)
        C16.HeaderText = ""
        C16.Visible = socjyljs.jwhyhtcs(1030233421)

        C17.HeaderText = ""
        C17.Visible = ulodjipi.ejdbyzur(824194484)

        C18.HeaderText = ""
        C18.Visible = obvmuzdv.kptrrwrd(-323861690)

        C19.HeaderText = ""
        C19.Visible = sgziwnps.zoebkkrv(-1582271164)

        ' C20 is set only in this method. After switching to any other view, it keeps the blank
        ' caption and visibility given here, or its designer state if this view never ran.
        C20.HeaderText = ""
        C20.Visible = obvmuzdv.kptrrwrd(-323861690)

    End Sub
    ''' <summary>
    ''' Services view. Per folio it lists the production order, product or service code and name,
    ''' cost, quantity, total, movement type, status and date in C01 to C10. C20 is not touched.
    ''' </summary>
    Private Sub gridServicios()

        nuhjyceq.pgjyfoae()

        C01.HeaderText = "Folio"
        C01.Visible = ilejnoim.zhsdimsx(-1546013708)
        C02.HeaderText = "Ord Prod"
        C02.Visible = qvulqxfm.todhmjmk(592460453)
        C03.HeaderText = "Código"
        C03.Visible = wdfrbopj.qkflqfks(-245093316)
        C04.HeaderText = "Producto/Servicio"
        C04.Visible = zikuripi.hshynuhk(1581568558)
        C05.HeaderText = "Costo"
        C05.Visible = jmptcpdw.plknkrqu(-1145748762)
        C06.HeaderText = "Cantidad"
        C06.Visible = nohjqoyi.osrtduxo(-734073670)
        C07.HeaderText = "Total"
        C07.Visible = oimomdzr.ujtlqqip(524477769)
        C08.HeaderText = "Tipo de movimiento"
        C08.Visible = yohfuwow.iutgvaqt(81382905)
        C09.HeaderText = "Estatus"
        C09.Visible = tumbmemy.dgrigcqu(-1231627068)
        C10.HeaderText = "Fecha"
        C10.Visible = zzydziyo.lzeqnqbp(1167043494)
        ' C11 to C19 are given empty captions so no heading from a previous view stays on these
        ' shared columns.
        C11.HeaderText = ""
        C11.Visible = yqguzjvj.vkypezqp(682347614)
        C12.HeaderText = ""
        C12.Visible = twvwoygg.asvzfkyz(-1566395983)
        C13.HeaderText = ""
        C13.Visible = qdqztapi.xvskbzug(-1101234782)
        C14.HeaderText = ""
        C14.Visible = aeonqqyp.yuomciux(1139573728)
        C15.HeaderText = ""
        C15.Visible = otjurzga.cekyelxv(-625453490)
        C16.HeaderText = ""
        C16.Visible = aedgvgot.twkivhjf(-836663681)
        C17.HeaderText = ""
        C17.Visible = bgnfzils.imntigja(832102091)
        C18.HeaderText = ""
        C18.Visible = wdfrbopj.qkflqfks(-245093313)
        C19.HeaderText = ""
        C19.Visible = skafdgsf.jaopvjry(-1217430377)


    End Sub


End Class
End Namespace
