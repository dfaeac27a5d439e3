' Saves every configuration tab of the form to the database when BackgroundWorker3 runs. Catalog
' DataTables are scanned for Added and Modified rows and written to tblconceptostk. Checkbox and
' text settings become UPDATEs of tblconfiguraciontk rows keyed by ident and ctipodoc. Boolean
' settings are rendered as .T./.F. when OdbConnection.sTipoSistema is "AdminPAQ" and mostly as 1/0
' otherwise, so the SQL text matches the connected database's dialect. GuardarPermisos stores
' per-user permission lists built from the permission grids.
Imports System.IO, System.ServiceModel
Imports COMPONENTES.SDK_COMERCIAL_POCKET
Imports COMPONENTES.SDK_COMERCIAL

Imports System.Data.Common
Imports System.Data.SqlClient
Imports COMERCIAL.ParametrosSistema

Imports System.Security.Cryptography
Imports Comercial.PruebaOptimizacionCodigo

Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the planning concepts, the lead-time limit, the line range and the stock customer.
    ''' Any exception stops the remaining steps of this method and is shown in a message box.
    ''' </summary>
    Private Sub GuardarCatPlaneacion() '------MODULO DE PLANEACION
        Try
            Dim ident As Int16 = 0
            For Each dr As DataRow In dtCatPlaneacion.Rows
                If dr.RowState = DataRowState.Added Then 'insertar
                    ' A new ident is the current MAX(ident) + 1 for clave PNOP and ctipodoc 70,
                    ' read again for each added row. For example, if MAX is 4, the first added row
                    ' gets 5 and the next read returns 5, giving 6.
                    Dim str As String = ICLSDevuelveDts.DevuelveValor("MAX(ident)", "tblconceptostk", "WHERE clave = 'PNOP' AND ctipodoc = 70", "S").Trim
                    ' An empty or "NULL" result means no PNOP rows yet, so ident stays 0 and the
                    ' first insert uses 1. CType to Int16 throws above 32767, and the Catch
                    ' handles it.
                    If str <> "" AndAlso str <> "NULL" Then ident = CType(str, Int16)
                    ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES(" & ident + 1 & ", 'PNOP', '" & dr("descrip") & "', 'Planeacion', 70, 0)")
                End If

                If dr.RowState = DataRowState.Modified Then  'Actualizar
                    ' Rows in other states, such as Unchanged or Deleted, are skipped. Only
                    ' descrip changes for a modified row.
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET descrip = '" & dr("descrip") & "'" & " WHERE ident = " & dr("ident"))
                End If
            Next

            Dim BloqueoDiasLT As String = ".F."
            Dim diasLT As Integer = 40

            ' diasLT defaults to 40. AndAlso skips the numeric comparison for empty text.
            ' Non-numeric text makes the implicit conversion throw, which ends this method in the
            ' Catch.
            If txtDiasLT.Text <> "" AndAlso txtDiasLT.Text > 0 Then diasLT = txtDiasLT.Text
            ' The .F. default only holds for the .T./.F. dialect. Other system types are always
            ' overwritten with "1" or "0".
            If chkObligarDiasLT.Checked = True Then
                BloqueoDiasLT = ".T."
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then BloqueoDiasLT = "1"
            Else
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then BloqueoDiasLT = "0"
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor = " & diasLT & ", validar = " & BloqueoDiasLT & " WHERE ident = 14 AND ctipodoc = 101")


            Dim IniLinea As String = txtIniLinea.Text
            Dim FinLinea As String = txtFinLinea.Text
            ' Empty boxes become "0" so the UPDATE statements still get a numeric value.
            If IniLinea = "" Then IniLinea = "0"
            If FinLinea = "" Then FinLinea = "0"

            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor = " & IniLinea & " WHERE ident = 28 AND ctipodoc = 101")
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor = " & FinLinea & " WHERE ident = 29 AND ctipodoc = 101")


            ' The stock customer setting (ident 25, with no ctipodoc filter) changes only after a
            ' customer was chosen through BuscaF3.
            If ValorTxtCS <> "" Then
                ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor = " & IDClienteStock & " WHERE ident = 25")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Saves engineering concepts (ctipodoc 90), mold entries (ctipodoc 91) and several validation
    ''' flags. Any exception ends the method at the Catch.
    ''' </summary>
    Private Sub GuardarCatIngenieria() '------MODULO DE INGENIERIA
        Try
            Dim Estructura As String
            Dim CartaAprob As String
            Dim RangoDesv As String
            Dim [Decimal] As String
            Dim LoteProd As String


            ' Every grid row is rewritten whether or not it changed. The columns are read by
            ' position: 1 to clave, 2 to descrip, 3 to valida, and 5 is the ident key.
            For i As Integer = 0 To dgvCatIngenieria.RowCount - 1
                ICLSManttoTablas.operacion("UPDATE tblconceptostk SET clave='" & dgvCatIngenieria.Item(1, i).Value & "',descrip='" & dgvCatIngenieria.Item(2, i).Value & "',valida=" & dgvCatIngenieria.Item(3, i).Value & " WHERE ident = " & dgvCatIngenieria.Item(5, i).Value & " AND ctipodoc = 90")
            Next

            For Each dr As DataRow In dtCatIMoldes.Rows
                If dr.RowState = DataRowState.Added Then 'insertar
                    ' The next ident comes from MaxIdentConceptos for ctipodoc 91 plus one. New
                    ' mold rows are stored with a blank description.
                    Dim ident As Int16 = MaxIdentConceptos("WHERE ctipodoc = 91")
                    ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES(" & ident + 1 & ", '" & dr("clave") & "', ' ', 'Ingenieria', 91, 0)")
                End If

                If dr.RowState = DataRowState.Modified Then  'Actualizar
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET clave = '" & dr("clave") & "'" & " WHERE ident = " & dr("ident") & " AND ctipodoc = 91")
                End If
            Next

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Estructura = IIf(chkEstructura.Checked = True, ".T.", ".F.")
            Else
                Estructura = IIf(chkEstructura.Checked = True, "1", "0")
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = " & Estructura & " WHERE ident = 13 AND ctipodoc = 101")

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                CartaAprob = IIf(chkCartaAprob.Checked = True, ".T.", ".F.")
            Else
                CartaAprob = IIf(chkCartaAprob.Checked = True, "1", "0")
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = " & CartaAprob & " WHERE ident = 17 AND ctipodoc = 101")

            ' The result matches the branches above: .T./.F. first, then replaced by 1/0 for every
            ' other system type.
            RangoDesv = IIf(chkRangoDesv.Checked = True, ".T.", ".F.")
            If OdbConnection.sTipoSistema <> "AdminPAQ" Then RangoDesv = IIf(chkRangoDesv.Checked = True, "1", "0")
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = " & RangoDesv & " WHERE ident = 38 AND ctipodoc = 101")

            ' The same tblconfiguraciontk row (ident 26, ctipodoc 120) is written twice: its valor
            ' gets the number of decimals here, and its validar gets the production-decimals flag
            ' below.
            [Decimal] = nuddecimales.Value
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk " & " SET valor = " & [Decimal] & " WHERE ident = 26 " & " AND ctipodoc = 120 ")

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                [Decimal] = IIf(chkDecimalProd.Checked = True, ".T.", ".F.")
            Else
                [Decimal] = IIf(chkDecimalProd.Checked = True, "1", "0")
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = " & [Decimal] & " where ident= 26 and ctipodoc=120")

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                LoteProd = IIf(chkLoteProd.Checked = True, ".T.", ".F.")
            Else
                LoteProd = IIf(chkLoteProd.Checked = True, "1", "0")
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = " & LoteProd & " where ident= 67 and ctipodoc=102")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only modified warehouse rows are saved (ctipodoc 1000). Added rows are not inserted here.
    ''' sValidarAlmAdmon is computed early but written last, with ident 66.
    ''' </summary>
    Private Sub GuardarCatAlmacenes() 'Guarda Catalogos de: Almacenes
        Try
            Dim sPermitirVentasEM As String
            Dim sValidarAlmAdmon As String
            Dim IniTolerancia As String
            Dim EntLotesComp As String
            For Each dr As DataRow In dtCatAlmacenes.Rows
                If dr.RowState = DataRowState.Modified Then  'Actualizar
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET clave = '" & dr("clave") & "'" & " WHERE ident = " & dr("ident") & " AND ctipodoc = 1000")
                End If
            Next

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sPermitirVentasEM = IIf(chkFacEmpaque.Checked = True, ".T.", ".F.")
                sValidarAlmAdmon = IIf(chkAlmAdmon.Checked = True, ".T.", ".F.")
            Else
                sPermitirVentasEM = IIf(chkFacEmpaque.Checked = True, "1", "0")
                sValidarAlmAdmon = IIf(chkAlmAdmon.Checked = True, "1", "0")
            End If


            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = " & sPermitirVentasEM & " WHERE ident = 15 AND ctipodoc = 101")
            IniTolerancia = IIf(txtTiempoTolerancia.Text <> "", txtTiempoTolerancia.Text, "0")
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET Valor = " & IniTolerancia & " WHERE ident = 31 AND ctipodoc = 101")


            ' ValorFoxPro's result is kept unless sTipoSistema is the "LORLEREL I COMERCIAL"
            ' value. For that type, a ".T." result becomes "1" and anything else becomes "0".
            EntLotesComp = Funciones_Globales.ValorFoxPro(chkEntradaLotesCompletos.Checked)
            If EntLotesComp = ".T." Then
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    EntLotesComp = "1"
                End If
            Else
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    EntLotesComp = "0"
                End If
            End If
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = " & EntLotesComp & " WHERE ident = 34 AND ctipodoc = 101")
            ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar = " & sValidarAlmAdmon & " WHERE ident = 66 AND ctipodoc = 102")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Runs on the worker thread and calls each section's save in a fixed order.
    ''' GuardarCatPlaneacion, GuardarCatIngenieria and GuardarCatAlmacenes catch their own
    ''' exceptions, so a failure in one of them lets the later calls run. GuardarPermisos has no
    ''' handler, so an exception there ends DoWork and reaches the worker's completion event through
    ''' its Error property.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        GuardarCatVentas()
        GuardarCatPlaneacion()
        GuardarCatIngenieria()
        GuardarCatAlmacenes()
        GuardarCatTesoreria()
        GuardarCatGenerales()
        GuardarFuncionalidad()
        GuardarJornada()
        GuardarPermisos()
    End Sub


    ''' <summary>
    ''' Stores, for the user in sIdUser, the checked codes of each permission grid as one
    ''' comma-separated clave. It also stores the default entry and exit concept/warehouse pairs.
    ''' Each is written as an insert or an update depending on whether a row already exists.
    ''' </summary>
    Private Sub GuardarPermisos()
        ' These arrays are paired by index with lDgvPermisos, so that list can hold at most four
        ' grids. Grid j goes to ctipodoc lTipoDoc(j) with the description lConcep(j).
        Dim lTipoDoc(3) As String
        lTipoDoc(0) = "1001"
        lTipoDoc(1) = "1002"
        lTipoDoc(2) = "1003"
        lTipoDoc(3) = "1004"
        Dim lConcep(3) As String
        lConcep(0) = Label63.Text
        lConcep(1) = Label64.Text
        lConcep(2) = Label66.Text
        lConcep(3) = Label65.Text

        Dim sCadena As String = ""
        ' The global switch for ident 68 is always written as 1/0, whatever the system type.
        If chkActPermisos.Checked = True Then ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=1 WHERE ident=68 and ctipodoc=102") Else ICLSManttoTablas.operacion("UPDATE tblconfiguraciontk SET validar=0 WHERE ident=68 and ctipodoc=102")
        If txtCodUser.Text <> "" Then
            For j As Integer = 0 To lDgvPermisos.Count - 1
                sCadena = ""
                For i As Integer = 0 To lDgvPermisos(j).RowCount - 1
                    ' Collects the codes of checked rows. For example, checked codes A01 and B02
                    ' produce "A01,B02," here.
                    If lDgvPermisos(j)("vrdgvcbrec", i).Value = "1" Then
                        sCadena += lDgvPermisos(j)("vrdgvtxtcod", i).Value & ","
                    End If
                Next
                ' Removes the trailing comma, so "A01,B02," becomes "A01,B02". When no row is
                ' checked, an empty clave is saved.
                If sCadena <> "" Then sCadena = sCadena.Substring(0, sCadena.LastIndexOf(","))
                ' DevuelveValor returns "NULL" when no row exists for this user and type, which
                ' chooses INSERT. Otherwise the existing clave is replaced.
                If ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=" & sIdUser & " and ctipodoc=" & lTipoDoc(j), "S").Trim = "NULL" Then
                    ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES(" & sIdUser & ",'" & sCadena & "', '" & lConcep(j) & "', 'Permisos Usuarios'," & lTipoDoc(j) & ", 0)")
                Else
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET clave='" & sCadena & "' WHERE ident=" & sIdUser & " and ctipodoc=" & lTipoDoc(j))
                End If
            Next

            ' Types 1005 (entries) and 1006 (exits) each store "concept,warehouse" from the two
            ' text boxes, using the same insert-or-update test.
            If sIdUser <> "" Then
                sCadena = txtCodConcepEnt.Text.Trim & "," & txtCodAlmEnt.Text.Trim
                If ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=" & sIdUser & " and ctipodoc=1005", "S").Trim = "NULL" Then
                    ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES(" & sIdUser & ",'" & sCadena & "', 'Concepto y Almacén asumido para los movimientos en automáticos Entradas', 'Permisos Usuarios',1005,0)")
                Else
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET clave='" & sCadena & "' WHERE ident=" & sIdUser & " and ctipodoc=1005")
                End If

                sCadena = txtCodConcepSal.Text.Trim & "," & txtCodAlmSal.Text.Trim
                If ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=" & sIdUser & " and ctipodoc=1006", "S").Trim = "NULL" Then
                    ICLSManttoTablas.operacion("INSERT INTO tblconceptostk VALUES(" & sIdUser & ",'" & sCadena & "', 'Concepto y Almacén asumido para los movimientos en automáticos Salidas', 'Permisos Usuarios',1006,0)")
                Else
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET clave='" & sCadena & "' WHERE ident=" & sIdUser & " and ctipodoc=1006")
                End If
            End If
        End If

    End Sub

End Class
End Namespace
