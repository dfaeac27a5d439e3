Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuPrinovio
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tstModificar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.tstEliminar = New System.Windows.Forms.ToolStripButton()
        Me.tstNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tstModifsubtarea = New System.Windows.Forms.ToolStripButton()
        Me.tstBuscar = New System.Windows.Forms.ToolStripButton()
        Me.tstExportar = New System.Windows.Forms.ToolStripButton()
        Me.tstActualizar = New System.Windows.Forms.ToolStripButton()
        Me.tstImprimirOP = New System.Windows.Forms.ToolStripButton()
        Me.tstAgregar = New System.Windows.Forms.ToolStripButton()
        Me.tstCancelCambios = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.dgv_usados = New System.Windows.Forms.DataGridView()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_dispo = New System.Windows.Forms.DataGridView()
        Me.ColumnaImagen = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColumnaTexto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnaId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pbagr = New System.Windows.Forms.PictureBox()
        Me.pbelim = New System.Windows.Forms.PictureBox()
        Me.dgv_aux = New System.Windows.Forms.DataGridView()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tstMenu.SuspendLayout()
        CType(Me.dgv_usados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_dispo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbagr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbelim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_aux, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Gainsboro
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstGuardar, Me.tstModificar, Me.ToolStripSeparator1, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(95, 1)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.tstMenu.Size = New System.Drawing.Size(143, 39)
        Me.tstMenu.TabIndex = 3
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstGuardar
        '
        Me.tstGuardar.Image = My.Resources.Resources.guardar1
        Me.tstGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Size = New System.Drawing.Size(66, 36)
        Me.tstGuardar.Text = "Guardar"
        Me.tstGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstModificar
        '
        Me.tstModificar.Image = My.Resources.Resources.modif_datos
        Me.tstModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstModificar.Name = "tstModificar"
        Me.tstModificar.Size = New System.Drawing.Size(71, 36)
        Me.tstModificar.Text = "Modificar"
        Me.tstModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'tstSalir
        '
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(44, 36)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstEliminar
        '
        Me.tstEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstEliminar.Name = "tstEliminar"
        Me.tstEliminar.Size = New System.Drawing.Size(66, 36)
        Me.tstEliminar.Text = "Eliminar"
        Me.tstEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tstEliminar.Visible = False
        '
        'tstNuevo
        '
        Me.tstNuevo.AutoSize = True
        Me.tstNuevo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstNuevo.Name = "tstNuevo"
        Me.tstNuevo.Size = New System.Drawing.Size(66, 36)
        Me.tstNuevo.Text = "Nuevo"
        Me.tstNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tstNuevo.Visible = False
        '
        'tstModifsubtarea
        '
        Me.tstModifsubtarea.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstModifsubtarea.Name = "tstModifsubtarea"
        Me.tstModifsubtarea.Size = New System.Drawing.Size(145, 36)
        Me.tstModifsubtarea.Text = "Ahorro Productos"
        Me.tstModifsubtarea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstModifsubtarea.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tstModifsubtarea.Visible = False
        '
        'tstBuscar
        '
        Me.tstBuscar.AutoToolTip = True
        Me.tstBuscar.ImageTransparentColor = System.Drawing.Color.DarkGray
        Me.tstBuscar.Name = "tstBuscar"
        Me.tstBuscar.Size = New System.Drawing.Size(58, 36)
        Me.tstBuscar.Text = "Buscar"
        Me.tstBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tstBuscar.Visible = False
        '
        'tstExportar
        '
        Me.tstExportar.AutoToolTip = True
        Me.tstExportar.ImageTransparentColor = System.Drawing.Color.DarkGray
        Me.tstExportar.Name = "tstExportar"
        Me.tstExportar.Size = New System.Drawing.Size(83, 36)
        Me.tstExportar.Text = "Exportar  Datos"
        Me.tstExportar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstExportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstExportar.ToolTipText = "Exportar Datos"
        Me.tstExportar.Visible = False
        '
        'tstActualizar
        '
        Me.tstActualizar.AutoToolTip = True
        Me.tstActualizar.ImageTransparentColor = System.Drawing.Color.DarkGray
        Me.tstActualizar.Name = "tstActualizar"
        Me.tstActualizar.Size = New System.Drawing.Size(136, 36)
        Me.tstActualizar.Text = "Actualizar Registros"
        Me.tstActualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tstActualizar.ToolTipText = "Actualizar Registros"
        Me.tstActualizar.Visible = False
        '
        'tstImprimirOP
        '
        Me.tstImprimirOP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstImprimirOP.Name = "tstImprimirOP"
        Me.tstImprimirOP.Size = New System.Drawing.Size(83, 36)
        Me.tstImprimirOP.Text = "Imprimir"
        Me.tstImprimirOP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstImprimirOP.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tstImprimirOP.Visible = False
        '
        'tstAgregar
        '
        Me.tstAgregar.AutoSize = True
        Me.tstAgregar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAgregar.Name = "tstAgregar"
        Me.tstAgregar.Size = New System.Drawing.Size(66, 36)
        Me.tstAgregar.Text = "Agregar"
        Me.tstAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tstAgregar.Visible = False
        '
        'tstCancelCambios
        '
        Me.tstCancelCambios.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstCancelCambios.Name = "tstCancelCambios"
        Me.tstCancelCambios.Size = New System.Drawing.Size(135, 36)
        Me.tstCancelCambios.Text = "Cancelar Cambios"
        Me.tstCancelCambios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstCancelCambios.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tstCancelCambios.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'dgv_usados
        '
        Me.dgv_usados.AllowUserToAddRows = False
        Me.dgv_usados.AllowUserToDeleteRows = False
        Me.dgv_usados.AllowUserToResizeColumns = False
        Me.dgv_usados.AllowUserToResizeRows = False
        Me.dgv_usados.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dgv_usados.BackgroundColor = System.Drawing.Color.White
        Me.dgv_usados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv_usados.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgv_usados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_usados.ColumnHeadersVisible = False
        Me.dgv_usados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.dgv_usados.Location = New System.Drawing.Point(555, 36)
        Me.dgv_usados.Name = "dgv_usados"
        Me.dgv_usados.ReadOnly = True
        Me.dgv_usados.RowHeadersVisible = False
        Me.dgv_usados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_usados.Size = New System.Drawing.Size(272, 226)
        Me.dgv_usados.TabIndex = 339
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "ColumnaImagen"
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 20
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ColumnaTexto"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 210
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "ColumnaId"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'dgv_dispo
        '
        Me.dgv_dispo.AllowUserToAddRows = False
        Me.dgv_dispo.AllowUserToDeleteRows = False
        Me.dgv_dispo.AllowUserToResizeColumns = False
        Me.dgv_dispo.AllowUserToResizeRows = False
        Me.dgv_dispo.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dgv_dispo.BackgroundColor = System.Drawing.Color.White
        Me.dgv_dispo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv_dispo.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgv_dispo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_dispo.ColumnHeadersVisible = False
        Me.dgv_dispo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnaImagen, Me.ColumnaTexto, Me.ColumnaId})
        Me.dgv_dispo.Location = New System.Drawing.Point(26, 29)
        Me.dgv_dispo.Name = "dgv_dispo"
        Me.dgv_dispo.ReadOnly = True
        Me.dgv_dispo.RowHeadersVisible = False
        Me.dgv_dispo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_dispo.Size = New System.Drawing.Size(272, 226)
        Me.dgv_dispo.TabIndex = 338
        '
        'ColumnaImagen
        '
        Me.ColumnaImagen.HeaderText = "ColumnaImagen"
        Me.ColumnaImagen.Name = "ColumnaImagen"
        Me.ColumnaImagen.ReadOnly = True
        Me.ColumnaImagen.Width = 20
        '
        'ColumnaTexto
        '
        Me.ColumnaTexto.HeaderText = "ColumnaTexto"
        Me.ColumnaTexto.Name = "ColumnaTexto"
        Me.ColumnaTexto.ReadOnly = True
        Me.ColumnaTexto.Width = 210
        '
        'ColumnaId
        '
        Me.ColumnaId.HeaderText = "ColumnaId"
        Me.ColumnaId.Name = "ColumnaId"
        Me.ColumnaId.ReadOnly = True
        Me.ColumnaId.Visible = False
        '
        'pbagr
        '
        Me.pbagr.Image = My.Resources.Resources.Forward
        Me.pbagr.Location = New System.Drawing.Point(303, 118)
        Me.pbagr.Name = "pbagr"
        Me.pbagr.Size = New System.Drawing.Size(246, 24)
        Me.pbagr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbagr.TabIndex = 340
        Me.pbagr.TabStop = False
        '
        'pbelim
        '
        Me.pbelim.Image = My.Resources.Resources.Backward
        Me.pbelim.Location = New System.Drawing.Point(303, 144)
        Me.pbelim.Name = "pbelim"
        Me.pbelim.Size = New System.Drawing.Size(246, 28)
        Me.pbelim.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbelim.TabIndex = 341
        Me.pbelim.TabStop = False
        '
        'dgv_aux
        '
        Me.dgv_aux.AllowUserToAddRows = False
        Me.dgv_aux.AllowUserToDeleteRows = False
        Me.dgv_aux.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_aux.Location = New System.Drawing.Point(10, 152)
        Me.dgv_aux.Name = "dgv_aux"
        Me.dgv_aux.ReadOnly = True
        Me.dgv_aux.Size = New System.Drawing.Size(496, 20)
        Me.dgv_aux.TabIndex = 345
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMsg.Location = New System.Drawing.Point(10, 298)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(496, 28)
        Me.pnlMsg.TabIndex = 346
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.loading
        Me.picMensajes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picMensajes.Location = New System.Drawing.Point(12, 3)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(24, 24)
        Me.picMensajes.TabIndex = 5
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.lblMensajes.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lblMensajes.Location = New System.Drawing.Point(42, 9)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(15, 13)
        Me.lblMensajes.TabIndex = 4
        Me.lblMensajes.Text = "a"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Panel8)
        Me.Panel3.Controls.Add(Me.dgv_usados)
        Me.Panel3.Controls.Add(Me.pbelim)
        Me.Panel3.Controls.Add(Me.dgv_dispo)
        Me.Panel3.Controls.Add(Me.pbagr)
        Me.Panel3.Location = New System.Drawing.Point(32, 77)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(858, 334)
        Me.Panel3.TabIndex = 349
        '
        'Panel4
        '
        Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel4.BackgroundImage = My.Resources.Resources.pestana
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Location = New System.Drawing.Point(555, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(281, 25)
        Me.Panel4.TabIndex = 344
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(26, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 16)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Accesos Directos Utilizados"
        '
        'Panel8
        '
        Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel8.BackgroundImage = My.Resources.Resources.pestana
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Location = New System.Drawing.Point(26, 6)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(282, 23)
        Me.Panel8.TabIndex = 343
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(52, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(206, 16)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Accesos Directos Disponibles"
        '
        'MenuPrinovio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(919, 429)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.tstMenu)
        Me.Controls.Add(Me.dgv_aux)
        Me.Name = "MenuPrinovio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accesos Directos"
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        CType(Me.dgv_usados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_dispo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbagr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbelim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_aux, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents pnlMsg As System.Windows.Forms.Panel
    Public WithEvents picMensajes As System.Windows.Forms.PictureBox
    Public WithEvents lblMensajes As System.Windows.Forms.Label
    Public WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Public WithEvents tstNuevo As System.Windows.Forms.ToolStripButton
    Public WithEvents tstModifsubtarea As System.Windows.Forms.ToolStripButton
    Public WithEvents tstEliminar As System.Windows.Forms.ToolStripButton
    Public WithEvents tstBuscar As System.Windows.Forms.ToolStripButton
    Public WithEvents tstExportar As System.Windows.Forms.ToolStripButton
    Public WithEvents tstActualizar As System.Windows.Forms.ToolStripButton
    Public WithEvents tstImprimirOP As System.Windows.Forms.ToolStripButton
    Public WithEvents tstAgregar As System.Windows.Forms.ToolStripButton
    Public WithEvents tstCancelCambios As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbagr As System.Windows.Forms.PictureBox
    Friend WithEvents pbelim As System.Windows.Forms.PictureBox
    Friend WithEvents dgv_aux As System.Windows.Forms.DataGridView
    Friend WithEvents dgv_dispo As System.Windows.Forms.DataGridView
    Friend WithEvents dgv_usados As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnaImagen As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ColumnaTexto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnaId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
End Namespace
