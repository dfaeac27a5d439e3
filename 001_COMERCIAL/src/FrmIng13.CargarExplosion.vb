' Loads the bill-of-materials explosion for the product in txtIdProd into grdExplosion. It reads
' the unit of the product's optimal root structure row and the product's base unit from the
' backend chosen by OdbConnection.sTipoSistema. When the two units differ, it looks up the
' conversion factor between them, and without a factor it stops with a warning. The form is locked
' while this runs, and the grid is bound to resultado after estructura(idPro) is called.
Namespace COMERCIAL
    Partial Public Class FrmIng13
        Inherits System.Windows.Forms.Form

        Private Sub cargarExplosion()
            Dim UnidadesFacConv As Double
            Dim FactorConversion As String
            Dim UnidadDeEstructura As String
            Dim UnidadProducto As Integer

            ' Runs before the Try, so an exception raised here is not handled by this method's
            ' Catch.
            LimpiaVariablesExplosion()

            Try

                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Procesando estructura ....", Informacion)
                ' The argument is a comparison of Bloquear with 1, not an assignment.
                ICLSLlenaControl.BloqueaControl(Me, Bloquear = 1)

                ' Non-numeric quantity text makes CDbl throw, which lands in the Catch and unlocks
                ' the form.
                UnidadesFacConv = CDbl(txtCantidad.Text)

                Dim idPro As Integer
                idPro = txtIdProd.Text

                ' Only the root row (PADRE='0') of the structure flagged optimal (N_OPTIMO=1)
                ' supplies the unit.
                UnidadDeEstructura = ICLSDevuelveDts.DevuelveValor("unidad", "estruc_producto", "where idprodu01=" + idPro.ToString + " AND PADRE='0' AND N_OPTIMO=1", "I")
                ' Both an empty result and the literal text "NULL" are treated as having no
                ' optimal structure.
                If UnidadDeEstructura = "" Or UnidadDeEstructura = "NULL" Then

                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "No existe una estructura optima para este producto...", Alerta)
                    ICLSLlenaControl.BloqueaControl(Me, Bloquear = 0)

                    Exit Sub
                Else
                    ' Round-trips through Integer so the text embeds as a plain number in later
                    ' WHERE clauses; for example, "03" becomes "3".
                    UnidadDeEstructura = CStr(CInt(UnidadDeEstructura))
                End If

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    UnidadProducto = CInt(ICLSDevuelveDts.DevuelveValor("M5.CIDUNIDA01", "MGW10005 M5", " Where cidprodu01=" + CStr(idPro), "I"))
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    UnidadProducto = CInt(ICLSDevuelveDts.DevuelveValor("M5.CIDUNIDADBASE", "admProductos M5", " Where CIDPRODUCTO=" + CStr(idPro), "I"))
                Else
                    UnidadProducto = CInt(ICLSDevuelveDts.DevuelveValor("er.ComboID", "engRefCombo er inner join orgProduct op on er.ItemValue = op.Unit", " Where  op.ProductID =" + CStr(idPro), "I"))
                End If

                ' Compared numerically, so equal units skip the conversion lookup entirely.
                If CDbl(UnidadDeEstructura) <> UnidadProducto Then

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        FactorConversion = ICLSDevuelveDts.DevuelveValor("CFACTORC01", "MGW10027", "WHERE CIDUNIDAD2=" + UnidadDeEstructura + " AND CIDUNIDAD1=" + CStr(UnidadProducto), "S")
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        FactorConversion = ICLSDevuelveDts.DevuelveValor("CFACTORCONVERSION", "admConversionesUnidad", "WHERE CIDUNIDAD2=" + UnidadDeEstructura + " AND CIDUNIDAD1=" + CStr(UnidadProducto), "S")
                    Else
                        Dim idunidfin As String
                        Dim idunidorg As String

                        ' This backend keys units by combo ID, so both IDs are first translated to
                        ' their ItemValue unit names.
                        idunidfin = ICLSDevuelveDts.DevuelveValor("ItemValue", "engRefCombo", "WHERE CboGroupName = 'ProductUnits' and ComboID=" + UnidadDeEstructura, "S")
                        idunidorg = ICLSDevuelveDts.DevuelveValor("ItemValue", "engRefCombo", "WHERE CboGroupName = 'ProductUnits' and ComboID=" + CStr(UnidadProducto), "S")

                        ' Single quotes in the unit names are doubled so they stay inside the SQL
                        ' string literals.
                        FactorConversion = ICLSDevuelveDts.DevuelveValor("UnitQty2", "orgProductUnitConversion", "WHERE Unit1='" & Replace(idunidorg, "'", "''") & "' AND Unit2='" & Replace(idunidfin, "'", "''") & "'", "S")
                    End If

                    If FactorConversion = "" Or FactorConversion = "NULL" Then
                        MessageBox.Show("La unidad de medida seleccionada en la estructura no corresponde a ninguna relacionada en AdminPaq" & ChrW(13) & ChrW(13) & "Modifique la unidad de medida de la estructura o genere su factor de conversión en AdminPaq", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", Warning)
                        ICLSLlenaControl.BloqueaControl(Me, Bloquear = 0)
                        Exit Sub
                    Else
                        ' For example, a quantity of 10 with a factor of 12 gives 120.
                        UnidadesFacConv = UnidadesFacConv * CDbl(FactorConversion)
                    End If

                End If

                If txtIdProd.Text = "" Then
                    Exit Sub
                End If

                Call estructura(idPro)

                grdExplosion.DataSource = resultado

                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", Limpia)
                ICLSLlenaControl.BloqueaControl(Me, Bloquear = 0)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ICLSLlenaControl.BloqueaControl(Me, Bloquear = 0)
            End Try
        End Sub

    End Class
End Namespace
