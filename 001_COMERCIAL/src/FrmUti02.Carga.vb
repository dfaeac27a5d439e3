' Sets up a data-import form. On load, it checks each configured table by asking for its row
' count, then enables and ticks the checkbox at the same position (chk01 to chk16). The F3 button
' reads AdminPAQ's install and data path through the registry helper and opens an OLE DB
' connection to that location. It then loads the company list into a DataTable and passes it to
' the shared search dialog. The choice comes back through FrmGen002_Busquedas's shared fields and
' fills the company and path text boxes, and the connection closes once the search returns.
Imports System.Data.OleDb

Namespace COMERCIAL
Partial Public Class FrmUti02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form opens. A failed count query here propagates out of Load, because
    ''' nothing in this method catches it.
    ''' </summary>
    Private Sub FrmUti02_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim iRec3 As Integer
        Dim bseleccionar As Byte
        Dim bExiste As Boolean

        ICLSConfiguraControl.InicializaForm(Me, "Importar datos de prducción")

        ' The bound is a Double converted to Integer with round-half-to-even. For example, 40
        ' elements give (40-3)/2-2 = 16.5, which becomes 16, so the counter runs 0 to 16. Any
        ' counter value past 15 maps to no case below and touches no control.
        For iRec3 = 0 To (sTablas.Length - 3) / 2 - 2
            ' Column 0 of each row is the table name passed to the count. A table counts as
            ' present whenever the returned count is zero or more, so an empty table still enables
            ' and ticks its option.
            bExiste = CInt(ICLSdevuelveDts.DevuelveValor("COUNT(*)", _
                sTablas(iRec3, 0), "", "S")) > -1
            If bExiste Then
                bseleccionar = 1
            Else
                bseleccionar = 0
            End If

            ' Row index maps to a checkbox by position: row 0 drives chk01, row 15 drives chk16.
            ' Reordering sTablas therefore changes which checkbox reflects which table.
            Select Case iRec3 + 1
                Case 1
                    If bseleccionar = 1 Then
                        chk01.Enabled = True
                        chk01.Checked = True
                    Else
                        chk01.Enabled = False
                        chk01.Checked = False
                    End If
                Case 2
                    If bseleccionar = 1 Then
                        chk02.Enabled = True
                        chk02.Checked = True
                    Else
                        chk02.Enabled = False
                        chk02.Checked = False
                    End If
                Case 3
                    If bseleccionar = 1 Then
                        chk03.Enabled = True
                        chk03.Checked = True
                    Else
                        chk03.Enabled = False
                        chk03.Checked = False
                    End If
                Case 4
                    If bseleccionar = 1 Then
                        chk04.Enabled = True
                        chk04.Checked = True
                    Else
                        chk04.Enabled = False
                        chk04.Checked = False
                    End If
                Case 5
                    If bseleccionar = 1 Then
                        chk05.Enabled = True
                        chk05.Checked = True
                    Else
                        chk05.Enabled = False
                        chk05.Checked = False
                    End If
                Case 6
                    If bseleccionar = 1 Then
                        chk06.Enabled = True
                        chk06.Checked = True
                    Else
                        chk06.Enabled = False
                        chk06.Checked = False
                    End If
                Case 7
                    If bseleccionar = 1 Then
                        chk07.Enabled = True
                        chk07.Checked = True
                    Else
                        chk07.Enabled = False
                        chk07.Checked = False
                    End If
                Case 8
                    If bseleccionar = 1 Then
                        chk08.Enabled = True
                        chk08.Checked = True
                    Else
                        chk08.Enabled = False
                        chk08.Checked = False
                    End If
                Case 9
                    If bseleccionar = 1 Then
                        chk09.Enabled = True
                        chk09.Checked = True
                    Else
                        chk09.Enabled = False
                        chk09.Checked = False
                    End If
                Case 10
                    If bseleccionar = 1 Then
                        chk10.Enabled = True
                        chk10.Checked = True
                    Else
                        chk10.Enabled = False
                        chk10.Checked = False
                    End If
                Case 11
                    If bseleccionar = 1 Then
                        chk11.Enabled = True
                        chk11.Checked = True
                    Else
                        chk11.Enabled = False
                        chk11.Checked = False
                    End If
                Case 12
                    If bseleccionar = 1 Then
                        chk12.Enabled = True
                        chk12.Checked = True
                    Else
                        chk12.Enabled = False
                        chk12.Checked = False
                    End If
                Case 13
                    If bseleccionar = 1 Then
                        chk13.Enabled = True
                        chk13.Checked = True
                    Else
                        chk13.Enabled = False
                        chk13.Checked = False
                    End If
                Case 14
                    If bseleccionar = 1 Then
                        chk14.Enabled = True
                        chk14.Checked = True
                    Else
                        chk14.Enabled = False
                        chk14.Checked = False
                    End If
                Case 15
                    If bseleccionar = 1 Then
                        chk15.Enabled = True
                        chk15.Checked = True
                    Else
                        chk15.Enabled = False
                        chk15.Checked = False
                    End If
                Case 16
                    If bseleccionar = 1 Then
                        chk16.Enabled = True
                        chk16.Checked = True
                    Else
                        chk16.Enabled = False
                        chk16.Checked = False
                    End If
            End Select
        Next iRec3
    End Sub

    Private Sub cmdF3P_Click(sender As System.Object, e As System.EventArgs) Handles cmdF3P.Click
        Dim Usuario As String = OdbConnection.sUsuario
        Dim ruta As String = ""
        Dim versionaeo As String = ""
        ' An empty string from the registry helper is taken to mean AdminPAQ is not installed. The
        ' form closes and the method exits before anything else is read.
        versionaeo = iRegistroAdminPaq.get_information_winpaq(RegistroAdminPaq.TipoAplicacion.AplicacionAdminPAQ, "AdminPAQ")
        If versionaeo = "" Then
            MessageBox.Show("No se encuentra instalado el AdminPaq", "Atención")
            Me.Close()
            Exit Sub
        End If

        ' The same helper, queried for the data path, supplies the folder the connection below is
        ' built on.
        ruta = iRegistroAdminPaq.get_information_winpaq(RegistroAdminPaq.TipoInformacion.RutaDatos, "AdminPAQ")
        If ruta = "" Then
            MessageBox.Show("No se encuentra la ruta de datos del AdminPaq", "Atención")
            Me.Close()
            Exit Sub
        End If

        ' Only a path ending in a backslash is cut, and it loses its last 12 characters. For
        ' example, a 30-character path keeps its first 18. Any other path is used unchanged.
        If ruta.Last = "\" Then
            ruta = ruta.Substring(0, ruta.Length - 12)
        End If


        ' The connection is stored in the shared ODBConnectionAdm field, so it replaces whatever
        ' that field held before.
        ODBConnectionAdm = OdbConnection.CreaConnection(ruta, "AdminPAQ")
        Dim dt As New DataTable
        Dim cSQL As String
        ' Open runs before the Try. If opening fails, the Finally is never entered and the
        ' exception leaves the handler.
        ODBConnectionAdm.Open()
        Try
        ' Company id 1 is excluded. The name and data-path columns are trimmed with alltrim and
        ' aliased to the Codigo/Descripcion/Identificador names the search dialog reads.
        cSQL = "SELECT cidempresa as Codigo, alltrim(Cnombree01) as Descripcion,alltrim(Crutadatos) as Identificador From MGW00001 WHERE cidempresa>1"
        Dim da As OleDbDataAdapter
        da = New OleDbDataAdapter(cSQL, ODBConnectionAdm)
        da.Fill(dt)
        ' The three shared GCampo fields are cleared before the search, so values left from an
        ' earlier search do not carry into this one.
        OdbConnection.GCampo1 = ""
        OdbConnection.GCampo2 = ""
        OdbConnection.GCampo3 = ""
        ' The search runs over the filled DataTable, and its result is read back from
        ' FrmGen002_Busquedas's shared fields rather than returned.
        ICLSConfiguraControl.BuscaF3(txtCodigoP, iTipoOpcion.iDatosTablas, TipoOpcion.iString, dt)
        ' A non-empty code compares greater than "", so the boxes are filled only when a row was
        ' chosen. txtCodigoP receives the description, not the code.
        If FrmGen002_Busquedas.GCodigo > "" Then
            txtCodigoP.Text = FrmGen002_Busquedas.GDescripcion
            ' The trimmed Identificador, which holds the company's data path, goes to txtRuta.
            txtRuta.Text = FrmGen002_Busquedas.Gidentificador.Trim
        End If
        Finally
            ' Closes the connection whether the fill and search succeeded or threw.
            ODBConnectionAdm.Close()
        End Try
    End Sub

End Class
End Namespace
