Namespace COMERCIAL
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form

    Private Sub resize_control(ByVal pnl As Panel) 'ajusta los controles de acuerdo al tamaño del form

        Dim j As Double
        Dim k As Double
        j = 0.0
        k = 0.0
        ' On the first call CW and CH are still zero, so j and k stay 0 and the call only records
        ' the panel size.
        If CW <> 0 Or CH <> 0 Then
            ' Ratios are relative to the size saved by the previous call, so each call applies
            ' only the growth since then; widening from 800 to 1000 gives j = 0.25 and a 100-wide
            ' control becomes 125.
            j = (pnl.Width - CW) / CW
            k = (pnl.Height - CH) / CH
        End If

        For Each ctrl In pnl.Controls
            With ctrl
                .Width += CInt(.Width * j)
                .Height += CInt(.Height * k)
                .Left += CInt(.Left * j)
                .Top += CInt(.Top * k)
            End With
        Next

        CW = pnl.Width
        CH = pnl.Height
    End Sub

    Private Sub TxtPzaxBulto_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPzaxBulto.KeyPress
        Valida_numeros(sender, e)
    End Sub

    Private Sub TxtPzaxBulto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPzaxBulto.KeyUp
        If TxtPzaxBulto.Text <> "" Then
            If CDbl(TxtPzaxBulto.Text) > 0 Then
                ' An amount equal to the total to produce is accepted.
                If Convert.ToDouble(IIf(TxtPzaxBulto.Text = "", "0", TxtPzaxBulto.Text)) <= Convert.ToDouble(IIf(TxtTotalProducir.Text = "", "0", TxtTotalProducir.Text)) Then
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes)
                    ' Packages are rounded up so a partial package still counts: 100 pieces at 30
                    ' per package gives 4.
                    txtTotalBultos.Text = Math.Ceiling(Convert.ToDouble(TxtTotalProducir.Text) / Convert.ToDouble(TxtPzaxBulto.Text))
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Las piezas por bulto, debe ser menor al total a producir", 1)
                    limpiar()

                End If
            Else
                limpiar()
            End If
        Else
            limpiar()
        End If
    End Sub
    Private Sub FrmIng22_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes)

    End Sub
    Private Function max_barcode()

        ''' ---------------------------------------------------------------------
        ''' se mofica una armonizacion para poder ingresar los codigos de barra
        ''' desde un valor definido en la configuracio de tablas del sistema
        ''' ---------------------------------------------------------------------

        Dim iMaxBar As Integer = 0
        Dim iMaxID As Integer = 0
        Dim iCodBarras As Integer = 0
        'obtiene el valor de las configuraciones del sistema para el primer 
        'codigo de barras a ingresar
        iMaxBar = iClsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where validar = 1 and ctipodoc = 662", "S")
        If OdbConnection.sTipoSistema = "AdminPAQ" Then

            'valida el tipo de sistema, esta cambia el metodo para obtener el mayor de cada una
            'de las bases de datos

            Dim sMaxbarCodigo As String = iClsDevuelveDts.DevuelveValor("max(Cod_barra)", "tblCupones", "", "S")
            ' A "NULL" text from the lookup is taken as 1, so unless the configured start is
            ' larger the next code is 2.
            iCodBarras = IIf(sMaxbarCodigo = "NULL", 1, sMaxbarCodigo)

        Else

            'obtiene el valor maximo de las dos bases de datos: nvo y anterior
            iCodBarras = iClsDevuelveDts.DevuelveValor("isnull(max(Cod_barra), 0)", "tblCupones", "", "S")
        End If
        'validacion del valor obtenido de la configuracion y el obtenido en el for
        'max
        If iMaxBar > iCodBarras Then
            ' The configured start is returned as-is when above the stored maximum; otherwise the
            ' maximum plus one is returned, e.g. start 5000 with maximum 6000 gives 6001.
            iMaxID = iMaxBar
        Else
            iMaxID = iCodBarras + 1

        End If

        Return iMaxID


    End Function
End Class
End Namespace
