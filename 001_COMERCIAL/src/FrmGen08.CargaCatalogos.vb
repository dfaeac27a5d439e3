' Reads the form's catalogs and settings from tblconceptostk and tblconfiguraciontk through
' ICLSDevuelveDts and puts them into the form's DataTable fields and controls. Where the data
' lives in the administrative system, OdbConnection.sTipoSistema decides which table and column
' names are queried: the MGW tables for "AdminPAQ", the adm tables for "LORLEREL I COMERCIAL", and
' org tables otherwise. The Carga methods catch every exception and show its message, so a failed
' load leaves earlier fields filled and later ones unchanged. cargarJornada and cargarPermisos
' have no handler, so their errors reach the caller.
Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the planning catalog, then looks up the stock client id stored in configuration row
    ''' ident 25 and, if one is set, loads that client's code, name and id into dtCStock.
    ''' </summary>
    Private Sub CargarCatPlaneacion()
        Try
            Dim dtsCatPlan As New DataSet
            dtsCatPlan = ICLSDevuelveDts.DevuelveDTS("descrip, ident", "tblconceptostk", " WHERE clave='PNOP' AND ctipodoc=70", 0)
            Me.dtCatPlaneacion = dtsCatPlan.Tables(0)

            ' For AdminPAQ and LORLEREL I COMERCIAL the inner join returns a value only when the
            ' stored id matches an existing client; the last branch reads the stored value without
            ' checking it.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then 'devuelve el idclientestock en el caso de que se tenga AdminPAQ
                IDCStock = ICLSDevuelveDts.DevuelveValor("cidclien01 ", "tblconfiguraciontk CONFIG INNER JOIN MGW10002 M2 ON (M2.cidclien01=CONFIG.valor AND ident=25)", "", "S")
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                IDCStock = ICLSDevuelveDts.DevuelveValor("CIDCLIENTEPROVEEDOR ", "tblconfiguraciontk CONFIG INNER JOIN admClientes M2 ON (M2.CIDCLIENTEPROVEEDOR=CONFIG.valor AND ident=25)", "", "S")
            Else
                IDCStock = ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "Where ident=25", "S")
            End If

            ' The code treats "0" and the text "NULL" as "no stock client". Either one skips the
            ' load and leaves ACStock unchanged.
            If IDCStock <> "0" And IDCStock <> "NULL" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' IDCStock is concatenated into the WHERE clause unquoted, so it must be
                    ' numeric text for the query to be valid.
                    dtCStock = ICLSDevuelveDts.DevuelveDTS(" ccodigoc01, crazonso01, cidclien01 ", " MGW10002 ", " WHERE cidclien01=" & IDCStock, 0).Tables(0)
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    dtCStock = ICLSDevuelveDts.DevuelveDTS("CCODIGOCLIENTE,CRAZONSOCIAL,CIDCLIENTEPROVEEDOR",
                                                    "admClientes",
                                                    " WHERE CIDCLIENTEPROVEEDOR=" & IDCStock, 0).Tables(0)
                Else
                    ' Besides the id, this branch restricts the client to the current company
                    ' (OdbConnection.iIdEmpresa), to entities with IsOwned = 0, and to rows whose
                    ' BlackListStatusID, with null read as 0, is not 3.
                    dtCStock = ICLSDevuelveDts.DevuelveDTS("be.BusinessEntityKey, be.OfficialName, c.CustomerID",
                                                               "orgCustomer c inner join orgBusinessEntity be on c.BusinessEntityID = be.BusinessEntityID",
                                                               "WHERE c.CustomerID = " & Me.IDCStock & _
                                                               " and c.OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & _
                                                               " and be.IsOwned = 0 and isnull(c.BlackListStatusID, 0) <> 3", 0).Tables(0)
                End If
                ' Set only after a client table was loaded; this method never resets it to 0.
                ACStock = 1
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the engineering catalog and sets up the decimals control from configuration row ident
    ''' 26 / ctipodoc 120.
    ''' </summary>
    Private Sub CargarCatIngenieria()
        Try
            Dim dtsCatIM As New DataSet
            dtsCatIM = ICLSDevuelveDts.DevuelveDTS("clave, descrip, ident", "tblconceptostk", "WHERE ctipodoc = 91", 0)
            Me.dtCatIMoldes = dtsCatIM.Tables(0)

            valorD = ICLSDevuelveDts.DevuelveValor(" valor ", " tblconfiguraciontk ", "WHERE ident=26 AND ctipodoc=120", "S")

            ' The "validar" text is converted with CBool; False means the system decimals
            ' (OdbConnection.iDecimalesUnidades) are used and the control is locked.
            If CBool(ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident= 26 and ctipodoc=120", "S")) = False Then ' se obtiene el estatus de la configuración de la decimales
                Me.nuddecimales.Value = OdbConnection.iDecimalesUnidades
                nuddecimales.Enabled = 0
                Me.chkDecimalProd.Checked = 0
                Me.lblTexto.Text = "Nota: Los cálculos de costos e inventario se tomarán en base a los decimales del Sistema Administrativo"
            Else
                ' The same row is read again here for the custom decimal count.
                Dim sValor As String = ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ident= 26 and ctipodoc=120", "S").Trim
                ' A missing value falls back to one decimal, so "NULL" yields nuddecimales = 1.
                If sValor = "NULL" Then sValor = "1"
                ' CInt must produce a number within the NumericUpDown's Minimum/Maximum, or
                ' setting Value throws and the Catch shows the message.
                Me.nuddecimales.Value = CInt(sValor)
                nuddecimales.Enabled = 1
                Me.chkDecimalProd.Checked = 1
                Me.lblTexto.Text = "Nota: El uso de esta opción solo aplica para ingeniería. Esta opción podría causar diferencias en sus costos e inventarios"
            End If

            ' The returned text is assigned straight to a Boolean property, so it is converted
            ' implicitly and must be text that can become True/False.
            Me.chkAlmAdmon.Checked = ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=66 and ctipodoc=102", "S").Trim
            Me.chkLoteProd.Checked = ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=67 and ctipodoc=102", "S").Trim
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets datCargados before loading the warehouse catalog.
    ''' </summary>
    Private Sub CargarCatAlmacenes()
        Try
            Me.datCargados = 0
            Dim dtsCatAlm As New DataSet
            ' The rows with the listed idents are left out of the warehouse catalog; one of them,
            ' ident 3, is the company key that CargarCatGenerales reads.
            dtsCatAlm = ICLSDevuelveDts.DevuelveDTS("clave, descrip, ident", "tblconceptostk", "WHERE ctipodoc = 1000 AND ident not in (3,2,6,7,8,9,10,15)", 0)
            Me.dtCatAlmacenes = dtsCatAlm.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CargarCatTesoreria()
        Try
            Dim dtsCatTes As New DataSet
            dtsCatTes = ICLSDevuelveDts.DevuelveDTS("descrip, ident, depto", "tblconceptostk", "WHERE clave = 'T' AND ctipodoc = 40", 0)
            Me.dtCatTesoreria = dtsCatTes.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads two catalogs and the company key, each from tblconceptostk with a different ctipodoc
    ''' filter.
    ''' </summary>
    Private Sub CargarCatGenerales()
        Try
            Dim dtsCatG As New DataSet
            dtsCatG = ICLSDevuelveDts.DevuelveDTS("clave, descrip, ident", "tblconceptostk", "WHERE ctipodoc = 10", 0)
            Me.dtCatGenerales = dtsCatG.Tables(0)

            Dim dtsCDNL As New DataSet
            dtsCDNL = ICLSDevuelveDts.DevuelveDTS("clave, descrip, ident", "tblconceptostk", "WHERE ctipodoc = 80", 3)
            Me.dtCatDNLaborales = dtsCDNL.Tables(0)

            'Se obtiene la clave de la empresa
            Me.idEmpresa = Trim(ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident = 3 AND ctipodoc = 1000", "S"))

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One query fills dtCatConfiguraciones with the rows of three document types (101, 92 and 102)
    ''' together.
    ''' </summary>
    Private Sub CargarCatConfiguraciones()
        Try
            Dim dtsCats As New DataSet
            dtsCats = ICLSDevuelveDts.DevuelveDTS("ident, valor, descrip, validar", "tblconfiguraciontk", "WHERE ctipodoc = 101 OR ctipodoc = 92 OR ctipodoc=102", 5)
            Me.dtCatConfiguraciones = dtsCats.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the seven day boxes with workday and meal values, matching each configuration row by
    ''' the day name in sSemana(i). sSemana, txtJornadaSem and txtComidaSem each need at least seven
    ''' entries.
    ''' </summary>
    Private Sub cargarJornada()
        For i As Integer = 0 To 6
            Dim Jornada As String
            Dim Comida As String
            ' Each single quote in the day name is doubled so the name stays a valid SQL literal.
            Jornada = ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=663 and descrip='" & sSemana(i).Replace("'", "''") & "'", "S").Trim
            Comida = ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=661 and descrip='" & sSemana(i).Replace("'", "''") & "'", "S").Trim

            ' A missing value is shown as zero. Values use the system decimal count, with a
            ' leading zero, grouping, and parentheses for negatives; with two decimals "8" becomes
            ' "8.00".
            If Jornada = "NULL" Then
                txtJornadaSem(i).Text = FormatNumber(0, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
            Else
                txtJornadaSem(i).Text = FormatNumber(Jornada, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
            End If

            If Comida = "NULL" Then
                txtComidaSem(i).Text = FormatNumber(0, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
            Else
                txtComidaSem(i).Text = FormatNumber(Comida, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
            End If
        Next

        ' The expiry-day and percentage values are shown as returned, trimmed but not formatted.
        txtDiaExpira.Text = ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=662 and ident=69", "S").Trim
        txtPorcentaje.Text = ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=662 and ident=70", "S").Trim
    End Sub

    ''' <summary>
    ''' Fills the order, delivery, return and consumption grids with concepts from the
    ''' administrative system, then enables or disables the permission controls.
    ''' </summary>
    Private Sub cargarPermisos()
        Dim dttConceptos As DataTable
        ' Configuration ident 11 holds a comma-separated list of concept codes that chooses which
        ' rows go into the delivery and return grids.
        Dim varprod As String = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ident=11 and ctipodoc=1000", "S").Trim

        ' Cargar conceptos no seleccionables en pedidos
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Every concept of document type 2 is listed, with no code filter.
            dttConceptos = ICLSDevuelveDts.DevuelveDTS("CCODIGOC01,CNOMBREC01,CIDCONCE01", "mgw10006", "where ciddocum01=2", 0).Tables(0)
        Else
            dttConceptos = ICLSDevuelveDts.DevuelveDTS("CCODIGOCONCEPTO,CNOMBRECONCEPTO,CIDCONCEPTODOCUMENTO", "admConceptos", "where CIDDOCUMENTODE=2", 8).Tables(0)
        End If

        Me.dgvPedidos.Rows.Clear()

        For index As Integer = 0 To dttConceptos.Rows.Count - 1 Step 1
            ' Every row has the same columns: code, name, the nada image resource, concept id, and
            ' "0".
            Me.dgvPedidos.Rows.Add(dttConceptos(index)(0).ToString.Trim,
                                   dttConceptos(index)(1).ToString.Trim,
                                   My.Resources.nada,
                                   dttConceptos(index)(2),
                                   "0")
        Next

        ' An empty list skips the query, so the delivery and return grids are not cleared and keep
        ' whatever rows they had.
        If varprod <> "" Then
            varprod = varprod.Substring(0, (varprod.Length))
            ' Turns the list into quoted SQL items: A,B becomes A','B, which the query then wraps
            ' as ('A','B').
            varprod = varprod.Replace("'", "''").Replace(",", "','")

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dttConceptos = ICLSDevuelveDts.DevuelveDTS("CCODIGOC01,CNOMBREC01,CIDCONCE01", "mgw10006", "where ciddocum01=32 and CCODIGOC01 in ('" + varprod + "')", 9).Tables(0)
            Else
                dttConceptos = ICLSDevuelveDts.DevuelveDTS("CCODIGOCONCEPTO,CNOMBRECONCEPTO,CIDCONCEPTODOCUMENTO", "admConceptos", "where CIDDOCUMENTODE=32 and CCODIGOCONCEPTO in ('" + varprod + "')", 0).Tables(0)
            End If

            ' The delivery and return grids are cleared. Both receive the same rows.
            Me.dgvEntregas.Rows.Clear()
            ' Both grids are cleared before the loop so they hold exactly the same rows, in the
            ' same order.
            Me.dgvDevoluciones.Rows.Clear()
            For index As Integer = 0 To dttConceptos.Rows.Count - 1 Step 1
                Me.dgvEntregas.Rows.Add(dttConceptos(index)(0).ToString.Trim,
                                        dttConceptos(index)(1).ToString.Trim,
                                        My.Resources.nada,
                                        dttConceptos(index)(2),
                                        "0")

                Me.dgvDevoluciones.Rows.Add(dttConceptos(index)(0).ToString.Trim,
                                            dttConceptos(index)(1).ToString.Trim,
                                            My.Resources.nada,
                                            dttConceptos(index)(2),
                                            "0")
            Next
        End If

        ' Configuration ident 14 holds the code list for concepts of document type 33, which fill
        ' the consumption grid.
        varprod = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ident=14 and ctipodoc=1000", "S").Trim

        ' Cargar conceptos no seleccionables en movimientos de producción
        If varprod <> "" Then
            ' Drops the last character of the list, so A,B, becomes A,B and then A','B. If the
            ' list has no trailing comma, this removes the last letter of the last code.
            varprod = varprod.Substring(0, (varprod.Length) - 1)
            varprod = varprod.Replace("'", "''").Replace(",", "','")

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dttConceptos = ICLSDevuelveDts.DevuelveDTS("CCODIGOC01,CNOMBREC01,CIDCONCE01", "mgw10006", "where ciddocum01=33 and CCODIGOC01 in ('" + varprod + "')", 0).Tables(0)
            Else
                dttConceptos = ICLSDevuelveDts.DevuelveDTS("CCODIGOCONCEPTO,CNOMBRECONCEPTO,CIDCONCEPTODOCUMENTO", "admConceptos", "where CIDDOCUMENTODE=33 and CCODIGOCONCEPTO in ('" + varprod + "')", 8).Tables(0)
            End If

            ' This grid is cleared only when the list is not empty.
            Me.dgvConsumos.Rows.Clear()
            For index As Integer = 0 To dttConceptos.Rows.Count - 1 Step 1
                Me.dgvConsumos.Rows.Add(dttConceptos(index)(0).ToString.Trim,
                                        dttConceptos(index)(1).ToString.Trim,
                                        My.Resources.nada,
                                        dttConceptos(index)(2),
                                        "0")
            Next
        End If

        ' CBool throws if the text cannot be converted, and this method has no handler to catch
        ' it.
        Dim obtienePermisosAdmon As Boolean = CBool(ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=68 and ctipodoc=102", "S").Trim)

        If obtienePermisosAdmon = True Then
            ' The integer 1 or 0 is converted implicitly to True or False for these properties.
            Me.FlowLayoutPanel1.Enabled = 1
            Me.btnUsuario.Enabled = 1
            Me.chkActPermisos.Checked = 1
        Else
            Me.FlowLayoutPanel1.Enabled = 0
            Me.btnUsuario.Enabled = 0
            Me.chkActPermisos.Checked = 0
        End If
    End Sub

End Class
End Namespace
