Namespace LorvaRa
Partial Class FMain
Inherits System.Windows.Forms.Form

'NOTE: The following procedure is required by the Windows Form Designer
'It can be modified using the Windows Form Designer.  
'Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart5()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
    Me.RaP_MatanzaPorcino.Size = New System.Drawing.Size(207, 30)
    Me.RaP_MatanzaPorcino.TabIndex = 0
    Me.RaP_MatanzaPorcino.Text = "   MATANZA"
    Me.RaP_MatanzaPorcino.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.RaP_MatanzaPorcino.UseVisualStyleBackColor = False
    '
    'RaP_Ventas
    '
    Me.RaP_Ventas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.RaP_Ventas.Appearance = System.Windows.Forms.Appearance.Button
    Me.RaP_Ventas.BackColor = System.Drawing.SystemColors.Control
    Me.RaP_Ventas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.RaP_Ventas.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.RaP_Ventas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.RaP_Ventas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.RaP_Ventas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RaP_Ventas.Image = My.Resources.Imagenes.Ventas16
    Me.RaP_Ventas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.RaP_Ventas.Location = New System.Drawing.Point(0, 90)
    Me.RaP_Ventas.Name = "RaP_Ventas"
    Me.RaP_Ventas.Size = New System.Drawing.Size(207, 30)
    Me.RaP_Ventas.TabIndex = 5
    Me.RaP_Ventas.Text = "   VENTAS"
    Me.RaP_Ventas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.RaP_Ventas.UseVisualStyleBackColor = False
    '
    'RaP_Compras
    '
    Me.RaP_Compras.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.RaP_Compras.Appearance = System.Windows.Forms.Appearance.Button
    Me.RaP_Compras.BackColor = System.Drawing.SystemColors.Control
    Me.RaP_Compras.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.RaP_Compras.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.RaP_Compras.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.RaP_Compras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.RaP_Compras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RaP_Compras.Image = My.Resources.Imagenes.Compras16
    Me.RaP_Compras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.RaP_Compras.Location = New System.Drawing.Point(0, 3)
    Me.RaP_Compras.Name = "RaP_Compras"
    Me.RaP_Compras.Size = New System.Drawing.Size(207, 30)
    Me.RaP_Compras.TabIndex = 2
    Me.RaP_Compras.Text = "   COMPRAS"
    Me.RaP_Compras.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.RaP_Compras.UseVisualStyleBackColor = False
    '
    'RaP_Transformacion
    '
    Me.RaP_Transformacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.RaP_Transformacion.Appearance = System.Windows.Forms.Appearance.Button
    Me.RaP_Transformacion.BackColor = System.Drawing.SystemColors.Control
    Me.RaP_Transformacion.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.RaP_Transformacion.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.RaP_Transformacion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.RaP_Transformacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.RaP_Transformacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RaP_Transformacion.Image = My.Resources.Imagenes.Transformacion
    Me.RaP_Transformacion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.RaP_Transformacion.Location = New System.Drawing.Point(0, 61)
    Me.RaP_Transformacion.Name = "RaP_Transformacion"
    Me.RaP_Transformacion.Size = New System.Drawing.Size(207, 30)
    Me.RaP_Transformacion.TabIndex = 4
    Me.RaP_Transformacion.Text = "   TRANSFORMACION"
    Me.RaP_Transformacion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.RaP_Transformacion.UseVisualStyleBackColor = False
    '
    'RaP_Almacen
    '
    Me.RaP_Almacen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.RaP_Almacen.Appearance = System.Windows.Forms.Appearance.Button
    Me.RaP_Almacen.BackColor = System.Drawing.SystemColors.Control
    Me.RaP_Almacen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.RaP_Almacen.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.RaP_Almacen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.RaP_Almacen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.RaP_Almacen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RaP_Almacen.Image = My.Resources.Imagenes.Almacen16
    Me.RaP_Almacen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.RaP_Almacen.Location = New System.Drawing.Point(0, 32)
    Me.RaP_Almacen.Name = "RaP_Almacen"
    Me.RaP_Almacen.Size = New System.Drawing.Size(207, 30)
    Me.RaP_Almacen.TabIndex = 3
    Me.RaP_Almacen.Text = "   ALMACEN"
    Me.RaP_Almacen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.RaP_Almacen.UseVisualStyleBackColor = False
    '
    'Splitter1
    '
    Me.Splitter1.Location = New System.Drawing.Point(207, 24)
    Me.Splitter1.Name = "Splitter1"
    Me.Splitter1.Size = New System.Drawing.Size(3, 549)
    Me.Splitter1.TabIndex = 14
    Me.Splitter1.TabStop = False
    '
    'TS_Barra
    '
    Me.TS_Barra.Location = New System.Drawing.Point(0, 24)
    Me.TS_Barra.Name = "TS_Barra"
    Me.TS_Barra.Size = New System.Drawing.Size(898, 25)
    Me.TS_Barra.TabIndex = 16
    Me.TS_Barra.Text = "ToolStrip1"
    Me.TS_Barra.Visible = False
    '
    'PanelMdi
    '
    Me.PanelMdi.Controls.Add(Me.RadioButton1)
    Me.PanelMdi.Controls.Add(Me.RadioButton2)
    Me.PanelMdi.Dock = System.Windows.Forms.DockStyle.Top
    Me.PanelMdi.Location = New System.Drawing.Point(210, 24)
    Me.PanelMdi.Name = "PanelMdi"
    Me.PanelMdi.Size = New System.Drawing.Size(875, 30)
    Me.PanelMdi.TabIndex = 19
    '
    'RadioButton1
    '
    Me.RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
    Me.RadioButton1.AutoSize = True
    Me.RadioButton1.Location = New System.Drawing.Point(3, 3)
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.Size = New System.Drawing.Size(78, 23)
    Me.RadioButton1.TabIndex = 0
    Me.RadioButton1.TabStop = True
    Me.RadioButton1.Tag = "ARTICULOS"
    Me.RadioButton1.Text = "ARTICULOS"
    Me.RadioButton1.UseVisualStyleBackColor = True
    '
    'RadioButton2
    '
    Me.RadioButton2.Appearance = System.Windows.Forms.Appearance.Button
    Me.RadioButton2.AutoSize = True
    Me.RadioButton2.Location = New System.Drawing.Point(87, 3)
    Me.RadioButton2.Name = "RadioButton2"
    Me.RadioButton2.Size = New System.Drawing.Size(76, 23)
    Me.RadioButton2.TabIndex = 1
    Me.RadioButton2.TabStop = True
    Me.RadioButton2.Tag = "TERCEROS"
    Me.RadioButton2.Text = "TERCEROS"
    Me.RadioButton2.UseVisualStyleBackColor = True
    '
    'TimerMdi
    '
    Me.TimerMdi.Interval = 300
    '
    'PanelMsg
    '
    Me.PanelMsg.Controls.Add(Me.BMensajeNuevo)
    Me.PanelMsg.Controls.Add(Me.BMensajeVer)
    Me.PanelMsg.Controls.Add(Me.LMensaje)
    Me.PanelMsg.Controls.Add(Me.LInfoMensajes)
    Me.PanelMsg.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PanelMsg.Location = New System.Drawing.Point(210, 536)
    Me.PanelMsg.Name = "PanelMsg"
    Me.PanelMsg.Size = New System.Drawing.Size(875, 37)
    Me.PanelMsg.TabIndex = 21
    Me.PanelMsg.Visible = False
    '
    'BMensajeNuevo
    '
    Me.BMensajeNuevo.Location = New System.Drawing.Point(6, 4)
    Me.BMensajeNuevo.Name = "BMensajeNuevo"
    Me.BMensajeNuevo.Size = New System.Drawing.Size(93, 26)
    Me.BMensajeNuevo.TabIndex = 3
    Me.BMensajeNuevo.Text = "Nuevo mensaje"
    Me.BMensajeNuevo.UseVisualStyleBackColor = True
    '
    'BMensajeVer
    '
    Me.BMensajeVer.Location = New System.Drawing.Point(610, 5)
    Me.BMensajeVer.Name = "BMensajeVer"
    Me.BMensajeVer.Size = New System.Drawing.Size(75, 26)
    Me.BMensajeVer.TabIndex = 2
    Me.BMensajeVer.Text = "Ver mensaje"
    Me.BMensajeVer.UseVisualStyleBackColor = True
    Me.BMensajeVer.Visible = False
    '
    'LMensaje
    '
    Me.LMensaje.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.LMensaje.Location = New System.Drawing.Point(205, 5)
    Me.LMensaje.Name = "LMensaje"
    Me.LMensaje.Size = New System.Drawing.Size(399, 25)
    Me.LMensaje.TabIndex = 1
    Me.LMensaje.Text = "(Mensaje)"
    Me.LMensaje.Visible = False
    '
    'LInfoMensajes
    '
    Me.LInfoMensajes.AutoSize = True
    Me.LInfoMensajes.Location = New System.Drawing.Point(105, 11)
    Me.LInfoMensajes.Name = "LInfoMensajes"
    Me.LInfoMensajes.Size = New System.Drawing.Size(94, 13)
    Me.LInfoMensajes.TabIndex = 0
    Me.LInfoMensajes.Text = "No tiene mensajes"
    '
    'BOffice
    '
    Me.BOffice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BOffice.Location = New System.Drawing.Point(998, 27)
    Me.BOffice.Name = "BOffice"
    Me.BOffice.Size = New System.Drawing.Size(75, 23)
    Me.BOffice.TabIndex = 2
    Me.BOffice.Text = "Office"
    '
    'BBuscar
    '
    Me.BBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BBuscar.ImageOptions.Image = CType(resources.GetObject("BBuscar.ImageOptions.Image"), System.Drawing.Image)
    Me.BBuscar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
    Me.BBuscar.Location = New System.Drawing.Point(956, 27)
    Me.BBuscar.Name = "BBuscar"
    Me.BBuscar.Size = New System.Drawing.Size(38, 23)
    Me.BBuscar.TabIndex = 3
    Me.BBuscar.ToolTip = "Buscar"
    '
    'FMain
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.ClientSize = New System.Drawing.Size(1085, 597)
    Me.Controls.Add(Me.BOffice)
    Me.Controls.Add(Me.PanelMsg)
    Me.Controls.Add(Me.BBuscar)
    Me.Controls.Add(Me.PanelMdi)
    Me.Controls.Add(Me.Splitter1)
    Me.Controls.Add(Me.SplitPanelIzda)
    Me.Controls.Add(Me.SB)
    Me.Controls.Add(Me.TS_Barra)
    Me.Controls.Add(Me.MenuStrip1)
    Me.IsMdiContainer = True
    Me.MainMenuStrip = Me.MenuStrip1
    Me.Name = "FMain"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "LorvaRa"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    CType(Me.SBP_Conexion, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SBP_Delegacion, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SBP_Usuario, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SBP_Ficha, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SBP_Perfil, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SBP_Puesto, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SBP_Fecha, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SGM_Msg, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SBP_Info, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.SplitPanelIzda.Panel1.ResumeLayout(False)
    Me.SplitPanelIzda.Panel1.PerformLayout()
    Me.SplitPanelIzda.Panel2.ResumeLayout(False)
    CType(Me.SplitPanelIzda, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitPanelIzda.ResumeLayout(False)
    Me.TS_MatanzaPorcino.ResumeLayout(False)
    Me.TS_MatanzaPorcino.PerformLayout()
    Me.TS_MostrarPanel.ResumeLayout(False)
    Me.TS_MostrarPanel.PerformLayout()
    Me.TS_Compras.ResumeLayout(False)
    Me.TS_Compras.PerformLayout()
    Me.TS_Almacen.ResumeLayout(False)
    Me.TS_Almacen.PerformLayout()
    Me.TS_Ventas.ResumeLayout(False)
    Me.TS_Ventas.PerformLayout()
    Me.TS_Transformacion.ResumeLayout(False)
    Me.TS_Transformacion.PerformLayout()
    Me.BarraSuperiorIzq.ResumeLayout(False)
    Me.BarraSuperiorIzq.PerformLayout()
    Me.PanelIzdaSup.ResumeLayout(False)
    Me.PanelIzdaSup.PerformLayout()
    Me.PanelMdi.ResumeLayout(False)
    Me.PanelMdi.PerformLayout()
    Me.PanelMsg.ResumeLayout(False)
    Me.PanelMsg.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()
End Sub

End Class
End Namespace
