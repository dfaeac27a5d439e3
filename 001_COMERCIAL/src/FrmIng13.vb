' Displays a product's bill-of-materials explosion in the tgvListaMat tree grid. The constructor
' creates the helper objects that the toolbar handlers use. LimpiaVariablesExplosion clears the
' tree and resets the parent code, cost accumulator and row counter, so it has to run before a new
' explosion is built. tstExcel_Click locks the form, exports the tree to Excel titled "Simulador
' de Lista de Materiales" and then unlocks it. tstGrafico_Click loads the product code and a value
' from estruc_producto into shared fields and then opens FrmIng14 modally.
Imports Comercial.Funciones
Imports Comercial.ClsConsultas
Imports Excel = Microsoft.Office.Interop.Excel

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmIng13
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Designer-created columns and panels are declared WithEvents so that Handles clauses can
    ''' attach to their events.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdProceso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdCodPadre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdCodigo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdNombreP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdUnidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdReservado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdIdprodu01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdPadre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grd_Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdCantidad_u As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdComp_mt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grd_unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdRH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdSufijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdCimporte02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MPRESERVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SALIDA_ACT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADADMIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCosto As System.Windows.Forms.TextBox
    Friend WithEvents lblCosto As System.Windows.Forms.Label
    ''' <summary>
    ''' tgvListaMat holds the explosion as tree nodes, and it is the control that tstExcel_Click
    ''' exports; the cCodProd TreeGridColumn carries the node hierarchy.
    ''' </summary>
    Friend WithEvents tgvListaMat As AdvancedDataGridView.TreeGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCodProd As AdvancedDataGridView.TreeGridColumn
    Friend WithEvents cNomProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cProce As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cUnid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cReque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoUni As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoTot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cPadre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCodigo As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These helper instances stay Nothing until New assigns them, so every handler depends on the
    ''' constructor having run.
    ''' </summary>
    Dim ICLSDevuelveDts As CLSdevuelveDts
    Dim ICLSLlenaControl As CLSLlenaControl
    Dim ICLSConfiguraControl As CLSConfiguraControl
    Dim IClsFuncionesTK As ClsFuncionesTK

    Dim dttEstrucProducto As DataTable 'Es para guarda productos 
    Dim dttProductos As DataTable 'es para guardar todos los materiales
    Dim dttMgw26 As DataTable 'Información de MGW26
    Dim BbanderaF3 As Byte
    Dim resultado As DataTable
    ''' <summary>
    ''' sCodPadre, dCostoComp and iRen are reset to empty or zero by LimpiaVariablesExplosion, which
    ''' keeps one explosion's values from carrying into the next.
    ''' </summary>
    Dim sCodPadre As String
    Dim dCostoComp As Double
    Dim iRen As Integer
    ''' <summary>
    ''' cargarExplosion locks the form with BloqueaControl(Me, Bloquear = 1) and unlocks it with
    ''' Bloquear = 0.
    ''' </summary>
    Private Const Bloquear As Integer = 1


    Private Sub tstSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist before any helper or handler touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ICLSDevuelveDts = New CLSdevuelveDts
        ICLSLlenaControl = New CLSLlenaControl
        ICLSConfiguraControl = New CLSConfiguraControl
        IClsFuncionesTK = New ClsFuncionesTK
    End Sub

    ''' <summary>
    ''' Unit cost of a component, by the costing method of its product.
    ''' </summary>
    Private Function dCostoProd(ByVal sIdProd As String) As Double
        ' The second argument is always an empty string, and the result is whatever dCostoMP
        ' returns for that product id.
        Return IClsFuncionesTK.dCostoMP(sIdProd, "")
    End Function

    ''' <summary>
    ''' Forgets the previous explosion before a new one is built.
    ''' </summary>
    Private Sub LimpiaVariablesExplosion()
        ' Clearing Nodes removes every row of the tree, child rows included.
        tgvListaMat.Nodes.Clear()
        sCodPadre = ""
        dCostoComp = 0
        iRen = 0
    End Sub

    ''' <summary>
    ''' The background explosion shows its rows in grdExplosion, so the tree is hidden.
    ''' </summary>
    Private Sub ocultaform()
        ' grdExplosion and the tree are toggled together, so only one of them is visible at a
        ' time.
        tgvListaMat.Visible = False
        grdExplosion.Visible = True
    End Sub

    Private Sub tstExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstExcel.Click
        Dim IClsAutomatizacionOffice As New ClsAutomatizacionOffice
        ' The wait message and the lock are set before the export because the export call blocks
        ' until Excel finishes.
        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Espere un momento... Proceso activo", Alerta)
        ICLSLlenaControl.BloqueaControl(Me, True)
        ' The report has no subtitle, and its date line comes from Now formatted with
        ' DateFormat.GeneralDate; the returned Short is a status code.
        Dim Resultado As Short = IClsAutomatizacionOffice.ExportarGridAExcel(tgvListaMat, "Simulador de Lista de Materiales", "", "Fecha de impresión de Reporte:" & Space(1) & FormatDateTime(Now, DateFormat.GeneralDate), "")
        ' Only codes 1 and 2 produce a message, so any other code, such as 0, finishes silently.
        If Resultado = 1 Then
            MessageBox.Show("La exportación no se pudo realizar")
        ElseIf Resultado = 2 Then
            MessageBox.Show("La aplicación MS Excel no se encuentra instalada")
        End If
        ' The unlock and the message reset run after any returned code, which returns the form to
        ' its normal state.
        ICLSLlenaControl.BloqueaControl(Me, False)
        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", Informacion)
    End Sub

    ''' <summary>
    ''' Shows the structure of the product being simulated as a tree (FrmIng14).
    ''' </summary>
    Private Sub tstGrafico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstGrafico.Click
        ' An empty id exits here, before the CInt below would fail to convert the empty text.
        If txtIdProd.Text.Trim = "" Then Exit Sub
        ' FrmIng14 is given its data through shared fields, so both fields must be set before
        ' ShowDialog.
        FrmIng14.Gcodigo = txtCodigoP.Text.Trim
        ' GCampo1 receives the largest N_optimo among this product's rows whose padre is '0',
        ' trimmed of spaces.
        GCampo1 = ICLSDevuelveDts.DevuelveValor("MAX(N_optimo)", "estruc_producto", "WHERE idprodu01=" & CInt(txtIdProd.Text.Trim) & " AND padre='0'", "S").Trim
        ' ShowDialog blocks this form until FrmIng14 closes.
        FrmIng14.ShowDialog()
    End Sub
    ' The color constant of the node's cPadre cell as the structure rows are added (black, 0).
    Private Const vbBlack As Integer = 0

End Class
End Namespace
