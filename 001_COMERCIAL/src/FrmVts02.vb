' Written for the program: the folder holds no FrmVts02, which menu M31003 "Cerrar Pedidos" opens.
' A closed order keeps its tracking row with Observacio 99, the mark the shipping sheet (FrmEmb01)
' leaves out of the orders it can still ship.
Namespace COMERCIAL
Partial Public Class FrmVts02
    Inherits System.Windows.Forms.Form

    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim IClsDevuelveDts As New CLSdevuelveDts
    Dim IClsManttoTablas As New ClsManttoTablas

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmVts02_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IClsConfiguraControl.InicializaForm(Me, "Cerrar Pedidos")
        llenarPedidos()
    End Sub

    ''' <summary>
    ''' Sales orders with units still pending whose tracking row is not closed.
    ''' </summary>
    Private Sub llenarPedidos()
        Try
            Dim campos, tablas, condicion As String
            ' Both branches alias their columns to Cfolio, Crazonso01, Cfecha and Cunidade01, so
            ' the grid and tsbAceptar_Click read the same names whichever system is in use.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                campos = "M8.Cfolio,M8.Crazonso01,M8.Cfecha,M8.Cunidade01"
                tablas = "Mgw10008 as M8 INNER JOIN Seguimiento as S ON (M8.cfolio=S.cfolio and M8.cseriedo01=S.serie)"
                ' observacio<>99 hides orders already closed here, since cerrarPedido writes 99
                ' into that column.
                condicion = "WHERE M8.Ciddocum02=2 AND M8.Cunidade01>0 AND S.tipodoc='P' AND S.observacio<>99"
            Else
                campos = "M8.CFOLIO as Cfolio,M8.CRAZONSOCIAL as Crazonso01,M8.CFECHA as Cfecha,M8.CUNIDADESPENDIENTES as Cunidade01"
                tablas = "admDocumentos as M8 INNER JOIN Seguimiento as S ON (M8.CFOLIO=S.cfolio and M8.CSERIEDOCUMENTO=S.serie)"
                condicion = "WHERE M8.CIDDOCUMENTODE=2 AND M8.CUNIDADESPENDIENTES>0 AND S.tipodoc='P' AND S.observacio<>99"
            End If
            dgvPedidos.DataSource = IClsDevuelveDts.DevuelveDTS(campos, tablas, condicion & " ORDER BY M8.Cfolio", 0).Tables(0)
            ' Every column except colCerrar becomes read-only, so only the check box can be
            ' edited.
            For Each columna As DataGridViewColumn In dgvPedidos.Columns
                columna.ReadOnly = columna IsNot colCerrar
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAceptar.Click
        Try
            ' Commits a check box still in edit mode; without this, the last box ticked may still
            ' read unchecked.
            dgvPedidos.EndEdit()
            Dim cerrados As Integer = 0
            For Each fila As DataGridViewRow In dgvPedidos.Rows
                ' An empty cell has Nothing as its value, which If turns into False, so that row
                ' counts as unchecked.
                If CBool(If(fila.Cells(colCerrar.Index).Value, False)) Then
                    cerrarPedido(CLng(fila.Cells("Cfolio").Value))
                    cerrados += 1
                End If
            Next
            If cerrados = 0 Then
                MessageBox.Show("Seleccione al menos un pedido")
            Else
                ' Reloading drops the orders just closed, because their tracking rows now hold 99.
                llenarPedidos()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cerrarPedido(ByVal folio As Long)
        ' The update matches folio and tipodoc but not series, so it closes every 'P' tracking row
        ' with that folio in any series.
        ConsultaParametros.Ejecuta("UPDATE Seguimiento SET Observacio=99 WHERE cfolio=? AND tipodoc='P'", folio)
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
