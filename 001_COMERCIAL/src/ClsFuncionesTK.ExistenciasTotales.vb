' Computes stock on hand for a product in two ways. The first sums the units of its lots. The
' second takes the current period's inflows minus outflows from the tables of whichever system
' OdbConnection.sTipoSistema names. Both take the warehouse filter as a ready-made SQL condition
' and give 0 when nothing matches.
#Region "Imports"

Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports Microsoft.Office.Interop.Outlook
Imports System.ServiceModel
Imports System.Security.Cryptography
Imports System.Globalization

#End Region

Namespace COMERCIAL
Partial Public Class ClsFuncionesTK

    Function ExistenciasLoteValor(ByRef Cidprodu01B As Integer, ByRef SFiltroAlm As String, ByRef LotesCeroB As Short, ByVal RequiereCliB As Short, ByVal LoteEspecifico As String, ByVal LoteDisp As Byte) As Integer
        Dim Row As DataRow
        ExistenciasLoteValor = 0
        Dim Exist As Double = 0
        Dim contReg As Integer = 0
        Dim dtLotes As DataTable = New DataTable
        ' Each returned row is one lot, and its CUNIDADES are added up; an empty table leaves the
        ' total at 0.
        dtLotes = ExistenciasLote(Cidprodu01B, SFiltroAlm, 0, 0, LoteEspecifico)
        contReg = dtLotes.Rows.Count
        If contReg >= 1 Then
            For Each Row In dtLotes.Rows
                Exist += Row("CUNIDADES")
            Next
        Else
            Exist = 0
        End If

        ' CInt rounds half to even, e.g. a total of 2.5 gives 2 and 3.5 gives 4.
        ExistenciasLoteValor = CInt(Exist)
    End Function

    Function ExistenciasAdmin(ByRef SCIDPRODU01 As String, ByRef CfiltroAlmacen As String) As Double
        Dim dtSaldoProd As DataTable
        Dim iejercicio As Integer
        Dim iEtapa As Integer
        Dim dfechaserver As DateTime
        Dim DBLSaldo As Double
        Dim sCENTRADA As String
        Dim sCSALIDAS As String
        Dim sIdProducto As String

        ' A missing filter, "NULL" or "0" becomes the always-true "1=1", because the filter is
        ' appended to the WHERE clause as raw SQL.
        If CfiltroAlmacen = "NULL" Or CfiltroAlmacen = "0" Or IsNothing(CfiltroAlmacen) Then CfiltroAlmacen = "1=1"

        ' Parsing as Long lets only a whole number reach the query; a non-numeric id throws here.
        sIdProducto = Long.Parse(Trim(SCIDPRODU01), NumberStyles.Integer, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)

        ' The server's clock, not the local one, picks the exercise year and the period column.
        dfechaserver = ICLSLlenaControl.FechaServer()
        iejercicio = Year(dfechaserver)
        iEtapa = Month(dfechaserver)

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' AdminPAQ names come from month plus 12, with a 0 inserted below month 10: March
            ' gives CENTRADA015, November CENTRADA23. Other systems use the month directly, e.g.
            ' CENTRADASPERIODO3.
            If iEtapa < 10 Then
                sCENTRADA = "CENTRADA0" & Trim(CStr(iEtapa + 12))
                sCSALIDAS = "CSALIDAS0" & Trim(CStr(iEtapa + 12))
            Else
                sCENTRADA = "CENTRADA" & Trim(CStr(iEtapa + 12))
                sCSALIDAS = "CSALIDAS" & Trim(CStr(iEtapa + 12))
            End If
        Else
            sCENTRADA = "CENTRADASPERIODO" & Trim(CStr(iEtapa))
            sCSALIDAS = "CSALIDASPERIODO" & Trim(CStr(iEtapa))
        End If

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtSaldoProd = ICLSdevuelveDts.DevuelveDTS("SUM(" & sCENTRADA & ") AS ENTRADAS,SUM(" & sCSALIDAS & ") AS SALIDAS", "MGW10031 M31 RIGHT JOIN MGW10030 M30 ON M31.CIDEJERC01=M30.CIDEJERC01", "WHERE YEAR(M31.CFECINIP01)=" & iejercicio & " AND M30.CIDPRODU01=" & sIdProducto & " AND " & CfiltroAlmacen, 1).Tables(0)
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            dtSaldoProd = ICLSdevuelveDts.DevuelveDTS("SUM(" & sCENTRADA & ") AS ENTRADAS,SUM(" & sCSALIDAS & ") AS SALIDAS", "admEjercicios M31 RIGHT JOIN admExistenciaCosto M30 ON M31.CIDEJERCICIO=M30.CIDEJERCICIO", "WHERE YEAR(M31.CFECINIPERIODO1)=" & iejercicio & " AND M30.CIDPRODUCTO=" & sIdProducto & " AND " & CfiltroAlmacen, 0).Tables(0)
        Else
            ' Other systems sum Quantity from the kardex with no year or month limit and a fixed 0
            ' for outflows.
            dtSaldoProd = ICLSdevuelveDts.DevuelveDTS("sum(Quantity) as ENTRADAS,0 as SALIDAS", "orgProductKardex", "WHERE ProductID=" & sIdProducto & " AND " & CfiltroAlmacen, 0).Tables(0)
        End If

        DBLSaldo = 0

        ' Null sums count as 0, and with no rows the balance stays 0.
        For Each Row As Object In dtSaldoProd.Rows
            Dim DblCENTRADA As Double, DblCSALIDAS As Double

            If IsDBNull(Row.Item(0)) = True Then DblCENTRADA = 0 Else DblCENTRADA = Row.Item(0)
            If IsDBNull(Row.Item(1)) = True Then DblCSALIDAS = 0 Else DblCSALIDAS = Row.Item(1)
            DBLSaldo = DblCENTRADA - DblCSALIDAS
        Next

        ExistenciasAdmin = DBLSaldo
    End Function

End Class
End Namespace
