Namespace COMERCIAL
Partial Class FrmGen08
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGen08))
    Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    txtCS.BorderStyle = CType(IntKey01.Decode(-1582271164), System.Windows.Forms.BorderStyle)
    txtCS.CharacterCasing = CType(IntKey02.Decode(342427676), System.Windows.Forms.CharacterCasing)
    txtCS.Location = New System.Drawing.Point(IntKey03.Decode(-1217432774), IntKey04.Decode(1888357273))
    txtCS.Name = "txtCS"
    txtCS.ReadOnly = IntKey05.Decode(1378940259) <> 0
    txtCS.Size = New System.Drawing.Size(IntKey06.Decode(1190754881), IntKey07.Decode(-1145748198))
    txtCS.TabIndex = IntKey08.Decode(1399690004)
    txtCS.TextAlign = CType(IntKey09.Decode(-100519676), System.Windows.Forms.HorizontalAlignment)
    Panel17.BorderStyle = CType(IntKey10.Decode(-1019444468), System.Windows.Forms.BorderStyle)
    Panel17.Controls.Add(Me.chkObligarDiasLT)
    Panel17.Controls.Add(Me.Label16)
    Panel17.Controls.Add(Me.Panel13)
    Panel17.Controls.Add(Me.txtDiasLT)
    Panel17.Location = New System.Drawing.Point(IntKey11.Decode(978034163), IntKey12.Decode(-32294118))
    Panel17.Name = "Panel17"
    Panel17.Size = New System.Drawing.Size(IntKey13.Decode(-323861823), IntKey14.Decode(563697546))
    Panel17.TabIndex = IntKey15.Decode(-2090712208)
    chkObligarDiasLT.AutoSize = IntKey16.Decode(-1699698398) <> 0
    chkObligarDiasLT.Location = New System.Drawing.Point(IntKey17.Decode(-356417558), IntKey18.Decode(81382853))
    chkObligarDiasLT.Name = "chkObligarDiasLT"
    chkObligarDiasLT.Size = New System.Drawing.Size(IntKey19.Decode(-994308530), IntKey18.Decode(81382857))
    chkObligarDiasLT.TabIndex = IntKey20.Decode(-2119584709)
    chkObligarDiasLT.Text = "Obligatorios los días de lead time"
    chkObligarDiasLT.UseVisualStyleBackColor = IntKey21.Decode(-1896010207) <> 0
    Label16.AutoSize = IntKey22.Decode(-734073670) <> 0
    Label16.BackColor = System.Drawing.Color.Transparent
    Label16.Location = New System.Drawing.Point(IntKey23.Decode(-237670136), IntKey24.Decode(706025434))
    Label16.Name = "Label16"
    Label16.Size = New System.Drawing.Size(IntKey25.Decode(592460354), IntKey26.Decode(-389327085))
    Label16.TabIndex = IntKey05.Decode(1378940258)
    Label16.Text = "Días de lead time"
    Panel13.BorderStyle = CType(IntKey27.Decode(-245093316), System.Windows.Forms.BorderStyle)
    Panel13.Location = New System.Drawing.Point(IntKey28.Decode(1398844553), IntKey08.Decode(1399690034))
    Panel13.Name = "Panel13"
    Panel13.Size = New System.Drawing.Size(IntKey06.Decode(1190754926), IntKey12.Decode(-32294115))
    Panel13.TabIndex = IntKey29.Decode(-394928887)
    txtDiasLT.BackColor = System.Drawing.SystemColors.Control
    txtDiasLT.BorderStyle = CType(IntKey30.Decode(-924670550), System.Windows.Forms.BorderStyle)
    txtDiasLT.CharacterCasing = CType(IntKey30.Decode(-924670549), System.Windows.Forms.CharacterCasing)
    txtDiasLT.Location = New System.Drawing.Point(IntKey31.Decode(524477916), IntKey32.Decode(-421179237))
    txtDiasLT.Name = "txtDiasLT"
    txtDiasLT.Size = New System.Drawing.Size(IntKey33.Decode(-902017543), IntKey34.Decode(-271287629))
    txtDiasLT.TabIndex = IntKey29.Decode(-394928888)
    txtDiasLT.TextAlign = CType(IntKey35.Decode(-289507931), System.Windows.Forms.HorizontalAlignment)
    dgvCatPlaneacion.AllowUserToDeleteRows = IntKey36.Decode(-1546013707) <> 0
    dgvCatPlaneacion.AllowUserToResizeColumns = IntKey37.Decode(1167043489) <> 0
    dgvCatPlaneacion.AllowUserToResizeRows = IntKey38.Decode(1657699143) <> 0
    dgvCatPlaneacion.BackgroundColor = System.Drawing.Color.White
    dgvCatPlaneacion.BorderStyle = CType(IntKey39.Decode(-1613166250), System.Windows.Forms.BorderStyle)
    DataGridViewCellStyle37.Alignment = CType(IntKey40.Decode(832102089), System.Windows.Forms.DataGridViewContentAlignment)
    DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(IntKey11.Decode(978034169), System.Drawing.FontStyle), CType(IntKey41.Decode(-1566395980), System.Drawing.GraphicsUnit), CByte(IntKey42.Decode(1030233421)))
    DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle37.WrapMode = CType(IntKey43.Decode(1056821494), System.Windows.Forms.DataGridViewTriState)
    dgvCatPlaneacion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
    dgvCatPlaneacion.ColumnHeadersHeightSizeMode = CType(IntKey10.Decode(-1019444469), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
    Dim columnasPlaneacion As System.Windows.Forms.DataGridViewColumn() = New System.Windows.Forms.DataGridViewColumn(IntKey30.Decode(-924670552) - 1) {}
    columnasPlaneacion(IntKey05.Decode(1378940258)) = Me.Pdescrip
    columnasPlaneacion(IntKey44.Decode(-1195569193)) = Me.Pident
    dgvCatPlaneacion.Columns.AddRange(columnasPlaneacion)
    DataGridViewCellStyle38.Alignment = CType(IntKey30.Decode(-924670566), System.Windows.Forms.DataGridViewContentAlignment)
    DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(IntKey39.Decode(-1613166248), System.Drawing.FontStyle), CType(IntKey41.Decode(-1566395980), System.Drawing.GraphicsUnit), CByte(IntKey20.Decode(-2119584661)))
    DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle38.WrapMode = CType(IntKey45.Decode(-606850337), System.Windows.Forms.DataGridViewTriState)
    dgvCatPlaneacion.DefaultCellStyle = DataGridViewCellStyle38
    dgvCatPlaneacion.Location = New System.Drawing.Point(IntKey46.Decode(1372177631), IntKey47.Decode(-97509765))
    dgvCatPlaneacion.Margin = New System.Windows.Forms.Padding(IntKey12.Decode(-32294114))
    dgvCatPlaneacion.MultiSelect = IntKey48.Decode(-856298254) <> 0
    dgvCatPlaneacion.Name = "dgvCatPlaneacion"
    DataGridViewCellStyle39.Alignment = CType(IntKey08.Decode(1399690032), System.Windows.Forms.DataGridViewContentAlignment)
    DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(IntKey49.Decode(-625453490), System.Drawing.FontStyle), CType(IntKey50.Decode(2009406535), System.Drawing.GraphicsUnit), CByte(IntKey34.Decode(-271287680)))
    DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle39.WrapMode = CType(IntKey51.Decode(-1010917399), System.Windows.Forms.DataGridViewTriState)
    dgvCatPlaneacion.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
    dgvCatPlaneacion.RowHeadersVisible = IntKey52.Decode(-586293646) <> 0
    dgvCatPlaneacion.ScrollBars = CType(IntKey30.Decode(-924670552), System.Windows.Forms.ScrollBars)
    dgvCatPlaneacion.SelectionMode = CType(IntKey14.Decode(563697574), System.Windows.Forms.DataGridViewSelectionMode)
    dgvCatPlaneacion.Size = New System.Drawing.Size(IntKey53.Decode(906184100), IntKey54.Decode(-1538767527))
    dgvCatPlaneacion.StandardTab = IntKey55.Decode(-1371045204) <> 0
    dgvCatPlaneacion.TabIndex = IntKey13.Decode(-323861693)
    Pdescrip.AutoSizeMode = CType(IntKey05.Decode(1378940274), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
    Pdescrip.DataPropertyName = "descrip"
    Pdescrip.HeaderText = "Descripción"
    Pdescrip.Name = "Pdescrip"
    Pdescrip.Resizable = CType(IntKey56.Decode(-1070480826), System.Windows.Forms.DataGridViewTriState)
    Pdescrip.SortMode = CType(IntKey57.Decode(-107293473), System.Windows.Forms.DataGridViewColumnSortMode)
    Pident.DataPropertyName = "ident"
    Pident.HeaderText = "ident"
    Pident.Name = "Pident"
    Pident.ReadOnly = IntKey58.Decode(1435653527) <> 0
    Pident.Visible = IntKey43.Decode(1056821495) <> 0
    Panel24.BorderStyle = CType(IntKey59.Decode(-1351880599), System.Windows.Forms.BorderStyle)
    Panel24.Controls.Add(Me.Panel26)
    Panel24.Controls.Add(Me.txtFinLinea)
    Panel24.Controls.Add(Me.Label26)
    Panel24.Controls.Add(Me.Label25)
    Panel24.Controls.Add(Me.Panel25)
    Panel24.Controls.Add(Me.txtIniLinea)
    Panel24.Location = New System.Drawing.Point(IntKey60.Decode(384045171), IntKey06.Decode(1190754919))
    Panel24.Name = "Panel24"
    Panel24.Size = New System.Drawing.Size(IntKey15.Decode(-2090705677), IntKey61.Decode(1683280586))
    Panel24.TabIndex = IntKey21.Decode(-1896009987)
    Panel24.Visible = IntKey05.Decode(1378940258) <> 0
    Panel26.BorderStyle = CType(IntKey62.Decode(798391986), System.Windows.Forms.BorderStyle)
    Panel26.Location = New System.Drawing.Point(IntKey07.Decode(-1145747999), IntKey63.Decode(1535764240))
    Panel26.Name = "Panel26"
    Panel26.Size = New System.Drawing.Size(IntKey64.Decode(901080216), IntKey65.Decode(-2112237437))
    Panel26.TabIndex = IntKey35.Decode(-289507852)
    txtFinLinea.BackColor = System.Drawing.SystemColors.ControlLightLight
    txtFinLinea.BorderStyle = CType(IntKey13.Decode(-323861690), System.Windows.Forms.BorderStyle)
    txtFinLinea.CharacterCasing = CType(IntKey66.Decode(1581568558), System.Windows.Forms.CharacterCasing)
    txtFinLinea.Location = New System.Drawing.Point(IntKey67.Decode(1695969887), IntKey68.Decode(682347607))
    txtFinLinea.Name = "txtFinLinea"
    txtFinLinea.Size = New System.Drawing.Size(IntKey09.Decode(-100519720), IntKey69.Decode(410371631))
    txtFinLinea.TabIndex = IntKey57.Decode(-107292881)
    txtFinLinea.TextAlign = CType(IntKey38.Decode(1657699141), System.Windows.Forms.HorizontalAlignment)
    Label26.AutoSize = IntKey70.Decode(1139573731) <> 0
    Label26.BackColor = System.Drawing.Color.Transparent
    Label26.Location = New System.Drawing.Point(IntKey29.Decode(-394928777), IntKey14.Decode(563697597))
    Label26.Name = "Label26"
    Label26.Size = New System.Drawing.Size(IntKey71.Decode(-444228341), IntKey72.Decode(674316023))
    Label26.TabIndex = IntKey31.Decode(524477947)
    Label26.Text = "Linea termina en:"
    Label25.AutoSize = IntKey16.Decode(-1699698398) <> 0
    Label25.BackColor = System.Drawing.Color.Transparent
    Label25.Location = New System.Drawing.Point(IntKey70.Decode(1139573736), IntKey07.Decode(-1145748196))
    Label25.Name = "Label25"
    Label25.Size = New System.Drawing.Size(IntKey73.Decode(-1065516246), IntKey70.Decode(1139573743))
    Label25.TabIndex = IntKey54.Decode(-1538767297)
    Label25.Text = "Linea comienza en:"
    Panel25.BorderStyle = CType(IntKey04.Decode(1888357251), System.Windows.Forms.BorderStyle)
    Panel25.Location = New System.Drawing.Point(IntKey74.Decode(-1370596413), IntKey21.Decode(-1896010188))
    Panel25.Name = "Panel25"
    Panel25.Size = New System.Drawing.Size(IntKey75.Decode(-2043012447), IntKey45.Decode(-606850352))
    Panel25.TabIndex = IntKey76.Decode(175808168)
    txtIniLinea.BackColor = System.Drawing.SystemColors.ControlLightLight
    txtIniLinea.BorderStyle = CType(IntKey77.Decode(1908390590), System.Windows.Forms.BorderStyle)
    txtIniLinea.CharacterCasing = CType(IntKey33.Decode(-902017618), System.Windows.Forms.CharacterCasing)
    txtIniLinea.Location = New System.Drawing.Point(IntKey58.Decode(1435653738), IntKey78.Decode(1372039961))
    txtIniLinea.Name = "txtIniLinea"
    txtIniLinea.Size = New System.Drawing.Size(IntKey19.Decode(-994308363), IntKey79.Decode(-836663702))
    txtIniLinea.TabIndex = IntKey66.Decode(1581568626)
    txtIniLinea.TextAlign = CType(IntKey04.Decode(1888357252), System.Windows.Forms.HorizontalAlignment)
    tbpVentas.BackColor = System.Drawing.Color.Transparent
    tbpVentas.Controls.Add(Me.Panel3)
    tbpVentas.Controls.Add(Me.Panel35)
    tbpVentas.Controls.Add(Me.Panel14)
    tbpVentas.Controls.Add(Me.dgvCatVCierreP)
    tbpVentas.Controls.Add(Me.dgvCatVentas)
    tbpVentas.Location = New System.Drawing.Point(IntKey42.Decode(1030233425), IntKey24.Decode(706025400))
    tbpVentas.Name = "tbpVentas"
    tbpVentas.Padding = New System.Windows.Forms.Padding(IntKey28.Decode(1398844432))
    tbpVentas.Size = New System.Drawing.Size(IntKey62.Decode(798376157), IntKey40.Decode(832102222))
    tbpVentas.TabIndex = IntKey66.Decode(1581568545)
    tbpVentas.Text = "Ventas"
    tbpVentas.UseVisualStyleBackColor = IntKey80.Decode(1394607095) <> 0
    Panel3.Anchor = CType(IntKey15.Decode(-2090712197), System.Windows.Forms.AnchorStyles)
    Panel3.BackColor = System.Drawing.Color.WhiteSmoke
    Panel3.BackgroundImage = Global.My.Resources.Resources.degradado2
    Panel3.BackgroundImageLayout = CType(IntKey66.Decode(1581568556), System.Windows.Forms.ImageLayout)
    Panel3.Controls.Add(Me.Label3)
    Panel3.Location = New System.Drawing.Point(IntKey78.Decode(1372039965), IntKey69.Decode(410371878))
    Panel3.Name = "Panel3"
    Panel3.Size = New System.Drawing.Size(IntKey60.Decode(384045810), IntKey81.Decode(1953453658))
    Panel3.TabIndex = IntKey82.Decode(1891833814)
    Panel3.Visible = IntKey35.Decode(-289507929) <> 0
    Label3.AutoSize = IntKey20.Decode(-2119584664) <> 0
    Label3.BackColor = System.Drawing.Color.Transparent
    Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(IntKey57.Decode(-107293474), System.Drawing.FontStyle), CType(IntKey19.Decode(-994308456), System.Drawing.GraphicsUnit), CByte(IntKey41.Decode(-1566395983)))
    Label3.ForeColor = System.Drawing.Color.RoyalBlue
    Label3.Location = New System.Drawing.Point(IntKey37.Decode(1167043483), IntKey06.Decode(1190754994))
    Label3.Name = "Label3"
    Label3.Size = New System.Drawing.Size(IntKey51.Decode(-1010918118), IntKey55.Decode(-1371045214))
    Label3.TabIndex = IntKey79.Decode(-836663696)
    Label3.Text = "Catálogo de Motivos de Cierre de Pedidos"
    Panel35.Anchor = CType(IntKey52.Decode(-586293657), System.Windows.Forms.AnchorStyles)
    Panel35.BackColor = System.Drawing.Color.WhiteSmoke
    Panel35.BackgroundImage = Global.My.Resources.Resources.degradado2
    Panel35.BackgroundImageLayout = CType(IntKey03.Decode(-1217430374), System.Windows.Forms.ImageLayout)
    Panel35.Controls.Add(Me.Label38)
    Panel35.Location = New System.Drawing.Point(IntKey65.Decode(-2112237426), IntKey83.Decode(-1719043492))
    Panel35.Name = "Panel35"
    Panel35.Size = New System.Drawing.Size(IntKey71.Decode(-444228514), IntKey84.Decode(1638126023))
    Panel35.TabIndex = IntKey81.Decode(1953453713)
    Label38.AutoSize = IntKey85.Decode(1313515349) <> 0
    Label38.BackColor = System.Drawing.Color.Transparent
    Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(IntKey38.Decode(1657699142), System.Drawing.FontStyle), CType(IntKey77.Decode(1908390587), System.Drawing.GraphicsUnit), CByte(IntKey82.Decode(1891833729)))
    Label38.ForeColor = System.Drawing.Color.RoyalBlue
    Label38.Location = New System.Drawing.Point(IntKey43.Decode(1056821453), IntKey26.Decode(-389327080))
    Label38.Name = "Label38"
    Label38.Size = New System.Drawing.Size(IntKey69.Decode(410371930), IntKey10.Decode(-1019444418))
    Label38.TabIndex = IntKey05.Decode(1378940257)
    Label38.Text = "Catálogo de motivos de solicitud de suspensión"
    Panel14.BorderStyle = CType(IntKey17.Decode(-356417755), System.Windows.Forms.BorderStyle)
    Panel14.Controls.Add(Me.Panel15)
    Panel14.Controls.Add(Me.Label12)
    Panel14.Controls.Add(Me.Label13)
    Panel14.Controls.Add(Me.Label14)
    Panel14.Controls.Add(Me.chkOrdenCompra)
    Panel14.Controls.Add(Me.chkValStock)
    Panel14.Location = New System.Drawing.Point(IntKey34.Decode(-271287670), IntKey33.Decode(-902017583))
    Panel14.Name = "Panel14"
    Panel14.Size = New System.Drawing.Size(IntKey53.Decode(906184100), IntKey26.Decode(-389327066))
    Panel14.TabIndex = IntKey77.Decode(1908390588)
    Panel15.Controls.Add(Me.rdbTekno)
    Panel15.Controls.Add(Me.rdbAdmin)
    Panel15.Location = New System.Drawing.Point(IntKey11.Decode(978034331), IntKey20.Decode(-2119584643))
    Panel15.Name = "Panel15"
    Panel15.Size = New System.Drawing.Size(IntKey15.Decode(-2090712111), IntKey36.Decode(-1546013730))
    Panel15.TabIndex = IntKey29.Decode(-394928430)
    rdbTekno.AutoSize = IntKey99.Decode(1544770293) <> 0
    rdbTekno.Location = New System.Drawing.Point(IntKey70.Decode(1139573732), IntKey87.Decode(-1167724030))
    rdbTekno.Name = "rdbTekno"
    rdbTekno.Size = New System.Drawing.Size(IntKey86.Decode(1103607052), IntKey57.Decode(-107293458))
    rdbTekno.TabIndex = IntKey83.Decode(-1719043494)
    rdbTekno.TabStop = IntKey55.Decode(-1371045204) <> 0
    rdbTekno.Text = "LORLEREL i® Producción"
    rdbTekno.UseVisualStyleBackColor = IntKey04.Decode(1888357251) <> 0
    rdbTekno.Visible = IntKey39.Decode(-1613166248) <> 0
    rdbAdmin.AutoSize = IntKey88.Decode(1477640064) <> 0
    rdbAdmin.Location = New System.Drawing.Point(IntKey50.Decode(2009406534), IntKey39.Decode(-1613166250))
    rdbAdmin.Name = "rdbAdmin"
    rdbAdmin.Size = New System.Drawing.Size(IntKey44.Decode(-1195569315), IntKey69.Decode(410371635))
    rdbAdmin.TabIndex = IntKey80.Decode(1394607008)
    rdbAdmin.TabStop = IntKey73.Decode(-1065516216) <> 0
    rdbAdmin.Text = "LORLEREL i® Comercial"
    rdbAdmin.UseVisualStyleBackColor = IntKey19.Decode(-994308454) <> 0
    Label12.AutoSize = IntKey18.Decode(81382905) <> 0
    Label12.BackColor = System.Drawing.Color.Transparent
    Label12.Location = New System.Drawing.Point(IntKey57.Decode(-107293470), IntKey82.Decode(1891833737))
    Label12.Name = "Label12"
    Label12.Size = New System.Drawing.Size(IntKey34.Decode(-271287806), IntKey69.Decode(410371631))
    Label12.TabIndex = IntKey13.Decode(-323861690)
    Label12.Text = "Revisar orden de compra"
    Label13.AutoSize = IntKey01.Decode(-1582271163) <> 0
    Label13.BackColor = System.Drawing.Color.Transparent
    Label13.Location = New System.Drawing.Point(IntKey80.Decode(1394607099), IntKey33.Decode(-902017592))
    Label13.Name = "Label13"
    Label13.Size = New System.Drawing.Size(IntKey51.Decode(-1010918294), IntKey38.Decode(1657699154))
    Label13.TabIndex = IntKey26.Decode(-389327074)
    Label13.Text = "Validar suministro de stock"
    Label13.Visible = IntKey62.Decode(798391985) <> 0
    Label14.AutoSize = IntKey61.Decode(1683280615) <> 0
    Label14.BackColor = System.Drawing.Color.Transparent
    Label14.Location = New System.Drawing.Point(IntKey31.Decode(524477565), IntKey05.Decode(1378940258))
    Label14.Name = "Label14"
    Label14.Size = New System.Drawing.Size(IntKey89.Decode(-1212193370), IntKey66.Decode(1581568562))
    Label14.TabIndex = IntKey38.Decode(1657699143)
    Label14.Text = "Revisar lista de precios de:"
    chkOrdenCompra.AutoSize = IntKey77.Decode(1908390589) <> 0
    chkOrdenCompra.Location = New System.Drawing.Point(IntKey08.Decode(1399690152), IntKey64.Decode(901080930))
    chkOrdenCompra.Name = "chkOrdenCompra"
    chkOrdenCompra.Size = New System.Drawing.Size(IntKey26.Decode(-389327091), IntKey90.Decode(2130676538))
    chkOrdenCompra.TabIndex = IntKey91.Decode(-1101234781)
    chkOrdenCompra.UseVisualStyleBackColor = IntKey30.Decode(-924670549) <> 0
    chkValStock.AutoSize = IntKey55.Decode(-1371045204) <> 0
    chkValStock.Location = New System.Drawing.Point(IntKey39.Decode(-1613166144), IntKey86.Decode(1103604472))
    chkValStock.Name = "chkValStock"
    chkValStock.Size = New System.Drawing.Size(IntKey82.Decode(1891833744), IntKey81.Decode(1953453651))
    chkValStock.TabIndex = IntKey14.Decode(563697568)
    chkValStock.UseVisualStyleBackColor = IntKey48.Decode(-856298255) <> 0
    chkValStock.Visible = IntKey27.Decode(-245093313) <> 0
    dgvCatVCierreP.AllowUserToDeleteRows = IntKey28.Decode(1398844437) <> 0
    dgvCatVCierreP.AllowUserToResizeColumns = IntKey92.Decode(-136063659) <> 0
    dgvCatVCierreP.AllowUserToResizeRows = IntKey17.Decode(-356417756) <> 0
    dgvCatVCierreP.BackgroundColor = System.Drawing.Color.White
    dgvCatVCierreP.BorderStyle = CType(IntKey60.Decode(384045175), System.Windows.Forms.BorderStyle)
    DataGridViewCellStyle40.Alignment = CType(IntKey02.Decode(342427679), System.Windows.Forms.DataGridViewContentAlignment)
    DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(IntKey36.Decode(-1546013707), System.Drawing.FontStyle), CType(IntKey55.Decode(-1371045202), System.Drawing.GraphicsUnit), CByte(IntKey76.Decode(175808086)))
    DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle40.WrapMode = CType(IntKey93.Decode(384711369), System.Windows.Forms.DataGridViewTriState)
    dgvCatVCierreP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
    dgvCatVCierreP.ColumnHeadersHeightSizeMode = CType(IntKey71.Decode(-444228131), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
    Dim columnasCierre As System.Windows.Forms.DataGridViewColumn() = New System.Windows.Forms.DataGridViewColumn(IntKey56.Decode(-1070480823) - 1) {}
    columnasCierre(IntKey20.Decode(-2119584661)) = Me.VCPdescrip
    columnasCierre(IntKey04.Decode(1888357251)) = Me.VCPident
    columnasCierre(IntKey70.Decode(1139573730)) = Me.VCPdepto
    dgvCatVCierreP.Columns.AddRange(columnasCierre)
    DataGridViewCellStyle41.Alignment = CType(IntKey27.Decode(-245093297), System.Windows.Forms.DataGridViewContentAlignment)
    DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(IntKey90.Decode(2130676520), System.Drawing.FontStyle), CType(IntKey05.Decode(1378940257), System.Drawing.GraphicsUnit), CByte(IntKey94.Decode(921832669)))
    DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle41.WrapMode = CType(IntKey30.Decode(-924670552), System.Windows.Forms.DataGridViewTriState)
    dgvCatVCierreP.DefaultCellStyle = DataGridViewCellStyle41
    dgvCatVCierreP.Location = New System.Drawing.Point(IntKey72.Decode(674316030), IntKey68.Decode(682348363))
    dgvCatVCierreP.Margin = New System.Windows.Forms.Padding(IntKey36.Decode(-1546013701))
    dgvCatVCierreP.MultiSelect = IntKey53.Decode(906184473) <> 0
    dgvCatVCierreP.Name = "dgvCatVCierreP"
    DataGridViewCellStyle42.Alignment = CType(IntKey39.Decode(-1613166264), System.Windows.Forms.DataGridViewContentAlignment)
    DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(IntKey76.Decode(175808086), System.Drawing.FontStyle), CType(IntKey72.Decode(674316001), System.Drawing.GraphicsUnit), CByte(IntKey88.Decode(1477640065)))
    DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle42.WrapMode = CType(IntKey55.Decode(-1371045204), System.Windows.Forms.DataGridViewTriState)
    dgvCatVCierreP.RowHeadersDefaultCellStyle = DataGridViewCellStyle42
    dgvCatVCierreP.RowHeadersVisible = IntKey47.Decode(-97510957) <> 0
    dgvCatVCierreP.ScrollBars = CType(IntKey33.Decode(-902017619), System.Windows.Forms.ScrollBars)
    dgvCatVCierreP.SelectionMode = CType(IntKey84.Decode(1638125994), System.Windows.Forms.DataGridViewSelectionMode)
    dgvCatVCierreP.Size = New System.Drawing.Size(IntKey60.Decode(384045810), IntKey61.Decode(1683280434))
    dgvCatVCierreP.StandardTab = IntKey50.Decode(2009406537) <> 0
    dgvCatVCierreP.TabIndex = IntKey12.Decode(-32294120)
    dgvCatVCierreP.Visible = IntKey95.Decode(-1209354246) <> 0
    VCPdescrip.AutoSizeMode = CType(IntKey66.Decode(1581568561), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
    VCPdescrip.DataPropertyName = "descrip"
    VCPdescrip.HeaderText = "Descripción"
    VCPdescrip.Name = "VCPdescrip"
    VCPdescrip.Resizable = CType(IntKey56.Decode(-1070480826), System.Windows.Forms.DataGridViewTriState)
    VCPdescrip.SortMode = CType(IntKey07.Decode(-1145748761), System.Windows.Forms.DataGridViewColumnSortMode)
    VCPident.DataPropertyName = "ident"
    VCPident.HeaderText = "ident"
    VCPident.Name = "VCPident"
    VCPident.ReadOnly = IntKey87.Decode(-1167723786) <> 0
    VCPident.Visible = IntKey71.Decode(-444228189) <> 0
    VCPdepto.DataPropertyName = "depto"
    VCPdepto.HeaderText = "depto"
    VCPdepto.Name = "VCPdepto"
    VCPdepto.Visible = IntKey41.Decode(-1566395983) <> 0
    dgvCatVentas.AllowUserToDeleteRows = IntKey93.Decode(384711370) <> 0
    dgvCatVentas.AllowUserToResizeColumns = IntKey01.Decode(-1582271164) <> 0
    dgvCatVentas.AllowUserToResizeRows = IntKey28.Decode(1398844437) <> 0
    dgvCatVentas.BackgroundColor = System.Drawing.Color.White
    dgvCatVentas.BorderStyle = CType(IntKey21.Decode(-1896010208), System.Windows.Forms.BorderStyle)
    DataGridViewCellStyle43.Alignment = CType(IntKey35.Decode(-289507931), System.Windows.Forms.DataGridViewContentAlignment)
    DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(IntKey62.Decode(798391985), System.Drawing.FontStyle), CType(IntKey23.Decode(-237670121), System.Drawing.GraphicsUnit), CByte(IntKey62.Decode(798391985)))
    DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle43.WrapMode = CType(IntKey47.Decode(-97510932), System.Windows.Forms.DataGridViewTriState)
    dgvCatVentas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
    dgvCatVentas.ColumnHeadersHeightSizeMode = CType(IntKey92.Decode(-136063637), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
    Dim columnasVentas As System.Windows.Forms.DataGridViewColumn() = New System.Windows.Forms.DataGridViewColumn(IntKey42.Decode(1030233424) - 1) {}
    columnasVentas(IntKey62.Decode(798391985)) = Me.Vdescrip
    columnasVentas(IntKey07.Decode(-1145748762)) = Me.Vident
    columnasVentas(IntKey55.Decode(-1371045201)) = Me.Vdepto
    dgvCatVentas.Columns.AddRange(columnasVentas)
    DataGridViewCellStyle44.Alignment = CType(IntKey90.Decode(2130676536), System.Windows.Forms.DataGridViewContentAlignment)
    DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(IntKey28.Decode(1398844437), System.Drawing.FontStyle), CType(IntKey64.Decode(901080941), System.Drawing.GraphicsUnit), CByte(IntKey99.Decode(1544770292)))
    DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle44.WrapMode = CType(IntKey67.Decode(1695972703), System.Windows.Forms.DataGridViewTriState)
    dgvCatVentas.DefaultCellStyle = DataGridViewCellStyle44
    dgvCatVentas.Location = New System.Drawing.Point(IntKey75.Decode(-2043012471), IntKey74.Decode(-1370596403))
    dgvCatVentas.Margin = New System.Windows.Forms.Padding(IntKey66.Decode(1581568559))
    dgvCatVentas.MultiSelect = IntKey26.Decode(-389327074) <> 0
    dgvCatVentas.Name = "dgvCatVentas"
    DataGridViewCellStyle45.Alignment = CType(IntKey57.Decode(-107293457), System.Windows.Forms.DataGridViewContentAlignment)
    DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(IntKey42.Decode(1030233421), System.Drawing.FontStyle), CType(IntKey25.Decode(592460459), System.Drawing.GraphicsUnit), CByte(IntKey47.Decode(-97510957)))
    DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle45.WrapMode = CType(IntKey29.Decode(-394928420), System.Windows.Forms.DataGridViewTriState)
    dgvCatVentas.RowHeadersDefaultCellStyle = DataGridViewCellStyle45
    dgvCatVentas.RowHeadersVisible = IntKey24.Decode(706025440) <> 0
    dgvCatVentas.ScrollBars = CType(IntKey46.Decode(1372177627), System.Windows.Forms.ScrollBars)
    dgvCatVentas.SelectionMode = CType(IntKey87.Decode(-1167723785), System.Windows.Forms.DataGridViewSelectionMode)
    dgvCatVentas.Size = New System.Drawing.Size(IntKey53.Decode(906184100), IntKey81.Decode(1953453817))
    dgvCatVentas.StandardTab = IntKey86.Decode(1103604378) <> 0
    dgvCatVentas.TabIndex = IntKey80.Decode(1394607097)
    Vdescrip.AutoSizeMode = CType(IntKey70.Decode(1139573712), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
    Vdescrip.DataPropertyName = "descrip"
    Vdescrip.HeaderText = "Descripción"
    Vdescrip.Name = "Vdescrip"
    Vdescrip.Resizable = CType(IntKey47.Decode(-97510931), System.Windows.Forms.DataGridViewTriState)
    Vdescrip.SortMode = CType(IntKey58.Decode(1435653526), System.Windows.Forms.DataGridViewColumnSortMode)
    Vident.DataPropertyName = "ident"
    Vident.HeaderText = "ident"
    Vident.Name = "Vident"
    Vident.ReadOnly = IntKey49.Decode(-625453503) <> 0
    Vident.Visible = IntKey50.Decode(2009406538) <> 0
    Vdepto.DataPropertyName = "depto"
    Vdepto.HeaderText = "depto"
    Vdepto.Name = "Vdepto"
    Vdepto.Visible = IntKey46.Decode(1372177621) <> 0
    tbpFuncionalidad.Controls.Add(Me.stackPanel1)
    tbpFuncionalidad.Controls.Add(Me.Panel29)
    tbpFuncionalidad.Location = New System.Drawing.Point(IntKey12.Decode(-32294120), IntKey37.Decode(1167043577))
    tbpFuncionalidad.Name = "tbpFuncionalidad"
    tbpFuncionalidad.Padding = New System.Windows.Forms.Padding(IntKey50.Decode(2009406535))
    tbpFuncionalidad.Size = New System.Drawing.Size(IntKey94.Decode(921833321), IntKey37.Decode(1166562596))
    tbpFuncionalidad.TabIndex = IntKey83.Decode(-1719043425)
    tbpFuncionalidad.Text = "Funcionalidad"
    tbpFuncionalidad.UseVisualStyleBackColor = IntKey35.Decode(-289507932) <> 0
    stackPanel1.Anchor = CType(IntKey45.Decode(-606850334), System.Windows.Forms.AnchorStyles)
    stackPanel1.AutoScroll = IntKey90.Decode(2130676521) <> 0
    stackPanel1.BackColor = System.Drawing.SystemColors.Control
    stackPanel1.BorderStyle = CType(IntKey86.Decode(1103604378), System.Windows.Forms.BorderStyle)
    stackPanel1.Controls.Add(Me.grb01)
    stackPanel1.Controls.Add(Me.grb02)
    stackPanel1.Controls.Add(Me.grb03)
    stackPanel1.Controls.Add(Me.grb04)
    stackPanel1.Controls.Add(Me.grb05)
    stackPanel1.Controls.Add(Me.grb06)
    stackPanel1.Controls.Add(Me.grb07)
    stackPanel1.Location = New System.Drawing.Point(IntKey87.Decode(-1167723779), IntKey23.Decode(-237670121))
    stackPanel1.Name = "stackPanel1"
    stackPanel1.Size = New System.Drawing.Size(IntKey34.Decode(-271287032), IntKey14.Decode(563697350))
    stackPanel1.TabIndex = IntKey24.Decode(706025373)
    grb01.Controls.Add(Me.btnMp)
    grb01.Controls.Add(Me.rdbEstruMisProd)
    grb01.Controls.Add(Me.rdbEstruDifProd)
    grb01.Controls.Add(Me.Panel30)
    grb01.Location = New System.Drawing.Point(IntKey79.Decode(-836663696), IntKey96.Decode(-1231627070))
    grb01.Name = "grb01"
    grb01.Size = New System.Drawing.Size(IntKey83.Decode(-1719057034), IntKey35.Decode(-289507864))
    grb01.TabIndex = IntKey80.Decode(1394607094)
    grb01.TabStop = IntKey52.Decode(-586293646) <> 0
    btnMp.Image = Global.My.Resources.Resources.magnifier_zoom_actual_equal
    btnMp.ImageAlign = CType(IntKey65.Decode(-2112237420), System.Drawing.ContentAlignment)
    btnMp.Location = New System.Drawing.Point(IntKey72.Decode(674316260), IntKey06.Decode(1190754923))
    btnMp.Name = "btnMp"
    btnMp.Size = New System.Drawing.Size(IntKey20.Decode(-2119584656), IntKey97.Decode(824194463))
    btnMp.TabIndex = IntKey65.Decode(-2112237483)
    btnMp.TextAlign = CType(IntKey18.Decode(81382456), System.Drawing.ContentAlignment)
    btnMp.UseVisualStyleBackColor = IntKey36.Decode(-1546013708) <> 0
    btnMp.Visible = IntKey91.Decode(-1101234782) <> 0
    rdbEstruMisProd.AutoSize = IntKey97.Decode(824194485) <> 0
    rdbEstruMisProd.Location = New System.Drawing.Point(IntKey23.Decode(-237670133), IntKey58.Decode(1435653545))
    rdbEstruMisProd.Name = "rdbEstruMisProd"
    rdbEstruMisProd.Size = New System.Drawing.Size(IntKey67.Decode(1695969867), IntKey07.Decode(-1145748202))
    rdbEstruMisProd.TabIndex = IntKey56.Decode(-1070480826)
    rdbEstruMisProd.TabStop = IntKey85.Decode(1313515349) <> 0
    rdbEstruMisProd.Text = "Código de producto independiente del proceso"
    rdbEstruMisProd.UseVisualStyleBackColor = IntKey24.Decode(706025441) <> 0
    rdbEstruMisProd.Visible = IntKey65.Decode(-2112237436) <> 0
    rdbEstruDifProd.AutoSize = IntKey69.Decode(410371619) <> 0
    rdbEstruDifProd.Location = New System.Drawing.Point(IntKey55.Decode(-1371045206), IntKey72.Decode(674315785))
    rdbEstruDifProd.Name = "rdbEstruDifProd"
    rdbEstruDifProd.Size = New System.Drawing.Size(IntKey15.Decode(-2090705851), IntKey76.Decode(175808103))
    rdbEstruDifProd.TabIndex = IntKey14.Decode(563697575)
    rdbEstruDifProd.TabStop = IntKey43.Decode(1056821494) <> 0
    rdbEstruDifProd.Text = "Diferentes códigos de producto por proceso requerido"
    rdbEstruDifProd.UseVisualStyleBackColor = IntKey51.Decode(-1010917399) <> 0
    Panel30.Anchor = CType(IntKey38.Decode(1657699154), System.Windows.Forms.AnchorStyles)
    Panel30.BackColor = System.Drawing.Color.WhiteSmoke
    Panel30.BackgroundImage = Global.My.Resources.Resources.degradado2
    Panel30.BackgroundImageLayout = CType(IntKey26.Decode(-389327079), System.Windows.Forms.ImageLayout)
    Panel30.Controls.Add(Me.Label32)
    Panel30.Controls.Add(Me.ptbOpc1)
    Panel30.Location = New System.Drawing.Point(IntKey36.Decode(-1546013705), IntKey48.Decode(-856298254))
    Panel30.Name = "Panel30"
    Panel30.Size = New System.Drawing.Size(IntKey10.Decode(-1019444579), IntKey63.Decode(1535764241))
    Panel30.TabIndex = IntKey85.Decode(1313515350)
    Label32.AutoSize = IntKey71.Decode(-444228190) <> 0
    Label32.BackColor = System.Drawing.Color.Transparent
    Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(IntKey59.Decode(-1351880599), System.Drawing.FontStyle), CType(IntKey14.Decode(563697569), System.Drawing.GraphicsUnit), CByte(IntKey41.Decode(-1566395983)))
    Label32.ForeColor = System.Drawing.Color.RoyalBlue
    Label32.Location = New System.Drawing.Point(IntKey06.Decode(1190754998), IntKey75.Decode(-2043012459))
    Label32.Name = "Label32"
    Label32.Size = New System.Drawing.Size(IntKey26.Decode(-389326930), IntKey34.Decode(-271287631))
    Label32.TabIndex = IntKey59.Decode(-1351880597)
    Label32.Text = "Generación de estructuras"
    ptbOpc1.BackColor = System.Drawing.Color.Transparent
    ptbOpc1.Image = Global.My.Resources.Resources.ExpanderDown
    ptbOpc1.ImeMode = CType(IntKey74.Decode(-1370596497), System.Windows.Forms.ImeMode)
    ptbOpc1.Location = New System.Drawing.Point(IntKey16.Decode(-1699694711), IntKey17.Decode(-356417756))
    ptbOpc1.Name = "ptbOpc1"
    ptbOpc1.Size = New System.Drawing.Size(IntKey95.Decode(-1209354283), IntKey64.Decode(901080959))
    ptbOpc1.SizeMode = CType(IntKey48.Decode(-856298256), System.Windows.Forms.PictureBoxSizeMode)
    ptbOpc1.TabIndex = IntKey69.Decode(410371620)
    ptbOpc1.TabStop = IntKey49.Decode(-625453490) <> 0
    grb02.Controls.Add(Me.rdbOrdProd)
    grb02.Controls.Add(Me.rdbPedido)
    grb02.Controls.Add(Me.Panel31)
    grb02.Location = New System.Drawing.Point(IntKey52.Decode(-586293651), IntKey49.Decode(-625453060))
    grb02.Name = "grb02"
    grb02.Size = New System.Drawing.Size(IntKey96.Decode(-1231627335), IntKey52.Decode(-586293592))
    grb02.TabIndex = IntKey96.Decode(-1231627065)
    grb02.TabStop = IntKey76.Decode(175808086) <> 0
    rdbOrdProd.AutoSize = IntKey76.Decode(175808087) <> 0
    rdbOrdProd.Location = New System.Drawing.Point(IntKey04.Decode(1888357273), IntKey49.Decode(-625453552))
    rdbOrdProd.Name = "rdbOrdProd"
    rdbOrdProd.Size = New System.Drawing.Size(IntKey37.Decode(1166562441), IntKey73.Decode(-1065516200))
    rdbOrdProd.TabIndex = IntKey72.Decode(674316001)
    rdbOrdProd.TabStop = IntKey34.Decode(-271287673) <> 0
    rdbOrdProd.Text = "Órdenes de producción con o sin asignación a pedido"
    rdbOrdProd.UseVisualStyleBackColor = IntKey87.Decode(-1167723786) <> 0
    rdbPedido.AutoSize = IntKey12.Decode(-32294115) <> 0
    rdbPedido.Location = New System.Drawing.Point(IntKey49.Decode(-625453498), IntKey50.Decode(2009400235))
    rdbPedido.Name = "rdbPedido"
    rdbPedido.Size = New System.Drawing.Size(IntKey38.Decode(1657698849), IntKey24.Decode(706025425))
    rdbPedido.TabIndex = IntKey14.Decode(563697568)
    rdbPedido.TabStop = IntKey45.Decode(-606850352) <> 0
    rdbPedido.Text = "Asignada siempre a un pedido del sistema"
    rdbPedido.UseVisualStyleBackColor = IntKey46.Decode(1372177626) <> 0
    Panel31.Anchor = CType(IntKey73.Decode(-1065516220), System.Windows.Forms.AnchorStyles)
    Panel31.BackColor = System.Drawing.Color.WhiteSmoke
    Panel31.BackgroundImage = Global.My.Resources.Resources.degradado2
    Panel31.BackgroundImageLayout = CType(IntKey10.Decode(-1019444470), System.Windows.Forms.ImageLayout)
    Panel31.Controls.Add(Me.Label34)
    Panel31.Controls.Add(Me.ptbOpc2)
    Panel31.Location = New System.Drawing.Point(IntKey01.Decode(-1582271162), IntKey57.Decode(-107293473))
    Panel31.Name = "Panel31"
    Panel31.Size = New System.Drawing.Size(IntKey71.Decode(-444228560), IntKey21.Decode(-1896010188))
    Panel31.TabIndex = IntKey98.Decode(1714217779)
    Label34.AutoSize = IntKey99.Decode(1544770293) <> 0
    Label34.BackColor = System.Drawing.Color.Transparent
    Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(IntKey95.Decode(-1209354247), System.Drawing.FontStyle), CType(IntKey67.Decode(1695972702), System.Drawing.GraphicsUnit), CByte(IntKey06.Decode(1190754992)))
    Label34.ForeColor = System.Drawing.Color.RoyalBlue
    Label34.Location = New System.Drawing.Point(IntKey95.Decode(-1209354300), IntKey70.Decode(1139573733))
    Label34.Name = "Label34"
    Label34.Size = New System.Drawing.Size(IntKey31.Decode(524477526), IntKey93.Decode(384711227))
    Label34.TabIndex = IntKey44.Decode(-1195569196)
    Label34.Text = "Manejo de órdenes de producción"
    ptbOpc2.BackColor = System.Drawing.Color.Transparent
    ptbOpc2.Image = Global.My.Resources.Resources.ExpanderDown
    ptbOpc2.ImeMode = CType(IntKey42.Decode(1030233421), System.Windows.Forms.ImeMode)
    ptbOpc2.Location = New System.Drawing.Point(IntKey13.Decode(-323861777), IntKey91.Decode(-1101234781))
    ptbOpc2.Name = "ptbOpc2"
    ptbOpc2.Size = New System.Drawing.Size(IntKey36.Decode(-1546013720), IntKey95.Decode(-1209354283))
    ptbOpc2.SizeMode = CType(IntKey49.Decode(-625453504), System.Windows.Forms.PictureBoxSizeMode)
    ptbOpc2.TabIndex = IntKey71.Decode(-444228131)
    ptbOpc2.TabStop = IntKey50.Decode(2009406538) <> 0
    grb03.Controls.Add(Me.pnlSeries)
    grb03.Controls.Add(Me.rdbEntTotal)
    grb03.Controls.Add(Me.rdbAutomatico)
    grb03.Controls.Add(Me.GroupBox1)
    grb03.Controls.Add(Me.rdbManual)
    grb03.Controls.Add(Me.Panel32)
    grb03.Location = New System.Drawing.Point(IntKey07.Decode(-1145748768), IntKey48.Decode(-856300712))
    grb03.Name = "grb03"
    grb03.Size = New System.Drawing.Size(IntKey72.Decode(674316117), IntKey10.Decode(-1019444261))
    grb03.TabIndex = IntKey07.Decode(-1145748762)
    grb03.TabStop = IntKey50.Decode(2009406538) <> 0
    pnlSeries.BorderStyle = CType(IntKey04.Decode(1888357251), System.Windows.Forms.BorderStyle)
    pnlSeries.Controls.Add(Me.Panel27)
    pnlSeries.Controls.Add(Me.GroupBox2)
    pnlSeries.Location = New System.Drawing.Point(IntKey94.Decode(921832530), IntKey28.Decode(1398844596))
    pnlSeries.Name = "pnlSeries"
    pnlSeries.Size = New System.Drawing.Size(IntKey10.Decode(-1019444632), IntKey01.Decode(-1582271099))
    pnlSeries.TabIndex = IntKey60.Decode(384046003)
    pnlSeries.Visible = IntKey69.Decode(410371618) <> 0
    Panel27.AutoSize = IntKey14.Decode(563697575) <> 0
    Panel27.BackgroundImage = Global.My.Resources.Resources.degradado2
    Panel27.BackgroundImageLayout = CType(IntKey37.Decode(1167043492), System.Windows.Forms.ImageLayout)
    Panel27.Controls.Add(Me.Label27)
    Panel27.Controls.Add(Me.ToolStrip1)
    Panel27.Location = New System.Drawing.Point(IntKey75.Decode(-2043012461), IntKey38.Decode(1657699142))
    Panel27.Name = "Panel27"
    Panel27.Size = New System.Drawing.Size(IntKey27.Decode(-245092716), IntKey48.Decode(-856298289))
    Panel27.TabIndex = IntKey99.Decode(1544770317)
    Label27.BackColor = System.Drawing.Color.Transparent
    Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType(IntKey39.Decode(-1613166249), System.Drawing.FontStyle), CType(IntKey10.Decode(-1019444470), System.Drawing.GraphicsUnit), CByte(IntKey49.Decode(-625453490)))
    Label27.ForeColor = System.Drawing.Color.SteelBlue
    Label27.Location = New System.Drawing.Point(IntKey64.Decode(901080268), IntKey88.Decode(1477640065))
    Label27.Margin = New System.Windows.Forms.Padding(IntKey89.Decode(-1212193238), IntKey44.Decode(-1195569200), IntKey63.Decode(1535764284), IntKey59.Decode(-1351880600))
    Label27.Name = "Label27"
    Label27.Size = New System.Drawing.Size(IntKey43.Decode(1056821365), IntKey34.Decode(-271287648))
    Label27.TabIndex = IntKey49.Decode(-625453503)
    Label27.Text = "Asignación de Series"
    Label27.TextAlign = CType(IntKey04.Decode(1888357346), System.Drawing.ContentAlignment)
    ToolStrip1.BackColor = System.Drawing.Color.Transparent
    ToolStrip1.GripStyle = CType(IntKey37.Decode(1167043489), System.Windows.Forms.ToolStripGripStyle)
    ToolStrip1.ImageScalingSize = New System.Drawing.Size(IntKey69.Decode(410371638), IntKey78.Decode(1372039980))
    Dim itemsSeries As System.Windows.Forms.ToolStripItem() = New System.Windows.Forms.ToolStripItem(IntKey82.Decode(1891833741) - 1) {}
    itemsSeries(IntKey06.Decode(1190754992)) = Me.ToolStripButton4
    itemsSeries(IntKey48.Decode(-856298255)) = Me.ToolStripButton5
    itemsSeries(IntKey18.Decode(81382854)) = Me.ToolStripSeparator1
    itemsSeries(IntKey29.Decode(-394928430)) = Me.ToolStripButton6
    ToolStrip1.Items.AddRange(itemsSeries)
    ToolStrip1.Location = New System.Drawing.Point(IntKey47.Decode(-97510957), IntKey27.Decode(-245093313))
    ToolStrip1.Name = "ToolStrip1"
    ToolStrip1.RenderMode = CType(IntKey07.Decode(-1145748762), System.Windows.Forms.ToolStripRenderMode)
    ToolStrip1.Size = New System.Drawing.Size(IntKey34.Decode(-271287169), IntKey78.Decode(1372039994))
    ToolStrip1.TabIndex = IntKey74.Decode(-1370596509)
    ToolStrip1.Text = "ToolStrip1"
    ToolStripButton4.Image = Global.My.Resources.Resources.si
    ToolStripButton4.ImageAlign = CType(IntKey54.Decode(-1538767303), System.Drawing.ContentAlignment)
    ToolStripButton4.ImageScaling = CType(IntKey37.Decode(1167043489), System.Windows.Forms.ToolStripItemImageScaling)
    ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
    ToolStripButton4.Name = "ToolStripButton4"
    ToolStripButton4.Size = New System.Drawing.Size(IntKey76.Decode(175808130), IntKey42.Decode(1030233456))
    ToolStripButton4.Text = "Aceptar"
    ToolStripButton4.TextImageRelation = CType(IntKey34.Decode(-271287673), System.Windows.Forms.TextImageRelation)
    ToolStripButton5.Image = Global.My.Resources.Resources.cross
    ToolStripButton5.ImageAlign = CType(IntKey22.Decode(-734073669), System.Drawing.ContentAlignment)
    ToolStripButton5.ImageScaling = CType(IntKey57.Decode(-107293473), System.Windows.Forms.ToolStripItemImageScaling)
    ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
    ToolStripButton5.Name = "ToolStripButton5"
    ToolStripButton5.Size = New System.Drawing.Size(IntKey29.Decode(-394928412), IntKey65.Decode(-2112237407))
    ToolStripButton5.Text = "Cancelar"
    ToolStripButton5.TextAlign = CType(IntKey54.Decode(-1538767809), System.Drawing.ContentAlignment)
    ToolStripButton5.TextImageRelation = CType(IntKey37.Decode(1167043494), System.Windows.Forms.TextImageRelation)
    ToolStripSeparator1.Name = "ToolStripSeparator1"
    ToolStripSeparator1.Size = New System.Drawing.Size(IntKey41.Decode(-1566395989), IntKey63.Decode(1535764224))
    ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
    ToolStripButton6.ImageAlign = CType(IntKey79.Decode(-836663695), System.Drawing.ContentAlignment)
    ToolStripButton6.ImageScaling = CType(IntKey58.Decode(1435653526), System.Windows.Forms.ToolStripItemImageScaling)
    ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
    ToolStripButton6.Name = "ToolStripButton6"
    ToolStripButton6.Size = New System.Drawing.Size(IntKey98.Decode(1714217749), IntKey02.Decode(342427710))
    ToolStripButton6.Text = "  Salir"
    ToolStripButton6.TextAlign = CType(IntKey53.Decode(906183961), System.Drawing.ContentAlignment)
    ToolStripButton6.TextImageRelation = CType(IntKey10.Decode(-1019444468), System.Windows.Forms.TextImageRelation)
    ToolStripButton6.Visible = IntKey99.Decode(1544770292) <> 0
    GroupBox2.Controls.Add(Me.dgvSeries)
    GroupBox2.Location = New System.Drawing.Point(IntKey54.Decode(-1538767303), IntKey67.Decode(1695972735))
    GroupBox2.Name = "GroupBox2"
    GroupBox2.Size = New System.Drawing.Size(IntKey53.Decode(906183803), IntKey37.Decode(1166562317))
    GroupBox2.TabIndex = IntKey74.Decode(-1370596594)
    GroupBox2.TabStop = IntKey23.Decode(-237670128) <> 0
    dgvSeries.AllowUserToAddRows = IntKey20.Decode(-2119584661) <> 0
    dgvSeries.AllowUserToDeleteRows = IntKey66.Decode(1581568545) <> 0
    dgvSeries.AllowUserToResizeColumns = IntKey69.Decode(410371618) <> 0
    dgvSeries.AllowUserToResizeRows = IntKey11.Decode(978034169) <> 0
    dgvSeries.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
    dgvSeries.BorderStyle = CType(IntKey91.Decode(-1101234784), System.Windows.Forms.BorderStyle)
  End Sub

End Class
End Namespace
