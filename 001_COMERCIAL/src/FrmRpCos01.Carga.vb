' Loads a costs-report form. On load it applies the shared form setup, shows or hides the range
' panel based on application configuration, and limits the end date to the start date. It then
' reads the first concept row with document concept id 2 from one of two concept tables, chosen by
' the connection's system type. That row fills the concept code and description boxes and
' sIdConcep, and llenarFiltros is called last. Any exception stops the sequence and is shown in a
' message box.
Namespace COMERCIAL
Partial Public Class FrmRpCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These grid columns are declared WithEvents so handlers can attach to them through Handles
    ''' clauses; the load handler below does not use any of them.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnConcep As System.Windows.Forms.Button
    Friend WithEvents grb00 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtDesConcep As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtCodConcep and txtDesConcep are filled during load with the trimmed code and name of the
    ''' first matching concept row.
    ''' </summary>
    Friend WithEvents txtCodConcep As System.Windows.Forms.TextBox
    Friend WithEvents C01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoDoc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ident1 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' The steps run in order, and if any of them throws, the rest are skipped, including
    ''' llenarFiltros.
    ''' </summary>
    Private Sub FrmRpCos01_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Try
            ICLSConfiguraControl.InicializaForm(Me, "Reportes Costos")
            PnlRango.Visible = DatosAplicacion.AuxConfiguracion.UtilizaRango
            ' The minimum is taken from the start date as it stands at load, so the end picker
            ' cannot be set earlier than that value.
            dtpFechaF.MinDate = dtpFechaI.Value

            ' grb03 follows the MuestraCO setting, and the movement-cost option starts selected,
            ' only when the title equals this exact string; any other title leaves both as
            ' designed.
            If lblTitulo.Text = "Resumen elementos de costos" Then
                grb03.Enabled = DatosAplicacion.AuxConfiguracion.MuestraCO
                rdbCostoMovimiento.Checked = True
            End If

            Dim dts As DataTable
            ' Both branches read the same three values (code, name, document concept id) from
            ' tables and columns with different names. They keep the same column order, so the
            ' positional indexing below works for either branch.
            If (OdbConnection.sTipoSistema = "AdminPAQ") Then
                dts = iCLSdevuelveDts.DevuelveDTS("ccodigoc01, cnombrec01, cidconce01", "mgw10006", "WHERE cidconce01=2", 2).Tables(0)
            Else
                dts = iCLSdevuelveDts.DevuelveDTS("CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDCONCEPTODOCUMENTO", "admConceptos", "where CIDCONCEPTODOCUMENTO=2", 2).Tables(0)
            End If

            ' dts(0) assumes at least one row. An empty result raises an exception, which the
            ' Catch reports, leaving the boxes unchanged and llenarFiltros uncalled. When there
            ' are several rows, only the first is used.
            txtCodConcep.Text = dts(0)(0).ToString.Trim
            txtDesConcep.Text = dts(0)(1).ToString.Trim
            ' CInt throws if the id column is empty or not numeric, and the Catch reports it the
            ' same way.
            sIdConcep = CInt(dts(0)(2).ToString.Trim)

            llenarFiltros()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
