' Handles the form that assigns scanned production coupons to operators. Loading seeds the option
' fields, groups the column labels into lists and resets the capture. Pressing Enter in the code
' box runs a set of checks: an operator must be chosen, the coupon must not already be captured,
' must not already be in the grid, and must be neither cancelled nor expired. Only then is a Code
' 128 image drawn into picCodigo and a priced row appended to dgvAsignacion. The operator search
' fills either the main or the capture operator fields and sets iIdOper, so an operator must be
' picked before any scan is accepted.
Imports iTextSharp.text.pdf
Namespace COMERCIAL
Partial Public Class FrmGen22
    Inherits System.Windows.Forms.Form

    Private Sub FrmGen22_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        iclsConfiguraControl.InicializaForm(Me, "Asignación de cupones a Operarios")
        Me.BackColor = SystemColors.Control
        txtMinJornadas.Text = OptMinJornada
        txtMinComida.Text = OptMinComida
        txtTotalJor.Text = OptNumJornada
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", TipoMensaje.Ninguno)

        ' Each list holds eleven labels in the same column order, so index k in lblDst1, lblDst2,
        ' lblDst3 and lblFte1 refers to the same column position.
        lblDst1 = crearLista(Of Label)(lblP11, lblP12, lblP13, lblP14, lblP15, lblP16, lblP17, lblP18, lblP19, lblP110, lblP111)
        lblDst2 = crearLista(Of Label)(lblP21, lblP22, lblP23, lblP24, lblP25, lblP26, lblP27, lblP28, lblP29, lblP210, lblP211)
        lblDst3 = crearLista(Of Label)(lblP31, lblP32, lblP33, lblP34, lblP35, lblP36, lblP37, lblP38, lblP39, lblP310, lblP311)
        lblFte1 = crearLista(Of Label)(lblCol1, lblCol2, lblCol3, lblCol4, lblCol5, lblCol6, lblCol7, lblCol8, lblCol9, lblCol10, lblCol11)

        dtpFechaLab.Value = Now
        lblEstatus.Text = ""
        Nuevo()
        Folios()
        ' Reset after Nuevo and Folios run, so any value those calls leave in dTotalMinCup is
        ' overwritten with zero.
        dTotalMinCup = 0
    End Sub
    ''' <summary>
    ''' Copies the parameter array into a new list; called with no arguments it returns an empty
    ''' list.
    ''' </summary>
    Private Function crearLista(Of T)(ByVal ParamArray valores() As T) As List(Of T)
        Dim lista As New List(Of T)
        lista.AddRange(valores)
        Return lista
    End Function

    Private Sub txtCodPrin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodPrin.KeyPress
        Try
            ' The barcode is configured from the current text on every key press, but it is only
            ' rendered when Enter is pressed and the coupon passes every check below.
            Dim myBarCode As Barcode128 = New Barcode128()

            myBarCode.BarHeight = 50
            myBarCode.Code = txtCodPrin.Text 'Aquí colocas el codigo para la creación
            myBarCode.GenerateChecksum = 0
            myBarCode.CodeType = 8
            ' ChrW(13) is the carriage return sent by the Enter key or by a scanner ending its
            ' read.
            If e.KeyChar = ChrW(13) Then
                Dim idCup, seleccion, etiqueta As String
                ' Any non-digit character turns the code into the literal text NULL for the
                ' queries below. For example, 12A4 becomes NULL while 1234 is kept as is.
                Dim sCodBarra As String = If(txtCodPrin.Text Like "*[!0-9]*", "NULL", txtCodPrin.Text)
                ' Without a chosen operator nothing is looked up; the input is cleared and a
                ' missing-data message is shown.
                If txtCodOper.Text <> "" Then
                    idCup = iCLSdevuelveDts.DevuelveValor("id", "tblCupones", "where Cod_barra=" & sCodBarra, "S").Trim
                    ' The cancellation filter uses .F. for the AdminPAQ backend and 0 for the
                    ' other backend.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        seleccion = " and cancela=.F."
                    Else
                        seleccion = " and cancela=0"
                    End If

                    ' A lookup that returns the text NULL means no coupon was found; 0 is then
                    ' used so the capture query still compares against a number.
                    If idCup = "NULL" Then
                        idCup = "0"
                    End If
                    ' A non-empty ident means a non-cancelled capture row already references this
                    ' coupon.
                    etiqueta = iCLSdevuelveDts.DevuelveValor("ident", "tblcapturaoper", "where cupones =" & idCup & " " & seleccion, "S").Trim
                    ' A value of 0 for this setting turns the expiry check off.
                    Dim iDiasCaducidad As Integer = iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=662 and ident=69", "S")

                    If etiqueta = "NULL" Or etiqueta = "" Then
                        ' The coupon is also rejected when the same code is already a row in the
                        ' grid.
                        If buscaCodigo() = 0 Then
                            Dim tblActividades As DataTable
                            ' Both backend queries return the same column order, which the indexes
                            ' below rely on: 3 pieces, 7 creation date, 8 minutes, 10 status, 11
                            ' abbreviation, 12 order, 14 activity cost. The Ord_prod column is
                            ' built from the order number, the folio, '->' and the document type,
                            ' with '_' and the series appended only when a series exists.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                tblActividades = iCLSdevuelveDts.DevuelveDTS("CCODIGOP01,codactiv,nomactiv,Num_piezas,Num_bulto,Cod_barra,IIF(seriedoc='', allTRIM(STR(PP.orden)) + allTRIM(folio) + '->' + PP.tipodoc,allTRIM(STR(PP.orden)) + allTRIM(folio) + '->' + allTRIM(PP.tipodoc)+'_'+allTRIM(seriedoc)) as Ord_prod,Fecha_crea,minactiv,tblCupones.id,estatus,Abrevia,orden,min_ci,COSTACTIV,orden",
                                                                "tblcupones inner join mgw10005 on tblcupones.Id_prod=mgw10005.CIDPRODU01 inner join tblActividades on tblcupones.Id_act=tblActividades.idactivid inner join planea_produccion PP on PP.ident=tblCupones.Id_docto inner join tblEtiqueta on tblCupones.Tipo_cupon=tblEtiqueta.Tipo",
                                                                "WHERE Cod_barra=" & sCodBarra, 0).Tables(0)
                            Else
                                tblActividades = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,codactiv,nomactiv,Num_piezas,Num_bulto,Cod_barra,CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(PP.tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(PP.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END Ord_prod,Fecha_crea,minactiv,tblCupones.id,estatus,Abrevia,orden,min_ci,COSTACTIV,orden",
                                                                "tblcupones inner join admProductos on tblcupones.Id_prod=admProductos.CIDPRODUCTO inner join tblActividades on tblcupones.Id_act=tblActividades.idactivid inner join planea_produccion PP on PP.ident=tblCupones.Id_docto inner join tblEtiqueta on tblCupones.Tipo_cupon=tblEtiqueta.Tipo",
                                                                "WHERE Cod_barra=" & sCodBarra, 22).Tables(0)
                            End If


                            ' Only the first matching row is used. A status of 0 stops the scan as
                            ' cancelled, and that early exit leaves the typed code in the box.
                            If tblActividades.Rows.Count > 0 Then
                                'Cupón Cancelado
                                If CInt(tblActividades(0)(10)) = 0 Then
                                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El código que intenta introducir está cancelado!!!", TipoMensaje.ErrorConACK)
                                    PicMsg.Focus()
                                    Exit Sub
                                End If


                                ' The expiry date is the creation date plus the configured days,
                                ' taken at midnight. For example, a coupon created on day 1 with
                                ' 30 days expires on day 31 and is rejected for any labor date and
                                ' time from then on.
                                If iDiasCaducidad <> 0 Then
                                    Dim dFecCad As Date

                                    'Código para validar que cupón no está caducado
                                    dFecCad = FormatDateTime(tblActividades(0)(7), DateFormat.ShortDate)
                                    dFecCad = dFecCad.AddDays(iDiasCaducidad)

                                    If dFecCad <= dtpFechaLab.Value Then
                                        MsgBox("El cupón que intenta introducir ya caducó", MsgBoxStyle.Information)
                                        Exit Sub
                                    End If
                                End If

                                ' The barcode is copied onto a same-size white bitmap. The
                                ' previous picture is taken before the replacement and disposed
                                ' afterwards, so the control never shows a disposed image.
                                Dim bm As New Bitmap(myBarCode.CreateDrawingImage(Color.Black, Color.White))
                                ' Create a bitmap from it

                                Dim finalBM As New Bitmap(bm.Width, bm.Height)
                                ' Clear it with a white background
                                Using g As Drawing.Graphics = Drawing.Graphics.FromImage(finalBM), brFondo As New SolidBrush(Color.White)
                                    g.FillRectangle(brFondo, 0, 0, bm.Width, bm.Height)
                                    g.DrawImage(bm, 0, 0)
                                End Using
                                bm.Dispose()
                                Dim imgAnterior As Drawing.Image = picCodigo.Image
                                picCodigo.Image = finalBM
                                If imgAnterior IsNot Nothing Then imgAnterior.Dispose()

                                ' For C.I. activities calculaValor receives 1 instead of the
                                ' activity minutes; it always receives the cost, the pieces and
                                ' the abbreviation.
                                If tblActividades(0)(11).ToString.Trim = "C.I." Then
                                    calculaValor(1, tblActividades(0)(14), tblActividades(0)(3), tblActividades(0)(11).ToString.Trim)
                                Else
                                    calculaValor(tblActividades(0)(8), tblActividades(0)(14), tblActividades(0)(3), tblActividades(0)(11).ToString.Trim)
                                End If

                                ' The price starts as the activity cost and may be raised below.
                                Dim dPcioAct As Double
                                dPcioAct = tblActividades(0)(14)

                                'Se recupera el indicador muestra
                                If (iCLSdevuelveDts.DevuelveValor("muestra", "transacciodocto", "where folio=" & tblActividades(0)(12).ToString.Trim & " and concep='OP'", "S") = 1) Then
                                    ' When the order's OP transaction is flagged as a sample,
                                    ' non-C.I. prices are raised by the configured percentage. For
                                    ' example, 10 percent on a cost of 5 gives 5 × 1.1 = 5.5.
                                    Dim dMenMuest As Double = iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=662 and ident=70", "S").Trim()

                                    If tblActividades(0)(11).ToString.Trim <> "C.I." Then
                                        dPcioAct *= (dMenMuest / 100 + 1)
                                    End If
                                End If

                                ' Column 1 holds the scanned text that buscaCodigo compares
                                ' against. Column 9 starts as "0", and the row also records the
                                ' current time, the move date and the labor date.
                                dgvAsignacion.Rows.Add(tblActividades(0)(0), txtCodPrin.Text, tblActividades(0)(1), tblActividades(0)(2), tblActividades(0)(3), tblActividades(0)(6), tblActividades(0)(4), Now.ToString("hh:mm:ss tt"), tblActividades(0)(8), "0", tblActividades(0)(9), tblActividades(0)(7), FormatDateTime(dtpfechaMov.Value, DateFormat.ShortDate), FormatDateTime(dtpFechaLab.Value, DateFormat.ShortDate), tblActividades(0)(11), tblActividades(0)(12), dPcioAct, tblActividades(0)(13))
                            Else
                                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El código que intenta introducir no existe!!!", TipoMensaje.ErrorConACK)
                                PicMsg.Focus()
                            End If
                        Else
                            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El código que intenta introducir ya existe!!!", TipoMensaje.ErrorConACK)
                            PicMsg.Focus()
                        End If
                        ' The code box is cleared after both the not-found and the duplicate
                        ' cases.
                        txtCodPrin.Text = ""
                    Else
                        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El código de barras que intenta introducir ya fue capturado!!!", TipoMensaje.Informacion)
                        txtCodPrin.Text = ""
                        PicMsg.Focus()
                    End If
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Faltan datos por capturar!!!", TipoMensaje.Mensaje)
                    txtCodPrin.Text = ""
                    PicMsg.Focus()
                End If
            End If
        Catch ex As Exception
            ' Any exception in the capture, such as a failed conversion of a queried value, is
            ' only shown as a message, and the grid keeps whatever was added before it.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Scans the rows linearly and returns 1 on the first row whose column 1 equals the current
    ''' code, otherwise 0.
    ''' </summary>
    Function buscaCodigo() As Byte
        Dim iValorFE As Byte = 0
        With dgvAsignacion
            For i As Integer = 0 To .RowCount - 1
                If txtCodPrin.Text = dgvAsignacion.Item(1, i).Value Then
                    iValorFE = 1
                    Exit For
                End If
            Next
        End With
        buscaCodigo = iValorFE
    End Function

    Private Sub btnProducto_Click(sender As System.Object, e As System.EventArgs) Handles btnProducto.Click
        ' Opens the operator search in main mode, which fills and then locks the main operator
        ' fields.
        buscaOperador(txtCodOper)
    End Sub


    ''' <summary>
    ''' With captura at 0 the main operator fields are filled, txtCodOper is disabled and cmbProceso
    ''' is loaded with that operator's processes. Any other value fills the capture operator fields
    ''' instead. Both modes set iIdOper.
    ''' </summary>
    Private Sub buscaOperador(txtCodigo As TextBox, Optional captura As Byte = 0)
        Try
            ' The G-prefixed variables are set before the search runs, so the search has them
            ' available.
            GCampo1 = "distinct codoper"
            GCampo2 = "nomoper"
            GCampo3 = "codoper"
            Gtabla = "tbloperarios"
            GCondicion = "where "
            Dim dataOrigen As DataTable

            dataOrigen = iCLSdevuelveDts.DevuelveDTS("distinct codoper codigo,nomoper descripcion,codoper identificador", "tbloperarios").Tables(0)

            iclsConfiguraControl.BuscaF3(txtCodigo, 0, 1, dataOrigen)

            ' An empty GCodigo means nothing was chosen, and every field keeps its previous value.
            If FrmGen002_Busquedas.GCodigo <> "" Then
                If captura = 0 Then
                    txtCodOper.Text = FrmGen002_Busquedas.GCodigo.Trim
                    txtNomOper.Text = FrmGen002_Busquedas.GDescripcion.Trim
                    ' Quotes in the code are doubled so the SQL literal stays valid; when one code
                    ' maps to several operator rows, the smallest idoperario is kept.
                    iIdOper = iCLSdevuelveDts.DevuelveValor("min(idoperario) idoperario", "tbloperarios", "where codoper='" + txtCodOper.Text.Replace("'", "''") + "' ORDER BY idoperario").Trim

                    ' The operator code cannot be edited again here, so scans stay tied to the
                    ' selected operator.
                    txtCodOper.Enabled = 0

                    cmbProceso.DataSource = iCLSdevuelveDts.DevuelveDTS("nombre,clave", "tbloperarios inner join procesos on tbloperarios.idproces=procesos.id_pross", "where codoper='" + txtCodOper.Text.Replace("'", "''") + "'").Tables(0)
                Else
                    txtOpeCap.Text = FrmGen002_Busquedas.GCodigo.Trim
                    txtNombreCap.Text = FrmGen002_Busquedas.GDescripcion.Trim
                    iIdOper = iCLSdevuelveDts.DevuelveValor("min(idoperario) idoperario", "tbloperarios", "where codoper='" + txtOpeCap.Text.Replace("'", "''") + "' ORDER BY idoperario").Trim
                End If
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try

    End Sub

End Class
End Namespace
