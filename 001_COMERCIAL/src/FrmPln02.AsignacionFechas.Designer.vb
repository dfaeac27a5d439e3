Namespace COMERCIAL
Partial Class FrmPln02
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label25.Location = New System.Drawing.Point(267, 13)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(453, 16)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "Asignación de Fechas"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator6})
        Me.ToolStrip2.Location = New System.Drawing.Point(29, 81)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(383, 25)
        Me.ToolStrip2.TabIndex = 698
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources.si
        Me.ToolStripButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripButton4.Text = "Aceptar"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = My.Resources.Resources.cross
        Me.ToolStripButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(89, 22)
        Me.ToolStripButton5.Text = "Cancelar"
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel29)
        Me.GroupBox2.Controls.Add(Me.txtTurnI2)
        Me.GroupBox2.Controls.Add(Me.Panel30)
        Me.GroupBox2.Controls.Add(Me.txtTurnF2)
        Me.GroupBox2.Controls.Add(Me.dtpFechF2)
        Me.GroupBox2.Controls.Add(Me.dtpFechI2)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Location = New System.Drawing.Point(29, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(383, 206)
        Me.GroupBox2.TabIndex = 699
        Me.GroupBox2.TabStop = False
        '
        'Panel29
        '
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Location = New System.Drawing.Point(207, 75)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(139, 25)
        Me.Panel29.TabIndex = 16
        '
        'txtTurnI2
        '
        Me.txtTurnI2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTurnI2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTurnI2.Enabled = False
        Me.txtTurnI2.Location = New System.Drawing.Point(213, 81)
        Me.txtTurnI2.MaxLength = 1
        Me.txtTurnI2.Name = "txtTurnI2"
        Me.txtTurnI2.Size = New System.Drawing.Size(126, 13)
        Me.txtTurnI2.TabIndex = 13
        Me.txtTurnI2.Text = "1"
        Me.txtTurnI2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel30
        '
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel30.Location = New System.Drawing.Point(207, 24)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(139, 25)
        Me.Panel30.TabIndex = 14
        '
        'txtTurnF2
        '
        Me.txtTurnF2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTurnF2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTurnF2.Location = New System.Drawing.Point(213, 30)
        Me.txtTurnF2.Name = "txtTurnF2"
        Me.txtTurnF2.Size = New System.Drawing.Size(126, 13)
        Me.txtTurnF2.TabIndex = 11
        Me.txtTurnF2.Text = "0"
        Me.txtTurnF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpFechF2
        '
        Me.dtpFechF2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechF2.Location = New System.Drawing.Point(207, 128)
        Me.dtpFechF2.Name = "dtpFechF2"
        Me.dtpFechF2.Size = New System.Drawing.Size(139, 20)
        Me.dtpFechF2.TabIndex = 9
        '
        'dtpFechI2
        '
        Me.dtpFechI2.Enabled = False
        Me.dtpFechI2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechI2.Location = New System.Drawing.Point(37, 128)
        Me.dtpFechI2.MinDate = New Date(1999, 1, 1, 0, 0, 0, 0)
        Me.dtpFechI2.Name = "dtpFechI2"
        Me.dtpFechI2.Size = New System.Drawing.Size(135, 20)
        Me.dtpFechI2.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(218, 60)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(118, 13)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Ciclo Final"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(223, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(113, 13)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Ciclo Inicial"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(234, 112)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(102, 13)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Fecha Final"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(48, 112)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(118, 13)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Fecha Inicial"
        '
        'FrmPln02
        '
        Me.AcceptButton = Me.Button2
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(738, 507)
        Me.Controls.Add(Me.pnlAsigFech)
        Me.Controls.Add(Me.pnlArchivos)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.txtDesConcep)
        Me.Controls.Add(Me.Panel26)
        Me.Controls.Add(Me.btnProd)
        Me.Controls.Add(Me.txtCodConcep)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.pnlTiemposMuertos)
        Me.Controls.Add(Me.tabprincipal)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmPln02"
        Me.Text = "Asignación de Recursos - Orden de Producción"
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.Mensaje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        Me.pnlArchivos.ResumeLayout(False)
        Me.tabOP.ResumeLayout(False)
        Me.tabOP.PerformLayout()
        Me.pnlSerie.ResumeLayout(False)
        Me.pnlSerie.PerformLayout()
        Me.pnlFechaE.ResumeLayout(False)
        Me.pnlFechaE.PerformLayout()
        Me.pnlpxhl.ResumeLayout(False)
        Me.pnlpxhl.PerformLayout()
        Me.pnlproduccion.ResumeLayout(False)
        Me.pnlproduccion.PerformLayout()
        Me.pnlpxh.ResumeLayout(False)
        Me.pnlpxh.PerformLayout()
        Me.pnlObservacionesl.ResumeLayout(False)
        Me.pnlObservacionesl.PerformLayout()
        CType(Me.grdPartidas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRecursos.ResumeLayout(False)
        Me.pnlRecursos.PerformLayout()
        Me.pnlSemana.ResumeLayout(False)
        Me.pnlSemana.PerformLayout()
        Me.pnlOrden.ResumeLayout(False)
        Me.pnlEstado.ResumeLayout(False)
        Me.pnlfechas.ResumeLayout(False)
        Me.pnlfechas.PerformLayout()
        Me.pnlTiemposMuertos.ResumeLayout(False)
        Me.pnlTiemposMuertos.PerformLayout()
        CType(Me.dgvTiemposMuertos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.tstMenuTM.ResumeLayout(False)
        Me.tstMenuTM.PerformLayout()
        Me.tabprincipal.ResumeLayout(False)
        Me.pnlAsigFech.ResumeLayout(False)
        Me.pnlAsigFech.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
