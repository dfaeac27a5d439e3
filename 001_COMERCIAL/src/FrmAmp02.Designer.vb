Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAmp02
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOrden = New System.Windows.Forms.TextBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.dgvMateriales = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvSustitutos = New System.Windows.Forms.DataGridView()
        Me.btnSustituir = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.picMsg = New System.Windows.Forms.PictureBox()
        CType(Me.dgvMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSustitutos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Orden de producción"
        '
        'txtOrden
        '
        Me.txtOrden.Location = New System.Drawing.Point(125, 12)
        Me.txtOrden.Name = "txtOrden"
        Me.txtOrden.Size = New System.Drawing.Size(160, 20)
        Me.txtOrden.TabIndex = 0
        '
        'btnBuscar
        '
        Me.btnBuscar.Location = New System.Drawing.Point(295, 10)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(85, 23)
        Me.btnBuscar.TabIndex = 1
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'dgvMateriales
        '
        Me.dgvMateriales.AllowUserToAddRows = False
        Me.dgvMateriales.AllowUserToDeleteRows = False
        Me.dgvMateriales.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvMateriales.MultiSelect = False
        Me.dgvMateriales.ReadOnly = True
        Me.dgvMateriales.RowHeadersVisible = False
        Me.dgvMateriales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMateriales.Location = New System.Drawing.Point(12, 42)
        Me.dgvMateriales.Name = "dgvMateriales"
        Me.dgvMateriales.Size = New System.Drawing.Size(760, 220)
        Me.dgvMateriales.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 270)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Sustitutos autorizados"
        '
        'dgvSustitutos
        '
        Me.dgvSustitutos.AllowUserToAddRows = False
        Me.dgvSustitutos.AllowUserToDeleteRows = False
        Me.dgvSustitutos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvSustitutos.MultiSelect = False
        Me.dgvSustitutos.ReadOnly = True
        Me.dgvSustitutos.RowHeadersVisible = False
        Me.dgvSustitutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSustitutos.Location = New System.Drawing.Point(12, 288)
        Me.dgvSustitutos.Name = "dgvSustitutos"
        Me.dgvSustitutos.Size = New System.Drawing.Size(760, 120)
        Me.dgvSustitutos.TabIndex = 3
        '
        'btnSustituir
        '
        Me.btnSustituir.Location = New System.Drawing.Point(596, 416)
        Me.btnSustituir.Name = "btnSustituir"
        Me.btnSustituir.Size = New System.Drawing.Size(85, 23)
        Me.btnSustituir.TabIndex = 4
        Me.btnSustituir.Text = "Sustituir"
        Me.btnSustituir.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.Location = New System.Drawing.Point(687, 416)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(85, 23)
        Me.btnSalir.TabIndex = 5
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'picMsg
        '
        Me.picMsg.Location = New System.Drawing.Point(12, 418)
        Me.picMsg.Name = "picMsg"
        Me.picMsg.Size = New System.Drawing.Size(20, 20)
        Me.picMsg.TabStop = False
        Me.picMsg.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(38, 420)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(550, 18)
        '
        'FrmAmp02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 450)
        Me.Controls.Add(Me.picMsg)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnSustituir)
        Me.Controls.Add(Me.dgvSustitutos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvMateriales)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.txtOrden)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmAmp02"
        Me.Text = "Sustitución de materia prima"
        CType(Me.dgvMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSustitutos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOrden As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents dgvMateriales As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvSustitutos As System.Windows.Forms.DataGridView
    Friend WithEvents btnSustituir As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents picMsg As System.Windows.Forms.PictureBox
End Class
End Namespace
