' Loads the product and unit-of-measure lookup tables for a bill-of-materials simulator form in
' the background, so the form can open without waiting for them. The Load handler sets up and
' locks the form, then starts BackgroundWorker1, whose DoWork fills the shared fields dttProductos
' and dttMgw26. RunWorkerCompleted then posts a message and applies BloqueaControl again. The
' queries depend on OdbConnection.sTipoSistema, but every branch aliases its columns to the same
' names, so later code reads one table shape.
Namespace COMERCIAL
Partial Public Class FrmIng13
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region

#Region "Eventos del Formulario"

    Private Sub FRMING11_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
    End Sub

    Private Sub FRMPLN011_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, "Simulador de Lista de Materiales")
        ICLSLlenaControl.BloqueaControl(Me, My.Settings.BloqueaControles)
        ' The worker runs asynchronously, so txtCodigoP gets focus while the tables may still be
        ' loading.
        BackgroundWorker1.RunWorkerAsync()

        Me.txtCodigoP.Focus()

    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        cargarDatos()
    End Sub
    Sub cargarDatos()
        Try
#Region "Carga de DataTables"
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Only products with type 1 and status 1 are read. The left join keeps products
                ' that have no UNIDAD_CONVERSION row, and their FactConv is null.
                dttProductos = ICLSDevuelveDts.DevuelveDTS("M5.CIDPRODU01, M5.Ccodigop01, M5.Cnombrep01, M5.Cimporte02, M5.CIDUNIDA01, UC.FactConv", "MGW10005 M5 LEFT JOIN UNIDAD_CONVERSION UC ON M5.CIDPRODU01=UC.CIDPRODU01", " Where CTIPOPRO01=1 and CSTATUSP01=1", 0).Tables(0)
                dttMgw26 = ICLSDevuelveDts.DevuelveDTS("CIDUNIDAD, Cabrevia01", "MGW10026", "", 0).Tables(0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dttProductos = ICLSDevuelveDts.DevuelveDTS("M5.CIDPRODUCTO as CIDPRODU01,M5.CCODIGOPRODUCTO as Ccodigop01,M5.CNOMBREPRODUCTO as Cnombrep01,M5.CIMPORTEEXTRA2 as Cimporte02,M5.CIDUNIDADBASE as CIDUNIDA01,UC.FactConv", "admProductos M5 LEFT JOIN UNIDAD_CONVERSION UC ON M5.CIDPRODUCTO=UC.CIDPRODU01", "Where CTIPOPRODUCTO=1 and CSTATUSPRODUCTO=1", 0).Tables(0)
                dttMgw26 = ICLSDevuelveDts.DevuelveDTS("CIDUNIDAD,CABREVIATURA as Cabrevia01", "admUnidadesMedidaPeso", "", 0).Tables(0)
            Else
                ' In this branch Cimporte02 is always an empty string. A product is kept when
                ' DiscontinuedOn is null or later than the server's current date.
                dttProductos = ICLSDevuelveDts.DevuelveDTS("M5.ProductID as CIDPRODU01,M5.ProductKey as Ccodigop01,M5.ProductName as Cnombrep01,'' as Cimporte02,M5.Unit as CIDUNIDA01,UC.FactConv", "orgProduct M5 LEFT JOIN UNIDAD_CONVERSION UC ON M5.ProductID=UC.CIDPRODU01", "Where ProductTypeID=2 AND (DiscontinuedOn is null or DiscontinuedOn > GETDATE())", 0).Tables(0)
                dttMgw26 = ICLSDevuelveDts.DevuelveDTS("ComboID,ItemValue as Cabrevia01", "engRefCombo", "where CboGroupName = 'ProductUnits'", 0).Tables(0)
            End If
#End Region

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs after DoWork finishes, including when cargarDatos caught an error, and calls
    ''' BloqueaControl with the same setting used at load.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "")
        ICLSLlenaControl.BloqueaControl(Me, My.Settings.BloqueaControles)
    End Sub

    Private Sub txtCodigoP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoP.KeyPress
        ICLSLlenaControl.Letras(e, txtCodigoP)
    End Sub

    ''' <summary>
    ''' Calls limpiar_grid each time the code box gains focus, including the first focus set during
    ''' Load.
    ''' </summary>
    Private Sub txtCodigoP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.GotFocus
        limpiar_grid()
    End Sub

#End Region

End Class
End Namespace
