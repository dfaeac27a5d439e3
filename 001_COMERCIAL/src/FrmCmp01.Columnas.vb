' Sets up the form's grid columns from a settings row fetched through ICLSdevuelveDts. ponColumna
' first calls pasa so that ultimaCol starts at the code column. It then reads one row whose 21
' fields, in select order, each control one grid column. A field that matches one of its codes
' sets that column's Visible and ReadOnly and moves ultimaCol to it. After the run, ultimaCol
' holds the index of the last matched column in the fixed order of the checks, and any exception
' is shown in a message box instead of being rethrown.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts ultimaCol at the code column, the one column always shown, before ponColumna records
    ''' the last column it handles.
    ''' </summary>
    Private Sub pasa()
        ultimaCol = Ccodigo.Index
    End Sub

    ''' <summary>
    ''' Applies the column settings to the grid. It calls pasa first so that ultimaCol is reset on
    ''' every run and does not keep the value from an earlier call.
    ''' </summary>
    Private Sub ponColumna()
        pasa()
        Try
            Dim Dts As DataTable
            Dim r As Integer
            Dim tipoArt As String

            ' Both queries list the same 21 settings in the same order, under the column names of
            ' each database layout. The code below reads the fields by position, so a field added
            ' to or moved in one select must also be changed in the other select and in the index
            ' checks.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Dts = ICLSdevuelveDts.DevuelveDTS("CUSANOMB03 as Nombre,CUSAALMA01 as Almacen,CUSAEXIS01,CUSAPRECIO,CUSANETO,CUSATOTAL,CUSAREFE01,CUSACOMVTA,CUSATEXT01,CUSATEXT02,CUSATEXT03,CUSAFECH03 as fExt,CUSAIMPO01 as imp1,CUSAIMPO02 as imp2,CUSAIMPO03 as imp3,CUSAIMPO04 as imp4,CUSASCMOV as segcont,CUSAOBSE01 as obsv,CUSAPORC06,CUSADESC01,CUSAPORC01", "mgw10006", "WHERE ciddocum01=2", 0).Tables(0)
            Else
                Dts = ICLSdevuelveDts.DevuelveDTS("CUSANOMBREPRODUCTO as Nombre,CUSAALMACEN as Almacen,CUSAEXISTENCIA,CUSAPRECIO,CUSANETO,CUSATOTAL,CUSAREFERENCIA,CUSACOMVTA,CUSATEXTOEXTRA1,CUSATEXTOEXTRA2,CUSATEXTOEXTRA3,CUSAFECHAEXTRA as fExt,CUSAIMPORTEEXTRA1 as imp1,CUSAIMPORTEEXTRA2 as imp2,CUSAIMPORTEEXTRA3 as imp3,CUSAIMPORTEEXTRA4 as imp4,CUSASCMOV as segcont,CUSAOBSERVACIONES as obsv,CUSAPORCENTAJEDESCUENTO1,CUSADESCUENTO1,CUSAPORCENTAJEIMPUESTO1", "admConceptos", "WHERE CIDDOCUMENTODE=19", 1).Tables(0)
            End If
            ' Indexing row 0 throws when the query returns no rows. The catch then reports it
            ' before any column has been changed.
            r = Dts(0)(1)


            ' Each field is compared with fixed codes. A value that matches no branch leaves the
            ' column as it was before this method and does not move ultimaCol. For example, if
            ' field 0 is 1 and every later field is 0, ultimaCol ends at Cnombre.Index.
            If Dts(0)(0) = 1 Then

                Cnombre.Visible = True
                Cnombre.ReadOnly = False
                ultimaCol = Cnombre.Index
            ElseIf Dts(0)(0) = 2 Then

                Cnombre.Visible = True
                Cnombre.ReadOnly = False

            ElseIf Dts(0)(0) = 3 Then
                Cnombre.Visible = True
                Cnombre.ReadOnly = False
                ultimaCol = Cnombre.Index


            End If


            ' Field 1 controls the warehouse column. Both of its codes show the column and differ
            ' only in whether it can be edited.
            If Dts(0)(1) = 1 Then

                Calmacen.Visible = True
                Calmacen.ReadOnly = False
                ultimaCol = Calmacen.Index
            ElseIf Dts(0)(1) = 2 Then

                Calmacen.Visible = True
                Calmacen.ReadOnly = True
                ultimaCol = Calmacen.Index


            End If


            If Dts(0)(2) = 1 Then

                Cexistencias.Visible = True
                Cexistencias.ReadOnly = False
                ultimaCol = Cexistencias.Index
            ElseIf Dts(0)(2) = 2 Then

                Cexistencias.Visible = True
                Cexistencias.ReadOnly = False
                ultimaCol = Cexistencias.Index


            End If

            tipoArt = Dts(0)(1)

            If Dts(0)(3) = 1 Then

                Cprecio.Visible = False
                Cprecio.ReadOnly = False
                ultimaCol = Cprecio.Index
            ElseIf Dts(0)(3) = 2 Then

                Cprecio.Visible = True
                Cprecio.ReadOnly = True
                ultimaCol = Cprecio.Index


            End If


            If Dts(0)(4) = 1 Then

                Cneto.Visible = True
                Cneto.ReadOnly = False
                ultimaCol = Cneto.Index
            ElseIf Dts(0)(4) = 2 Then

                Cneto.Visible = True
                Cneto.ReadOnly = True
                ultimaCol = Cneto.Index


            End If


            If Dts(0)(5) = 1 Then
                Ctotal.Visible = True
                Ctotal.ReadOnly = False
                ultimaCol = Ctotal.Index
            ElseIf Dts(0)(5) = 4 Then

                Ctotal.Visible = False
                Ctotal.ReadOnly = True
                ultimaCol = Ctotal.Index


            End If

            If Dts(0)(6) = 1 Then
                CReferencia.Visible = True
                CReferencia.ReadOnly = False
                ultimaCol = CReferencia.Index
            ElseIf Dts(0)(6) = 2 Then
                CReferencia.Visible = True
                CReferencia.ReadOnly = True
                ultimaCol = CReferencia.Index


            End If


            If Dts(0)(7) = 1 Then

                CcomVenta.Visible = False
                CcomVenta.ReadOnly = False
                ultimaCol = CcomVenta.Index
            ElseIf Dts(0)(7) = 2 Then

                CcomVenta.Visible = True
                CcomVenta.ReadOnly = True
                ultimaCol = CcomVenta.Index


            End If

            If Dts(0)(8) = 3 Then

                Ctexto1.Visible = True
                Ctexto1.ReadOnly = True
                ultimaCol = Ctexto1.Index
            ElseIf Dts(0)(8) = 2 Then

                Ctexto1.Visible = True
                Ctexto1.ReadOnly = False
                ultimaCol = Ctexto1.Index


            End If


            If Dts(0)(9) = 1 Then

                Ctexto2.Visible = True
                Ctexto2.ReadOnly = False
                ultimaCol = Ctexto2.Index
            ElseIf Dts(0)(9) = 2 Then

                Ctexto2.Visible = True
                Ctexto2.ReadOnly = True
                ultimaCol = Ctexto2.Index


            End If


            If Dts(0)(10) = 1 Then

                Ctexto3.Visible = True
                Ctexto3.ReadOnly = False
                ultimaCol = Ctexto3.Index
            ElseIf Dts(0)(10) = 2 Then

                Ctexto3.Visible = False
                Ctexto3.ReadOnly = True
                ultimaCol = Ctexto3.Index


            End If

            ' For the extra date column both codes give the same result: the column is shown and
            ' read-only.
            If Dts(0)(11) = 1 Then

                Cfechaext.Visible = True
                Cfechaext.ReadOnly = True
                ultimaCol = Cfechaext.Index
            ElseIf Dts(0)(11) = 2 Then

                Cfechaext.Visible = True
                Cfechaext.ReadOnly = True
                ultimaCol = Cfechaext.Index


            End If

            ' In the amount columns, the code that makes a column editable changes from column to
            ' column. Check each block rather than assuming that 1 means editable.
            If Dts(0)(12) = 1 Then

                Cimporte1.Visible = True
                Cimporte1.ReadOnly = True
                ultimaCol = Cimporte1.Index
            ElseIf Dts(0)(12) = 2 Then

                Cimporte1.Visible = True
                Cimporte1.ReadOnly = False
                ultimaCol = Cimporte1.Index


            End If

            If Dts(0)(13) = 1 Then

                Cimporte2.Visible = True
                Cimporte2.ReadOnly = False
                ultimaCol = Cimporte2.Index
            ElseIf Dts(0)(13) = 2 Then

                Cimporte2.Visible = False
                Cimporte2.ReadOnly = True
                ultimaCol = Cimporte2.Index


            End If


            If Dts(0)(14) = 1 Then

                Cimporte3.Visible = False
                Cimporte3.ReadOnly = False
                ultimaCol = Cimporte3.Index
            ElseIf Dts(0)(14) = 2 Then

                Cimporte3.Visible = True
                Cimporte3.ReadOnly = False
                ultimaCol = Cimporte3.Index


            End If

            If Dts(0)(15) = 1 Then

                Cimporte4.Visible = True
                Cimporte4.ReadOnly = True
                ultimaCol = Cimporte4.Index
            ElseIf Dts(0)(15) = 2 Then

                Cimporte4.Visible = True
                Cimporte4.ReadOnly = False
                ultimaCol = Cimporte4.Index


            End If

            ' For the accounting segment and observations columns, code 1 hides the column and
            ' makes it read-only, and code 2 shows it editable. ultimaCol moves in both cases.
            If Dts(0)(16) = 1 Then

                Csegcont.Visible = False
                Csegcont.ReadOnly = True
                ultimaCol = Csegcont.Index
            ElseIf Dts(0)(16) = 2 Then

                Csegcont.Visible = True
                Csegcont.ReadOnly = False
                ultimaCol = Csegcont.Index


            End If

            If Dts(0)(17) = 1 Then

                Cobserv.Visible = False
                Cobserv.ReadOnly = True
                ultimaCol = Cobserv.Index
            ElseIf Dts(0)(17) = 2 Then

                Cobserv.Visible = True
                Cobserv.ReadOnly = False
                ultimaCol = Cobserv.Index


            End If

            '*** COLUMNA PARA LOS DESCUENTOS INDIVIDULES

            If Dts(0)(18) = 1 Then

                Cdescuento2.Visible = True
                Cdescuento2.ReadOnly = False
                ' Alignment is the only difference between the two codes for this column: 1
                ' right-aligns the cells, 2 centers them, and both leave the column editable.
                Cdescuento2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


                ultimaCol = Cdescuento2.Index
            ElseIf Dts(0)(18) = 2 Then

                Cdescuento2.Visible = True
                Cdescuento2.ReadOnly = False
                Cdescuento2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ultimaCol = Cdescuento2.Index


            End If


            If Dts(0)(19) = 1 Then
                ' For Cdescuento1, code 1 shows the column read-only and right-aligned, while code
                ' 2 makes it editable and centered.
                Cdescuento1.Visible = True
                Cdescuento1.ReadOnly = True
                Cdescuento1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ultimaCol = Cdescuento1.Index
            ElseIf Dts(0)(19) = 2 Then

                Cdescuento1.Visible = True
                Cdescuento1.ReadOnly = False
                Cdescuento1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ultimaCol = Cdescuento1.Index

            End If

            If Dts(0)(20) = 1 Then

                CporcenIva.Visible = True
                CporcenIva.ReadOnly = False
                ultimaCol = CporcenIva.Index
            ElseIf Dts(0)(20) = 2 Then

                CporcenIva.Visible = True
                CporcenIva.ReadOnly = False
                ultimaCol = CporcenIva.Index

            End If


            ' These columns are shown after all the settings checks, so no settings value can hide
            ' them. They also leave ultimaCol unchanged, so it still points at the last column set
            ' from the settings.
            Ccantidad.Visible = True
            Cunidad.Visible = True
            CIva.Visible = True
            CIva.ReadOnly = False

        Catch ex As Exception
            ' Any exception, including an empty result, ends the method here. Columns handled
            ' before the failure keep their new settings, and ultimaCol keeps the last value it
            ' was given.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
