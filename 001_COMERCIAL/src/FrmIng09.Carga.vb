' Sets up the stock-query form on load and fills the form field dtDatosMolMaq with product, mold
' and machine rows. Load configures the form, shows a wait message, locks the controls and starts
' BackgroundWorker1. CargarDatosMolMaq picks the product table by OdbConnection.sTipoSistema but
' keeps the same column aliases, so later code gets one table shape whatever the back end.
Imports CASCADE.Contabilidad
Imports CASCADE.SincroniSAE
Imports CASCADE.COBRANZA

Namespace COMERCIAL
Partial Public Class FrmIng09
    Inherits Form

    ''' <summary>
    ''' When the window handle goes away, the three workers are disposed.
    ''' </summary>
    Private Sub FRMING09_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        Me.BackgroundWorker1.Dispose() 'Liberamos de la memoria  
        Me.BackgroundWorker2.Dispose() 'Liberamos de la memoria  
        Me.BackgroundWorker3.Dispose() 'Liberamos de la memoria  
    End Sub

    Private Sub FRMING09_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ICLSConfiguraControl.InicializaForm(Me, "Consulta Operación - Centro de Trabajo")
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", MENSAJEERROR.MENSAJEINFORMACION)
        ' Inside an argument list, "=" compares rather than assigns, so this passes the current
        ' value of InicioBloqueo and does not set it.
        Call ICLSLlenaControl.BloqueaControl(Me, InicioBloqueo = True)

        ' The worker starts last, after the message is shown and the controls are locked, so the
        ' user cannot act on the form while loading runs.
        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub CargarDatosMolMaq()

        Try
            Dim dtsDatosMolMaq As New DataSet
            ' The product join is INNER, so rows with no matching product are dropped. The other
            ' joins are LEFT, so rows with no mold, machine, process or top-level (padre='0')
            ' structure entry stay, with nulls in those columns.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtsDatosMolMaq = Me.ICLSDevuelveDts.DevuelveDTS("TRIM(PRO.ccodigop01) AS cprod, PRO.cnombrep01 AS nprod, MOL.codigo_m AS cmol, MOL.nombre AS nmol, MAQ.clave AS cmaq, MAQ.nombre AS nmaq, MM.idprodu01, MM.cve_molde, MM.cve_maq, MM.nivel_maq, MM.ciclo, MM.p_hora, MM.l_ensamble, MM.ftrabajo, MOL.n_cav, P.v_inef, MM.activa as activo, estrucprod.n_optimo as optimo,pzas_fabri", "moldes_maquina MM INNER JOIN mgw10005 PRO ON MM.idprodu01 = PRO.cidprodu01 LEFT JOIN moldes MOL ON MM.cve_molde = MOL.id_molde LEFT JOIN procesos P ON MOL.proceso = P.clave LEFT JOIN maquinas MAQ ON MM.cve_maq = MAQ.clave LEFT JOIN estruc_producto estrucprod ON MM.idprodu01 = estrucprod.idprodu01 and padre='0' AND MM.cve_molde = estrucprod.id_molde ", "", 0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                ' This branch differs only in the product table, its key column and the last
                ' argument.
                dtsDatosMolMaq = Me.ICLSDevuelveDts.DevuelveDTS("RTRIM(LTRIM(PRO.CCODIGOPRODUCTO)) AS cprod, PRO.CNOMBREPRODUCTO AS nprod,MOL.codigo_m AS cmol, MOL.nombre AS nmol,MAQ.clave AS cmaq, MAQ.nombre AS nmaq,MM.idprodu01, MM.cve_molde, MM.cve_maq, MM.nivel_maq, MM.ciclo, MM.p_hora, MM.l_ensamble, MM.ftrabajo,MOL.n_cav, P.v_inef, MM.activa as activo, estrucprod.n_optimo as optimo,pzas_fabri", "moldes_maquina MM INNER JOIN admProductos PRO ON MM.idprodu01 = PRO.CIDPRODUCTO LEFT JOIN moldes MOL ON MM.cve_molde = MOL.id_molde LEFT JOIN procesos P ON MOL.proceso = P.clave LEFT JOIN maquinas MAQ ON MM.cve_maq = MAQ.clave LEFT JOIN estruc_producto estrucprod ON MM.idprodu01 = estrucprod.idprodu01 and padre='0' AND MM.cve_molde = estrucprod.id_molde", "", 5)
            Else
                ' Every other sTipoSistema value, including an empty one, falls through to this
                ' query.
                dtsDatosMolMaq = Me.ICLSDevuelveDts.DevuelveDTS("RTRIM(LTRIM(PRO.ProductKey)) AS cprod, PRO.ProductName AS nprod,MOL.codigo_m AS cmol, MOL.nombre AS nmol,MAQ.clave AS cmaq, MAQ.nombre AS nmaq,MM.idprodu01, MM.cve_molde, MM.cve_maq, MM.nivel_maq, MM.ciclo, MM.p_hora, MM.l_ensamble, MM.ftrabajo,MOL.n_cav, P.v_inef, MM.activa as activo, estrucprod.n_optimo as optimo,pzas_fabri", "moldes_maquina MM INNER JOIN orgProduct PRO ON MM.idprodu01 = PRO.ProductID LEFT JOIN moldes MOL ON MM.cve_molde = MOL.id_molde LEFT JOIN procesos P ON MOL.proceso = P.clave LEFT JOIN maquinas MAQ ON MM.cve_maq = MAQ.clave LEFT JOIN estruc_producto estrucprod ON MM.idprodu01 = estrucprod.idprodu01 and padre='0' AND MM.cve_molde = estrucprod.id_molde", "", 0)

            End If
            ' If the result has no tables, this raises an error that is caught below, and
            ' dtDatosMolMaq keeps its previous value.
            dtDatosMolMaq = dtsDatosMolMaq.Tables(0)
        Catch ex As Exception
            ' The error is only shown, not rethrown, so the caller goes on as if loading had
            ' succeeded.
            MessageBox.Show(ex.Message)

        End Try

    End Sub
End Class
End Namespace
