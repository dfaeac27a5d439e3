' Lets the user pick a concept through a shared search dialog, and resets the form for a new
' entry. The concept button first points the shared OdbConnection fields (table, code, name and
' third column) at the active system's table. It then builds a WHERE prefix from either a per-user
' key list or an ElaboraFiltro result, and only after that calls BuscaF3. The chosen code,
' description and identifier are read back from FrmGen002_Busquedas, with the identifier kept in
' sIdAlmacen.
Option Strict Off
Option Explicit On

Imports COMPARATIVA.ModCambiaPass

Namespace COMERCIAL
Partial Public Class FrmAlm07
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        cCadena()
        Dim sCadena As String = Nothing
        ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "", 160)
        LblInfo.Focus()
        ' Any sTipoSistema other than the two named systems falls to the ID/Value view, with
        ' GCampo3 set to "0".
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.GCampo1 = "Ccodigoc01"
            OdbConnection.GCampo2 = "Cnombrec01"
            OdbConnection.Gtabla = "Mgw10006"
            OdbConnection.GCampo3 = "CIDALMASUM"
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
            OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
            OdbConnection.Gtabla = "admConceptos"
            OdbConnection.GCampo3 = "CIDALMASUM"
        Else
            OdbConnection.GCampo1 = "ID"
            OdbConnection.GCampo2 = "Value"
            OdbConnection.Gtabla = "vwcboDocumentType"
            OdbConnection.GCampo3 = "0"
        End If
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' When configuration row 68 is on, the allowed concepts come from the user's
            ' comma-separated key list, so "A,B" becomes "Ccodigoc01 in ('A','B')".
            If iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=68 and ctipodoc=102", "I") Then
                sCadena = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ident=" & FrmPrincipal.Susuario & " and ctipodoc=1002", "S").Trim
                ' "NULL" means the user has no keys, and the marker "0" then selects the fallback
                ' condition further down.
                If sCadena = "NULL" Then
                    sCadena = "0"
                Else
                    sCadena = sCadena.Replace(",", "','")
                    sCadena = "Ccodigoc01 in ('" & sCadena & "')"
                End If
            Else
                sCadena = ICLSLlenacontrol.ElaboraFiltro(FrmPrincipal.VSsTipoConexion.Text, "Ccodigoc01", "'", "")
                If sCadena = "NULL" Then
                    sCadena = "0"
                End If
            End If
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            If iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=68 and ctipodoc=102", "I") Then
                sCadena = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ident=" & FrmPrincipal.Susuario & " and ctipodoc=1002", "S").Trim
                ' In this branch an empty key list is treated the same as "NULL".
                If sCadena = "NULL" Or sCadena = "" Then
                    sCadena = "0"
                Else
                    sCadena = sCadena.Replace(",", "','")
                    sCadena = "CCODIGOCONCEPTO in ('" & sCadena & "')"
                End If
            Else
                sCadena = ICLSLlenacontrol.ElaboraFiltro(FrmPrincipal.VSsTipoConexion.Text, "CCODIGOCONCEPTO", "'", "")
                If sCadena = "NULL" Then
                    sCadena = "0"
                End If
            End If
        Else
            ' This branch has no "NULL" check, so the ElaboraFiltro result is used as returned.
            sCadena = ICLSLlenacontrol.ElaboraFiltro(FrmPrincipal.VSsTipoConexion.Text, "ID", "'", "")
        End If
        ' Every branch leaves a trailing "AND " on GCondicion, so it is a prefix rather than a
        ' complete clause.
        If sCadena <> "0" Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCondicion = "WHERE " & sCadena & " AND Ciddocum01 = 32 AND "
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCondicion = "WHERE " & sCadena & " AND CIDDOCUMENTODE = 32 AND "
            Else
                OdbConnection.GCondicion = "WHERE " & sCadena & " AND "
            End If

        Else
            ' Without a filter, the condition matches document type 0 (or ID = 17) instead of the
            ' user's concepts.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCondicion = "WHERE Ciddocum01 = 0 AND "
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCondicion = "WHERE CIDDOCUMENTODE = 0 AND "
            Else
                OdbConnection.GCondicion = "WHERE ID = 17 AND "
            End If

        End If
        ' BuscaF3 runs only after GCampo1-3, Gtabla and GCondicion are set, and its selection is
        ' read back from FrmGen002_Busquedas on the next lines.
        IClsConfiguraControl.BuscaF3(txtCodConcep, 1, 0, Nothing)
        txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion
        txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
        sIdAlmacen = FrmGen002_Busquedas.Gidentificador
        ' Configuration row 66 decides what happens when the identifier is "0" or empty: it either
        ' only warns and leaves the value unchanged, or defaults it to "1".
        If iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ctipodoc=102 and ident=66", "S").Trim Then
            If sIdAlmacen = "0" Or sIdAlmacen = "" Then
                MsgBox("Es forzoso que al concepto seleccionado, se le configure el almacén en el sistema Administrativo...", 48)
            End If
        Else
            If sIdAlmacen = "0" Or sIdAlmacen = "" Then
                sIdAlmacen = "1"
            End If
        End If
    End Sub
    Private Sub tsbNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        MFac002()
        txtCodConcep.Clear()
        txtDesConcep.Clear()
        ' Both grids lose all their rows, so no distribution or totals carry over into the new
        ' entry.
        dgvDistribucion.Rows.Clear()
        dgvTotales.Rows.Clear()
        ' The date picker is reset to the current date and time.
        dtpFecha.Value = Now
    End Sub
End Class
End Namespace
