' Shows a production board form: it fills shift and process filter lists, shows the first and last
' open production folio, then loads data on a background worker and builds the grid once that
' finishes. The constructor creates the three helper objects that every later step uses, and
' callers may set ScodPro and SidTurno before the form loads to preselect a process and a shift.
' The order is New, then Load, which runs llenaFiltroOP and starts the worker, then DoWork off the
' UI thread, then RunWorkerCompleted back on the UI thread.
Imports System.Threading
Imports Microsoft.Office.Interop
Imports System.Math

Namespace COMERCIAL
Partial Public Class FrmPln03
    Inherits System.Windows.Forms.Form

    Friend WithEvents gbOP As System.Windows.Forms.GroupBox
    Friend WithEvents txtFolioFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtFolioIniId As System.Windows.Forms.TextBox
    Friend WithEvents btnFolioFin As System.Windows.Forms.Button
    Friend WithEvents btnFolioIni As System.Windows.Forms.Button
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtFolioFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtFolioIni As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNuevo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEliminar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vInef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private ICLSLlenaControl As CLSLlenaControl
    Private ICLSConfiguraControl As CLSConfiguraControl
    Private ICLSdevuelveDts As CLSdevuelveDts
    ''' <summary>
    ''' Set to 219 when the form loads.
    ''' </summary>
    Private scroll1 As Integer
    Public ScodPro As String
    ''' <summary>
    ''' Shift id to preselect on load; an empty string skips the preselection.
    ''' </summary>
    Public SidTurno As String
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents cmbProceso As System.Windows.Forms.ComboBox
    Friend WithEvents CmbTurno As System.Windows.Forms.ComboBox
    Friend WithEvents DgvMapa As System.Windows.Forms.DataGridView
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Gives the refresh frequency in minutes; Load turns it into Timer1's interval in
    ''' milliseconds.
    ''' </summary>
    Friend WithEvents NumUpDownFrec As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' The worker is disposed when the window handle goes away, tying its lifetime to the form's.
    ''' </summary>
    Private Sub FrmPln03_HandleDestroyed(sender As Object, e As EventArgs) Handles MyBase.HandleDestroyed
        BackgroundWorker1.Dispose()
    End Sub

    Private Sub FrmMapa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Controls stay locked from here until RunWorkerCompleted unlocks them, so the user
            ' can't change filters while data loads.
            scroll1 = 219
            ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "", 9)
            ICLSConfiguraControl.InicializaForm(Me, "Pizarrón electrónico")
            ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Espere un momento... Proceso activo", 6)
            ICLSLlenaControl.BloqueaControl(Me, True)
            ' Minutes become milliseconds, so a value of 5 gives 5 * 1000 * 60 = 300000 ms.
            Timer1.Interval = (CInt(NumUpDownFrec.Value) * 1000 * 60)
            ' The shift list is bound only when this lookup returns a real id, not "NULL" or
            ' empty; otherwise CmbTurno stays empty and RunWorkerCompleted later skips building
            ' the grid.
            Dim sTurno As String = ICLSdevuelveDts.DevuelveValor("idTurno", "tblturnos", "", "S").Trim
            If sTurno <> "NULL" AndAlso sTurno <> "" Then
                CmbTurno.DataSource = ICLSdevuelveDts.DevuelveDTS("idTurno,Nombregrup", "tblturnos", "", 21).Tables(0)
            End If

            If SidTurno <> "" Then
                CmbTurno.SelectedValue = SidTurno
            End If


            Dim dt As DataTable
            Dim row As DataRow
            dt = ICLSdevuelveDts.DevuelveDTS("Clave,Nombre", "procesos", "", 9).Tables(0)
            row = dt.NewRow
            row("Clave") = "TODOS"
            row("Nombre") = "TODOS"
            dt.Rows.Add(row)
            dt.DefaultView.Sort = "Clave DESC"
            cmbProceso.DataSource = dt
            If ScodPro = "" Then
                cmbProceso.SelectedText = "TODOS"
            Else
                cmbProceso.SelectedValue = ScodPro
            End If

            ' Fills the folio range before the worker starts, so the range boxes already hold
            ' values while data loads.
            llenaFiltroOP()


            BackColor = SystemColors.Control

            BackgroundWorker1.RunWorkerAsync()


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The start box gets the folio with the lowest pp.ident and the end box the one with the
    ''' highest, both from open plan rows: section 1, status 21 or more, quantity to produce above
    ''' zero, and neither cancelled nor closed. Each folio reads as order plus folio, "-&gt;", then
    ''' document type, with "_" and the series added only when a series exists.
    ''' </summary>
    Private Sub llenaFiltroOP()
        Try
            ' AdminPAQ uses IIF. The other dialect uses CASE, which also treats a NULL series as
            ' empty.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                txtFolioIni.Text = ICLSdevuelveDts.DevuelveValor("top 1 IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.tipodoc = s.tipodoc and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk c ON s.estado = c.ident", "WHERE pp.seccion=1 and s.estado >= 21 and pp.producir > 0 and pp.cancel_vir=0 and pp.bcierrecos=0 order by pp.ident asc", "S")
                txtFolioFin.Text = ICLSdevuelveDts.DevuelveValor("top 1 IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.tipodoc = s.tipodoc and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk c ON s.estado = c.ident", "WHERE pp.seccion=1 and s.estado >= 21 and pp.producir > 0 and pp.cancel_vir=0 and pp.bcierrecos=0 order by pp.ident desc", "S")
            Else
                txtFolioIni.Text = ICLSdevuelveDts.DevuelveValor("top 1 CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.tipodoc = s.tipodoc and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk c ON s.estado = c.ident", "WHERE pp.seccion=1 and s.estado >= 21 and pp.producir > 0 and pp.cancel_vir=0 and pp.bcierrecos=0 order by pp.ident asc", "S")
                txtFolioFin.Text = ICLSdevuelveDts.DevuelveValor("top 1 CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.tipodoc = s.tipodoc and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk c ON s.estado = c.ident", "WHERE pp.seccion=1 and s.estado >= 21 and pp.producir > 0 and pp.cancel_vir=0 and pp.bcierrecos=0 order by pp.ident desc", "S")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread. Grid and combo updates happen in RunWorkerCompleted, which
    ''' runs back on the UI thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        LlenarTablas()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "", 0)
            ICLSLlenaControl.BloqueaControl(Me, False)

            Dim cuenta As Integer = 0

            ' The grid is built only when the shift list has items. At least one row is added
            ' before iniciaProceso runs, so it never starts on an empty grid.
            cuenta = CmbTurno.Items.Count
            If cuenta > 0 Then
                columnas()
                If DgvMapa.RowCount = 0 Then
                    DgvMapa.Rows.Add()
                End If
                iniciaProceso()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The helper objects and lOrdProd must exist before Load runs, because Load calls the helpers
    ''' straight away.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ICLSLlenaControl = New CLSLlenaControl
        ICLSConfiguraControl = New CLSConfiguraControl
        ICLSdevuelveDts = New CLSdevuelveDts
        lOrdProd = New List(Of String)
    End Sub
End Class
End Namespace
