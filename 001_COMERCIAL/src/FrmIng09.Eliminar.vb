' Removes the selected dgvMolMaq row from moldes_maquina after the user confirms, but only when
' planea_produccion has no uncancelled order with seccion up to 2 whose start or end date is today
' or later. The lookup key depends on rdoBajaMolde: either the product and mold keys joined into
' one string, or idprodu01 plus the machine key. If an order is found, only that order is reported
' and nothing is deleted. Otherwise the record is deleted, ReordenarNivelMaq runs, and the grid
' and dtDatosMolMaq are updated. The form stays locked by BloqueaControl and datosCargados stays 0
' while the work runs.
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmIng09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query and the DELETE read their keys from dgvMolMaq.CurrentRow, so the row that is
    ''' current when the button is pressed is the one checked and removed.
    ''' </summary>
    Private Sub tstEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstEliminar.Click

        Dim dsDatos As New DataSet
        Try
            If dgvMolMaq.RowCount > 0 Then
                If MessageBox.Show("¿Desea eliminar este registro?", _
                    "Atención", _
                    MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    ' datosCargados is cleared only after confirmation, so declining leaves it as
                    ' it was.
                    datosCargados = 0
                    If dgvMolMaq.Rows.Count > 0 Then
                        ICLSLlenaControl.BloqueaControl(Me, True)
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 1)
                        ' The server date with its time cut to midnight, so an order that starts
                        ' or ends today still counts as pending.
                        Dim dtFechaAct As Date = ICLSLlenaControl.FechaServer.Date
                        ' The same date is written in two forms, both with InvariantCulture so
                        ' regional settings cannot change the digits. The first form, yyyy-MM-dd,
                        ' goes inside a {^...} literal for the dialect that uses {} and .F.; the
                        ' second, unseparated yyyyMMdd, is a quoted SQL date string.
                        Dim sFechaVfp As String = dtFechaAct.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                        Dim sFechaSql As String = dtFechaAct.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
                        If rdoBajaMolde.Checked = True Then

                            Dim sCveProdu As String = ""
                            ' Product and mold keys are trimmed and joined, so idprodu01 "12" and
                            ' cve_molde "3" give "123", which is compared with
                            ' planea_produccion.producto.
                            sCveProdu = Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value)

                            ' Both dialect branches apply the same filter: the first writes an
                            ' empty date as {} and false as .F., the other uses IS NOT NULL and 0.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                dsDatos = ICLSDevuelveDts.DevuelveDTS("orden, folio, finicial, ffinal", _
                               "planea_produccion ", _
                               "WHERE producto = '" & sCveProdu & "' AND seccion <= 2 AND ((finicial >= {^" & sFechaVfp & "} AND finicial != {}) OR (ffinal >= {^" & sFechaVfp & "} AND ffinal != {})) AND cancel_vir = .F.", 0)
                            Else
                                dsDatos = ICLSDevuelveDts.DevuelveDTS("orden, folio, finicial, ffinal", _
                               "planea_produccion ", _
                               "WHERE producto = '" & sCveProdu & "' AND seccion <= 2 AND ((finicial >= '" & sFechaSql & "' AND finicial IS NOT NULL) OR (ffinal >= '" & sFechaSql & "' AND ffinal IS NOT NULL)) AND cancel_vir = 0", 0)
                            End If

                        Else

                            ' Without the mold-removal option the check is narrowed to this
                            ' product on this machine, so orders on other machines do not block
                            ' the deletion.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                dsDatos = ICLSDevuelveDts.DevuelveDTS("orden, folio, finicial, ffinal", _
                                        "planea_produccion ", _
                                        "WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND maquina = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "' AND seccion <= 2 AND ((finicial >= {^" & sFechaVfp & "} AND finicial != {}) OR (ffinal >= {^" & sFechaVfp & "} AND ffinal != {})) AND cancel_vir = .F.", 0)
                            Else
                                dsDatos = ICLSDevuelveDts.DevuelveDTS("orden, folio, finicial, ffinal", _
                                     "planea_produccion ", _
                                     "WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND maquina = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "' AND seccion <= 2 AND ((finicial >= '" & sFechaSql & "' AND finicial != '1/1/1900') OR (ffinal >= '" & sFechaSql & "' AND ffinal IS NOT NULL)) AND cancel_vir = 0", 0)
                            End If


                        End If

                        ' Any matching order blocks the deletion.
                        If dsDatos.Tables(0).Rows.Count > 0 Then
                            For Each mRow As DataRow In dsDatos.Tables(0).Rows
                                Dim sFechaInic As String = ""
                                Dim sFechaFinal As String = ""
                                ' A null date is left as an empty string. A Date with no date part
                                ' converts to its time text alone, which in this culture reads as
                                ' the midnight string below, so it is blanked too.
                                If Not IsDBNull(mRow.Item("finicial")) Then sFechaInic = mRow.Item("finicial")
                                If Not IsDBNull(mRow.Item("ffinal")) Then sFechaFinal = mRow.Item("ffinal")
                                If sFechaInic = "12:00:00 a.m." Then
                                    sFechaInic = ""
                                End If
                                If sFechaFinal = "12:00:00 a.m." Then
                                    sFechaFinal = ""
                                End If
                                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Está programada la Orden: " & Trim(mRow.Item("orden")) & Trim(mRow.Item("folio")) & ", Fecha Inicial: " & sFechaInic & ", Fecha Final: " & sFechaFinal, 3)
                                ' Only the first conflicting order is shown.
                                Exit For
                            Next
                        Else

                            ' The product and mold keys are read from CurrentRow for both the
                            ' DELETE and the ReordenarNivelMaq call, before the grid row is
                            ' removed further down.
                            ICLSManttoTablas.operacion("DELETE FROM moldes_maquina WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND cve_molde = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) & " AND cve_maq = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "'")
                            ReordenarNivelMaq(Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value), Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value))
                            ' Selection moves to the second-to-last grid row. When only one row
                            ' remains, MostrarDatos is given empty and zero values instead.
                            If dgvMolMaq.Rows.Count > 1 Then
                                dgvMolMaq.Rows(dgvMolMaq.Rows.Count - 2).Selected = True
                            Else
                                MostrarDatos("", "", "", "0", "0", False, "0", "0", "0", True, "0")
                            End If
                            ' Setting Selected above does not move CurrentRow, so this still
                            ' removes the row that was checked and deleted.
                            dgvMolMaq.Rows.Remove(dgvMolMaq.CurrentRow)
                            ' Commits the removal in dtDatosMolMaq so the table is left with no
                            ' pending change.
                            dtDatosMolMaq.AcceptChanges()
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 8)

                        End If
                        ' The form is unlocked on both outcomes of the confirmed path, whether the
                        ' delete ran or was blocked.
                        ICLSLlenaControl.BloqueaControl(Me, False)
                        txtDatBuscar.Focus()
                    End If
                    datosCargados = 1
                End If
            End If
        Catch ex As Exception
            ' On any failure the form is unlocked and datosCargados is restored before the message
            ' is shown, so the screen is not left blocked.
            ICLSLlenaControl.BloqueaControl(Me, False)
            datosCargados = 1
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
