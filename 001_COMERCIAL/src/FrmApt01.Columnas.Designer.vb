Namespace COMERCIAL
Partial Class FrmApt01
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmApt01))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle1.Alignment = CType(LayoutConstant01.Value(-394928865), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn14.HeaderText = "Ord. Pro"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = LayoutConstant02.Value(-271287673) <> 0
        Me.DataGridViewTextBoxColumn14.Resizable = CType(LayoutConstant03.Value(901080940), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn14.SortMode = CType(LayoutConstant04.Value(-100519674), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn14.Visible = LayoutConstant05.Value(-1546013707) <> 0
        Me.DataGridViewTextBoxColumn14.Width = LayoutConstant06.Value(-2043012274)
        Me.DataGridViewTextBoxColumn15.HeaderText = "idProd"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = LayoutConstant07.Value(-245093316) <> 0
        Me.DataGridViewTextBoxColumn15.Resizable = CType(LayoutConstant08.Value(906184487), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn15.SortMode = CType(LayoutConstant07.Value(-245093313), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn15.Visible = LayoutConstant09.Value(-97510957) <> 0
        Me.DataGridViewTextBoxColumn15.Width = LayoutConstant01.Value(-394928886)
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = CType(LayoutConstant10.Value(2130676536), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle2.Alignment = CType(LayoutConstant11.Value(342427676), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn16.HeaderText = "idAlm"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Visible = LayoutConstant12.Value(1167043489) <> 0
        Me.DataGridViewTextBoxColumn17.AutoSizeMode = CType(LayoutConstant13.Value(-323861674), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle3.Alignment = CType(LayoutConstant12.Value(1167043553), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn17.HeaderText = "idUnidad"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = LayoutConstant14.Value(-389327073) <> 0
        Me.DataGridViewTextBoxColumn17.Resizable = CType(LayoutConstant15.Value(1399689922), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn17.SortMode = CType(LayoutConstant13.Value(-323861690), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn17.Visible = LayoutConstant16.Value(1888357250) <> 0
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = CType(LayoutConstant17.Value(-2090712194), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle4.Alignment = CType(LayoutConstant18.Value(1435653510), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn18.HeaderText = "Lote"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = LayoutConstant11.Value(342427676) <> 0
        Me.DataGridViewTextBoxColumn18.Resizable = CType(LayoutConstant19.Value(832102089), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn18.SortMode = CType(LayoutConstant20.Value(563697574), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn18.Visible = LayoutConstant21.Value(1190754992) <> 0
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = CType(LayoutConstant22.Value(-1195569248), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle5.Alignment = CType(LayoutConstant23.Value(-1613166264), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn19.HeaderText = "DoctoExt"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = LayoutConstant24.Value(-1070480825) <> 0
        Me.DataGridViewTextBoxColumn19.Resizable = CType(LayoutConstant23.Value(-1613166250), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn19.SortMode = CType(LayoutConstant23.Value(-1613166248), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn19.Visible = LayoutConstant05.Value(-1546013707) <> 0
        Me.DataGridViewTextBoxColumn20.AutoSizeMode = CType(LayoutConstant25.Value(384045957), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle6.Alignment = CType(LayoutConstant26.Value(-902017553), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn20.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Visible = LayoutConstant03.Value(901080938) <> 0
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = CType(LayoutConstant08.Value(906184489), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle7.Alignment = CType(LayoutConstant19.Value(832102107), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn21.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = LayoutConstant27.Value(-1351880599) <> 0
        Me.DataGridViewTextBoxColumn21.Resizable = CType(LayoutConstant28.Value(1581568559), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn21.SortMode = CType(LayoutConstant23.Value(-1613166248), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn21.Visible = LayoutConstant29.Value(-1065516215) <> 0
        Me.DataGridViewTextBoxColumn22.AutoSizeMode = CType(LayoutConstant30.Value(1695972689), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle8.Alignment = CType(LayoutConstant31.Value(410371682), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle8.Format = "N3"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn22.HeaderText = "Almacén"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = LayoutConstant01.Value(-394928420) <> 0
        Me.DataGridViewTextBoxColumn22.Resizable = CType(LayoutConstant22.Value(-1195569194), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn22.SortMode = CType(LayoutConstant32.Value(592460452), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn22.Visible = LayoutConstant33.Value(1394607094) <> 0
        DataGridViewCellStyle9.Alignment = CType(LayoutConstant34.Value(-606850287), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn23.Frozen = LayoutConstant35.Value(-1371045204) <> 0
        Me.DataGridViewTextBoxColumn23.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = LayoutConstant36.Value(1372039967) <> 0
        Me.DataGridViewTextBoxColumn23.Resizable = CType(LayoutConstant37.Value(-1167723786), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn23.SortMode = CType(LayoutConstant38.Value(-1896010194), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn23.Width = LayoutConstant11.Value(342427695)
        Me.DataGridViewTextBoxColumn24.AutoSizeMode = CType(LayoutConstant39.Value(1030233437), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle10.Alignment = CType(LayoutConstant40.Value(-1566396303), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn24.Frozen = LayoutConstant28.Value(1581568558) <> 0
        Me.DataGridViewTextBoxColumn24.HeaderText = "Ord. Prod."
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = LayoutConstant33.Value(1394607095) <> 0
        Me.DataGridViewTextBoxColumn25.AutoSizeMode = CType(LayoutConstant41.Value(-1719043435), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle11.Alignment = CType(LayoutConstant01.Value(-394928673), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle11.Format = "N3"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn25.Frozen = LayoutConstant30.Value(1695972672) <> 0
        Me.DataGridViewTextBoxColumn25.HeaderText = "idProd"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = LayoutConstant42.Value(1313515349) <> 0
        Me.DataGridViewTextBoxColumn25.Visible = LayoutConstant43.Value(1378940258) <> 0
        Me.DataGridViewTextBoxColumn26.AutoSizeMode = CType(LayoutConstant44.Value(-444228141), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle12.Alignment = CType(LayoutConstant26.Value(-902017553), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn26.Frozen = LayoutConstant03.Value(901080939) <> 0
        Me.DataGridViewTextBoxColumn26.HeaderText = "idAlm"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = LayoutConstant11.Value(342427676) <> 0
        Me.DataGridViewTextBoxColumn26.Resizable = CType(LayoutConstant45.Value(-289507931), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn26.SortMode = CType(LayoutConstant14.Value(-389327074), System.Windows.Forms.DataGridViewColumnSortMode)
        DataGridViewCellStyle13.Alignment = CType(LayoutConstant46.Value(1544770293), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn27.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn27.Frozen = LayoutConstant47.Value(-1010917399) <> 0
        Me.DataGridViewTextBoxColumn27.HeaderText = "idUnidad"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = LayoutConstant19.Value(832102088) <> 0
        Me.DataGridViewTextBoxColumn27.Width = LayoutConstant33.Value(1394606984)
        Me.DataGridViewTextBoxColumn28.AutoSizeMode = CType(LayoutConstant48.Value(-924670566), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle14.Alignment = CType(LayoutConstant49.Value(-1370596561), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn28.HeaderText = "Lote"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = LayoutConstant50.Value(-356417755) <> 0
        DataGridViewCellStyle15.Alignment = CType(LayoutConstant51.Value(81382856), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn29.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn29.Frozen = LayoutConstant34.Value(-606850352) <> 0
        Me.DataGridViewTextBoxColumn29.HeaderText = "DoctoExt"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = LayoutConstant29.Value(-1065516216) <> 0
        Me.DataGridViewTextBoxColumn29.Resizable = CType(LayoutConstant52.Value(1714217776), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn29.SortMode = CType(LayoutConstant53.Value(921832669), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn29.Visible = LayoutConstant54.Value(-1538767297) <> 0
        Me.DataGridViewTextBoxColumn29.Width = LayoutConstant55.Value(-734073621)
        DataGridViewCellStyle16.Alignment = CType(LayoutConstant56.Value(978034153), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn30.Frozen = LayoutConstant24.Value(-1070480825) <> 0
        Me.DataGridViewTextBoxColumn30.HeaderText = "idUnidad"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = LayoutConstant57.Value(1398844434) <> 0
        Me.DataGridViewTextBoxColumn30.Resizable = CType(LayoutConstant50.Value(-356417754), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn30.SortMode = CType(LayoutConstant58.Value(-301259706), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn30.Width = LayoutConstant10.Value(2130675952)
        Me.DataGridViewTextBoxColumn31.Frozen = LayoutConstant16.Value(1888357251) <> 0
        Me.DataGridViewTextBoxColumn31.HeaderText = "Lote"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = LayoutConstant27.Value(-1351880599) <> 0
        Me.DataGridViewTextBoxColumn31.Resizable = CType(LayoutConstant59.Value(-625453504), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn31.SortMode = CType(LayoutConstant60.Value(-2119584661), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn31.Width = LayoutConstant06.Value(-2043012238)
        Me.DataGridViewTextBoxColumn32.AutoSizeMode = CType(LayoutConstant57.Value(1398844453), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn32.Frozen = LayoutConstant18.Value(1435653527) <> 0
        Me.DataGridViewTextBoxColumn32.HeaderText = "Existencias"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = LayoutConstant61.Value(1638125995) <> 0
        Me.DataGridViewTextBoxColumn32.Resizable = CType(LayoutConstant31.Value(410371620), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn32.SortMode = CType(LayoutConstant24.Value(-1070480828), System.Windows.Forms.DataGridViewColumnSortMode)
        DataGridViewCellStyle17.Alignment = CType(LayoutConstant62.Value(1535764285), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn33.Frozen = LayoutConstant51.Value(81382905) <> 0
        Me.DataGridViewTextBoxColumn33.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = LayoutConstant63.Value(-237670127) <> 0
        Me.DataGridViewTextBoxColumn33.Resizable = CType(LayoutConstant35.Value(-1371045201), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn33.SortMode = CType(LayoutConstant59.Value(-625453490), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn33.Width = LayoutConstant64.Value(682347539)
        Me.DataGridViewTextBoxColumn34.Frozen = LayoutConstant65.Value(1953453646) <> 0
        Me.DataGridViewTextBoxColumn34.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.Resizable = CType(LayoutConstant01.Value(-394928419), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn34.SortMode = CType(LayoutConstant66.Value(-1145748761), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn34.Width = LayoutConstant05.Value(-1546013811)
        Me.DataGridViewTextBoxColumn35.AutoSizeMode = CType(LayoutConstant11.Value(342427661), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle18.Alignment = CType(LayoutConstant19.Value(832102027), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle18.Format = "N3"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn35.Frozen = LayoutConstant12.Value(1167043494) <> 0
        Me.DataGridViewTextBoxColumn35.HeaderText = "Almacén"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Resizable = CType(LayoutConstant31.Value(410371620), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn35.SortMode = CType(LayoutConstant35.Value(-1371045203), System.Windows.Forms.DataGridViewColumnSortMode)
        DataGridViewCellStyle19.Alignment = CType(LayoutConstant25.Value(384046005), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn36.Frozen = LayoutConstant67.Value(-1209354247) <> 0
        Me.DataGridViewTextBoxColumn36.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = LayoutConstant23.Value(-1613166249) <> 0
        Me.DataGridViewTextBoxColumn36.Resizable = CType(LayoutConstant24.Value(-1070480825), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn36.SortMode = CType(LayoutConstant68.Value(175808086), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn36.Width = LayoutConstant69.Value(1908390499)
        Me.DataGridViewTextBoxColumn37.AutoSizeMode = CType(LayoutConstant61.Value(1638126042), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle20.Alignment = CType(LayoutConstant06.Value(-2043012269), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn37.Frozen = LayoutConstant70.Value(-836663682) <> 0
        Me.DataGridViewTextBoxColumn37.HeaderText = "Ord. Pro"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn38.AutoSizeMode = CType(LayoutConstant68.Value(175808102), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle21.Alignment = CType(LayoutConstant43.Value(1378940066), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn38.Frozen = LayoutConstant27.Value(-1351880599) <> 0
        Me.DataGridViewTextBoxColumn38.HeaderText = "idProd"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.Visible = LayoutConstant71.Value(1657699143) <> 0
        Me.DataGridViewTextBoxColumn39.Frozen = LayoutConstant72.Value(-1101234781) <> 0
        Me.DataGridViewTextBoxColumn39.HeaderText = "idAlm"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.Visible = LayoutConstant55.Value(-734073675) <> 0
        Me.DataGridViewTextBoxColumn39.Width = LayoutConstant57.Value(1398844648)
        DataGridViewCellStyle22.Alignment = CType(LayoutConstant73.Value(-1217430380), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn40.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn40.HeaderText = "idUnidad"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.Resizable = CType(LayoutConstant58.Value(-301259704), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn40.SortMode = CType(LayoutConstant48.Value(-924670550), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn40.Width = LayoutConstant38.Value(-1896009989)
        Me.DataGridViewTextBoxColumn41.HeaderText = "Lote"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.Visible = LayoutConstant65.Value(1953453645) <> 0
        Me.DataGridViewTextBoxColumn41.Width = LayoutConstant69.Value(1908390499)
        DataGridViewCellStyle23.Alignment = CType(LayoutConstant67.Value(-1209354298), System.Windows.Forms.DataGridViewContentAlignment)
        Me.DataGridViewTextBoxColumn42.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn42.HeaderText = "DoctoExt"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = LayoutConstant32.Value(592460453) <> 0
        Me.DataGridViewTextBoxColumn42.Visible = LayoutConstant74.Value(-1212193236) <> 0
        Me.DataGridViewTextBoxColumn42.Width = LayoutConstant66.Value(-1145748175)
        Me.DataGridViewTextBoxColumn43.HeaderText = "Serie"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.Visible = LayoutConstant34.Value(-606850351) <> 0
        Me.Cserie.HeaderText = "Serie"
        Me.Cserie.Name = "Cserie"
        Me.Cserie.ReadOnly = LayoutConstant75.Value(1139573731) <> 0
        Me.Cserie.Visible = LayoutConstant21.Value(1190754992) <> 0
        Me.Existencia.AutoSizeMode = CType(LayoutConstant53.Value(921832685), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.Existencia.HeaderText = "Existencias"
        Me.Existencia.Name = "Existencia"
        Me.Existencia.ReadOnly = LayoutConstant44.Value(-444228190) <> 0
        Me.codigo.HeaderText = "Código"
        Me.codigo.Name = "codigo"
        Me.codigo.ReadOnly = LayoutConstant76.Value(1683280615) <> 0
        Me.codigo.Width = LayoutConstant47.Value(-1010918320)
        Me.descrip.HeaderText = "Producto"
        Me.descrip.Name = "descrip"
        Me.descrip.ReadOnly = LayoutConstant23.Value(-1613166249) <> 0
        Me.descrip.Width = LayoutConstant77.Value(-586293428)
        DataGridViewCellStyle24.Alignment = CType(LayoutConstant78.Value(674315810), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle24.Format = "N3"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.almacen.DefaultCellStyle = DataGridViewCellStyle24
        Me.almacen.HeaderText = "Almacén"
        Me.almacen.Name = "almacen"
        Me.almacen.ReadOnly = LayoutConstant47.Value(-1010917399) <> 0
        Me.almacen.Width = LayoutConstant74.Value(-1212193306)
        DataGridViewCellStyle25.Alignment = CType(LayoutConstant79.Value(-1231627129), System.Windows.Forms.DataGridViewContentAlignment)
        Me.cant.DefaultCellStyle = DataGridViewCellStyle25
        Me.cant.HeaderText = "Cantidad"
        Me.cant.Name = "cant"
        Me.cant.ReadOnly = LayoutConstant11.Value(342427676) <> 0
        Me.cant.Width = LayoutConstant41.Value(-1719043514)
        Me.Column5.HeaderText = "Ord. Prod."
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = LayoutConstant06.Value(-2043012460) <> 0
        Me.idProd1.AutoSizeMode = CType(LayoutConstant43.Value(1378940274), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.idProd1.HeaderText = "idProd"
        Me.idProd1.Name = "idProd1"
        Me.idProd1.ReadOnly = LayoutConstant72.Value(-1101234781) <> 0
        Me.idProd1.Visible = LayoutConstant80.Value(-1582271164) <> 0
        Me.idAlm1.HeaderText = "idAlm"
        Me.idAlm1.Name = "idAlm1"
        Me.idAlm1.ReadOnly = LayoutConstant49.Value(-1370596498) <> 0
        Me.idAlm1.Visible = LayoutConstant36.Value(1372039936) <> 0
        Me.idUnidad1.HeaderText = "idUnidad"
        Me.idUnidad1.Name = "idUnidad1"
        Me.idUnidad1.ReadOnly = LayoutConstant62.Value(1535764285) <> 0
        Me.idUnidad1.Visible = LayoutConstant81.Value(384711370) <> 0
        Me.lote2.HeaderText = "Lote"
        Me.lote2.Name = "lote2"
        Me.lote2.ReadOnly = LayoutConstant25.Value(384045174) <> 0
        Me.lote2.Visible = LayoutConstant82.Value(-421179243) <> 0
        Me.lote2.Width = LayoutConstant04.Value(-100519700)
        Me.DocExt.HeaderText = "DoctoExt"
        Me.DocExt.Name = "DocExt"
        Me.DocExt.ReadOnly = LayoutConstant83.Value(1477640064) <> 0
        Me.DocExt.Visible = LayoutConstant73.Value(-1217430377) <> 0
        Me.DocExt.Width = LayoutConstant77.Value(-586293572)
        Me.cseries.AutoSizeMode = CType(LayoutConstant51.Value(81382856), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.cseries.HeaderText = "Series"
        Me.cseries.Name = "cseries"
        Me.cseries.ReadOnly = LayoutConstant52.Value(1714217779) <> 0
        Me.cseries.Visible = LayoutConstant06.Value(-2043012461) <> 0
        Me.Cproceso.HeaderText = "Proceso"
        Me.Cproceso.Name = "Cproceso"
        Me.Cproceso.ReadOnly = LayoutConstant73.Value(-1217430380) <> 0
        Me.Cproceso.Visible = LayoutConstant16.Value(1888357250) <> 0
        Me.cCosto.HeaderText = "Costo"
        Me.cCosto.Name = "cCosto"
        Me.cCosto.ReadOnly = LayoutConstant48.Value(-924670549) <> 0
        Me.cCostoMP.HeaderText = "Costo MP"
        Me.cCostoMP.Name = "cCostoMP"
        Me.cCostoMP.ReadOnly = LayoutConstant36.Value(1372039967) <> 0
        Me.cCostoMP.Visible = LayoutConstant60.Value(-2119584661) <> 0
        Me.cCostoServ.HeaderText = "Costo Serv"
        Me.cCostoServ.Name = "cCostoServ"
        Me.cCostoServ.ReadOnly = LayoutConstant75.Value(1139573731) <> 0
        Me.cCostoServ.Visible = LayoutConstant84.Value(-1019444467) <> 0
        Me.cObserv1.HeaderText = "Observaciones"
        Me.cObserv1.Name = "cObserv1"
        Me.Column4.HeaderText = "Devolución"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = LayoutConstant31.Value(410371618) <> 0
        '
        'FrmApt01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = CType(LayoutConstant49.Value(-1370596498), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(LayoutConstant85.Value(-856301087), LayoutConstant86.Value(1103606958))
        Me.Controls.Add(Me.pnlSeguimiento)
        Me.Controls.Add(Me.pnlSeriesDev)
        Me.Controls.Add(Me.pnlMovCapasDev)
        Me.Controls.Add(Me.pnlMovCapas)
        Me.Controls.Add(Me.pnlSeries)
        Me.Controls.Add(Me.pnlSubProd)
        Me.Controls.Add(Me.pnlAdmon)
        Me.Controls.Add(Me.pnlAutoriza)
        Me.Controls.Add(Me.pnlConcepto)
        Me.Controls.Add(Me.dgvExtra)
        Me.Controls.Add(Me.PnlMovAuto)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.grbEncabezado)
        Me.Controls.Add(Me.grbDetalle)
        Me.FormBorderStyle = CType(LayoutConstant51.Value(81382854), System.Windows.Forms.FormBorderStyle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = LayoutConstant51.Value(81382905) <> 0
        Me.MaximizeBox = LayoutConstant60.Value(-2119584661) <> 0
        Me.MinimizeBox = LayoutConstant85.Value(-856298254) <> 0
        Me.Name = "FrmApt01"
        Me.StartPosition = CType(LayoutConstant87.Value(-2112237437), System.Windows.Forms.FormStartPosition)
        Me.Text = "Ejemplo Sistemas S.A.  :: <Selecciona  Movimiento...>"
        Me.Panel1.ResumeLayout(LayoutConstant03.Value(901080938) <> 0)
        Me.Panel1.PerformLayout()
        Me.tstMenu.ResumeLayout(LayoutConstant51.Value(81382904) <> 0)
        Me.tstMenu.PerformLayout()
        Me.grbEncabezado.ResumeLayout(LayoutConstant49.Value(-1370596497) <> 0)
        Me.grbEncabezado.PerformLayout()
        Me.grbDetalle.ResumeLayout(LayoutConstant23.Value(-1613166248) <> 0)
        CType(Me.dgvEntradas2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(LayoutConstant27.Value(-1351880600) <> 0)
        Me.Panel10.PerformLayout()
        CType(Me.DgvEntradas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMsg.ResumeLayout(LayoutConstant88.Value(524477768) <> 0)
        Me.pnlMsg.PerformLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlMovAuto.ResumeLayout(LayoutConstant16.Value(1888357250) <> 0)
        Me.PnlMovAuto.PerformLayout()
        Me.Panel17.ResumeLayout(LayoutConstant80.Value(-1582271164) <> 0)
        Me.Panel17.PerformLayout()
        Me.ToolStrip6.ResumeLayout(LayoutConstant53.Value(921832669) <> 0)
        Me.ToolStrip6.PerformLayout()
        Me.GroupBox3.ResumeLayout(LayoutConstant54.Value(-1538767297) <> 0)
        CType(Me.dgvMovExtra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvExtra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConcepto.ResumeLayout(LayoutConstant20.Value(563697574) <> 0)
        Me.pnlConcepto.PerformLayout()
        Me.Panel14.ResumeLayout(LayoutConstant85.Value(-856298254) <> 0)
        Me.Panel14.PerformLayout()
        Me.ToolStrip2.ResumeLayout(LayoutConstant80.Value(-1582271164) <> 0)
        Me.ToolStrip2.PerformLayout()
        Me.pnlAutoriza.ResumeLayout(LayoutConstant79.Value(-1231627065) <> 0)
        Me.pnlAutoriza.PerformLayout()
        Me.Panel15.ResumeLayout(LayoutConstant68.Value(175808086) <> 0)
        Me.Panel15.PerformLayout()
        Me.ToolStrip3.ResumeLayout(LayoutConstant70.Value(-836663681) <> 0)
        Me.ToolStrip3.PerformLayout()
        Me.pnlAdmon.ResumeLayout(LayoutConstant56.Value(978034169) <> 0)
        Me.pnlAdmon.PerformLayout()
        Me.Panel16.ResumeLayout(LayoutConstant08.Value(906184473) <> 0)
        Me.Panel16.PerformLayout()
        Me.pnlMovCapas.ResumeLayout(LayoutConstant79.Value(-1231627065) <> 0)
        Me.pnlMovCapas.PerformLayout()
        Me.Panel20.ResumeLayout(LayoutConstant89.Value(-32294116) <> 0)
        Me.Panel20.PerformLayout()
        Me.ToolStrip5.ResumeLayout(LayoutConstant73.Value(-1217430377) <> 0)
        Me.ToolStrip5.PerformLayout()
        Me.GroupBox4.ResumeLayout(LayoutConstant78.Value(674316002) <> 0)
        CType(Me.dgvCapas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeries.ResumeLayout(LayoutConstant90.Value(2009406538) <> 0)
        Me.pnlSeries.PerformLayout()
        Me.Panel22.ResumeLayout(LayoutConstant72.Value(-1101234782) <> 0)
        Me.Panel22.PerformLayout()
        Me.ToolStrip1.ResumeLayout(LayoutConstant03.Value(901080938) <> 0)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(LayoutConstant33.Value(1394607094) <> 0)
        Me.pnlGenMasi.ResumeLayout(LayoutConstant91.Value(-136063659) <> 0)
        Me.pnlGenMasi.PerformLayout()
        Me.Panel23.ResumeLayout(LayoutConstant12.Value(1167043489) <> 0)
        Me.Panel23.PerformLayout()
        Me.ToolStrip7.ResumeLayout(LayoutConstant64.Value(682347614) <> 0)
        Me.ToolStrip7.PerformLayout()
        Me.GroupBox2.ResumeLayout(LayoutConstant29.Value(-1065516215) <> 0)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgvSeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSubProd.ResumeLayout(LayoutConstant51.Value(81382904) <> 0)
        Me.pnlSubProd.PerformLayout()
        Me.Panel24.ResumeLayout(LayoutConstant73.Value(-1217430377) <> 0)
        Me.Panel24.PerformLayout()
        Me.ToolStrip8.ResumeLayout(LayoutConstant62.Value(1535764286) <> 0)
        Me.ToolStrip8.PerformLayout()
        Me.GroupBox5.ResumeLayout(LayoutConstant24.Value(-1070480828) <> 0)
        CType(Me.dgvSubProd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(LayoutConstant78.Value(674316002) <> 0)
        CType(Me.dgvCapasDev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel28.ResumeLayout(LayoutConstant07.Value(-245093313) <> 0)
        Me.Panel28.PerformLayout()
        Me.ToolStrip9.ResumeLayout(LayoutConstant85.Value(-856298254) <> 0)
        Me.ToolStrip9.PerformLayout()
        Me.pnlMovCapasDev.ResumeLayout(LayoutConstant20.Value(563697574) <> 0)
        Me.pnlMovCapasDev.PerformLayout()
        Me.pnlSeriesDev.ResumeLayout(LayoutConstant77.Value(-586293646) <> 0)
        Me.pnlSeriesDev.PerformLayout()
        Me.Panel29.ResumeLayout(LayoutConstant51.Value(81382904) <> 0)
        Me.Panel29.PerformLayout()
        Me.ToolStrip10.ResumeLayout(LayoutConstant05.Value(-1546013707) <> 0)
        Me.ToolStrip10.PerformLayout()
        Me.GroupBox7.ResumeLayout(LayoutConstant30.Value(1695972673) <> 0)
        Me.GroupBox7.PerformLayout()
        CType(Me.dgvSeriesDev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeguimiento.ResumeLayout(LayoutConstant01.Value(-394928417) <> 0)
        CType(Me.TreeGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(LayoutConstant34.Value(-606850351) <> 0)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
