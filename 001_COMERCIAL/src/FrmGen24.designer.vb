Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGen24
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDiaSem = New System.Windows.Forms.ComboBox()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.btnGenerar = New System.Windows.Forms.Button()
        Me.dgvSemanas = New System.Windows.Forms.DataGridView()
        Me.Semana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.diaIni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.diaFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.anio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnGuardarSemanas = New System.Windows.Forms.Button()
        Me.dtInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtfinal = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSemanas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Inicio de semana"
        '
        'cmbDiaSem
        '
        Me.cmbDiaSem.FormattingEnabled = True
        Me.cmbDiaSem.Items.AddRange(New Object() {"Domingo", "Lunes", "Martes", "Miércoles", "Jueves", "Viernes", "Sábado"})
        Me.cmbDiaSem.Location = New System.Drawing.Point(114, 34)
        Me.cmbDiaSem.Name = "cmbDiaSem"
        Me.cmbDiaSem.Size = New System.Drawing.Size(121, 21)
        Me.cmbDiaSem.TabIndex = 8
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(400, 0)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(475, 29)
        Me.pnlMsg.TabIndex = 140
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picMensajes.Image = My.Resources.Resources.loading
        Me.picMensajes.Location = New System.Drawing.Point(44, 2)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(25, 24)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMensajes.TabIndex = 7
        Me.picMensajes.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(75, 10)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(0, 16)
        Me.LblInfo.TabIndex = 5
        Me.LblInfo.Text = " "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "Año"
        '
        'txtYear
        '
        Me.txtYear.Enabled = False
        Me.txtYear.Location = New System.Drawing.Point(114, 74)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(94, 20)
        Me.txtYear.TabIndex = 144
        '
        'btnGenerar
        '
        Me.btnGenerar.Enabled = False
        Me.btnGenerar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnGenerar.Image = My.Resources.Resources.calendar
        Me.btnGenerar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGenerar.Location = New System.Drawing.Point(1150, 30)
        Me.btnGenerar.Name = "btnGenerar"
        Me.btnGenerar.Size = New System.Drawing.Size(156, 36)
        Me.btnGenerar.TabIndex = 154
        Me.btnGenerar.Text = "Generar Semanas"
        Me.btnGenerar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGenerar.UseVisualStyleBackColor = True
        '
        'dgvSemanas
        '
        Me.dgvSemanas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSemanas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Semana, Me.diaIni, Me.diaFin, Me.anio})
        Me.dgvSemanas.Location = New System.Drawing.Point(2, 100)
        Me.dgvSemanas.Name = "dgvSemanas"
        Me.dgvSemanas.RowHeadersVisible = False
        Me.dgvSemanas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dgvSemanas.Size = New System.Drawing.Size(1304, 481)
        Me.dgvSemanas.TabIndex = 155
        '
        'Semana
        '
        Me.Semana.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Semana.DataPropertyName = "numsemana"
        Me.Semana.HeaderText = "Semana"
        Me.Semana.Name = "Semana"
        Me.Semana.ReadOnly = True
        '
        'diaIni
        '
        Me.diaIni.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.diaIni.DataPropertyName = "diaini"
        Me.diaIni.HeaderText = "Día de inicio"
        Me.diaIni.Name = "diaIni"
        Me.diaIni.ReadOnly = True
        '
        'diaFin
        '
        Me.diaFin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.diaFin.DataPropertyName = "diafin"
        Me.diaFin.HeaderText = "Día final"
        Me.diaFin.Name = "diaFin"
        Me.diaFin.ReadOnly = True
        '
        'anio
        '
        Me.anio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.anio.DataPropertyName = "anio"
        Me.anio.HeaderText = "Año"
        Me.anio.Name = "anio"
        Me.anio.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Semana"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Día de inicio"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Día final"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Año"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'btnGuardarSemanas
        '
        Me.btnGuardarSemanas.Enabled = False
        Me.btnGuardarSemanas.ForeColor = System.Drawing.Color.Sienna
        Me.btnGuardarSemanas.Image = My.Resources.Resources.guardar1
        Me.btnGuardarSemanas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGuardarSemanas.Location = New System.Drawing.Point(1150, 594)
        Me.btnGuardarSemanas.Name = "btnGuardarSemanas"
        Me.btnGuardarSemanas.Size = New System.Drawing.Size(156, 36)
        Me.btnGuardarSemanas.TabIndex = 156
        Me.btnGuardarSemanas.Text = "Guardar"
        Me.btnGuardarSemanas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGuardarSemanas.UseVisualStyleBackColor = True
        '
        'dtInicio
        '
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(238, 74)
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(104, 20)
        Me.dtInicio.TabIndex = 157
        '
        'dtfinal
        '
        Me.dtfinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfinal.Location = New System.Drawing.Point(488, 74)
        Me.dtfinal.Name = "dtfinal"
        Me.dtfinal.Size = New System.Drawing.Size(101, 20)
        Me.dtfinal.TabIndex = 158
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(174, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 159
        Me.Label3.Text = "Primer día"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(407, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 160
        Me.Label4.Text = "Ultimo día"
        '
        'FrmGen24
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1308, 633)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtfinal)
        Me.Controls.Add(Me.dtInicio)
        Me.Controls.Add(Me.btnGuardarSemanas)
        Me.Controls.Add(Me.dgvSemanas)
        Me.Controls.Add(Me.btnGenerar)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.cmbDiaSem)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmGen24"
        Me.Text = "FrmGen24"
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSemanas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDiaSem As System.Windows.Forms.ComboBox
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents btnGenerar As System.Windows.Forms.Button
    Friend WithEvents dgvSemanas As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnGuardarSemanas As System.Windows.Forms.Button
    Friend WithEvents Semana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents diaIni As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents diaFin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents anio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dtInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtfinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
End Namespace
