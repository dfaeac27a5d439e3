' Holds two data routines that share OdbConnection.sTipoSistema, which picks the catalogue tables
' and the date literal syntax. reporteAnexo20 gathers the distinct codes from a table and switches
' the connection to the catalogue location from defineRutaAlterna. It then reads the matching
' codes and names, writes them back into the table's rows and reconnects to the company path.
' reprograma reads a machine and mold's planea_produccion rows from a start date and rewrites each
' row's dates and shifts. Each row is chained to the end of the row before it, one UPDATE at a
' time.
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.ServiceModel
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Net.Mail
Imports System.Security.Cryptography


Namespace COMERCIAL
Partial Public Class ClsFuncionesTK

#Region "FuncionesTasa"

    ''' <summary>
    ''' Fills the code and name columns of dtDatos in place from the tax catalogue, using one query
    ''' for all distinct codes. The same table is returned, untouched when it has no rows or no
    ''' codes. The columns go by index or by name; an output column left out is not written.
    ''' </summary>
    Public Function reporteAnexo20(ByRef dtDatos As System.Data.DataTable, ByVal tipo As String, ByVal colCodigoSAT As Object, Optional ByVal colCodReturn As Object = Nothing, Optional ByVal colNameReturn As Object = Nothing) As System.Data.DataTable
        Dim dtCodigos As DataTable
        ' The company path is kept before the connection is switched so that it can be restored
        ' afterwards.
        Dim sRutaEmpresa As String = FrmPrincipal.PRutaEmpresa
        Dim sCodigos As String = ""
        If dtDatos.Rows.Count > 0 Then
            For fila As Integer = 0 To dtDatos.Rows.Count - 1
                Dim sCodigoSAT As String = dtDatos(fila)(colCodigoSAT).ToString.Trim
                If sCodigoSAT <> "" Or sCodigoSAT <> "NULL" Then
                    ' The comma is put in front so that the first entry also matches the
                    ' ",'code'," pattern; with sCodigos "'A','B',", code A is found and skipped,
                    ' while code C is appended. Single quotes are doubled to keep each code a
                    ' valid SQL literal.
                    Dim bln As Boolean = ("," + sCodigos).IndexOf(",'" + sCodigoSAT.Replace("'", "''") + "',") = -1
                    If bln Then
                        sCodigos += "'" + sCodigoSAT.Replace("'", "''") + "',"
                    End If

                End If
            Next
            If sCodigos <> "" Then
                ' Drops the trailing comma, so "'A','B'," becomes "'A','B'" for the IN list.
                sCodigos = sCodigos.Substring(0, sCodigos.LastIndexOf(","))
                ' Points the connection at the catalogue location for the current system type; the
                ' connection is pointed back to the company path after the matching loop.
                OdbConnection.CreaConnection(defineRutaAlterna, OdbConnection.sTipoSistema)
                ' The catalogue table and the result table's name depend on the system type and on
                ' tipo. Column 0 is always the code and column 1 the name or description.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    If tipo = "CodigosSAT" Then
                        dtCodigos = ICLSdevuelveDts.DevuelveDTS("cclave, cnombre", "sat00000", "Where cclave in (" + sCodigos + ")", 2).Tables("List")
                    Else
                        dtCodigos = ICLSdevuelveDts.DevuelveDTS("cclave, cnombre", "sat00001", "Where cclave in (" + sCodigos + ")", 0).Tables(0)
                    End If

                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    If tipo = "CodigosSAT" Then
                        dtCodigos = ICLSdevuelveDts.DevuelveDTS("cclave, cdescripcion", "satclaveprodserv", "Where cclave in (" + sCodigos + ")", 2).Tables(0)
                    Else
                        dtCodigos = ICLSdevuelveDts.DevuelveDTS("cclave, cnombre", "satunidades", "Where cclave in (" + sCodigos + ")", 0).Tables("Tabla")
                    End If

                Else
                    If tipo = "CodigosSAT" Then
                        dtCodigos = ICLSdevuelveDts.DevuelveDTS("", "", "", 0).Tables("List")
                    Else
                        dtCodigos = ICLSdevuelveDts.DevuelveDTS("", "", "", 0).Tables(0)
                    End If
                End If
                ' coinc marks whether the current data row found a catalogue match; it is reset
                ' after every row.
                Dim coinc As Integer = 0
                For fila As Integer = 0 To dtDatos.Rows.Count - 1
                    Dim sCodigoSAT As String = dtDatos(fila)(colCodigoSAT).ToString.Trim
                    For fila2 As Integer = 0 To dtCodigos.Rows.Count - 1
                        ' Trimmed codes are compared, and the first catalogue row that matches
                        ' wins.
                        If sCodigoSAT = dtCodigos(fila2)(0).ToString.Trim = True Then
                            If colCodReturn IsNot Nothing Then dtDatos(fila)(colCodReturn) = dtCodigos(fila2)(0).ToString.Trim
                            If colNameReturn IsNot Nothing Then dtDatos(fila)(colNameReturn) = dtCodigos(fila2)(1).ToString.Trim
                            coinc = 1
                            Exit For
                        End If
                    Next

                    ' Rows with no match get "N/A" in each output column that was asked for.
                    If coinc = 0 Then
                        If colCodReturn IsNot Nothing Then dtDatos(fila)(colCodReturn) = "N/A"
                        If colNameReturn IsNot Nothing Then dtDatos(fila)(colNameReturn) = "N/A"
                    End If
                    coinc = 0
                Next
                ' Restores the connection saved at the start.
                OdbConnection.CreaConnection(sRutaEmpresa, OdbConnection.sTipoSistema)
            Else
                Return dtDatos
            End If

            Return dtDatos
        Else
            Return dtDatos
        End If


    End Function

    ''' <summary>
    ''' Returns the catalogue location for the current system type. For the first type it cuts the
    ''' company path before its last backslash: "C:\Empresas\Emp1" has LastIndexOf 11, and Mid(s, 1,
    ''' 11) gives "C:\Empresas". The path must contain a backslash, because Mid rejects a negative
    ''' length.
    ''' </summary>
    Public Function defineRutaAlterna() As String
        Dim sRutaEmpresa As String = FrmPrincipal.PRutaEmpresa
        Dim rutaAlterna As String
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            rutaAlterna = Mid(sRutaEmpresa, 1, sRutaEmpresa.LastIndexOf("\"))
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            rutaAlterna = "CompacWAdmin"
        Else
            rutaAlterna = OdbConnection.sBaseDatos
        End If

        Return rutaAlterna
    End Function

    ''' <summary>
    ''' Shifts are numbered up to turnos. The loop writes each row before reading the next, so every
    ''' row starts from the new end of the row before it.
    ''' </summary>
    Public Sub reprograma(ByVal dFI As DateTime, ByVal sidProd As String, ByVal sMaquina As String, ByVal sMolde As String, ByVal turnos As Integer, ByVal iNuevoC As Integer, ByVal dNuevaF As DateTime, ByVal iPosIni As Integer, ByVal estatus As Byte)
        Dim sFinicial As String
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' The first system type takes a {^yyyy/MM/dd} date literal; the others take a quoted
            ' string.
            sFinicial = "{^" + dFI.ToString("yyyy/MM/dd") + "}"
        Else
            sFinicial = "'" + dFI.ToString("yyyy/MM/dd") + "'"
        End If

        ' Column 0 is ident, 6 is the quantity to produce and 7 the rate per hour. The rows are
        ' ordered by start date and start shift.
        Dim dt As DataTable = ICLSdevuelveDts.DevuelveDTS("ident,orden,finicial,ffinal,tinicial,tfinal,producir,pxhora", "planea_produccion", "WHERE finicial>=" + sFinicial + " AND maquina='" + Replace(sMaquina, "'", "''") + "' and molde='" + Replace(sMolde, "'", "''") + " ' ORDER BY finicial,tinicial", 0).Tables("Tabla")
        Dim nuevoInicial As Double
        Dim dNewFinicial As DateTime
        Dim dNewFfinal As DateTime
        Dim nNuevoTinicial, nNuevoTFinal As Integer
        ' Rows before iPosIni are left untouched. When iPosIni is above 0, its first row chains
        ' from the stored end of the row before it.
        For fila2 As Integer = iPosIni To dt.Rows.Count - 1

            ' The first row keeps its stored start date and takes iNuevoC as its start shift.
            If fila2 = 0 Then
                dNewFinicial = ICLSdevuelveDts.DevuelveValor("finicial", "planea_produccion", "WHERE ident=" & dt(fila2)(0), "S")
                nNuevoTinicial = iNuevoC

                dNewFfinal = ICLSdevuelveDts.DevuelveValor("ffinal", "planea_produccion", "WHERE ident=" & dt(fila2)(0), "S")

            Else
                ' Reads the previous row's end from the table. That row was already rewritten in
                ' the previous pass, unless it lies before iPosIni.
                dNewFinicial = ICLSdevuelveDts.DevuelveValor("ffinal", "planea_produccion", "WHERE ident=" & dt(fila2 - 1)(0), "S")
                nNuevoTFinal = ICLSdevuelveDts.DevuelveValor("tfinal", "planea_produccion", "WHERE ident=" & dt(fila2 - 1)(0), "S")
                dNewFfinal = ICLSdevuelveDts.DevuelveValor("ffinal", "planea_produccion", "WHERE ident=" & dt(fila2)(0), "S")
            End If
            ' If the previous row ended on the last shift, this row starts at shift 0 on the next
            ' day; otherwise it starts on the shift after.
            If nNuevoTFinal = turnos Then
                nNuevoTinicial = 0
                dNewFinicial = dNewFinicial.Date.AddDays(1)
            ElseIf fila2 > 0 Then
                nNuevoTinicial = nNuevoTFinal + 1
            End If
            ' The new end shift is the new start plus the row's stored span (tfinal - tinicial),
            ' so each row keeps its length in shifts.
            nNuevoTFinal = nNuevoTinicial - CDbl(ICLSdevuelveDts.DevuelveValor("tinicial", "planea_produccion", "WHERE ident=" & dt(fila2)(0), "0"))
            nNuevoTFinal = nNuevoTFinal + CDbl(ICLSdevuelveDts.DevuelveValor("tfinal", "planea_produccion", "WHERE ident=" & dt(fila2)(0), "0"))
            ' Wraps the end shift into the 0..turnos range. With turnos 3, start 2 and a stored
            ' span 1..3, the end is 4, which becomes 1, and the end date moves a day only when
            ' estatus is 1. With start 0 and a stored span 3..1, the end is -2, which becomes 1,
            ' on the day before.
            If nNuevoTFinal > turnos Then
                nNuevoTFinal = nNuevoTFinal - turnos
                If estatus = 1 Then
                    dNewFfinal = dNewFfinal.Date.AddDays(1)
                End If
            ElseIf nNuevoTFinal < 0 Then
                nNuevoTFinal = turnos + nNuevoTFinal
                dNewFfinal = dNewFfinal.Date.AddDays(-1)
            End If
            nuevoInicial = Math.Round(CDbl(dt(fila2)(6)) / CDbl(dt(fila2)(7)))

            Dim sInicial, sFinal As String
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sInicial = "{^" + dNewFinicial.ToString("yyyy/MM/dd") + "}"
                sFinal = "{^" + dNewFfinal.ToString("yyyy/MM/dd") + "}"
            Else
                sInicial = "'" + dNewFinicial.ToString("yyyy/MM/dd") + "'"
                sFinal = "'" + dNewFfinal.ToString("yyyy/MM/dd") + "'"
            End If


            ' Writes the row before the next pass, because the next row reads this row's ffinal
            ' and tfinal back from the table.
            IClsManttoTablas.operacion("UPDATE planea_produccion set finicial=" + sInicial + ", ffinal=" + sFinal + ",tinicial=" + CStr(nNuevoTinicial) + ",tfinal=" + CStr(nNuevoTFinal) + " WHERE ident=" & dt(fila2)("ident"))

        Next

    End Sub

#End Region

End Class
End Namespace
