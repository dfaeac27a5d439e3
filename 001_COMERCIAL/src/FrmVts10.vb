' Written for the program: the folder holds no FrmVts10, which menu M80006 "Facturas sin Hoja de
' Embarque" opens and FrmVts07 shows before it invoices orders without a shipping sheet.
Namespace COMERCIAL
Partial Public Class FrmVts10
    Inherits System.Windows.Forms.Form

    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim IClsDevuelveDts As New CLSdevuelveDts

    ''' <summary>
    ''' 2 when the user confirms the invoice, 1 when the window is left without it.
    ''' </summary>
    Public estatusFrm As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Lists the orders that no shipping sheet holds. Opened from FrmVts07, only the orders it has
    ''' selected (its cadena, "Cfolio=n OR ...") are shown.
    ''' </summary>
    Private Sub FrmVts10_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            estatusFrm = 1
            IClsConfiguraControl.InicializaForm(Me, "Facturas sin Hoja de Embarque")
            Dim campos, tabla, condicion As String
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                campos = "M8.Cfolio,M8.Crazonso01,M8.Cfecha,M8.Ctotal"
                tabla = "Mgw10008 as M8"
                condicion = "WHERE M8.Ciddocum02=2"
            Else
                campos = "M8.CFOLIO as Cfolio,M8.CRAZONSOCIAL as Crazonso01,M8.CFECHA as Cfecha,M8.CTOTAL as Ctotal"
                tabla = "admDocumentos as M8"
                condicion = "WHERE M8.CIDDOCUMENTODE=2"
            End If
            condicion &= " AND M8.Cfolio NOT IN (SELECT pedido FROM mov_embarque)"
            Dim seleccion As String = FrmVts07.cadena
            If seleccion <> "" Then
                condicion &= " AND (" & seleccion.Substring(0, seleccion.Length - 4) & ")"
            End If
            dgvPedidos.DataSource = IClsDevuelveDts.DevuelveDTS(campos, tabla, condicion & " ORDER BY M8.Cfolio", 0).Tables(0)
            ' Only FrmVts07 goes on to invoice; opened from the menu the list is all there is.
            tsbAceptar.Visible = seleccion <> ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAceptar.Click
        estatusFrm = 2
        Me.Close()
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        estatusFrm = 1
        Me.Close()
    End Sub

End Class
End Namespace
