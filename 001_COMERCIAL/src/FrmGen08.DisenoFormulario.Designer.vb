Namespace COMERCIAL
Partial Class FrmGen08
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()

        Me.txtJornadaVir.Location = New System.Drawing.Point(913, 346)
        Me.txtJornadaVir.Name = "txtJornadaVir"
        Me.txtJornadaVir.Size = New System.Drawing.Size(75, 13)
        Me.txtJornadaVir.TabIndex = 98
        Me.txtJornadaVir.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtJornadaLun
        '
        Me.txtJornadaLun.Location = New System.Drawing.Point(1216, 346)
        Me.txtJornadaLun.Name = "txtJornadaLun"
        Me.txtJornadaLun.Size = New System.Drawing.Size(75, 13)
        Me.txtJornadaLun.TabIndex = 97
        Me.txtJornadaLun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label44.Location = New System.Drawing.Point(903, 320)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(206, 15)
        Me.Label44.TabIndex = 96
        Me.Label44.Text = "Minutos Jornada Laboral por semana"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label43.Location = New System.Drawing.Point(575, 153)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(119, 15)
        Me.Label43.TabIndex = 94
        Me.Label43.Text = "Foliador de Cupones"
        '
        'Panel39
        '
        Me.Panel39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel39.Location = New System.Drawing.Point(582, 169)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(136, 27)
        Me.Panel39.TabIndex = 93
        '
        'TxtUltFolCupones
        '
        Me.TxtUltFolCupones.BackColor = System.Drawing.SystemColors.Control
        Me.TxtUltFolCupones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtUltFolCupones.Enabled = False
        Me.TxtUltFolCupones.Location = New System.Drawing.Point(645, 179)
        Me.TxtUltFolCupones.Name = "TxtUltFolCupones"
        Me.TxtUltFolCupones.Size = New System.Drawing.Size(87, 13)
        Me.TxtUltFolCupones.TabIndex = 87
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(584, 182)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(63, 13)
        Me.Label42.TabIndex = 88
        Me.Label42.Text = "Ultimo folio:"
        '
        'Panel40
        '
        Me.Panel40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel40.Location = New System.Drawing.Point(668, 75)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(50, 27)
        Me.Panel40.TabIndex = 86
        '
        'TxtFolCupones
        '
        Me.TxtFolCupones.BackColor = System.Drawing.SystemColors.Control
        Me.TxtFolCupones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFolCupones.Location = New System.Drawing.Point(582, 84)
        Me.TxtFolCupones.Name = "TxtFolCupones"
        Me.TxtFolCupones.Size = New System.Drawing.Size(77, 13)
        Me.TxtFolCupones.TabIndex = 87
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(584, 75)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(62, 13)
        Me.Label41.TabIndex = 88
        Me.Label41.Text = "Iniciar en:"
        '
        'Panel38
        '
        Me.Panel38.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel38.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel38.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel38.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel38.Controls.Add(Me.Label19)
        Me.Panel38.Controls.Add(Me.ptbOpc7)
        Me.Panel38.Location = New System.Drawing.Point(324, 214)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(411, 27)
        Me.Panel38.TabIndex = 52
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label19.Location = New System.Drawing.Point(32, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 15)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Destajos"
        '
        'ptbOpc7
        '
        Me.ptbOpc7.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc7.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc7.Location = New System.Drawing.Point(2, 2)
        Me.ptbOpc7.Name = "ptbOpc7"
        Me.ptbOpc7.Size = New System.Drawing.Size(23, 23)
        Me.ptbOpc7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ptbOpc7.TabIndex = 3
        Me.ptbOpc7.TabStop = False
        '
        'Panel29
        '
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Controls.Add(Me.chkPedido)
        Me.Panel29.Controls.Add(Me.Label31)
        Me.Panel29.Controls.Add(Me.Label33)
        Me.Panel29.Controls.Add(Me.chkEstrucMismoProd)
        Me.Panel29.Location = New System.Drawing.Point(12, 55)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(384, 60)
        Me.Panel29.TabIndex = 50
        '
        'chkPedido
        '
        Me.chkPedido.AutoSize = True
        Me.chkPedido.Location = New System.Drawing.Point(14, 9)
        Me.chkPedido.Name = "chkPedido"
        Me.chkPedido.Size = New System.Drawing.Size(15, 14)
        Me.chkPedido.TabIndex = 74
        Me.chkPedido.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(34, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(90, 13)
        Me.Label31.TabIndex = 73
        Me.Label31.Text = "Utilizar Pedido"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(34, 28)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(186, 13)
        Me.Label33.TabIndex = 72
        Me.Label33.Text = "Estructura con mismos Productos"
        '
        'chkEstrucMismoProd
        '
        Me.chkEstrucMismoProd.AutoSize = True
        Me.chkEstrucMismoProd.Location = New System.Drawing.Point(14, 28)
        Me.chkEstrucMismoProd.Name = "chkEstrucMismoProd"
        Me.chkEstrucMismoProd.Size = New System.Drawing.Size(15, 14)
        Me.chkEstrucMismoProd.TabIndex = 71
        Me.chkEstrucMismoProd.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbpFuncionalidad)
        Me.TabControl1.Controls.Add(Me.tbpVentas)
        Me.TabControl1.Controls.Add(Me.tbpPlaneacion)
        Me.TabControl1.Controls.Add(Me.tbpIngenieria)
        Me.TabControl1.Controls.Add(Me.tbpAlmacenes)
        Me.TabControl1.Controls.Add(Me.tbpTesoreria)
        Me.TabControl1.Controls.Add(Me.tbpGenerales)
        Me.TabControl1.Controls.Add(Me.tbpPermisoa)
        Me.TabControl1.Location = New System.Drawing.Point(4, 104)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(412, 431)
        Me.TabControl1.TabIndex = 1
        '
        'FrmGen08
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 550)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlMenu)
        Me.Name = "FrmGen08"
        Me.Text = "Configuración general"
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.cmseliminar.ResumeLayout(False)
        Me.tbpPermisoa.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.grb08.ResumeLayout(False)
        CType(Me.dgvPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        CType(Me.ptbOpc8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb09.ResumeLayout(False)
        CType(Me.dgvEntregas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel46.ResumeLayout(False)
        Me.Panel46.PerformLayout()
        CType(Me.ptbOpc9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb10.ResumeLayout(False)
        CType(Me.dgvConsumos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel49.ResumeLayout(False)
        Me.Panel49.PerformLayout()
        CType(Me.ptbOpc10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb11.ResumeLayout(False)
        CType(Me.dgvDevoluciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel47.ResumeLayout(False)
        Me.Panel47.PerformLayout()
        CType(Me.ptbOpc11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb12.ResumeLayout(False)
        Me.grb12.PerformLayout()
        Me.Panel64.ResumeLayout(False)
        Me.Panel64.PerformLayout()
        Me.Panel67.ResumeLayout(False)
        Me.Panel67.PerformLayout()
        Me.Panel61.ResumeLayout(False)
        Me.Panel61.PerformLayout()
        Me.Panel60.ResumeLayout(False)
        Me.Panel60.PerformLayout()
        Me.Panel59.ResumeLayout(False)
        Me.Panel59.PerformLayout()
        CType(Me.ptbOpc12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel44.ResumeLayout(False)
        Me.Panel44.PerformLayout()
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        Me.tbpGenerales.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        CType(Me.dgvCatGDNLaborales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCatGenerales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpTesoreria.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgvCatTesoreria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAlmacenes.ResumeLayout(False)
        Me.tbpAlmacenes.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.dgvCatAlmacenes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCatAConcep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpIngenieria.ResumeLayout(False)
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        CType(Me.nuddecimales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCatIngenieria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCatIMoldes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpPlaneacion.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        CType(Me.dgvCatPlaneacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.tbpVentas.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.dgvCatVCierreP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCatVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpFuncionalidad.ResumeLayout(False)
        Me.stackPanel1.ResumeLayout(False)
        Me.grb01.ResumeLayout(False)
        Me.grb01.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        CType(Me.ptbOpc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb02.ResumeLayout(False)
        Me.grb02.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        CType(Me.ptbOpc2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb03.ResumeLayout(False)
        Me.grb03.PerformLayout()
        Me.pnlSeries.ResumeLayout(False)
        Me.pnlSeries.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvSeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        CType(Me.ptbOpc3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb04.ResumeLayout(False)
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        CType(Me.ptbOpc4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb05.ResumeLayout(False)
        Me.grb05.PerformLayout()
        CType(Me.dgvValorClasif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        CType(Me.ptbOpc5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb06.ResumeLayout(False)
        Me.grb06.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        CType(Me.ptbOpc6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb07.ResumeLayout(False)
        Me.grb07.PerformLayout()
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        CType(Me.ptbOpc7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
