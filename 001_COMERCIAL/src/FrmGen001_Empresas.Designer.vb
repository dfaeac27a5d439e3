Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGen001_Empresas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGen001_Empresas))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GrdEmpresas = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Mensajes = New System.Windows.Forms.Label()
        Me.Mensaje = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Abrir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Salir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CidEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cnombree01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CrutaDatos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Crutares01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.GrdEmpresas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.Mensaje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(773, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 16)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'GrdEmpresas
        '
        Me.GrdEmpresas.AllowUserToAddRows = False
        Me.GrdEmpresas.AllowUserToDeleteRows = False
        Me.GrdEmpresas.AllowUserToOrderColumns = True
        Me.GrdEmpresas.AllowUserToResizeColumns = False
        Me.GrdEmpresas.AllowUserToResizeRows = False
        Me.GrdEmpresas.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.GrdEmpresas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrdEmpresas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.GrdEmpresas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdEmpresas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CidEmpresa, Me.Cnombree01, Me.CrutaDatos, Me.Crutares01})
        Me.GrdEmpresas.Location = New System.Drawing.Point(597, 47)
        Me.GrdEmpresas.MultiSelect = False
        Me.GrdEmpresas.Name = "GrdEmpresas"
        Me.GrdEmpresas.ReadOnly = True
        Me.GrdEmpresas.RowHeadersVisible = False
        Me.GrdEmpresas.RowHeadersWidth = 10
        Me.GrdEmpresas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrdEmpresas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrdEmpresas.Size = New System.Drawing.Size(801, 367)
        Me.GrdEmpresas.StandardTab = True
        Me.GrdEmpresas.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(0, 463)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(7, 639)
        Me.Panel1.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BackgroundImage = My.Resources.Resources.BarraI
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Mensajes)
        Me.Panel2.Controls.Add(Me.Mensaje)
        Me.Panel2.Location = New System.Drawing.Point(-4, 410)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1246, 36)
        Me.Panel2.TabIndex = 11
        '
        'Mensajes
        '
        Me.Mensajes.AutoSize = True
        Me.Mensajes.BackColor = System.Drawing.Color.Transparent
        Me.Mensajes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mensajes.Location = New System.Drawing.Point(107, 10)
        Me.Mensajes.Name = "Mensajes"
        Me.Mensajes.Size = New System.Drawing.Size(96, 16)
        Me.Mensajes.TabIndex = 1
        '
        'Mensaje
        '
        Me.Mensaje.BackColor = System.Drawing.Color.Transparent
        Me.Mensaje.Image = My.Resources.Resources.information_white
        Me.Mensaje.Location = New System.Drawing.Point(57, 7)
        Me.Mensaje.Name = "Mensaje"
        Me.Mensaje.Size = New System.Drawing.Size(25, 24)
        Me.Mensaje.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Mensaje.TabIndex = 0
        Me.Mensaje.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.BarraM
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(38, 38)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Abrir, Me.ToolStripSeparator3, Me.Salir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(-100, 13)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1255, 26)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Abrir
        '
        Me.Abrir.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Abrir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Abrir.Image = My.Resources.Resources.aceptar
        Me.Abrir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Abrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Abrir.Name = "Abrir"
        Me.Abrir.Size = New System.Drawing.Size(65, 23)
        Me.Abrir.Text = "Abrir"
        Me.Abrir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Abrir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 23)
        '
        'Salir
        '
        Me.Salir.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Salir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Salir.Image = My.Resources.Resources.salir
        Me.Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Salir.ImageTransparentColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Salir.Name = "Salir"
        Me.Salir.Size = New System.Drawing.Size(66, 23)
        Me.Salir.Text = "Salir"
        Me.Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "CidEmpresa"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Cidempresa"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Cnombree01"
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn2.HeaderText = "Empresa"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "CrutaDatos"
        Me.DataGridViewTextBoxColumn3.HeaderText = "RutaDatos"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "CrutaRes01"
        Me.DataGridViewTextBoxColumn4.HeaderText = "RutaResp"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'CidEmpresa
        '
        Me.CidEmpresa.DataPropertyName = "CidEmpresa"
        Me.CidEmpresa.HeaderText = "Cidempresa"
        Me.CidEmpresa.Name = "CidEmpresa"
        Me.CidEmpresa.ReadOnly = True
        Me.CidEmpresa.Visible = False
        Me.CidEmpresa.Width = 60
        '
        'Cnombree01
        '
        Me.Cnombree01.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Cnombree01.DataPropertyName = "Cnombree01"
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.Cnombree01.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cnombree01.HeaderText = "Empresa"
        Me.Cnombree01.Name = "Cnombree01"
        Me.Cnombree01.ReadOnly = True
        '
        'CrutaDatos
        '
        Me.CrutaDatos.DataPropertyName = "CrutaDatos"
        Me.CrutaDatos.HeaderText = "RutaDatos"
        Me.CrutaDatos.Name = "CrutaDatos"
        Me.CrutaDatos.ReadOnly = True
        Me.CrutaDatos.Visible = False
        '
        'Crutares01
        '
        Me.Crutares01.DataPropertyName = "CrutaRes01"
        Me.Crutares01.HeaderText = "RutaResp"
        Me.Crutares01.Name = "Crutares01"
        Me.Crutares01.ReadOnly = True
        Me.Crutares01.Visible = False
        '
        'FrmGen001_Empresas
        '
        Me.ClientSize = New System.Drawing.Size(1243, 460)
        Me.Controls.Add(Me.GrdEmpresas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGen001_Empresas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LORLEREL i® PRODUCCION:  : Empresas"
        CType(Me.GrdEmpresas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Mensaje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Abrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Salir As System.Windows.Forms.ToolStripButton
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Mensaje As System.Windows.Forms.PictureBox
    Friend WithEvents Mensajes As System.Windows.Forms.Label
    Friend WithEvents GrdEmpresas As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CidEmpresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cnombree01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CrutaDatos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Crutares01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
