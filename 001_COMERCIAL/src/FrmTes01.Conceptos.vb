' Lets the user pick a document concept, checks order lines against a configured lead time, and
' shows the tracking state of a grid line. The concept search fills shared OdbConnection fields
' with table and column names for the active system type, runs BuscaF3, and then reads the chosen
' record back from FrmGen002_Busquedas. fechacli walks the rows of DgvPedidos and compares each
' customer date with the server date. Lines that fall short are logged to Tiempos_de_liberacion.
Imports Microsoft.Office.Interop
Imports System.Data.Odbc
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Namespace COMERCIAL
Partial Public Class FrmTes01
    Inherits System.Windows.Forms.Form

#Region "Declaracion de Clases"
    ''' <summary>
    ''' Instance whose BuscaF3 runs the concept search from the shared OdbConnection fields set in
    ''' btnConcep_Click.
    ''' </summary>
    Dim IClsConfiguraControl As New CLSConfiguraControl
#End Region


#Region "Buscar conceptos"
    Private Sub btnConcep_Click(sender As System.Object, e As System.EventArgs) Handles btnConcep.Click
        Try
            ' Both branches limit the search to document type 2. GCondicion is left ending in AND.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "ccodigoc01"
                OdbConnection.GCampo2 = "cnombrec01"
                OdbConnection.GCampo3 = "cidconce01"
                OdbConnection.Gtabla = "mgw10006"
                OdbConnection.GCondicion = "WHERE ciddocum01=2 AND  "
            Else
                OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
                OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
                OdbConnection.GCampo3 = "CIDCONCEPTODOCUMENTO"
                OdbConnection.Gtabla = "admConceptos"
                OdbConnection.GCondicion = "WHERE CIDDOCUMENTODE=2 AND "
            End If

            ' The selection comes back through FrmGen002_Busquedas. An empty code means nothing
            ' was chosen, so the id, description and series keep their previous values.
            IClsConfiguraControl.BuscaF3(txtCodCon, 4, 5, Nothing)
            txtCodCon.Text = FrmGen002_Busquedas.GCodigo
            If txtCodCon.Text <> "" Then
                iIdConcep = FrmGen002_Busquedas.Gidentificador
                txtDesCon.Text = FrmGen002_Busquedas.GDescripcion.Trim
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Txtserie.Text = IClsDevuelveDts.DevuelveValor("cseriepo01", "mgw10006", "WHERE cidconce01=" & iIdConcep, "S").Trim
                Else
                    Txtserie.Text = IClsDevuelveDts.DevuelveValor("CSERIEPOROMISION", "admConceptos", "where CIDCONCEPTODOCUMENTO=" & iIdConcep, "S").Trim
                    ' This lookup can return the literal text NULL, which is shown as an empty
                    ' series.
                    If Txtserie.Text = "NULL" Then
                        Txtserie.Text = ""
                    End If
                End If
            End If

        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
    End Sub

