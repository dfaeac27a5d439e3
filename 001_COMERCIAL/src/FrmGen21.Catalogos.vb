' Lets the user pick a product and an operation through a shared search dialog, then refills the
' assignment grid. Each lookup first writes the field names, table and filter into shared members
' of OdbConnection, calls BuscaF3, and then reads the chosen code, description and identifier back
' from shared members of FrmGen002_Busquedas. Picking a product also preselects its optimal
' top-level mold as the operation, which enables the operation and import/export controls. Both
' paths end in llenarGrid.
Namespace COMERCIAL
Partial Public Class FrmGen21
    Inherits System.Windows.Forms.Form

    Private Sub FrmGen21_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            iclsConfiguraControl.InicializaForm(Me, "Asignación de Actividades a un Operacion")
            Me.BackColor = System.Drawing.SystemColors.Control

            iCLSLlenaControl.Mensaje(Me.LblInfo, Me.PicMsg, "")
            textGrid = ""

            ' Starts the grid with one row whose sequence is the row count, e.g. 1 after the first Add,
            ' as llenarGrid suggests the next sequence.
            dgvAsignacion.Rows.Add()
            dgvAsignacion.Item(cSecuencia.Index, dgvAsignacion.Rows.Count - 1).Value = dgvAsignacion.Rows.Count

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnConcepto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProducto.Click
        catProductos(txtCodProd)
    End Sub

    Private Sub catProductos(ByVal txtCodigo As TextBox)
        Try
            ' Column and table names depend on the backing system: AdminPAQ joins mgw10005,
            ' anything else joins admProductos. Both keep only rows with padre='0', and the
            ' trailing "and" leaves the condition open for the lookup to extend.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "ccodigop01"
                OdbConnection.GCampo2 = "cnombrep01"
                OdbConnection.GCampo3 = "cidprodu01"
                OdbConnection.Gtabla = "estruc_producto INNER JOIN mgw10005 ON estruc_producto.idprodu01=mgw10005.cidprodu01"
                OdbConnection.GCondicion = "where padre='0' and"
            Else
                OdbConnection.GCampo1 = "admProductos.CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "admProductos.CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "CIDPRODUCTO"
                OdbConnection.Gtabla = "estruc_producto inner join admProductos on estruc_producto.idprodu01=admProductos.CIDPRODUCTO"
                OdbConnection.GCondicion = "where padre='0' and"
            End If
            iclsConfiguraControl.BuscaF3(txtCodigo, 1, FrmGen002_Busquedas.PosColumnaClave, Nothing)
            ' An empty code means nothing was chosen, so every field and id stays unchanged.
            If Not FrmGen002_Busquedas.GCodigo = "" Then
                Me.txtCodProd.Text = FrmGen002_Busquedas.GCodigo.Trim
                Me.txtNomProd.Text = FrmGen002_Busquedas.GDescripcion.Trim
                ' CInt throws on a non-numeric identifier, and the Catch below shows that message.
                idProduc = CInt(FrmGen002_Busquedas.Gidentificador.Trim)
                Me.txtCodProd.Enabled = True
                Me.btnProducto.Enabled = True
                Dim tabla As DataTable
                ' Searches for the product's top-level structure row flagged n_optimo=1 and
                ' returns the mold code, name and id, in that column order.
                tabla = iCLSdevuelveDts.DevuelveDTS("cve_molde,moldes.nombre,moldes.id_molde", "estruc_producto inner join moldes on estruc_producto.id_molde=moldes.id_molde", "where idprodu01=" + CStr(idProduc) + " and padre='0' and n_optimo=1").Tables(0)
                ' With no optimal mold, the operation fields keep their previous values and the
                ' grid is not refilled.
                If tabla.Rows.Count > 0 Then
                    Me.txtCodOpe.Text = tabla(0)(0)
                    Me.txtNomOpe.Text = tabla(0)(1)
                    idOperacion = tabla(0)(2)
                    ' Column 2, the mold id, is stored both as the operation id and in molde01.
                    molde01 = tabla(0)(2)

                    Me.txtCodOpe.Enabled = True
                    Me.btnOperacion.Enabled = True
                    Me.tsbImport.Enabled = True
                    Me.tsbExport.Enabled = True

                    llenarGrid()

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Offers only molds with estado=1. Unlike catProductos, this method has no Try, and it leaves
    ''' molde01 untouched.
    ''' </summary>
    Private Sub catOperaciones(ByVal txtCodigo As TextBox)
        OdbConnection.GCampo1 = "cve_molde"
        OdbConnection.GCampo2 = "nombre"
        OdbConnection.GCampo3 = "id_molde"
        OdbConnection.Gtabla = "moldes"
        OdbConnection.GCondicion = "WHERE estado=1 and"

        iclsConfiguraControl.BuscaF3(txtCodigo, 1, FrmGen002_Busquedas.PosColumnaClave, Nothing)
        If Not FrmGen002_Busquedas.GCodigo = "" Then
            Me.txtCodOpe.Text = FrmGen002_Busquedas.GCodigo.Trim
            Me.txtNomOpe.Text = FrmGen002_Busquedas.GDescripcion.Trim
            idOperacion = CInt(FrmGen002_Busquedas.Gidentificador.Trim)

            Me.txtCodOpe.Enabled = True
            Me.btnOperacion.Enabled = True

            llenarGrid()
        End If
    End Sub

End Class
End Namespace
