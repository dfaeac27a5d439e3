Namespace COMERCIAL
Partial Class FrmCos06
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCos06))
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tstAnalizar = New System.Windows.Forms.ToolStripButton()
        Me.tstGrafico = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.Mensajes = New System.Windows.Forms.Label()
        Me.Mensaje = New System.Windows.Forms.PictureBox()
        Me.stackPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.grbInd01 = New System.Windows.Forms.GroupBox()
        Me.DgvInd01 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pic1 = New System.Windows.Forms.PictureBox()
        Me.lblInd01 = New System.Windows.Forms.Label()
        Me.grbInd02 = New System.Windows.Forms.GroupBox()
        Me.DgvInd02 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pic2 = New System.Windows.Forms.PictureBox()
        Me.lblInd02 = New System.Windows.Forms.Label()
        Me.grbInd03 = New System.Windows.Forms.GroupBox()
        Me.DgvInd03 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.pic3 = New System.Windows.Forms.PictureBox()
        Me.lblInd03 = New System.Windows.Forms.Label()
        Me.grbInd04 = New System.Windows.Forms.GroupBox()
        Me.DgvInd04 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Pic4 = New System.Windows.Forms.PictureBox()
        Me.lblInd04 = New System.Windows.Forms.Label()
        Me.grbInd05 = New System.Windows.Forms.GroupBox()
        Me.DgvInd05 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Pic5 = New System.Windows.Forms.PictureBox()
        Me.lblInd05 = New System.Windows.Forms.Label()
        Me.grbInd06 = New System.Windows.Forms.GroupBox()
        Me.DgvInd06 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Pic6 = New System.Windows.Forms.PictureBox()
        Me.lblInd06 = New System.Windows.Forms.Label()
        Me.grbInd07 = New System.Windows.Forms.GroupBox()
        Me.DgvInd07 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.Pic7 = New System.Windows.Forms.PictureBox()
        Me.lblInd07 = New System.Windows.Forms.Label()
        Me.grbInd08 = New System.Windows.Forms.GroupBox()
        Me.DgvInd08 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.Pic8 = New System.Windows.Forms.PictureBox()
        Me.lblInd08 = New System.Windows.Forms.Label()
        Me.grbInd09 = New System.Windows.Forms.GroupBox()
        Me.DgvInd09 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.Pic9 = New System.Windows.Forms.PictureBox()
        Me.lblInd09 = New System.Windows.Forms.Label()
        Me.grbInd10 = New System.Windows.Forms.GroupBox()
        Me.DgvInd10 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.Pic10 = New System.Windows.Forms.PictureBox()
        Me.lblInd10 = New System.Windows.Forms.Label()
        Me.stackPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.grbadm01 = New System.Windows.Forms.GroupBox()
        Me.dgvAdm01 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Pic11 = New System.Windows.Forms.PictureBox()
        Me.lblAdm01 = New System.Windows.Forms.Label()
        Me.grbadm02 = New System.Windows.Forms.GroupBox()
        Me.dgvAdm02 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Pic12 = New System.Windows.Forms.PictureBox()
        Me.lblAdm02 = New System.Windows.Forms.Label()
        Me.grbadm03 = New System.Windows.Forms.GroupBox()
        Me.dgvAdm03 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.Pic13 = New System.Windows.Forms.PictureBox()
        Me.lblAdm03 = New System.Windows.Forms.Label()
        Me.grbadm04 = New System.Windows.Forms.GroupBox()
        Me.dgvAdm04 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn62 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn63 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.Pic14 = New System.Windows.Forms.PictureBox()
        Me.lblAdm04 = New System.Windows.Forms.Label()
        Me.grbadm05 = New System.Windows.Forms.GroupBox()
        Me.dgvAdm05 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn64 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn65 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn66 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn67 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn68 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.Pic15 = New System.Windows.Forms.PictureBox()
        Me.lblAdm05 = New System.Windows.Forms.Label()
        Me.grbadm06 = New System.Windows.Forms.GroupBox()
        Me.dgvAdm06 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn69 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn70 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn71 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn72 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn73 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.Pic16 = New System.Windows.Forms.PictureBox()
        Me.lblAdm06 = New System.Windows.Forms.Label()
        Me.grbadm07 = New System.Windows.Forms.GroupBox()
        Me.dgvAdm07 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn74 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn75 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn76 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn77 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn78 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.Pic17 = New System.Windows.Forms.PictureBox()
        Me.lblAdm07 = New System.Windows.Forms.Label()
        Me.grbadm08 = New System.Windows.Forms.GroupBox()
        Me.dgvAdm08 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn79 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn80 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn81 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn82 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn83 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.PictureBox32 = New System.Windows.Forms.PictureBox()
        Me.Pic18 = New System.Windows.Forms.PictureBox()
        Me.lblAdm08 = New System.Windows.Forms.Label()
        Me.grbadm09 = New System.Windows.Forms.GroupBox()
        Me.dgvAdm09 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn84 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn85 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn86 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn87 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn88 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.Pic19 = New System.Windows.Forms.PictureBox()
        Me.lblAdm09 = New System.Windows.Forms.Label()
        Me.grbadm10 = New System.Windows.Forms.GroupBox()
        Me.dgvAdm10 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn89 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn90 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn91 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn92 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn93 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.PictureBox36 = New System.Windows.Forms.PictureBox()
        Me.Pic20 = New System.Windows.Forms.PictureBox()
        Me.lblAdm10 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.Mensaje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stackPanel1.SuspendLayout()
        Me.grbInd01.SuspendLayout()
        CType(Me.DgvInd01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInd02.SuspendLayout()
        CType(Me.DgvInd02, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInd03.SuspendLayout()
        CType(Me.DgvInd03, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInd04.SuspendLayout()
        CType(Me.DgvInd04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInd05.SuspendLayout()
        CType(Me.DgvInd05, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInd06.SuspendLayout()
        CType(Me.DgvInd06, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInd07.SuspendLayout()
        CType(Me.DgvInd07, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInd08.SuspendLayout()
        CType(Me.DgvInd08, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInd09.SuspendLayout()
        CType(Me.DgvInd09, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInd10.SuspendLayout()
        CType(Me.DgvInd10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stackPanel2.SuspendLayout()
        Me.grbadm01.SuspendLayout()
        CType(Me.dgvAdm01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbadm02.SuspendLayout()
        CType(Me.dgvAdm02, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbadm03.SuspendLayout()
        CType(Me.dgvAdm03, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbadm04.SuspendLayout()
        CType(Me.dgvAdm04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbadm05.SuspendLayout()
        CType(Me.dgvAdm05, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbadm06.SuspendLayout()
        CType(Me.dgvAdm06, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbadm07.SuspendLayout()
        CType(Me.dgvAdm07, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel19.SuspendLayout()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbadm08.SuspendLayout()
        CType(Me.dgvAdm08, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel20.SuspendLayout()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbadm09.SuspendLayout()
        CType(Me.dgvAdm09, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel21.SuspendLayout()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbadm10.SuspendLayout()
        CType(Me.dgvAdm10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel22.SuspendLayout()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMenu.Controls.Add(Me.ToolStrip1)
        Me.pnlMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(1280, 66)
        Me.pnlMenu.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAnalizar, Me.tstGrafico, Me.ToolStripSeparator1, Me.tstSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(-307, 6)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(764, 65)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tstAnalizar
        '
        Me.tstAnalizar.Image = My.Resources.Resources.aceptar
        Me.tstAnalizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstAnalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAnalizar.Name = "tstAnalizar"
        Me.tstAnalizar.Size = New System.Drawing.Size(102, 58)
        Me.tstAnalizar.Text = "Aceptar"
        Me.tstAnalizar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstAnalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstAnalizar.Visible = False
        '
        'tstGrafico
        '
        Me.tstGrafico.Image = My.Resources.Resources.cancelar
        Me.tstGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGrafico.Name = "tstGrafico"
        Me.tstGrafico.Size = New System.Drawing.Size(102, 58)
        Me.tstGrafico.Text = "Eliminar"
        Me.tstGrafico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstGrafico.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 65)
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.Color.Transparent
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(102, 58)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.Mensajes)
        Me.pnlMsg.Controls.Add(Me.Mensaje)
        Me.pnlMsg.Location = New System.Drawing.Point(1096, 644)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(180, 43)
        Me.pnlMsg.TabIndex = 3
        '
        'Mensajes
        '
        Me.Mensajes.AutoSize = True
        Me.Mensajes.BackColor = System.Drawing.Color.Transparent
        Me.Mensajes.Location = New System.Drawing.Point(24, 18)
        Me.Mensajes.Name = "Mensajes"
        Me.Mensajes.Size = New System.Drawing.Size(1, 13)
        Me.Mensajes.TabIndex = 2
        '
        'Mensaje
        '
        Me.Mensaje.BackColor = System.Drawing.Color.Transparent
        Me.Mensaje.Image = My.Resources.Resources.information_white
        Me.Mensaje.Location = New System.Drawing.Point(1, 9)
        Me.Mensaje.Name = "Mensaje"
        Me.Mensaje.Size = New System.Drawing.Size(22, 21)
        Me.Mensaje.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Mensaje.TabIndex = 1
        Me.Mensaje.TabStop = False
        Me.Mensaje.Visible = False
        '
        'stackPanel1
        '
        Me.stackPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stackPanel1.AutoScroll = True
        Me.stackPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.stackPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.stackPanel1.Controls.Add(Me.grbInd01)
        Me.stackPanel1.Controls.Add(Me.grbInd02)
        Me.stackPanel1.Controls.Add(Me.grbInd03)
        Me.stackPanel1.Controls.Add(Me.grbInd04)
        Me.stackPanel1.Controls.Add(Me.grbInd05)
        Me.stackPanel1.Controls.Add(Me.grbInd06)
        Me.stackPanel1.Controls.Add(Me.grbInd07)
        Me.stackPanel1.Controls.Add(Me.grbInd08)
        Me.stackPanel1.Controls.Add(Me.grbInd09)
        Me.stackPanel1.Controls.Add(Me.grbInd10)
        Me.stackPanel1.Location = New System.Drawing.Point(5, 107)
        Me.stackPanel1.Name = "stackPanel1"
        Me.stackPanel1.Size = New System.Drawing.Size(1270, 290)
        Me.stackPanel1.TabIndex = 5
        '
        'grbInd01
        '
        Me.grbInd01.Controls.Add(Me.DgvInd01)
        Me.grbInd01.Controls.Add(Me.Panel1)
        Me.grbInd01.Location = New System.Drawing.Point(73, 3)
        Me.grbInd01.Name = "grbInd01"
        Me.grbInd01.Size = New System.Drawing.Size(1123, 255)
        Me.grbInd01.TabIndex = 8
        Me.grbInd01.TabStop = False
        Me.grbInd01.Visible = False
        '
        'DgvInd01
        '
        Me.DgvInd01.AllowUserToAddRows = False
        Me.DgvInd01.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvInd01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvInd01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInd01.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column6})
        Me.DgvInd01.Location = New System.Drawing.Point(33, 21)
        Me.DgvInd01.Name = "DgvInd01"
        Me.DgvInd01.RowHeadersVisible = False
        Me.DgvInd01.RowHeadersWidth = 21
        Me.DgvInd01.Size = New System.Drawing.Size(1065, 198)
        Me.DgvInd01.TabIndex = 8
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "clave"
        Me.Column1.HeaderText = "Código"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "nombre"
        Me.Column2.HeaderText = "Proceso Productivo"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 225
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle32
        Me.Column3.HeaderText = "Factor"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "precio_kw"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle33
        Me.Column4.HeaderText = "Prod. x Hr."
        Me.Column4.Name = "Column4"
        '
        'Column6
        '
        Me.Column6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle34
        Me.Column6.HeaderText = "Importe"
        Me.Column6.Name = "Column6"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.pic1)
        Me.Panel1.Controls.Add(Me.lblInd01)
        Me.Panel1.Location = New System.Drawing.Point(3, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(30, 202)
        Me.Panel1.TabIndex = 8
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(18, 22)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'pic1
        '
        Me.pic1.BackColor = System.Drawing.Color.Transparent
        Me.pic1.Image = My.Resources.Resources.ExpanderDown
        Me.pic1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.pic1.Location = New System.Drawing.Point(-2, 150)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(41, 53)
        Me.pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic1.TabIndex = 15
        Me.pic1.TabStop = False
        '
        'lblInd01
        '
        Me.lblInd01.Anchor = CType(System.Windows.Forms.AnchorStyles.Top, System.Windows.Forms.AnchorStyles)
        Me.lblInd01.BackColor = System.Drawing.Color.Transparent
        Me.lblInd01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInd01.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInd01.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblInd01.Location = New System.Drawing.Point(1, 44)
        Me.lblInd01.Name = "lblInd01"
        Me.lblInd01.Size = New System.Drawing.Size(27, 153)
        Me.lblInd01.TabIndex = 12
        Me.lblInd01.Text = "G"
        '
        'grbInd02
        '
        Me.grbInd02.Controls.Add(Me.DgvInd02)
        Me.grbInd02.Controls.Add(Me.Panel3)
        Me.grbInd02.Location = New System.Drawing.Point(73, 264)
        Me.grbInd02.Name = "grbInd02"
        Me.grbInd02.Size = New System.Drawing.Size(1123, 255)
        Me.grbInd02.TabIndex = 9
        Me.grbInd02.TabStop = False
        Me.grbInd02.Visible = False
        '
        'DgvInd02
        '
        Me.DgvInd02.AllowUserToAddRows = False
        Me.DgvInd02.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvInd02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvInd02.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInd02.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Column5})
        Me.DgvInd02.Location = New System.Drawing.Point(33, 22)
        Me.DgvInd02.Name = "DgvInd02"
        Me.DgvInd02.RowHeadersVisible = False
        Me.DgvInd02.RowHeadersWidth = 21
        Me.DgvInd02.Size = New System.Drawing.Size(1065, 198)
        Me.DgvInd02.TabIndex = 9
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 225
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn3.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "precio_kw"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn4.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'Column5
        '
        Me.Column5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle38
        Me.Column5.HeaderText = "Importe"
        Me.Column5.Name = "Column5"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.pic2)
        Me.Panel3.Controls.Add(Me.lblInd02)
        Me.Panel3.Location = New System.Drawing.Point(2, 19)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(30, 202)
        Me.Panel3.TabIndex = 9
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 11)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(25, 29)
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'pic2
        '
        Me.pic2.BackColor = System.Drawing.Color.Transparent
        Me.pic2.Image = My.Resources.Resources.ExpanderDown
        Me.pic2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.pic2.Location = New System.Drawing.Point(-7, 154)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(43, 44)
        Me.pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic2.TabIndex = 17
        Me.pic2.TabStop = False
        '
        'lblInd02
        '
        Me.lblInd02.Anchor = CType(System.Windows.Forms.AnchorStyles.Top, System.Windows.Forms.AnchorStyles)
        Me.lblInd02.BackColor = System.Drawing.Color.Transparent
        Me.lblInd02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInd02.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInd02.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblInd02.Location = New System.Drawing.Point(0, 45)
        Me.lblInd02.Name = "lblInd02"
        Me.lblInd02.Size = New System.Drawing.Size(27, 153)
        Me.lblInd02.TabIndex = 9
        Me.lblInd02.Text = "M"
        '
        'grbInd03
        '
        Me.grbInd03.Controls.Add(Me.DgvInd03)
        Me.grbInd03.Controls.Add(Me.Panel4)
        Me.grbInd03.Location = New System.Drawing.Point(73, 525)
        Me.grbInd03.Name = "grbInd03"
        Me.grbInd03.Size = New System.Drawing.Size(1123, 255)
        Me.grbInd03.TabIndex = 10
        Me.grbInd03.TabStop = False
        Me.grbInd03.Visible = False
        '
        'DgvInd03
        '
        Me.DgvInd03.AllowUserToAddRows = False
        Me.DgvInd03.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvInd03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvInd03.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInd03.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.Column7})
        Me.DgvInd03.Location = New System.Drawing.Point(73, 31)
        Me.DgvInd03.Name = "DgvInd03"
        Me.DgvInd03.RowHeadersVisible = False
        Me.DgvInd03.RowHeadersWidth = 21
        Me.DgvInd03.Size = New System.Drawing.Size(1025, 180)
        Me.DgvInd03.TabIndex = 110
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "clave"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridViewTextBoxColumn5.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "nombre"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn6.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 225
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn7.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "precio_kw"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle42
        Me.DataGridViewTextBoxColumn8.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'Column7
        '
        Me.Column7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle44
        Me.Column7.HeaderText = "Importe"
        Me.Column7.Name = "Column7"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.pic3)
        Me.Panel4.Controls.Add(Me.lblInd03)
        Me.Panel4.Location = New System.Drawing.Point(1, 20)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(32, 220)
        Me.Panel4.TabIndex = 10
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(2, 220)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(27, 322)
        Me.PictureBox3.TabIndex = 14
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'pic3
        '
        Me.pic3.BackColor = System.Drawing.Color.Transparent
        Me.pic3.Image = My.Resources.Resources.ExpanderDown
        Me.pic3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.pic3.Location = New System.Drawing.Point(-2, 219)
        Me.pic3.Name = "pic3"
        Me.pic3.Size = New System.Drawing.Size(41, 50)
        Me.pic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic3.TabIndex = 16
        Me.pic3.TabStop = False
        '
        'lblInd03
        '
        Me.lblInd03.Anchor = CType(System.Windows.Forms.AnchorStyles.Top, System.Windows.Forms.AnchorStyles)
        Me.lblInd03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInd03.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInd03.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblInd03.Location = New System.Drawing.Point(0, 43)
        Me.lblInd03.Name = "lblInd03"
        Me.lblInd03.Size = New System.Drawing.Size(36, 153)
        Me.lblInd03.TabIndex = 13
        Me.lblInd03.Text = "V"
        '
        'grbInd04
        '
        Me.grbInd04.Controls.Add(Me.DgvInd04)
        Me.grbInd04.Controls.Add(Me.Panel6)
        Me.grbInd04.Location = New System.Drawing.Point(73, 786)
        Me.grbInd04.Name = "grbInd04"
        Me.grbInd04.Size = New System.Drawing.Size(1123, 263)
        Me.grbInd04.TabIndex = 43
        Me.grbInd04.TabStop = False
        Me.grbInd04.Visible = False
        '
        'DgvInd04
        '
        Me.DgvInd04.AllowUserToAddRows = False
        Me.DgvInd04.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvInd04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvInd04.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInd04.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13})
        Me.DgvInd04.Location = New System.Drawing.Point(73, 29)
        Me.DgvInd04.Name = "DgvInd04"
        Me.DgvInd04.RowHeadersVisible = False
        Me.DgvInd04.RowHeadersWidth = 21
        Me.DgvInd04.Size = New System.Drawing.Size(1022, 181)
        Me.DgvInd04.TabIndex = 111
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 225
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle45
        Me.DataGridViewTextBoxColumn11.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "precio_kw"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn12.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle48
        Me.DataGridViewTextBoxColumn13.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Controls.Add(Me.PictureBox4)
        Me.Panel6.Controls.Add(Me.Pic4)
        Me.Panel6.Controls.Add(Me.lblInd04)
        Me.Panel6.Location = New System.Drawing.Point(1, 21)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(29, 203)
        Me.Panel6.TabIndex = 11
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(3, 19)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(22, 29)
        Me.PictureBox4.TabIndex = 15
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'Pic4
        '
        Me.Pic4.BackColor = System.Drawing.Color.Transparent
        Me.Pic4.Image = My.Resources.Resources.ExpanderDown
        Me.Pic4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic4.Location = New System.Drawing.Point(-2, 146)
        Me.Pic4.Name = "Pic4"
        Me.Pic4.Size = New System.Drawing.Size(44, 44)
        Me.Pic4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic4.TabIndex = 16
        Me.Pic4.TabStop = False
        '
        'lblInd04
        '
        Me.lblInd04.Anchor = CType(System.Windows.Forms.AnchorStyles.Top, System.Windows.Forms.AnchorStyles)
        Me.lblInd04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInd04.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInd04.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblInd04.Location = New System.Drawing.Point(-1, 37)
        Me.lblInd04.Name = "lblInd04"
        Me.lblInd04.Size = New System.Drawing.Size(29, 153)
        Me.lblInd04.TabIndex = 45
        Me.lblInd04.Text = "V"
        '
        'grbInd05
        '
        Me.grbInd05.Controls.Add(Me.DgvInd05)
        Me.grbInd05.Controls.Add(Me.Panel9)
        Me.grbInd05.Location = New System.Drawing.Point(73, 1055)
        Me.grbInd05.Name = "grbInd05"
        Me.grbInd05.Size = New System.Drawing.Size(879, 256)
        Me.grbInd05.TabIndex = 46
        Me.grbInd05.TabStop = False
        Me.grbInd05.Visible = False
        '
        'DgvInd05
        '
        Me.DgvInd05.AllowUserToAddRows = False
        Me.DgvInd05.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvInd05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvInd05.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInd05.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34})
        Me.DgvInd05.Location = New System.Drawing.Point(30, 27)
        Me.DgvInd05.Name = "DgvInd05"
        Me.DgvInd05.RowHeadersVisible = False
        Me.DgvInd05.RowHeadersWidth = 20
        Me.DgvInd05.Size = New System.Drawing.Size(836, 197)
        Me.DgvInd05.TabIndex = 101
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 60
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Width = 225
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "consumo_kw"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "precio_kw"
        Me.DataGridViewTextBoxColumn33.HeaderText = "Prod x Hr."
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn34.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel9.Controls.Add(Me.PictureBox7)
        Me.Panel9.Controls.Add(Me.Pic5)
        Me.Panel9.Controls.Add(Me.lblInd05)
        Me.Panel9.Location = New System.Drawing.Point(4, 18)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(25, 205)
        Me.Panel9.TabIndex = 12
        '
        'PictureBox7
        '
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(0, 2)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(27, 30)
        Me.PictureBox7.TabIndex = 15
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'Pic5
        '
        Me.Pic5.BackColor = System.Drawing.Color.Transparent
        Me.Pic5.Image = My.Resources.Resources.ExpanderDown
        Me.Pic5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic5.Location = New System.Drawing.Point(-2, 144)
        Me.Pic5.Name = "Pic5"
        Me.Pic5.Size = New System.Drawing.Size(45, 50)
        Me.Pic5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pic5.TabIndex = 17
        Me.Pic5.TabStop = False
        '
        'lblInd05
        '
        Me.lblInd05.Anchor = CType(System.Windows.Forms.AnchorStyles.Top, System.Windows.Forms.AnchorStyles)
        Me.lblInd05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInd05.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInd05.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblInd05.Location = New System.Drawing.Point(-1, 43)
        Me.lblInd05.Name = "lblInd05"
        Me.lblInd05.Size = New System.Drawing.Size(23, 153)
        Me.lblInd05.TabIndex = 47
        Me.lblInd05.Text = "V"
        '
        'grbInd06
        '
        Me.grbInd06.Controls.Add(Me.DgvInd06)
        Me.grbInd06.Controls.Add(Me.Panel10)
        Me.grbInd06.Location = New System.Drawing.Point(960, 3)
        Me.grbInd06.Name = "grbInd06"
        Me.grbInd06.Size = New System.Drawing.Size(240, 511)
        Me.grbInd06.TabIndex = 47
        Me.grbInd06.TabStop = False
        Me.grbInd06.Visible = False
        '
        'DgvInd06
        '
        Me.DgvInd06.AllowUserToAddRows = False
        Me.DgvInd06.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvInd06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvInd06.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInd06.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39})
        Me.DgvInd06.Location = New System.Drawing.Point(23, 27)
        Me.DgvInd06.Name = "DgvInd06"
        Me.DgvInd06.RowHeadersVisible = False
        Me.DgvInd06.RowHeadersWidth = 20
        Me.DgvInd06.Size = New System.Drawing.Size(186, 454)
        Me.DgvInd06.TabIndex = 112
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn35.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Width = 60
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn36.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.Width = 225
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn37.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.DataPropertyName = "precio_kw"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewTextBoxColumn38.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn39.DefaultCellStyle = DataGridViewCellStyle51
        Me.DataGridViewTextBoxColumn39.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.Transparent
        Me.Panel10.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel10.Controls.Add(Me.PictureBox11)
        Me.Panel10.Controls.Add(Me.Pic6)
        Me.Panel10.Controls.Add(Me.lblInd06)
        Me.Panel10.Location = New System.Drawing.Point(5, 27)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(28, 468)
        Me.Panel10.TabIndex = 13
        '
        'PictureBox11
        '
        Me.PictureBox11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(5, 44)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(18, 27)
        Me.PictureBox11.TabIndex = 14
        Me.PictureBox11.TabStop = False
        Me.PictureBox11.Visible = False
        '
        'Pic6
        '
        Me.Pic6.BackColor = System.Drawing.Color.Transparent
        Me.Pic6.Image = My.Resources.Resources.ExpanderDown
        Me.Pic6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic6.Location = New System.Drawing.Point(0, 148)
        Me.Pic6.Name = "Pic6"
        Me.Pic6.Size = New System.Drawing.Size(40, 50)
        Me.Pic6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic6.TabIndex = 9
        Me.Pic6.TabStop = False
        '
        'lblInd06
        '
        Me.lblInd06.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInd06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInd06.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInd06.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblInd06.Location = New System.Drawing.Point(6, 70)
        Me.lblInd06.Name = "lblInd06"
        Me.lblInd06.Size = New System.Drawing.Size(22, 385)
        Me.lblInd06.TabIndex = 48
        Me.lblInd06.Text = "Variable energía"
        '
        'grbInd07
        '
        Me.grbInd07.Controls.Add(Me.DgvInd07)
        Me.grbInd07.Controls.Add(Me.Panel13)
        Me.grbInd07.Location = New System.Drawing.Point(264, 1058)
        Me.grbInd07.Name = "grbInd07"
        Me.grbInd07.Size = New System.Drawing.Size(1009, 253)
        Me.grbInd07.TabIndex = 22
        Me.grbInd07.TabStop = False
        Me.grbInd07.Visible = False
        '
        'DgvInd07
        '
        Me.DgvInd07.AllowUserToAddRows = False
        Me.DgvInd07.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvInd07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvInd07.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInd07.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44})
        Me.DgvInd07.Location = New System.Drawing.Point(26, 18)
        Me.DgvInd07.Name = "DgvInd07"
        Me.DgvInd07.RowHeadersVisible = False
        Me.DgvInd07.RowHeadersWidth = 20
        Me.DgvInd07.Size = New System.Drawing.Size(966, 191)
        Me.DgvInd07.TabIndex = 102
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn40.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.Width = 60
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn41.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.Width = 225
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.DataPropertyName = "consumo_kw"
        Me.DataGridViewTextBoxColumn42.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.DataPropertyName = "precio_kw"
        Me.DataGridViewTextBoxColumn43.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn44.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        '
        'Panel13
        '
        Me.Panel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel13.BackColor = System.Drawing.Color.Transparent
        Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel13.Controls.Add(Me.PictureBox14)
        Me.Panel13.Controls.Add(Me.Pic7)
        Me.Panel13.Controls.Add(Me.lblInd07)
        Me.Panel13.Location = New System.Drawing.Point(3, 17)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(19, 225)
        Me.Panel13.TabIndex = 14
        '
        'PictureBox14
        '
        Me.PictureBox14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(1, 12)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(17, 27)
        Me.PictureBox14.TabIndex = 16
        Me.PictureBox14.TabStop = False
        Me.PictureBox14.Visible = False
        '
        'Pic7
        '
        Me.Pic7.BackColor = System.Drawing.Color.Transparent
        Me.Pic7.Image = My.Resources.Resources.ExpanderDown
        Me.Pic7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic7.Location = New System.Drawing.Point(-4, 158)
        Me.Pic7.Name = "Pic7"
        Me.Pic7.Size = New System.Drawing.Size(46, 50)
        Me.Pic7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic7.TabIndex = 16
        Me.Pic7.TabStop = False
        '
        'lblInd07
        '
        Me.lblInd07.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInd07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInd07.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInd07.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblInd07.Location = New System.Drawing.Point(3, 55)
        Me.lblInd07.Name = "lblInd07"
        Me.lblInd07.Size = New System.Drawing.Size(28, 437)
        Me.lblInd07.TabIndex = 49
        Me.lblInd07.Text = "Variable energía"
        '
        'grbInd08
        '
        Me.grbInd08.Controls.Add(Me.DgvInd08)
        Me.grbInd08.Controls.Add(Me.Panel14)
        Me.grbInd08.Location = New System.Drawing.Point(1274, 514)
        Me.grbInd08.Name = "grbInd08"
        Me.grbInd08.Size = New System.Drawing.Size(8, 137)
        Me.grbInd08.TabIndex = 50
        Me.grbInd08.TabStop = False
        Me.grbInd08.Visible = False
        '
        'DgvInd08
        '
        Me.DgvInd08.AllowUserToAddRows = False
        Me.DgvInd08.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvInd08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvInd08.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInd08.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49})
        Me.DgvInd08.Location = New System.Drawing.Point(9, 12)
        Me.DgvInd08.Name = "DgvInd08"
        Me.DgvInd08.RowHeadersVisible = False
        Me.DgvInd08.RowHeadersWidth = 20
        Me.DgvInd08.Size = New System.Drawing.Size(1000, 269)
        Me.DgvInd08.TabIndex = 113
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn45.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.Width = 60
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn46.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.Width = 225
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.DataPropertyName = "consumo_kw"
        Me.DataGridViewTextBoxColumn47.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.DataPropertyName = "precio_kw"
        Me.DataGridViewTextBoxColumn48.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn49.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        '
        'Panel14
        '
        Me.Panel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel14.BackColor = System.Drawing.Color.Transparent
        Me.Panel14.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel14.Controls.Add(Me.PictureBox16)
        Me.Panel14.Controls.Add(Me.Pic8)
        Me.Panel14.Controls.Add(Me.lblInd08)
        Me.Panel14.Location = New System.Drawing.Point(5, 17)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(16, 247)
        Me.Panel14.TabIndex = 15
        '
        'PictureBox16
        '
        Me.PictureBox16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(8, 9)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(16, 30)
        Me.PictureBox16.TabIndex = 17
        Me.PictureBox16.TabStop = False
        Me.PictureBox16.Visible = False
        '
        'Pic8
        '
        Me.Pic8.BackColor = System.Drawing.Color.Transparent
        Me.Pic8.Image = My.Resources.Resources.ExpanderDown
        Me.Pic8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic8.Location = New System.Drawing.Point(-4, 164)
        Me.Pic8.Name = "Pic8"
        Me.Pic8.Size = New System.Drawing.Size(45, 47)
        Me.Pic8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic8.TabIndex = 7
        Me.Pic8.TabStop = False
        '
        'lblInd08
        '
        Me.lblInd08.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInd08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInd08.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInd08.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblInd08.Location = New System.Drawing.Point(0, 68)
        Me.lblInd08.Name = "lblInd08"
        Me.lblInd08.Size = New System.Drawing.Size(16, 114)
        Me.lblInd08.TabIndex = 51
        Me.lblInd08.Text = "Variable energía"
        '
        'grbInd09
        '
        Me.grbInd09.Controls.Add(Me.DgvInd09)
        Me.grbInd09.Controls.Add(Me.Panel15)
        Me.grbInd09.Location = New System.Drawing.Point(1268, 277)
        Me.grbInd09.Name = "grbInd09"
        Me.grbInd09.Size = New System.Drawing.Size(14, 237)
        Me.grbInd09.TabIndex = 51
        Me.grbInd09.TabStop = False
        Me.grbInd09.Visible = False
        '
        'DgvInd09
        '
        Me.DgvInd09.AllowUserToAddRows = False
        Me.DgvInd09.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvInd09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvInd09.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInd09.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn50, Me.DataGridViewTextBoxColumn51, Me.DataGridViewTextBoxColumn52, Me.DataGridViewTextBoxColumn53, Me.DataGridViewTextBoxColumn54})
        Me.DgvInd09.Location = New System.Drawing.Point(23, 14)
        Me.DgvInd09.Name = "DgvInd09"
        Me.DgvInd09.RowHeadersVisible = False
        Me.DgvInd09.RowHeadersWidth = 20
        Me.DgvInd09.Size = New System.Drawing.Size(958, 209)
        Me.DgvInd09.TabIndex = 114
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn50.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.Width = 60
        '
        'DataGridViewTextBoxColumn51
        '
        Me.DataGridViewTextBoxColumn51.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn51.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.Width = 225
        '
        'DataGridViewTextBoxColumn52
        '
        Me.DataGridViewTextBoxColumn52.DataPropertyName = "consumo_kw"
        Me.DataGridViewTextBoxColumn52.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        '
        'DataGridViewTextBoxColumn53
        '
        Me.DataGridViewTextBoxColumn53.DataPropertyName = "precio_kw"
        Me.DataGridViewTextBoxColumn53.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        '
        'DataGridViewTextBoxColumn54
        '
        Me.DataGridViewTextBoxColumn54.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn54.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        '
        'Panel15
        '
        Me.Panel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel15.BackColor = System.Drawing.Color.Transparent
        Me.Panel15.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel15.Controls.Add(Me.PictureBox18)
        Me.Panel15.Controls.Add(Me.Pic9)
        Me.Panel15.Controls.Add(Me.lblInd09)
        Me.Panel15.Location = New System.Drawing.Point(-567, 280)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(22, 218)
        Me.Panel15.TabIndex = 16
        '
        'PictureBox18
        '
        Me.PictureBox18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox18.Image = CType(resources.GetObject("PictureBox18.Image"), System.Drawing.Image)
        Me.PictureBox18.Location = New System.Drawing.Point(7, 0)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(15, 29)
        Me.PictureBox18.TabIndex = 16
        Me.PictureBox18.TabStop = False
        '
        'Pic9
        '
        Me.Pic9.BackColor = System.Drawing.Color.Transparent
        Me.Pic9.Image = My.Resources.Resources.ExpanderDown
        Me.Pic9.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic9.Location = New System.Drawing.Point(3, 159)
        Me.Pic9.Name = "Pic9"
        Me.Pic9.Size = New System.Drawing.Size(15, 50)
        Me.Pic9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic9.TabIndex = 17
        Me.Pic9.TabStop = False
        '
        'lblInd09
        '
        Me.lblInd09.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInd09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInd09.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInd09.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblInd09.Location = New System.Drawing.Point(0, 37)
        Me.lblInd09.Name = "lblInd09"
        Me.lblInd09.Size = New System.Drawing.Size(22, 182)
        Me.lblInd09.TabIndex = 52
        Me.lblInd09.Text = "Variable energía"
        '
        'grbInd10
        '
        Me.grbInd10.Controls.Add(Me.DgvInd10)
        Me.grbInd10.Controls.Add(Me.Panel16)
        Me.grbInd10.Location = New System.Drawing.Point(857, 1058)
        Me.grbInd10.Name = "grbInd10"
        Me.grbInd10.Size = New System.Drawing.Size(416, 237)
        Me.grbInd10.TabIndex = 52
        Me.grbInd10.TabStop = False
        Me.grbInd10.Visible = False
        '
        'DgvInd10
        '
        Me.DgvInd10.AllowUserToAddRows = False
        Me.DgvInd10.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvInd10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvInd10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInd10.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn55, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59})
        Me.DgvInd10.Location = New System.Drawing.Point(20, 15)
        Me.DgvInd10.Name = "DgvInd10"
        Me.DgvInd10.RowHeadersVisible = False
        Me.DgvInd10.RowHeadersWidth = 21
        Me.DgvInd10.Size = New System.Drawing.Size(390, 211)
        Me.DgvInd10.TabIndex = 113
        '
        'DataGridViewTextBoxColumn55
        '
        Me.DataGridViewTextBoxColumn55.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn55.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.Width = 60
        '
        'DataGridViewTextBoxColumn56
        '
        Me.DataGridViewTextBoxColumn56.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn56.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.Width = 225
        '
        'DataGridViewTextBoxColumn57
        '
        Me.DataGridViewTextBoxColumn57.DataPropertyName = "consumo_kw"
        Me.DataGridViewTextBoxColumn57.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        '
        'DataGridViewTextBoxColumn58
        '
        Me.DataGridViewTextBoxColumn58.DataPropertyName = "precio_kw"
        Me.DataGridViewTextBoxColumn58.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        '
        'DataGridViewTextBoxColumn59
        '
        Me.DataGridViewTextBoxColumn59.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn59.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        '
        'Panel16
        '
        Me.Panel16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel16.BackColor = System.Drawing.Color.Transparent
        Me.Panel16.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel16.Controls.Add(Me.PictureBox20)
        Me.Panel16.Controls.Add(Me.Pic10)
        Me.Panel16.Controls.Add(Me.lblInd10)
        Me.Panel16.Location = New System.Drawing.Point(5, 15)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(14, 220)
        Me.Panel16.TabIndex = 17
        '
        'PictureBox20
        '
        Me.PictureBox20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox20.Image = CType(resources.GetObject("PictureBox20.Image"), System.Drawing.Image)
        Me.PictureBox20.Location = New System.Drawing.Point(1, 9)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(15, 30)
        Me.PictureBox20.TabIndex = 14
        Me.PictureBox20.TabStop = False
        Me.PictureBox20.Visible = False
        '
        'Pic10
        '
        Me.Pic10.BackColor = System.Drawing.Color.Transparent
        Me.Pic10.Image = My.Resources.Resources.ExpanderDown
        Me.Pic10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic10.Location = New System.Drawing.Point(103, 158)
        Me.Pic10.Name = "Pic10"
        Me.Pic10.Size = New System.Drawing.Size(40, 48)
        Me.Pic10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic10.TabIndex = 18
        Me.Pic10.TabStop = False
        '
        'lblInd10
        '
        Me.lblInd10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInd10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInd10.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInd10.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblInd10.Location = New System.Drawing.Point(-13, 55)
        Me.lblInd10.Name = "lblInd10"
        Me.lblInd10.Size = New System.Drawing.Size(38, 155)
        Me.lblInd10.TabIndex = 53
        Me.lblInd10.Text = "Variable energía"
        '
        'stackPanel2
        '
        Me.stackPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stackPanel2.AutoScroll = True
        Me.stackPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.stackPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stackPanel2.Controls.Add(Me.grbadm01)
        Me.stackPanel2.Controls.Add(Me.grbadm02)
        Me.stackPanel2.Controls.Add(Me.grbadm03)
        Me.stackPanel2.Controls.Add(Me.grbadm04)
        Me.stackPanel2.Controls.Add(Me.grbadm05)
        Me.stackPanel2.Controls.Add(Me.grbadm06)
        Me.stackPanel2.Controls.Add(Me.grbadm07)
        Me.stackPanel2.Controls.Add(Me.grbadm08)
        Me.stackPanel2.Controls.Add(Me.grbadm09)
        Me.stackPanel2.Controls.Add(Me.grbadm10)
        Me.stackPanel2.Location = New System.Drawing.Point(4, 437)
        Me.stackPanel2.Name = "stackPanel2"
        Me.stackPanel2.Size = New System.Drawing.Size(1272, 205)
        Me.stackPanel2.TabIndex = 109
        '
        'grbadm01
        '
        Me.grbadm01.Controls.Add(Me.dgvAdm01)
        Me.grbadm01.Controls.Add(Me.Panel5)
        Me.grbadm01.Location = New System.Drawing.Point(2, 3)
        Me.grbadm01.Name = "grbadm01"
        Me.grbadm01.Size = New System.Drawing.Size(1259, 161)
        Me.grbadm01.TabIndex = 17
        Me.grbadm01.TabStop = False
        Me.grbadm01.Visible = False
        '
        'dgvAdm01
        '
        Me.dgvAdm01.AllowUserToAddRows = False
        Me.dgvAdm01.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAdm01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dgvAdm01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdm01.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25})
        Me.dgvAdm01.Location = New System.Drawing.Point(113, 5)
        Me.dgvAdm01.Name = "dgvAdm01"
        Me.dgvAdm01.RowHeadersVisible = False
        Me.dgvAdm01.RowHeadersWidth = 21
        Me.dgvAdm01.Size = New System.Drawing.Size(1132, 153)
        Me.dgvAdm01.TabIndex = 5
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn21.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Width = 60
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn22.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Width = 225
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle52
        Me.DataGridViewTextBoxColumn23.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "precio_kw"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle54
        Me.DataGridViewTextBoxColumn24.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle55
        Me.DataGridViewTextBoxColumn25.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.PictureBox8)
        Me.Panel5.Controls.Add(Me.Pic11)
        Me.Panel5.Controls.Add(Me.lblAdm01)
        Me.Panel5.Location = New System.Drawing.Point(2, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(110, 151)
        Me.Panel5.TabIndex = 8
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(3, 8)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(66, 46)
        Me.PictureBox8.TabIndex = 14
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        '
        'Pic11
        '
        Me.Pic11.BackColor = System.Drawing.Color.Transparent
        Me.Pic11.Image = My.Resources.Resources.ExpanderDown
        Me.Pic11.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic11.Location = New System.Drawing.Point(-16, 5)
        Me.Pic11.Name = "Pic11"
        Me.Pic11.Size = New System.Drawing.Size(36, 49)
        Me.Pic11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic11.TabIndex = 15
        Me.Pic11.TabStop = False
        '
        'lblAdm01
        '
        Me.lblAdm01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdm01.BackColor = System.Drawing.Color.Transparent
        Me.lblAdm01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdm01.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdm01.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblAdm01.Location = New System.Drawing.Point(-3, 53)
        Me.lblAdm01.Name = "lblAdm01"
        Me.lblAdm01.Size = New System.Drawing.Size(27, 92)
        Me.lblAdm01.TabIndex = 13
        Me.lblAdm01.Text = "G"
        '
        'grbadm02
        '
        Me.grbadm02.Controls.Add(Me.dgvAdm02)
        Me.grbadm02.Controls.Add(Me.Panel2)
        Me.grbadm02.Location = New System.Drawing.Point(1267, 3)
        Me.grbadm02.Name = "grbadm02"
        Me.grbadm02.Size = New System.Drawing.Size(2, 42)
        Me.grbadm02.TabIndex = 18
        Me.grbadm02.TabStop = False
        Me.grbadm02.Visible = False
        '
        'dgvAdm02
        '
        Me.dgvAdm02.AllowUserToAddRows = False
        Me.dgvAdm02.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAdm02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAdm02.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdm02.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn26})
        Me.dgvAdm02.Location = New System.Drawing.Point(5, 8)
        Me.dgvAdm02.Name = "dgvAdm02"
        Me.dgvAdm02.RowHeadersVisible = False
        Me.dgvAdm02.RowHeadersWidth = 21
        Me.dgvAdm02.Size = New System.Drawing.Size(1132, 37)
        Me.dgvAdm02.TabIndex = 7
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Width = 60
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Width = 225
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle56
        Me.DataGridViewTextBoxColumn19.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "precio_kw"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle57
        Me.DataGridViewTextBoxColumn20.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle58
        Me.DataGridViewTextBoxColumn26.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.PictureBox6)
        Me.Panel2.Controls.Add(Me.Pic12)
        Me.Panel2.Controls.Add(Me.lblAdm02)
        Me.Panel2.Location = New System.Drawing.Point(-2, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(20, 356)
        Me.Panel2.TabIndex = 7
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(3, 17)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(21, 37)
        Me.PictureBox6.TabIndex = 14
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'Pic12
        '
        Me.Pic12.BackColor = System.Drawing.Color.Transparent
        Me.Pic12.Image = My.Resources.Resources.ExpanderDown
        Me.Pic12.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic12.Location = New System.Drawing.Point(-29, 240)
        Me.Pic12.Name = "Pic12"
        Me.Pic12.Size = New System.Drawing.Size(50, 109)
        Me.Pic12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic12.TabIndex = 16
        Me.Pic12.TabStop = False
        '
        'lblAdm02
        '
        Me.lblAdm02.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdm02.BackColor = System.Drawing.Color.Transparent
        Me.lblAdm02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdm02.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdm02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lblAdm02.Location = New System.Drawing.Point(0, 56)
        Me.lblAdm02.Name = "lblAdm02"
        Me.lblAdm02.Size = New System.Drawing.Size(18, 268)
        Me.lblAdm02.TabIndex = 45
        Me.lblAdm02.Text = "G"
        '
        'grbadm03
        '
        Me.grbadm03.Controls.Add(Me.dgvAdm03)
        Me.grbadm03.Controls.Add(Me.Panel7)
        Me.grbadm03.Location = New System.Drawing.Point(203, 476)
        Me.grbadm03.Name = "grbadm03"
        Me.grbadm03.Size = New System.Drawing.Size(2603, 121)
        Me.grbadm03.TabIndex = 19
        Me.grbadm03.TabStop = False
        Me.grbadm03.Visible = False
        '
        'dgvAdm03
        '
        Me.dgvAdm03.AllowUserToAddRows = False
        Me.dgvAdm03.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAdm03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dgvAdm03.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdm03.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31})
        Me.dgvAdm03.Location = New System.Drawing.Point(6, 11)
        Me.dgvAdm03.Name = "dgvAdm03"
        Me.dgvAdm03.RowHeadersVisible = False
        Me.dgvAdm03.RowHeadersWidth = 23
        Me.dgvAdm03.Size = New System.Drawing.Size(2452, 92)
        Me.dgvAdm03.TabIndex = 9
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn27.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Width = 60
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn28.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.Width = 225
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn29.DefaultCellStyle = DataGridViewCellStyle59
        Me.DataGridViewTextBoxColumn29.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "precio_kw"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle60
        Me.DataGridViewTextBoxColumn30.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle61
        Me.DataGridViewTextBoxColumn31.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel7.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.PictureBox22)
        Me.Panel7.Controls.Add(Me.Pic13)
        Me.Panel7.Controls.Add(Me.lblAdm03)
        Me.Panel7.Location = New System.Drawing.Point(5, 10)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(22, 87)
        Me.Panel7.TabIndex = 8
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox22.Image = CType(resources.GetObject("PictureBox22.Image"), System.Drawing.Image)
        Me.PictureBox22.Location = New System.Drawing.Point(4, 9)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(14, 25)
        Me.PictureBox22.TabIndex = 15
        Me.PictureBox22.TabStop = False
        Me.PictureBox22.Visible = False
        '
        'Pic13
        '
        Me.Pic13.BackColor = System.Drawing.Color.Transparent
        Me.Pic13.Image = My.Resources.Resources.ExpanderDown
        Me.Pic13.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic13.Location = New System.Drawing.Point(-22, 17)
        Me.Pic13.Name = "Pic13"
        Me.Pic13.Size = New System.Drawing.Size(45, 44)
        Me.Pic13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic13.TabIndex = 14
        Me.Pic13.TabStop = False
        '
        'lblAdm03
        '
        Me.lblAdm03.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdm03.BackColor = System.Drawing.Color.Transparent
        Me.lblAdm03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdm03.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdm03.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblAdm03.Location = New System.Drawing.Point(0, 10)
        Me.lblAdm03.Name = "lblAdm03"
        Me.lblAdm03.Size = New System.Drawing.Size(29, 72)
        Me.lblAdm03.TabIndex = 14
        Me.lblAdm03.Text = "G"
        '
        'grbadm04
        '
        Me.grbadm04.Controls.Add(Me.dgvAdm04)
        Me.grbadm04.Controls.Add(Me.Panel8)
        Me.grbadm04.Location = New System.Drawing.Point(203, 3)
        Me.grbadm04.Name = "grbadm04"
        Me.grbadm04.Size = New System.Drawing.Size(1016, 159)
        Me.grbadm04.TabIndex = 57
        Me.grbadm04.TabStop = False
        Me.grbadm04.Visible = False
        '
        'dgvAdm04
        '
        Me.dgvAdm04.AllowUserToAddRows = False
        Me.dgvAdm04.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAdm04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAdm04.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdm04.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn60, Me.DataGridViewTextBoxColumn61, Me.DataGridViewTextBoxColumn62, Me.DataGridViewTextBoxColumn63})
        Me.dgvAdm04.Location = New System.Drawing.Point(4, 18)
        Me.dgvAdm04.Name = "dgvAdm04"
        Me.dgvAdm04.RowHeadersVisible = False
        Me.dgvAdm04.RowHeadersWidth = 22
        Me.dgvAdm04.Size = New System.Drawing.Size(1007, 130)
        Me.dgvAdm04.TabIndex = 10
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn32.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.Width = 60
        '
        'DataGridViewTextBoxColumn60
        '
        Me.DataGridViewTextBoxColumn60.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn60.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.Width = 225
        '
        'DataGridViewTextBoxColumn61
        '
        Me.DataGridViewTextBoxColumn61.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn61.DefaultCellStyle = DataGridViewCellStyle62
        Me.DataGridViewTextBoxColumn61.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        '
        'DataGridViewTextBoxColumn62
        '
        Me.DataGridViewTextBoxColumn62.DataPropertyName = "precio_kw"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn62.DefaultCellStyle = DataGridViewCellStyle63
        Me.DataGridViewTextBoxColumn62.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        '
        'DataGridViewTextBoxColumn63
        '
        Me.DataGridViewTextBoxColumn63.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn63.DefaultCellStyle = DataGridViewCellStyle64
        Me.DataGridViewTextBoxColumn63.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.PictureBox24)
        Me.Panel8.Controls.Add(Me.Pic14)
        Me.Panel8.Controls.Add(Me.lblAdm04)
        Me.Panel8.Location = New System.Drawing.Point(3, 18)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(23, 131)
        Me.Panel8.TabIndex = 9
        '
        'PictureBox24
        '
        Me.PictureBox24.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox24.Image = CType(resources.GetObject("PictureBox24.Image"), System.Drawing.Image)
        Me.PictureBox24.Location = New System.Drawing.Point(6, 10)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(28, 35)
        Me.PictureBox24.TabIndex = 16
        Me.PictureBox24.TabStop = False
        Me.PictureBox24.Visible = False
        '
        'Pic14
        '
        Me.Pic14.BackColor = System.Drawing.Color.Transparent
        Me.Pic14.Image = My.Resources.Resources.ExpanderDown
        Me.Pic14.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic14.Location = New System.Drawing.Point(-3, 118)
        Me.Pic14.Name = "Pic14"
        Me.Pic14.Size = New System.Drawing.Size(41, 50)
        Me.Pic14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic14.TabIndex = 11
        Me.Pic14.TabStop = False
        '
        'lblAdm04
        '
        Me.lblAdm04.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdm04.BackColor = System.Drawing.Color.Transparent
        Me.lblAdm04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdm04.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdm04.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lblAdm04.Location = New System.Drawing.Point(0, 51)
        Me.lblAdm04.Name = "lblAdm04"
        Me.lblAdm04.Size = New System.Drawing.Size(17, 80)
        Me.lblAdm04.TabIndex = 58
        Me.lblAdm04.Text = "G"
        '
        'grbadm05
        '
        Me.grbadm05.Controls.Add(Me.dgvAdm05)
        Me.grbadm05.Controls.Add(Me.Panel17)
        Me.grbadm05.Location = New System.Drawing.Point(-3996, 163)
        Me.grbadm05.Name = "grbadm05"
        Me.grbadm05.Size = New System.Drawing.Size(1019, 101)
        Me.grbadm05.TabIndex = 59
        Me.grbadm05.TabStop = False
        Me.grbadm05.Visible = False
        '
        'dgvAdm05
        '
        Me.dgvAdm05.AllowUserToAddRows = False
        Me.dgvAdm05.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAdm05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAdm05.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdm05.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn64, Me.DataGridViewTextBoxColumn65, Me.DataGridViewTextBoxColumn66, Me.DataGridViewTextBoxColumn67, Me.DataGridViewTextBoxColumn68})
        Me.dgvAdm05.Location = New System.Drawing.Point(6, 15)
        Me.dgvAdm05.Name = "dgvAdm05"
        Me.dgvAdm05.RowHeadersVisible = False
        Me.dgvAdm05.RowHeadersWidth = 20
        Me.dgvAdm05.Size = New System.Drawing.Size(959, 79)
        Me.dgvAdm05.TabIndex = 11
        '
        'DataGridViewTextBoxColumn64
        '
        Me.DataGridViewTextBoxColumn64.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn64.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        Me.DataGridViewTextBoxColumn64.Width = 60
        '
        'DataGridViewTextBoxColumn65
        '
        Me.DataGridViewTextBoxColumn65.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn65.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
        Me.DataGridViewTextBoxColumn65.Width = 225
        '
        'DataGridViewTextBoxColumn66
        '
        Me.DataGridViewTextBoxColumn66.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn66.DefaultCellStyle = DataGridViewCellStyle65
        Me.DataGridViewTextBoxColumn66.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
        '
        'DataGridViewTextBoxColumn67
        '
        Me.DataGridViewTextBoxColumn67.DataPropertyName = "precio_kw"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn67.DefaultCellStyle = DataGridViewCellStyle66
        Me.DataGridViewTextBoxColumn67.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
        '
        'DataGridViewTextBoxColumn68
        '
        Me.DataGridViewTextBoxColumn68.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn68.DefaultCellStyle = DataGridViewCellStyle67
        Me.DataGridViewTextBoxColumn68.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn68.Name = "DataGridViewTextBoxColumn68"
        '
        'Panel17
        '
        Me.Panel17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel17.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel17.Controls.Add(Me.PictureBox26)
        Me.Panel17.Controls.Add(Me.Pic15)
        Me.Panel17.Controls.Add(Me.lblAdm05)
        Me.Panel17.Location = New System.Drawing.Point(-3971, 18)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(37, 60)
        Me.Panel17.TabIndex = 8
        '
        'PictureBox26
        '
        Me.PictureBox26.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox26.Image = CType(resources.GetObject("PictureBox26.Image"), System.Drawing.Image)
        Me.PictureBox26.Location = New System.Drawing.Point(13, 8)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(26, 33)
        Me.PictureBox26.TabIndex = 16
        Me.PictureBox26.TabStop = False
        Me.PictureBox26.Visible = False
        '
        'Pic15
        '
        Me.Pic15.BackColor = System.Drawing.Color.Transparent
        Me.Pic15.Image = My.Resources.Resources.ExpanderDown
        Me.Pic15.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic15.Location = New System.Drawing.Point(-26, 18)
        Me.Pic15.Name = "Pic15"
        Me.Pic15.Size = New System.Drawing.Size(43, 44)
        Me.Pic15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic15.TabIndex = 18
        Me.Pic15.TabStop = False
        '
        'lblAdm05
        '
        Me.lblAdm05.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdm05.BackColor = System.Drawing.Color.Transparent
        Me.lblAdm05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdm05.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdm05.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lblAdm05.Location = New System.Drawing.Point(-3, 5)
        Me.lblAdm05.Name = "lblAdm05"
        Me.lblAdm05.Size = New System.Drawing.Size(40, 46)
        Me.lblAdm05.TabIndex = 14
        Me.lblAdm05.Text = "G"
        '
        'grbadm06
        '
        Me.grbadm06.Controls.Add(Me.dgvAdm06)
        Me.grbadm06.Controls.Add(Me.Panel18)
        Me.grbadm06.Location = New System.Drawing.Point(203, 580)
        Me.grbadm06.Name = "grbadm06"
        Me.grbadm06.Size = New System.Drawing.Size(1064, 95)
        Me.grbadm06.TabIndex = 60
        Me.grbadm06.TabStop = False
        Me.grbadm06.Visible = False
        '
        'dgvAdm06
        '
        Me.dgvAdm06.AllowUserToAddRows = False
        Me.dgvAdm06.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAdm06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAdm06.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdm06.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn69, Me.DataGridViewTextBoxColumn70, Me.DataGridViewTextBoxColumn71, Me.DataGridViewTextBoxColumn72, Me.DataGridViewTextBoxColumn73})
        Me.dgvAdm06.Location = New System.Drawing.Point(-3, 55)
        Me.dgvAdm06.Name = "dgvAdm06"
        Me.dgvAdm06.RowHeadersVisible = False
        Me.dgvAdm06.RowHeadersWidth = 21
        Me.dgvAdm06.Size = New System.Drawing.Size(1054, 29)
        Me.dgvAdm06.TabIndex = 14
        '
        'DataGridViewTextBoxColumn69
        '
        Me.DataGridViewTextBoxColumn69.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn69.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn69.Name = "DataGridViewTextBoxColumn69"
        Me.DataGridViewTextBoxColumn69.Width = 60
        '
        'DataGridViewTextBoxColumn70
        '
        Me.DataGridViewTextBoxColumn70.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn70.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn70.Name = "DataGridViewTextBoxColumn70"
        Me.DataGridViewTextBoxColumn70.Width = 225
        '
        'DataGridViewTextBoxColumn71
        '
        Me.DataGridViewTextBoxColumn71.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn71.DefaultCellStyle = DataGridViewCellStyle68
        Me.DataGridViewTextBoxColumn71.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn71.Name = "DataGridViewTextBoxColumn71"
        '
        'DataGridViewTextBoxColumn72
        '
        Me.DataGridViewTextBoxColumn72.DataPropertyName = "precio_kw"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn72.DefaultCellStyle = DataGridViewCellStyle69
        Me.DataGridViewTextBoxColumn72.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn72.Name = "DataGridViewTextBoxColumn72"
        '
        'DataGridViewTextBoxColumn73
        '
        Me.DataGridViewTextBoxColumn73.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn73.DefaultCellStyle = DataGridViewCellStyle70
        Me.DataGridViewTextBoxColumn73.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn73.Name = "DataGridViewTextBoxColumn73"
        '
        'Panel18
        '
        Me.Panel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel18.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel18.Controls.Add(Me.PictureBox28)
        Me.Panel18.Controls.Add(Me.Pic16)
        Me.Panel18.Controls.Add(Me.lblAdm06)
        Me.Panel18.Location = New System.Drawing.Point(5, 10)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(22, 30)
        Me.Panel18.TabIndex = 8
        '
        'PictureBox28
        '
        Me.PictureBox28.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox28.Image = CType(resources.GetObject("PictureBox28.Image"), System.Drawing.Image)
        Me.PictureBox28.Location = New System.Drawing.Point(1, 18)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(12, 20)
        Me.PictureBox28.TabIndex = 14
        Me.PictureBox28.TabStop = False
        Me.PictureBox28.Visible = False
        '
        'Pic16
        '
        Me.Pic16.BackColor = System.Drawing.Color.Transparent
        Me.Pic16.Image = My.Resources.Resources.ExpanderDown
        Me.Pic16.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic16.Location = New System.Drawing.Point(-23, 25)
        Me.Pic16.Name = "Pic16"
        Me.Pic16.Size = New System.Drawing.Size(46, 40)
        Me.Pic16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic16.TabIndex = 17
        Me.Pic16.TabStop = False
        '
        'lblAdm06
        '
        Me.lblAdm06.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdm06.BackColor = System.Drawing.Color.Transparent
        Me.lblAdm06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdm06.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdm06.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblAdm06.Location = New System.Drawing.Point(6, 60)
        Me.lblAdm06.Name = "lblAdm06"
        Me.lblAdm06.Size = New System.Drawing.Size(12, 154)
        Me.lblAdm06.TabIndex = 15
        Me.lblAdm06.Text = "G"
        '
        'grbadm07
        '
        Me.grbadm07.Controls.Add(Me.dgvAdm07)
        Me.grbadm07.Controls.Add(Me.Panel19)
        Me.grbadm07.Location = New System.Drawing.Point(262, 3172)
        Me.grbadm07.Name = "grbadm07"
        Me.grbadm07.Size = New System.Drawing.Size(469, 375)
        Me.grbadm07.TabIndex = 61
        Me.grbadm07.TabStop = False
        Me.grbadm07.Visible = False
        '
        'dgvAdm07
        '
        Me.dgvAdm07.AllowUserToAddRows = False
        Me.dgvAdm07.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAdm07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dgvAdm07.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdm07.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn74, Me.DataGridViewTextBoxColumn75, Me.DataGridViewTextBoxColumn76, Me.DataGridViewTextBoxColumn77, Me.DataGridViewTextBoxColumn78})
        Me.dgvAdm07.Location = New System.Drawing.Point(6, 27)
        Me.dgvAdm07.Name = "dgvAdm07"
        Me.dgvAdm07.RowHeadersVisible = False
        Me.dgvAdm07.RowHeadersWidth = 22
        Me.dgvAdm07.Size = New System.Drawing.Size(457, 344)
        Me.dgvAdm07.TabIndex = 11
        '
        'DataGridViewTextBoxColumn74
        '
        Me.DataGridViewTextBoxColumn74.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn74.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn74.Name = "DataGridViewTextBoxColumn74"
        Me.DataGridViewTextBoxColumn74.Width = 60
        '
        'DataGridViewTextBoxColumn75
        '
        Me.DataGridViewTextBoxColumn75.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn75.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn75.Name = "DataGridViewTextBoxColumn75"
        Me.DataGridViewTextBoxColumn75.Width = 225
        '
        'DataGridViewTextBoxColumn76
        '
        Me.DataGridViewTextBoxColumn76.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn76.DefaultCellStyle = DataGridViewCellStyle71
        Me.DataGridViewTextBoxColumn76.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn76.Name = "DataGridViewTextBoxColumn76"
        '
        'DataGridViewTextBoxColumn77
        '
        Me.DataGridViewTextBoxColumn77.DataPropertyName = "precio_kw"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn77.DefaultCellStyle = DataGridViewCellStyle72
        Me.DataGridViewTextBoxColumn77.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn77.Name = "DataGridViewTextBoxColumn77"
        '
        'DataGridViewTextBoxColumn78
        '
        Me.DataGridViewTextBoxColumn78.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn78.DefaultCellStyle = DataGridViewCellStyle73
        Me.DataGridViewTextBoxColumn78.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn78.Name = "DataGridViewTextBoxColumn78"
        '
        'Panel19
        '
        Me.Panel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel19.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel19.Controls.Add(Me.PictureBox30)
        Me.Panel19.Controls.Add(Me.Pic17)
        Me.Panel19.Controls.Add(Me.lblAdm07)
        Me.Panel19.Location = New System.Drawing.Point(2, 27)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(34, 344)
        Me.Panel19.TabIndex = 14
        '
        'PictureBox30
        '
        Me.PictureBox30.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox30.Image = CType(resources.GetObject("PictureBox30.Image"), System.Drawing.Image)
        Me.PictureBox30.Location = New System.Drawing.Point(23, 4)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(9, 38)
        Me.PictureBox30.TabIndex = 15
        Me.PictureBox30.TabStop = False
        Me.PictureBox30.Visible = False
        '
        'Pic17
        '
        Me.Pic17.BackColor = System.Drawing.Color.Transparent
        Me.Pic17.Image = My.Resources.Resources.ExpanderDown
        Me.Pic17.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic17.Location = New System.Drawing.Point(-289, 3)
        Me.Pic17.Name = "Pic17"
        Me.Pic17.Size = New System.Drawing.Size(66, 39)
        Me.Pic17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic17.TabIndex = 17
        Me.Pic17.TabStop = False
        '
        'lblAdm07
        '
        Me.lblAdm07.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdm07.BackColor = System.Drawing.Color.Transparent
        Me.lblAdm07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdm07.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdm07.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblAdm07.Location = New System.Drawing.Point(-232, 3)
        Me.lblAdm07.Name = "lblAdm07"
        Me.lblAdm07.Size = New System.Drawing.Size(18, 339)
        Me.lblAdm07.TabIndex = 14
        Me.lblAdm07.Text = "G"
        '
        'grbadm08
        '
        Me.grbadm08.Controls.Add(Me.dgvAdm08)
        Me.grbadm08.Controls.Add(Me.Panel20)
        Me.grbadm08.Location = New System.Drawing.Point(203, -124)
        Me.grbadm08.Name = "grbadm08"
        Me.grbadm08.Size = New System.Drawing.Size(2139, 87)
        Me.grbadm08.TabIndex = 62
        Me.grbadm08.TabStop = False
        Me.grbadm08.Visible = False
        '
        'dgvAdm08
        '
        Me.dgvAdm08.AllowUserToAddRows = False
        Me.dgvAdm08.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAdm08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dgvAdm08.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdm08.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn79, Me.DataGridViewTextBoxColumn80, Me.DataGridViewTextBoxColumn81, Me.DataGridViewTextBoxColumn82, Me.DataGridViewTextBoxColumn83})
        Me.dgvAdm08.Location = New System.Drawing.Point(3, 18)
        Me.dgvAdm08.Name = "dgvAdm08"
        Me.dgvAdm08.RowHeadersVisible = False
        Me.dgvAdm08.RowHeadersWidth = 20
        Me.dgvAdm08.Size = New System.Drawing.Size(2133, 67)
        Me.dgvAdm08.TabIndex = 14
        '
        'DataGridViewTextBoxColumn79
        '
        Me.DataGridViewTextBoxColumn79.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn79.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn79.Name = "DataGridViewTextBoxColumn79"
        Me.DataGridViewTextBoxColumn79.Width = 60
        '
        'DataGridViewTextBoxColumn80
        '
        Me.DataGridViewTextBoxColumn80.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn80.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn80.Name = "DataGridViewTextBoxColumn80"
        Me.DataGridViewTextBoxColumn80.Width = 225
        '
        'DataGridViewTextBoxColumn81
        '
        Me.DataGridViewTextBoxColumn81.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn81.DefaultCellStyle = DataGridViewCellStyle74
        Me.DataGridViewTextBoxColumn81.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn81.Name = "DataGridViewTextBoxColumn81"
        '
        'DataGridViewTextBoxColumn82
        '
        Me.DataGridViewTextBoxColumn82.DataPropertyName = "precio_kw"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn82.DefaultCellStyle = DataGridViewCellStyle75
        Me.DataGridViewTextBoxColumn82.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn82.Name = "DataGridViewTextBoxColumn82"
        '
        'DataGridViewTextBoxColumn83
        '
        Me.DataGridViewTextBoxColumn83.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn83.DefaultCellStyle = DataGridViewCellStyle76
        Me.DataGridViewTextBoxColumn83.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn83.Name = "DataGridViewTextBoxColumn83"
        '
        'Panel20
        '
        Me.Panel20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel20.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel20.Controls.Add(Me.PictureBox32)
        Me.Panel20.Controls.Add(Me.Pic18)
        Me.Panel20.Controls.Add(Me.lblAdm08)
        Me.Panel20.Location = New System.Drawing.Point(-3, 18)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(5, 59)
        Me.Panel20.TabIndex = 8
        '
        'PictureBox32
        '
        Me.PictureBox32.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox32.Image = CType(resources.GetObject("PictureBox32.Image"), System.Drawing.Image)
        Me.PictureBox32.Location = New System.Drawing.Point(6, 17)
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Size = New System.Drawing.Size(17, 26)
        Me.PictureBox32.TabIndex = 16
        Me.PictureBox32.TabStop = False
        Me.PictureBox32.Visible = False
        '
        'Pic18
        '
        Me.Pic18.BackColor = System.Drawing.Color.Transparent
        Me.Pic18.Image = My.Resources.Resources.ExpanderDown
        Me.Pic18.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic18.Location = New System.Drawing.Point(-30, 31)
        Me.Pic18.Name = "Pic18"
        Me.Pic18.Size = New System.Drawing.Size(57, 47)
        Me.Pic18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic18.TabIndex = 15
        Me.Pic18.TabStop = False
        '
        'lblAdm08
        '
        Me.lblAdm08.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdm08.BackColor = System.Drawing.Color.Transparent
        Me.lblAdm08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdm08.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdm08.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lblAdm08.Location = New System.Drawing.Point(6, 55)
        Me.lblAdm08.Name = "lblAdm08"
        Me.lblAdm08.Size = New System.Drawing.Size(17, 337)
        Me.lblAdm08.TabIndex = 14
        Me.lblAdm08.Text = "G"
        '
        'grbadm09
        '
        Me.grbadm09.Controls.Add(Me.dgvAdm09)
        Me.grbadm09.Controls.Add(Me.Panel21)
        Me.grbadm09.Location = New System.Drawing.Point(203, 152)
        Me.grbadm09.Name = "grbadm09"
        Me.grbadm09.Size = New System.Drawing.Size(2908, 97)
        Me.grbadm09.TabIndex = 63
        Me.grbadm09.TabStop = False
        Me.grbadm09.Visible = False
        '
        'dgvAdm09
        '
        Me.dgvAdm09.AllowUserToAddRows = False
        Me.dgvAdm09.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAdm09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dgvAdm09.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdm09.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn84, Me.DataGridViewTextBoxColumn85, Me.DataGridViewTextBoxColumn86, Me.DataGridViewTextBoxColumn87, Me.DataGridViewTextBoxColumn88})
        Me.dgvAdm09.Location = New System.Drawing.Point(3, 11)
        Me.dgvAdm09.Name = "dgvAdm09"
        Me.dgvAdm09.RowHeadersVisible = False
        Me.dgvAdm09.RowHeadersWidth = 23
        Me.dgvAdm09.Size = New System.Drawing.Size(2871, 87)
        Me.dgvAdm09.TabIndex = 13
        '
        'DataGridViewTextBoxColumn84
        '
        Me.DataGridViewTextBoxColumn84.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn84.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn84.Name = "DataGridViewTextBoxColumn84"
        Me.DataGridViewTextBoxColumn84.Width = 60
        '
        'DataGridViewTextBoxColumn85
        '
        Me.DataGridViewTextBoxColumn85.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn85.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn85.Name = "DataGridViewTextBoxColumn85"
        Me.DataGridViewTextBoxColumn85.Width = 225
        '
        'DataGridViewTextBoxColumn86
        '
        Me.DataGridViewTextBoxColumn86.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn86.DefaultCellStyle = DataGridViewCellStyle77
        Me.DataGridViewTextBoxColumn86.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn86.Name = "DataGridViewTextBoxColumn86"
        '
        'DataGridViewTextBoxColumn87
        '
        Me.DataGridViewTextBoxColumn87.DataPropertyName = "precio_kw"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn87.DefaultCellStyle = DataGridViewCellStyle78
        Me.DataGridViewTextBoxColumn87.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn87.Name = "DataGridViewTextBoxColumn87"
        '
        'DataGridViewTextBoxColumn88
        '
        Me.DataGridViewTextBoxColumn88.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn88.DefaultCellStyle = DataGridViewCellStyle79
        Me.DataGridViewTextBoxColumn88.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn88.Name = "DataGridViewTextBoxColumn88"
        '
        'Panel21
        '
        Me.Panel21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel21.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel21.Controls.Add(Me.PictureBox34)
        Me.Panel21.Controls.Add(Me.Pic19)
        Me.Panel21.Controls.Add(Me.lblAdm09)
        Me.Panel21.Location = New System.Drawing.Point(2, 15)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(38, 79)
        Me.Panel21.TabIndex = 9
        '
        'PictureBox34
        '
        Me.PictureBox34.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox34.Image = CType(resources.GetObject("PictureBox34.Image"), System.Drawing.Image)
        Me.PictureBox34.Location = New System.Drawing.Point(4, 7)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(22, 26)
        Me.PictureBox34.TabIndex = 16
        Me.PictureBox34.TabStop = False
        '
        'Pic19
        '
        Me.Pic19.BackColor = System.Drawing.Color.Transparent
        Me.Pic19.Image = My.Resources.Resources.ExpanderDown
        Me.Pic19.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic19.Location = New System.Drawing.Point(-538, 6)
        Me.Pic19.Name = "Pic19"
        Me.Pic19.Size = New System.Drawing.Size(544, 50)
        Me.Pic19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic19.TabIndex = 16
        Me.Pic19.TabStop = False
        '
        'lblAdm09
        '
        Me.lblAdm09.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdm09.BackColor = System.Drawing.Color.Transparent
        Me.lblAdm09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdm09.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdm09.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblAdm09.Location = New System.Drawing.Point(1, 13)
        Me.lblAdm09.Name = "lblAdm09"
        Me.lblAdm09.Size = New System.Drawing.Size(20, 66)
        Me.lblAdm09.TabIndex = 14
        Me.lblAdm09.Text = "G"
        '
        'grbadm10
        '
        Me.grbadm10.Controls.Add(Me.dgvAdm10)
        Me.grbadm10.Controls.Add(Me.Panel22)
        Me.grbadm10.Location = New System.Drawing.Point(313, -2530)
        Me.grbadm10.Name = "grbadm10"
        Me.grbadm10.Size = New System.Drawing.Size(1186, 194)
        Me.grbadm10.TabIndex = 64
        Me.grbadm10.TabStop = False
        Me.grbadm10.Visible = False
        '
        'dgvAdm10
        '
        Me.dgvAdm10.AllowUserToAddRows = False
        Me.dgvAdm10.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAdm10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAdm10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdm10.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn89, Me.DataGridViewTextBoxColumn90, Me.DataGridViewTextBoxColumn91, Me.DataGridViewTextBoxColumn92, Me.DataGridViewTextBoxColumn93})
        Me.dgvAdm10.Location = New System.Drawing.Point(130, 18)
        Me.dgvAdm10.Name = "dgvAdm10"
        Me.dgvAdm10.RowHeadersVisible = False
        Me.dgvAdm10.RowHeadersWidth = 21
        Me.dgvAdm10.Size = New System.Drawing.Size(1043, 159)
        Me.dgvAdm10.TabIndex = 7
        '
        'DataGridViewTextBoxColumn89
        '
        Me.DataGridViewTextBoxColumn89.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn89.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn89.Name = "DataGridViewTextBoxColumn89"
        Me.DataGridViewTextBoxColumn89.Width = 60
        '
        'DataGridViewTextBoxColumn90
        '
        Me.DataGridViewTextBoxColumn90.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn90.HeaderText = "Proceso Productivo"
        Me.DataGridViewTextBoxColumn90.Name = "DataGridViewTextBoxColumn90"
        Me.DataGridViewTextBoxColumn90.Width = 225
        '
        'DataGridViewTextBoxColumn91
        '
        Me.DataGridViewTextBoxColumn91.DataPropertyName = "consumo_kw"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn91.DefaultCellStyle = DataGridViewCellStyle80
        Me.DataGridViewTextBoxColumn91.HeaderText = "Factor"
        Me.DataGridViewTextBoxColumn91.Name = "DataGridViewTextBoxColumn91"
        '
        'DataGridViewTextBoxColumn92
        '
        Me.DataGridViewTextBoxColumn92.DataPropertyName = "precio_kw"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn92.DefaultCellStyle = DataGridViewCellStyle81
        Me.DataGridViewTextBoxColumn92.HeaderText = "Prod. x Hr."
        Me.DataGridViewTextBoxColumn92.Name = "DataGridViewTextBoxColumn92"
        '
        'DataGridViewTextBoxColumn93
        '
        Me.DataGridViewTextBoxColumn93.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn93.DefaultCellStyle = DataGridViewCellStyle82
        Me.DataGridViewTextBoxColumn93.HeaderText = "Importe"
        Me.DataGridViewTextBoxColumn93.Name = "DataGridViewTextBoxColumn93"
        '
        'Panel22
        '
        Me.Panel22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel22.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel22.Controls.Add(Me.PictureBox36)
        Me.Panel22.Controls.Add(Me.Pic20)
        Me.Panel22.Controls.Add(Me.lblAdm10)
        Me.Panel22.Location = New System.Drawing.Point(2, 3)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(124, 172)
        Me.Panel22.TabIndex = 8
        '
        'PictureBox36
        '
        Me.PictureBox36.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox36.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox36.Image = CType(resources.GetObject("PictureBox36.Image"), System.Drawing.Image)
        Me.PictureBox36.Location = New System.Drawing.Point(-9, 18)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(142, 56)
        Me.PictureBox36.TabIndex = 17
        Me.PictureBox36.TabStop = False
        '
        'Pic20
        '
        Me.Pic20.BackColor = System.Drawing.Color.Transparent
        Me.Pic20.Image = My.Resources.Resources.ExpanderDown
        Me.Pic20.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Pic20.Location = New System.Drawing.Point(-305, 68)
        Me.Pic20.Name = "Pic20"
        Me.Pic20.Size = New System.Drawing.Size(307, 42)
        Me.Pic20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic20.TabIndex = 16
        Me.Pic20.TabStop = False
        '
        'lblAdm10
        '
        Me.lblAdm10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdm10.BackColor = System.Drawing.Color.Transparent
        Me.lblAdm10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdm10.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdm10.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblAdm10.Location = New System.Drawing.Point(-57, 19)
        Me.lblAdm10.Name = "lblAdm10"
        Me.lblAdm10.Size = New System.Drawing.Size(180, 35)
        Me.lblAdm10.TabIndex = 15
        Me.lblAdm10.Text = "G"
        '
        'Panel11
        '
        Me.Panel11.BackgroundImage = CType(resources.GetObject("Panel11.BackgroundImage"), System.Drawing.Image)
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel11.Controls.Add(Me.Label9)
        Me.Panel11.Location = New System.Drawing.Point(0, 68)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(185, 37)
        Me.Panel11.TabIndex = 107
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Peru
        Me.Label9.Location = New System.Drawing.Point(15, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(154, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Gastos Indirectos"
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = CType(resources.GetObject("Panel12.BackgroundImage"), System.Drawing.Image)
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel12.Controls.Add(Me.Label10)
        Me.Panel12.Location = New System.Drawing.Point(0, 399)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1280, 36)
        Me.Panel12.TabIndex = 108
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Peru
        Me.Label10.Location = New System.Drawing.Point(15, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(192, 15)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Gastos de Administración"
        '
        'FrmCos06
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 687)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.stackPanel2)
        Me.Controls.Add(Me.stackPanel1)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmCos06"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmCos06"
        Me.pnlMenu.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.Mensaje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stackPanel1.ResumeLayout(False)
        Me.grbInd01.ResumeLayout(False)
        CType(Me.DgvInd01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInd02.ResumeLayout(False)
        CType(Me.DgvInd02, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInd03.ResumeLayout(False)
        CType(Me.DgvInd03, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInd04.ResumeLayout(False)
        CType(Me.DgvInd04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInd05.ResumeLayout(False)
        CType(Me.DgvInd05, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInd06.ResumeLayout(False)
        CType(Me.DgvInd06, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInd07.ResumeLayout(False)
        CType(Me.DgvInd07, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInd08.ResumeLayout(False)
        CType(Me.DgvInd08, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInd09.ResumeLayout(False)
        CType(Me.DgvInd09, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInd10.ResumeLayout(False)
        CType(Me.DgvInd10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stackPanel2.ResumeLayout(False)
        Me.grbadm01.ResumeLayout(False)
        CType(Me.dgvAdm01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbadm02.ResumeLayout(False)
        CType(Me.dgvAdm02, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbadm03.ResumeLayout(False)
        CType(Me.dgvAdm03, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbadm04.ResumeLayout(False)
        CType(Me.dgvAdm04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbadm05.ResumeLayout(False)
        CType(Me.dgvAdm05, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbadm06.ResumeLayout(False)
        CType(Me.dgvAdm06, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbadm07.ResumeLayout(False)
        CType(Me.dgvAdm07, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbadm08.ResumeLayout(False)
        CType(Me.dgvAdm08, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbadm09.ResumeLayout(False)
        CType(Me.dgvAdm09, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbadm10.ResumeLayout(False)
        CType(Me.dgvAdm10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn66 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn67 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn68 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn69 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn70 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn71 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn72 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn73 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn74 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn75 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn76 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn77 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn78 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn79 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn80 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn81 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn82 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn83 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn84 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn85 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn86 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn87 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn88 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn89 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn90 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn91 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn92 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn93 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
