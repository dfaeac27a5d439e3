' Loads the production orders the form can work on, lets the user pick one, lists its open lines
' and records which substitute materials the user marks. llenarTablas fills dtOrdProd with order
' keys that depend on the system type and the chkPlanea setting. btnOrdProd_Click calls it, offers
' dtOrdProd through a search, copies the chosen key into CmbOrdPro and fills dgvComponente from
' that key. The generation handler tsbElimina_Click later reads CmbOrdPro.Text together with the
' dgvComponente rows. dgvExistencias_CellClick keeps lSustitutos in step with the row colours, one
' cSustitutos per marked row.
Namespace COMERCIAL
Partial Public Class FrmAlm05
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One marked substitute, copied from a dgvExistencias row: column 4 into sCodigoP, column 3
    ''' into sCodigoH, column 7 into dCantidad and column 8 into iPosicion.
    ''' </summary>
    Public Class cSustitutos
        Private s_CodigoP As String
        Private s_CodigoH As String
        Private d_Cantidad As Double
        Private i_Posicion As Integer
        Public Property sCodigoP() As String
            Get
                Return s_CodigoP
            End Get
            Set(ByVal value As String)
                s_CodigoP = value
            End Set
        End Property
        Public Property sCodigoH() As String
            Get
                Return s_CodigoH
            End Get
            Set(ByVal value As String)
                s_CodigoH = value
            End Set
        End Property
        Public Property dCantidad() As Double
            Get
                Return d_Cantidad
            End Get
            Set(ByVal value As Double)
                d_Cantidad = value
            End Set
        End Property
        Public Property iPosicion() As Integer
            Get
                Return i_Posicion
            End Get
            Set(ByVal value As Integer)
                i_Posicion = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Row colour holds the selection state. SkyBlue means unmarked, LightCoral means marked and
    ''' present in lSustitutos. Rows of any other colour ignore clicks, and header clicks (RowIndex
    ''' -1) are skipped.
    ''' </summary>
    Private Sub dgvExistencias_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExistencias.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' A fresh object is made on every click; it reaches lSustitutos only after the
        ' confirmation.
        Dim oSustituto As New cSustitutos
        If dgvExistencias.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.SkyBlue Then
            ' Only one substitute per parent code (column 4) may be in lSustitutos, so a second
            ' one is refused before any prompt.
            For i As Integer = 0 To lSustitutos.Count - 1
                If lSustitutos.Item(i).sCodigoP = dgvExistencias.Item(4, e.RowIndex).Value Then
                    MsgBox("Ya has elegido una materia sustituta... En los movimientos en automáticos no permite realizar varias sustituciones al producto padre", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Next
            ' The substitute is stored only when the message box returns 1, the OK result.
            If MsgBox("Es la materia sustituta correcta... que deseas reemplazar?") = 1 Then
                ' The cells are converted implicitly to Double and Integer, so columns 7 and 8
                ' must hold numbers.
                oSustituto.dCantidad = dgvExistencias.Item(7, e.RowIndex).Value
                oSustituto.sCodigoP = dgvExistencias.Item(4, e.RowIndex).Value
                oSustituto.sCodigoH = dgvExistencias.Item(3, e.RowIndex).Value
                oSustituto.iPosicion = dgvExistencias.Item(8, e.RowIndex).Value
                lSustitutos.Add(oSustituto)
                dgvExistencias.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightCoral
            End If
        ElseIf dgvExistencias.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightCoral Then
            If MsgBox("Deseas quitar esta materia sustituta seleccionada") Then
                For i As Integer = 0 To lSustitutos.Count - 1
                    ' All four stored fields must match, so only the entry taken from this row is
                    ' removed. Exit For stops after the first match, so RemoveAt never shifts the
                    ' list while the loop continues.
                    If lSustitutos.Item(i).dCantidad = dgvExistencias.Item(7, e.RowIndex).Value And lSustitutos.Item(i).sCodigoH = dgvExistencias.Item(3, e.RowIndex).Value And lSustitutos.Item(i).sCodigoP = dgvExistencias.Item(4, e.RowIndex).Value And lSustitutos.Item(i).iPosicion = dgvExistencias.Item(8, e.RowIndex).Value Then
                        lSustitutos.RemoveAt(i)
                        Exit For
                    End If
                Next
                ' Setting the row back to SkyBlue lets it be marked again.
                dgvExistencias.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.SkyBlue
            End If
        End If
    End Sub

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click

    End Sub

    Private Sub btnOrdProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrdProd.Click
        Try
            ' Refreshed on every click so the search lists the orders as they stand now, under
            ' chkPlanea's current state.
            llenarTablas()
            ' The choice comes back through FrmGen002_Busquedas.GCodigo and GDescripcion rather
            ' than as a return value.
            IClsConfiguraControl.BuscaF3(txtOrdProd, 0, 1, dtOrdProd)
            ' An empty GCodigo leaves the order fields and the grid unchanged.
            If FrmGen002_Busquedas.GCodigo <> "" Then
                txtOrdProd.Text = FrmGen002_Busquedas.GCodigo
                txtOrdNom.Text = FrmGen002_Busquedas.GDescripcion

                ' The combo text becomes the key matched against the order expression in the
                ' query.
                CmbOrdPro.Text = txtOrdProd.Text
                ' FamDoc first holds the trimmed text, only to test it for "_", and is then
                ' replaced by the SQL fragment.
                Dim FamDoc As String, dtConsulta As DataTable
                FamDoc = CmbOrdPro.Text.Trim
                If CmbOrdPro.Text <> "" Then
                    ' An order text with "_" also matches '_' plus the trimmed seriedoc. For
                    ' example, orden 12, folio "A", tipodoc "OP" and seriedoc "S1" give
                    ' "12A->OP_S1". Without "_", an empty string is appended.
                    If FamDoc.Contains("_") Then
                        FamDoc = "'_'+RTRIM(LTRIM(seriedoc))"
                    Else
                        FamDoc = "''"
                    End If
                    ' Both branches keep only lines with seccion 1 or 2, product type other than
                    ' 2, Estado=0 and Movdestino=0. Only the AdminPAQ branch also requires an
                    ' empty fcierre. Doubling single quotes keeps the order text inside its SQL
                    ' literal.
                    If sTipoSistema = "AdminPAQ" Then
                        ' The columns are, in order: product name, process name, ident, product
                        ' code, cantidad, and requerido = cantidad − ent_prod. For example, 100
                        ' planned and 40 entered give 60.
                        dtConsulta = iclsDevuelveDts.DevuelveDTS("ALLTRIM(MGW10005.Cnombrep01),ALLTRIM(nombre),ident,ccodigop01,cantidad,cantidad-ent_prod as requerido", "Planea_Produccion INNER JOIN MGW10005 ON Planea_Produccion.Idprodu01=MGW10005.Cidprodu01 INNER JOIN procesos ON planea_produccion.proceso=procesos.clave", "WHERE (seccion=1 OR seccion=2) AND ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ALLTRIM(tipodoc)+" & FamDoc & "='" & CmbOrdPro.Text.Replace("'", "''") & "' AND Ctipopro01 <> 2 AND fcierre = {/ /} AND Estado=0 AND Movdestino=0").Tables(0)
                    Else
                        dtConsulta = iclsDevuelveDts.DevuelveDTS("admProductos.Cnombreproducto,nombre,ident,ccodigoproducto,cantidad,cantidad-ent_prod as requerido", "Planea_Produccion INNER JOIN admProductos ON Planea_Produccion.Idprodu01=admProductos.Cidproducto INNER JOIN procesos ON planea_produccion.proceso=procesos.clave", "WHERE (seccion=1 OR seccion=2) AND RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+" & FamDoc & "='" & CmbOrdPro.Text.Replace("'", "''") & "' AND CTIPOPRODUCTO <> 2 AND Estado=0 AND Movdestino=0").Tables(0)
                    End If

                    ' Cleared first so repeated searches do not add to the previous rows. Each
                    ' line as the query gives it (name, process, ident, code, quantity, still
                    ' required); only lines in Estado 0 come, so each starts unmoved (cross) and
                    ' asks for what it still requires.
                    dgvComponente.Rows.Clear()
                    For i As Integer = 0 To dtConsulta.Rows.Count - 1 Step 1
                        ' requerido goes through CDbl, so a line with NULL ent_prod makes the
                        ' conversion throw and the Catch stops the fill.
                        Dim dcantidad As Double = CDbl(dtConsulta(i)("requerido"))
                        ' The generation handler reads column 2 (ident) and column 4 (code) back
                        ' from these rows. The last quantity is formatted with a leading digit, no
                        ' parentheses and no grouping, so 0.5 with 2 decimals shows "0.50" and
                        ' 1234.5 shows "1234.50".
                        dgvComponente.Rows.Add(dtConsulta(i)(0).ToString.Trim, dtConsulta(i)(1).ToString.Trim, dtConsulta(i)(2).ToString.Trim, My.Resources.nada, dtConsulta(i)(3).ToString.Trim, "0", dtConsulta(i)(4), dtConsulta(i)(5), FormatNumber(dcantidad, iDecimalesUnidades, TriState.True, TriState.False, TriState.False), My.Resources.cross)
                    Next
                End If
            End If
        Catch ex As Exception
            ' Any failure only shows its message, and the grid may be left cleared or partly
            ' filled.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the helper objects and lists that FrmAlm05.vb declares without New, and opens the
    ''' form clear, as the menu item "Movimientos en automático" shows it.
    ''' </summary>
    Private Sub FrmAlm05_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IClsConfiguraControl = New CLSConfiguraControl
        ICLSLlenacontrol = New CLSLlenaControl
        iclsDevuelveDts = New CLSdevuelveDts
        iclsFuncionesTk = New ClsFuncionesTK
        iclsManttoTablas = New ClsManttoTablas
        iclsFuncionesSDK = New ClsFuncionesSDK
        lIdentMov = New List(Of Integer)
        lSustitutos = New List(Of cSustitutos)
        ' InicializaForm needs IClsConfiguraControl, created just above; tsbNuevo_Click is then
        ' called with the load event's own arguments.
        IClsConfiguraControl.InicializaForm(Me, "Movimientos en automático")
        tsbNuevo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Fills dtOrdProd, the list of open orders that btnOrdProd's search offers, the same way
    ''' FrmAmp01 fills it, with the order in the column the search shows (Codigo).
    ''' </summary>
    Private Sub llenarTablas()
        Try
            Dim s As String = Nothing
            Dim dtOrdProd2 As DataTable

            ' dtMovimientos is a form field filled here for all three system types, with lote
            ' built as orden followed by folio. The excluded product type differs: 2 in the first
            ' two branches, 4 in the orgProduct branch.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtMovimientos = iclsDevuelveDts.DevuelveDTS("ALLTRIM(STR(orden))+ALLTRIM(folio) as lote,M.Ccodigop01,M.Cnombrep01,P.codigo,P.Cantidad,P.salida_act,U.Cdesplie01,P.ident,P.Idprodu01,P.Padre,M.Cidunida01,P.Unidad,P.Sufijo", "Planea_Produccion as P INNER JOIN MGW10005 as M ON P.Idprodu01=M.Cidprodu01 INNER JOIN Mgw10026 as U ON P.unidad=U.Cidunidad", "WHERE Ctipopro01 <> 2").Tables(0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dtMovimientos = iclsDevuelveDts.DevuelveDTS("STR(orden)+folio as lote,Ccodigoproducto,Cnombreproducto,codigo,Cantidad,salida_act,CDESPLIEGUE,ident,Idprodu01,Padre,CIDUNIDADBASE,Unidad,Sufijo", "Planea_Produccion INNER JOIN admProductos ON Planea_Produccion.Idprodu01=admProductos.Cidproducto INNER JOIN admUnidadesMedidaPeso ON Planea_Produccion.unidad=admUnidadesMedidaPeso.Cidunidad", "WHERE CTIPOPRODUCTO != 2").Tables(0)
            Else
                dtMovimientos = iclsDevuelveDts.DevuelveDTS("STR(orden)+folio as lote,ProductKey,ProductName,codigo,Cantidad,salida_act,ItemValue,ident,Idprodu01,Padre,ComboID,Unidad,Sufijo", "Planea_Produccion INNER JOIN orgProduct ON Planea_Produccion.Idprodu01=orgProduct.ProductID INNER JOIN engRefCombo ON Planea_Produccion.unidad=engRefCombo.ComboID", "where ProductTypeID<>4").Tables(0)
            End If

            ' chkPlanea chooses the seguimiento filter. Checked takes estado 21 and above.
            ' Unchecked takes 20 or 22 for the 'P' query, 21 or 22 for the 'OP' query, and any
            ' estado but 22 in the orgProduct branch.
            If chkPlanea.Checked Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Codigo has the form btnOrdProd_Click rebuilds. Orden 7, folio "B2", tipodoc
                    ' "P" and an empty seriedoc give "7B2->P", and seriedoc "X" gives "7B2->P_X".
                    ' The join matches seguimiento.partida to folio without its first character,
                    ' so folio "A3" pairs with partida 3.
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='', allTRIM(STR(PP.orden)) + allTRIM(folio) + '->' + PP.tipodoc,allTRIM(STR(PP.orden)) + allTRIM(folio) + '->' + allTRIM(PP.tipodoc)+'_'+allTRIM(seriedoc)) as Codigo ", "Planea_Produccion as PP INNER JOIN Mgw10008 ON (PP.orden =Mgw10008.cfolio AND pp.seriedoc=Mgw10008.cseriedo01) INNER JOIN seguimiento ON (PP.orden = seguimiento.cfolio and PP.tipodoc=seguimiento.tipodoc and PP.seriedoc=seguimiento.serie and val(SUBSTR(folio,2))=seguimiento.partida)", "WHERE padre='0' AND PP.serie=1 AND Cancel_vir=.F. and mgw10008.CIDCONCE01=" & sIdConcep & " AND mgw10008.ccancelado =0 AND mgw10008.cunidade01 > 0 and seguimiento.estado>=21 and PP.tipodoc='P' and PP.tipodoc=seguimiento.tipodoc and bcierrecos=.F. order by orden").Tables(0)
                    ' The 'OP' lines skip the document join, so the concept, cancelled and
                    ' pending-units filters do not apply to them.
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='', allTRIM(STR(orden)) + allTRIM(folio) + '->' + PP.tipodoc, allTRIM(STR(orden)) + allTRIM(folio) + '->' + allTRIM(PP.tipodoc)+'_'+allTRIM(seriedoc)) as Codigo ", "Planea_Produccion PP inner join seguimiento S on (PP.orden=s.cfolio and PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and val(SUBSTR(PP.folio,2))=s.partida)", "WHERE PP.tipodoc='OP' and s.estado>=21 and padre='0' AND PP.serie=1 AND Cancel_vir=.F. and bcierrecos=.F. ").Tables(0)
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    ' The same two lists over the admDocumentos tables. CASE treats a NULL
                    ' seriedoc like an empty one, and CAST replaces val for the partida match.
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(PP.tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(PP.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as Codigo", "Planea_Produccion PP INNER JOIN admDocumentos ON (PP.orden =admDocumentos.CFOLIO and CSERIEDOCUMENTO=pp.SERIEDOC) INNER JOIN seguimiento ON (PP.orden = seguimiento.cfolio and PP.tipodoc=seguimiento.tipodoc and PP.seriedoc=seguimiento.serie and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=seguimiento.PARTIDA )", "WHERE padre='0' AND PP.serie=1 AND Cancel_vir=0 and admDocumentos.CIDCONCEPTODOCUMENTO=" & sIdConcep & " AND admDocumentos.ccancelado =0 AND admDocumentos.CUNIDADESPENDIENTES > 0 and seguimiento.estado>=21 and PP.tipodoc='P' and PP.tipodoc=seguimiento.tipodoc and bcierrecos=0 order by orden").Tables(0)
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or seriedoc='') THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as Codigo", "Planea_Produccion PP inner join seguimiento S on (PP.orden=s.cfolio and PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=s.PARTIDA)", "WHERE PP.tipodoc='OP' and padre='0' AND pp.serie=1 and s.estado>=21 AND Cancel_vir=0 and bcierrecos=0").Tables(0)
                Else
                    ' This branch never appends '_' and seriedoc, so its keys have no suffix. It
                    ' also limits documents to the company in OdbConnection.iIdEmpresa.
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("LTRIM(RTRIM(STR(PP.orden)+PP.folio))+'->'+LTRIM(RTRIM(PP.tipodoc)) as Codigo",
                                                            "Planea_Produccion PP INNER JOIN docDocument doc ON PP.orden = doc.DocumentID INNER JOIN seguimiento ON PP.orden = seguimiento.cfolio",
                                                            "WHERE PP.padre='0' AND PP.serie=1 AND PP.Cancel_vir=0 AND doc.DocumentTypeID = 40 AND " &
                                                            "doc.CancelledOn is NULL AND doc.StatusDeliveryID = 3 AND " &
                                                            "seguimiento.estado>=21 AND PP.tipodoc='P' AND PP.tipodoc=seguimiento.tipodoc AND PP.bcierrecos=0 AND " &
                                                            "doc.OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & " order by PP.orden").Tables(0)
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc)) as Codigo", "Planea_Produccion PP inner join seguimiento S on (PP.orden = s.cfolio and PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=s.PARTIDA)", "WHERE PP.tipodoc='OP' and padre='0' AND pp.serie=1 and s.estado>=21 AND Cancel_vir=0 and bcierrecos=0").Tables(0)
                End If
            Else
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("IIF (seriedoc='', allTRIM(STR(orden)) + allTRIM(folio) + '->' + PP.tipodoc, allTRIM(STR(orden)) + allTRIM(folio) + '->' + ALLTRIM(PP.tipodoc)+'_'+ALLTRIM(seriedoc)) as Codigo ", "Planea_Produccion as PP INNER JOIN Mgw10008 ON (PP.orden =Mgw10008.cfolio and PP.seriedoc=mgw10008.cseriedo01) INNER JOIN seguimiento ON (PP.orden = seguimiento.cfolio and PP.tipodoc=seguimiento.tipodoc and PP.seriedoc=seguimiento.serie and val(SUBSTR(folio,2))=seguimiento.partida)", "WHERE padre='0' AND PP.serie=1 AND Cancel_vir=.F. and mgw10008.CIDCONCE01 =" & sIdConcep & " AND mgw10008.ccancelado =0 AND mgw10008.cunidade01 > 0 and (seguimiento.estado=20 or seguimiento.estado=22) and PP.tipodoc='P' and PP.tipodoc=seguimiento.tipodoc and bcierrecos=.F. order by orden").Tables(0)
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("IIF (seriedoc='', allTRIM(STR(orden)) + allTRIM(folio) + '->' + PP.tipodoc, allTRIM(STR(orden)) + allTRIM(folio) + '->' + ALLTRIM(PP.tipodoc)+'_'+ALLTRIM(seriedoc)) as Codigo ", "Planea_Produccion PP inner join seguimiento S on (PP.orden=S.cfolio and PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and val(SUBSTR(PP.folio,2))=s.partida)", "WHERE PP.tipodoc='OP' and (s.estado=21 or s.estado=22) and padre='0' AND PP.serie=1 AND Cancel_vir=.F. and bcierrecos=.F.").Tables(0)
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(PP.tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(PP.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as Codigo", "Planea_Produccion PP INNER JOIN admDocumentos ON (PP.orden =admDocumentos.CFOLIO and PP.SERIEDOC=admDocumentos.CSERIEDOCUMENTO) INNER JOIN seguimiento ON (PP.orden = seguimiento.cfolio and PP.tipodoc=seguimiento.tipodoc and PP.seriedoc=seguimiento.serie and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=seguimiento.PARTIDA)", "WHERE padre='0' AND PP.serie=1 AND Cancel_vir=0 and admDocumentos.CIDCONCEPTODOCUMENTO =" & sIdConcep & " AND admDocumentos.ccancelado =0 AND admDocumentos.CUNIDADESPENDIENTES > 0 and (seguimiento.estado=20 or seguimiento.estado=22) and PP.tipodoc='P' and (PP.tipodoc=seguimiento.tipodoc and PP.SERIEDOC=seguimiento.SERIE) and bcierrecos=0 order by orden").Tables(0)
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or seriedoc='') THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as Codigo", "Planea_Produccion PP inner join seguimiento S on (PP.orden=S.cfolio and  PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=s.PARTIDA)", "WHERE PP.tipodoc='OP' and padre='0' AND pp.serie=1 and (s.estado=21 or s.estado=22) AND Cancel_vir=0 and bcierrecos=0").Tables(0)
                Else
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("LTRIM(RTRIM(STR(PP.orden)+PP.folio))+'->'+LTRIM(RTRIM(PP.tipodoc)) as Codigo",
                                                            "Planea_Produccion PP INNER JOIN docDocument doc ON PP.orden = doc.DocumentID INNER JOIN seguimiento ON PP.orden = seguimiento.cfolio",
                                                            "WHERE PP.padre='0' AND PP.serie=1 AND PP.Cancel_vir=0 AND doc.DocumentTypeID = 40 AND " &
                                                            "doc.CancelledOn is NULL AND doc.StatusDeliveryID = 3 AND " &
                                                            "seguimiento.estado<>22 AND PP.tipodoc='P' AND PP.tipodoc=seguimiento.tipodoc AND PP.bcierrecos=0 AND " &
                                                            "doc.OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & " order by PP.orden").Tables(0)
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc)) as Codigo",
                                                             "Planea_Produccion PP inner join seguimiento S on (PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE)",
                                                             "WHERE PP.tipodoc='OP' and padre='0' AND pp.serie=1 and s.estado<>22 AND Cancel_vir=0 and bcierrecos=0").Tables(0)
                End If
            End If

            ' Copying ItemArray works because every query above returns the single Codigo column;
            ' the 'OP' keys follow the 'P' keys.
            For i As Integer = 0 To dtOrdProd2.Rows.Count - 1
                dtOrdProd.Rows.Add(dtOrdProd2.Rows(i).ItemArray)
            Next

            ' Open orders whose folio starts with X are added last, keyed by orden plus folio
            ' only, with no '->' part.
            Dim dtTemSC As DataTable = iclsDevuelveDts.DevuelveDTS("DISTINCT RTRIM(LTRIM(STR(orden))) + RTRIM(LTRIM(folio)) as Codigo", "Planea_Produccion", "WHERE folio like 'X%' AND padre='0' AND estado=0").Tables(0)
            For i As Integer = 0 To dtTemSC.Rows.Count - 1
                dtOrdProd.Rows.Add(dtTemSC.Rows(i).ItemArray)
            Next
        Catch ex As Exception
            ' After an error dtOrdProd may hold a partial list or the previous one, and
            ' btnOrdProd_Click still opens its search with it.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
