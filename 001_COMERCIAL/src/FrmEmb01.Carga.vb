' Sets up the shipment sheet form: on load it prepares the controls, reads the unit decimal count
' and the sheet's access password, then starts BackgroundWorker1. LlenarTablas fills the shared
' fields dtDocumento, dtProducto, dtEmbarque and dtDirecion, and it also sets campo and tablas.
' Every query is picked by OdbConnection.sTipoSistema: "AdminPAQ" uses the mgw tables, and any
' other value uses the adm tables. When the form's handle is destroyed, cancelaFolio runs first
' and the worker is disposed after it.
Namespace COMERCIAL
Partial Public Class FrmEmb01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs cancelaFolio before disposing the worker, so it can still reach the form's
    ''' members.
    ''' </summary>
    Private Sub FrmEmb01_HandleDestroyed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        cancelaFolio()
        BackgroundWorker1.Dispose()
    End Sub

    Private Sub FrmEmb01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ActivarDesactivar(False, False, False, False, False, False, False)
            Me.IClsConfiguraControl.InicializaForm(Me, "Hoja de Embarque")
            Me.BackColor = System.Drawing.SystemColors.Control

            IClsLlenaControl.Mensaje(LblInfo, picMsg, "Espere un momento... proceso activo", 5)
            Me.operacion = "nuevo"
            IClsLlenaControl.BloqueaControl(Me, False)

            ' An exception anywhere in this Try is caught below. It only shows a message, so the
            ' later steps, including RunWorkerAsync, are skipped. For example, a non-numeric
            ' decimal setting makes CInt throw, and the worker never starts.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Me.iDecimal = CInt(Me.IClsDevuelveDts.DevuelveValor("Cdecimal01", "mgw10000", "", "S").Trim)
            Else
                Me.iDecimal = CInt(Me.IClsDevuelveDts.DevuelveValor("CDECIMALESUNIDADES", "admParametros", "", "S").Trim)
            End If

            ' The access password is kept in tblconceptostk (ident 1, ctipodoc 5004). A missing row
            ' is added with 'admin', the password the sheet has always taken.
            claveAcceso = Me.IClsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident = 1 AND ctipodoc = 5004", "S").Trim
            ' The check depends on DevuelveValor returning the literal text "NULL" when no row
            ' matches. After the INSERT the value is read again, so claveAcceso holds whatever the
            ' table now stores.
            If claveAcceso = "NULL" Then
                IClsManttoTablas.operacion("INSERT INTO tblconceptostk VALUES( 1, 'admin', 'Contraseña de la hoja de embarque', 'Embarques', 5004, 0)")
                claveAcceso = Me.IClsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident = 1 AND ctipodoc = 5004", "S").Trim
            End If

            ' This is the last step of the load, so it runs only after iDecimal and claveAcceso
            ' have been set.
            BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Both branches alias the adm column names back to the mgw names. For example, CIDPRODUCTO
    ''' becomes CIDPRODU01 and CSERIEDOCUMENTO becomes cseriedo01, so code that reads these tables
    ''' uses one set of column names on either system.
    ''' </summary>
    Private Sub LlenarTablas()
        Try
            Dim rsConfig As String
            rsConfig = Me.IClsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=25 AND ctipodoc=101", "S").Trim


            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                campo = "M8.cfolio,M10.CIDPRODU01,M10.CUNIDADES,M10.Cunidade03,M10.CFECHAEX01,M10.cidmovim01,M10.Cimporte02,'P' tipodoc,cseriedo01"
                tablas = "(Mgw10008 AS M8 INNER JOIN MGW10010 AS M10 ON M10.CIDDOCUM01=M8.CIDDOCUM01)"
                ' This query keeps movements of documents with ciddocum02 = 2 whose cafectae01 is
                ' 3, ordered by movement id.
                dtDocumento = IClsDevuelveDts.DevuelveDTS(campo, tablas, " WHERE M8.ciddocum02 = 2 AND M10.cafectae01=3 order by Cidmovim01", 4).Tables(0)

                dtProducto = IClsDevuelveDts.DevuelveDTS("M5.CidProdu01,M5.Ccodigop01,M5.Cnombrep01,M5.Ctextoex01,M5.cimporte01", "mgw10005 AS M5", "", 0).Tables(0)

                ' The text read from the configuration table (ident 44, ctipodoc 102) goes through
                ' CBool. If it cannot be converted, CBool throws and the Catch below ends the
                ' fill.
                Dim validar As Boolean = CBool(IClsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "S").Trim)

                ' When validar is True, only tracking states 10 and 22 qualify. When it is False,
                ' state 21 is accepted as well. In both cases only documents with pending units
                ' above zero and tipodoc 'P' qualify.
                If validar = True Then
                    ' Only this branch also drops tracking rows whose observacio is 99. The adm
                    ' queries have no such condition.
                    dtEmbarque = Me.IClsDevuelveDts.DevuelveDTS("M8.cfolio,Crazonso01,M8.Ciddocum01,M8.Ctextoex01,M8.Cidclien01,'P' tipodocto,cseriedo01", "Mgw10008 as M8 INNER JOIN Seguimiento as S ON (M8.cfolio=S.cfolio and M8.cseriedo01=s.serie)", "WHERE M8.Ciddocum02 = 2 AND (S.Estado = 10 OR S.Estado =22) AND cunidade01>0 and s.observacio<>99 and s.tipodoc='P'", 0).Tables(0)
                Else
                    dtEmbarque = Me.IClsDevuelveDts.DevuelveDTS("M8.cfolio,Crazonso01,M8.Ciddocum01,M8.Ctextoex01,M8.Cidclien01,'P' tipodocto,cseriedo01", "Mgw10008 as M8 INNER JOIN Seguimiento as S ON (M8.cfolio=S.cfolio and M8.cseriedo01=s.serie)", "WHERE M8.Ciddocum02 = 2 AND (S.Estado=10 OR S.Estado=22 OR S.Estado=21) AND cunidade01>0 and s.observacio<>99 and s.tipodoc='P'", 5).Tables(0)
                End If
            Else
                campo = "M8.cfolio,M10.CIDPRODUCTO as CIDPRODU01,M10.CUNIDADES,M10.CUNIDADESPENDIENTES as Cunidade03,M10.CFECHAEXTRA as CFECHAEX01,M10.CIDMOVIMIENTO as cidmovim01,M10.CIMPORTEEXTRA2 as Cimporte02,'P' tipodoc,cseriedocumento as cseriedo01"
                tablas = "(admDocumentos AS M8 INNER JOIN admMovimientos AS M10 ON M10.CIDDOCUMENTO=M8.CIDDOCUMENTO)"

                dtDocumento = IClsDevuelveDts.DevuelveDTS(campo, tablas, "WHERE M8.CIDDOCUMENTODE = 2 AND M10.CAFECTAEXISTENCIA=3 order by CIDMOVIMIENTO", 3).Tables(0)

                dtProducto = IClsDevuelveDts.DevuelveDTS("M5.CIDPRODUCTO as CidProdu01,M5.CCODIGOPRODUCTO as Ccodigop01,M5.CNOMBREPRODUCTO as Cnombrep01,M5.CTEXTOEXTRA1 as Ctextoex01,M5.CIMPORTEEXTRA1 as cimporte01", "admProductos AS M5", "", 4).Tables(0)

                Dim validar As Boolean = CBool(IClsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "S").Trim)

                If validar = True Then
                    dtEmbarque = Me.IClsDevuelveDts.DevuelveDTS("M8.cfolio,CRAZONSOCIAL as Crazonso01,M8.CIDDOCUMENTO as Ciddocum01,M8.CTEXTOEXTRA1 as Ctextoex01,M8.CIDCLIENTEPROVEEDOR as Cidclien01,'P' tipodocto,cseriedocumento as cseriedo01", "admDocumentos M8 INNER JOIN Seguimiento S ON (M8.cfolio=S.cfolio and M8.cseriedocumento=S.serie)", "WHERE M8.CIDDOCUMENTODE = 2 AND (S.Estado = 10 OR S.Estado =22) AND CUNIDADESPENDIENTES>0 and s.tipodoc='P'", 24).Tables(0)
                Else
                    dtEmbarque = Me.IClsDevuelveDts.DevuelveDTS("M8.cfolio,CRAZONSOCIAL as Crazonso01,M8.CIDDOCUMENTO as Ciddocum01,M8.CTEXTOEXTRA1 as Ctextoex01,M8.CIDCLIENTEPROVEEDOR as Cidclien01,'P' tipodocto,cseriedocumento as cseriedo01", "admDocumentos M8 INNER JOIN Seguimiento S ON (M8.cfolio=S.cfolio and M8.cseriedocumento=S.serie)", "WHERE M8.CIDDOCUMENTODE = 2 AND (S.Estado = 10 OR S.Estado =22 OR S.Estado =21) AND CUNIDADESPENDIENTES>0 and s.tipodoc='P'", 8).Tables(0)
                End If
            End If

            ' Addresses are limited to catalog type 3 and address type 1.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtDirecion = IClsDevuelveDts.DevuelveDTS("Cidcatal01,Cnombrec01,Ccolonia,Ccodigop01,Ctelefono1,Cestado,cciudad,Cpais", "MGW10011", "WHERE CtipoCat01 =3 AND ctipodir01 = 1", 5).Tables(0)
            Else
                dtDirecion = IClsDevuelveDts.DevuelveDTS("CIDCATALOGO as Cidcatal01,CNOMBRECALLE as Cnombrec01,Ccolonia,CCODIGOPOSTAL as Ccodigop01,Ctelefono1,Cestado,cciudad,Cpais", "admDomicilios", "WHERE CTIPOCATALOGO=3 AND CTIPODIRECCION=1", 1).Tables(0)

            End If
        Catch ex As Exception
            ' If a query fails, the tables assigned before it keep their new contents and the
            ' later ones keep their earlier values.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvDocumento_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDocumento.CellContentClick

    End Sub

End Class
End Namespace
