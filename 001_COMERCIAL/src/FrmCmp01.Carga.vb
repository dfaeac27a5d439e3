' Prepares a purchase-order form and keeps its series and folio in step with the chosen concept.
' On load it takes the order date from the server, reads decimal settings and the first tax rate,
' and lists the concepts for document 17. It reads from AdminPAQ tables or from the adm tables,
' depending on OdbConnection.sTipoSistema. Changing the concept reloads its default series, asks
' the SDK for the next folio between iniciaSDK and terminaSDK, and then calls limpiar. Both
' handlers report any exception in a message box and stop at the failing step.
Imports System.Windows.Forms
Imports Galsano.Funciones_Globales
Imports System.Windows.Forms.DataGridView

Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

    Private Sub FrmCmp01_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            IClsConfiguraControl.InicializaForm(Me, "Orden de compra")
            Me.BackColor = SystemColors.Control
            textGrid = ""


            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 4)
            'SISTEMA CONTABLE
            dtpFechaPed.Value = ICLSLlenaControl.FechaServer

            ' Each setting is read from mgw10000 under AdminPAQ and from admParametros otherwise;
            ' the same test repeats for the tax rate and the concepts.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                decCantidad = ICLSdevuelveDts.DevuelveValor("Cdecimal01", "mgw10000", "", "S").Trim
                decPrecio = ICLSdevuelveDts.DevuelveValor("Cdecimal02", "mgw10000", "", "S").Trim
                decTipoCa = ICLSdevuelveDts.DevuelveValor("Cdecimal04", "mgw10000", "", "S").Trim
            Else
                decCantidad = ICLSdevuelveDts.DevuelveValor("CDECIMALESUNIDADES", "admParametros", "", "S").Trim
                decPrecio = ICLSdevuelveDts.DevuelveValor("CDECIMALESPRECIOVENTA", "admParametros", "", "S").Trim
                decTipoCa = ICLSdevuelveDts.DevuelveValor("CDECIMALESTIPOSCAMBIO", "admParametros", "", "S").Trim
            End If

            ponColumna()

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                iva = ICLSdevuelveDts.DevuelveValor("Cimpuesto1", "Mgw10000", "", "S")
            Else
                iva = ICLSdevuelveDts.DevuelveValor("CIMPUESTO1", "admParametros", "", "S")
            End If


            ' Binding the DataSource can raise SelectedValueChanged, so the handler below may
            ' already fetch the series and folio before the lines that follow run.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                cmbConceptoCom.DataSource = ICLSdevuelveDts.DevuelveDTS("Ccodigoc01,Cnombrec01", "mgw10006", "WHERE ciddocum01=17").Tables(0)
                ' Single quotes in the code are doubled for the SQL literal: a code O'A is sent as
                ' 'O''A'.
                Txtserie.Text = ICLSdevuelveDts.DevuelveValor("Cseriepo01", "Mgw10006", "WHERE Ccodigoc01='" & Replace(CStr(cmbConceptoCom.SelectedValue), "'", "''") & "'", "S").Trim
                If Txtserie.Text = "NULL" Then
                    Txtserie.Text = ""
                End If
            Else
                cmbConceptoCom.DataSource = ICLSdevuelveDts.DevuelveDTS("CCODIGOCONCEPTO Ccodigoc01,CNOMBRECONCEPTO Cnombrec01", "admConceptos", "WHERE CIDDOCUMENTODE=17").Tables(0)
                Txtserie.Text = ICLSdevuelveDts.DevuelveValor("CSERIEPOROMISION", "admConceptos", "WHERE CCODIGOCONCEPTO='" & Replace(CStr(cmbConceptoCom.SelectedValue), "'", "''") & "'", "S").Trim
                If Txtserie.Text = "NULL" Then
                    Txtserie.Text = ""
                End If
            End If

            ' Kept untrimmed here, while the change handler trims it.
            sCodConcepto = cmbConceptoCom.SelectedValue

            DgvCompras.Rows.Add()
            ' Starts with one empty row and places the cell at row 0, column 6.
            ubicarCelda(0, 6)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmbConceptoCom_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConceptoCom.SelectedValueChanged
        Try

            Dim dFolio As Double
            Dim lError As Long
            ' Skips all work while the list is empty, as it can be when the handler fires during
            ' binding.
            If cmbConceptoCom.Items.Count > 0 Then
                dFolio = 0
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    Txtserie.Text = ICLSdevuelveDts.DevuelveValor("Cseriepo01", "Mgw10006", "WHERE Ccodigoc01='" & Replace(CStr(cmbConceptoCom.SelectedValue), "'", "''") & "'", "S").Trim
                Else
                    Txtserie.Text = ICLSdevuelveDts.DevuelveValor("CSERIEPOROMISION", "admConceptos", "WHERE CCODIGOCONCEPTO='" & Replace(CStr(cmbConceptoCom.SelectedValue), "'", "''") & "'", "S").Trim
                End If
                ' As in Load, a missing series comes back as the text "NULL": the folio is asked
                ' for the empty series.
                If Txtserie.Text = "NULL" Then
                    Txtserie.Text = ""
                End If
                sCodConcepto = cmbConceptoCom.SelectedValue.ToString.Trim

                iClsFuncionesSDK.iniciaSDK()

                lError = _
                    SDK_ADMW.fSiguienteFolio(sCodConcepto, Txtserie.Text, dFolio)
                iClsFuncionesSDK.terminaSDK()
                ' A non-zero result only shows the message; txtFolio is still filled and limpiar
                ' still runs.
                If lError <> 0 Then
                    Call Funciones_Globales.MensajeError(lError)
                End If
                txtFolio.Text = dFolio

                limpiar()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
End Namespace