#End Region
    Private Sub DgvPedidos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPedidos.CellContentClick

    End Sub

    Private Sub txtPwd_GotFocus(sender As System.Object, e As System.EventArgs)
        IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 0)
    End Sub

    Private Sub txtPwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPwd.TextChanged


    End Sub

    Private Sub TxtNoPedido_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNoPedido.TextChanged


    End Sub

    ''' <summary>
    ''' Clears the info label and picture by calling Mensaje with an empty message.
    ''' </summary>
    Private Sub txtPwd_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPwd.GotFocus
        IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 0)
    End Sub

    ''' <summary>
    ''' Returns 0 when the rule at ident 14 is off or every line passes. It returns 2 when some
    ''' lines lack a customer date and 1 when some lines fall short of the required days. Because
    ''' the day check is assigned last, 1 overrides 2.
    ''' </summary>
    Private Function fechacli() As Byte

        Dim correcto, Msg As String
        correcto = ""
        Msg = ""
        fechacli = 0
        ' The Validar value of configuration row 14 turns the check on. Valor holds the required
        ' number of days.
        Dim bequery As Boolean = IClsDevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 14 ", "S")
        If bequery Then
            Dim DiasAux As String = IClsDevuelveDts.DevuelveValor("Valor", "tblconfiguraciontk", "WHERE ident = 14", "S")
            Dim FechaAux As Date

            For i As Integer = 0 To DgvPedidos.RowCount - 1
                ' Rows with an empty first column are skipped. Rows with an empty customer-date
                ' column are listed as having no customer date.
                If DgvPedidos.Item(0, i).Value <> "" Then
                    If DgvPedidos.Item(8, i).Value = "" Then
                        correcto = correcto & DgvPedidos.Rows(i).Cells(1).Value & " --> " & DgvPedidos.Rows(i).Cells(2).Value & Chr(13)
                    Else
                        ' A required day count of zero or NULL skips the day check, so only
                        ' missing dates are reported.
                        If Val(DiasAux) = 0 Or DiasAux = "NULL" Then
                        Else
                            Dim FechaComp As Date = IClsLlenaControl.FechaServer
                            FechaAux = FormatDateTime(CDate(DgvPedidos.Item(8, i).Value), DateFormat.ShortDate)
                            Dim FechaSer As Date = FormatDateTime(IClsLlenaControl.FechaServer, DateFormat.ShortDate)
                            ' The result is positive when the customer date is after the server
                            ' date. For example, with 10 required days, a server date of the 1st
                            ' and a customer date of the 6th, 5 < 10, so the line is listed and 5
                            ' is stored.
                            Dim DiasTranscurridos As Integer = DateDiff(DateInterval.Day, FechaSer, FechaAux)
                            If DiasTranscurridos < Val(DiasAux) Then
                                Msg = Msg & DgvPedidos.Item(2, i).Value & " --> " & DgvPedidos.Item(6, i).Value & Chr(13)
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' An insert runs for each short line. The date literal uses
                                    ' {^yyyy/MM/dd} for AdminPAQ and a quoted yyyyMMdd string
                                    ' otherwise.
                                    IClsManttoTablas.operacion("INSERT INTO Tiempos_de_liberacion (Cfolio,depto,T_faltante,fecha) VALUES (" & Val(TxtNoPedido.Text) & ",'Ventas'," & DiasTranscurridos & ",{^" & Format(IClsLlenaControl.FechaServer, "yyyy/MM/dd") & "})")

                                Else
                                    IClsManttoTablas.operacion("INSERT INTO Tiempos_de_liberacion (Cfolio,depto,T_faltante,fecha) VALUES (" & Val(TxtNoPedido.Text) & ",'Ventas'," & DiasTranscurridos & ",'" & IClsLlenaControl.FechaServer.ToString("yyyyMMdd") & "')")

                                End If
                            End If
                        End If
                    End If
                End If
            Next

            If correcto <> "" Then
                MsgBox("Las siguientes partidas no tienen fecha de cliente" & Chr(13) & correcto, 16)
                fechacli = 2
            End If
            If Msg <> "" Then
                ' Msg is only non-empty when DiasAux passed the nonzero check, so CInt receives a
                ' number here.
                MsgBox("Las siguientes partidas no tienen los " & CInt(DiasAux) & " días para la producción:" & Chr(13) & Msg, 48)
                fechacli = 1
            End If
        End If
    End Function

#Region "Estado"
    Private Sub DgvPedidos_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPedidos.CellClick

        ' The line is matched by its 1-based grid position as partida. The state id is joined to a
        ' type-10 concept and its clave is displayed.
        LblEdo.Text = IClsDevuelveDts.DevuelveValor("clave", "tblconceptostk as E INNER JOIN seguimiento as S ON E.Ident=S.Estado ", _
                                         "WHERE ctipodoc=10 and Cfolio=" & Val(TxtNoPedido.Text) & " and partida=" & DgvPedidos.CurrentRow.Index + 1 & _
                                         " and tipodoc='P'", "S")
    End Sub


#End Region

End Class
End Namespace
