Imports DevExpress.XtraEditors

Namespace StrTrazabilidad
Partial Class FrmOperaciones

    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOperaciones))
        ChDesMP_Parcial.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChDesMP_Parcial.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        ChDesMP_Parcial.Properties.Appearance.Options.UseFont = True
        ChDesMP_Parcial.Properties.Appearance.Options.UseForeColor = True
        ChDesMP_Parcial.Properties.Caption = "Parcial"
        ChDesMP_Parcial.Size = New System.Drawing.Size(86, 23)
        ChDesMP_Parcial.TabIndex = 8
        'CoDesMpDefecto
        '
        CoDesMpDefecto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CoDesMpDefecto.Location = New System.Drawing.Point(145, 162)
        CoDesMpDefecto.Name = "CoDesMpDefecto"
        CoDesMpDefecto.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CoDesMpDefecto.Properties.Appearance.Options.UseFont = True
        CoDesMpDefecto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CoDesMpDefecto.Size = New System.Drawing.Size(135, 26)
        CoDesMpDefecto.TabIndex = 7
        '
        'LDesMpDefecto
        '
        LDesMpDefecto.Appearance.Font = New Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LDesMpDefecto.Appearance.ForeColor = System.Drawing.Color.Maroon
        LDesMpDefecto.Appearance.Options.UseFont = True
        LDesMpDefecto.Appearance.Options.UseForeColor = True
        LDesMpDefecto.Location = New System.Drawing.Point(53, 165)
        LDesMpDefecto.Name = "LDesMpDefecto"
        LDesMpDefecto.Size = New System.Drawing.Size(86, 19)
        LDesMpDefecto.TabIndex = 6
        LDesMpDefecto.Text = "Por defecto:"
        '
        'TDesNombre
        '
        TDesNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        TDesNombre.Location = New System.Drawing.Point(122, 43)
        TDesNombre.Name = "TDesNombre"
        TDesNombre.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!)
        TDesNombre.Properties.Appearance.Options.UseFont = True
        TDesNombre.Size = New System.Drawing.Size(158, 26)
        TDesNombre.TabIndex = 2
        '
        'LDesNombre
        '
        LDesNombre.Appearance.Font = New Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LDesNombre.Appearance.Options.UseFont = True
        LDesNombre.Location = New System.Drawing.Point(9, 46)
        LDesNombre.Name = "LDesNombre"
        LDesNombre.Size = New System.Drawing.Size(107, 19)
        LDesNombre.TabIndex = 1
        LDesNombre.Text = "Denominación:"
        '
        'ChDesPT
        '
        ChDesPT.EditValue = True
        ChDesPT.Location = New System.Drawing.Point(5, 347)
        ChDesPT.Name = "ChDesPT"
        ChDesPT.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChDesPT.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        ChDesPT.Properties.Appearance.Options.UseFont = True
        ChDesPT.Properties.Appearance.Options.UseForeColor = True
        ChDesPT.Properties.Caption = "Pesaje y etiquetado producto PT"
        ChDesPT.Size = New System.Drawing.Size(259, 23)
        ChDesPT.TabIndex = 17
        '
        'LabelControl26
        '
        LabelControl26.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        LabelControl26.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelControl26.Appearance.Options.UseFont = True
        LabelControl26.Appearance.Options.UseForeColor = True
        LabelControl26.Location = New System.Drawing.Point(5, 5)
        LabelControl26.Name = "LabelControl26"
        LabelControl26.Size = New System.Drawing.Size(145, 25)
        LabelControl26.TabIndex = 0
        LabelControl26.Text = "Transformación"
        '
        'ChDesPZ
        '
        ChDesPZ.EditValue = True
        ChDesPZ.Location = New System.Drawing.Point(5, 241)
        ChDesPZ.Name = "ChDesPZ"
        ChDesPZ.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChDesPZ.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        ChDesPZ.Properties.Appearance.Options.UseFont = True
        ChDesPZ.Properties.Appearance.Options.UseForeColor = True
        ChDesPZ.Properties.Caption = "Procesos intermedios (eti. piezas)"
        ChDesPZ.Size = New System.Drawing.Size(280, 23)
        ChDesPZ.TabIndex = 12
        '
        'ChDesMP
        '
        ChDesMP.EditValue = True
        ChDesMP.Location = New System.Drawing.Point(5, 133)
        ChDesMP.Name = "ChDesMP"
        ChDesMP.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChDesMP.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        ChDesMP.Properties.Appearance.Options.UseFont = True
        ChDesMP.Properties.Appearance.Options.UseForeColor = True
        ChDesMP.Properties.Caption = "Entrada a transformacion MP"
        ChDesMP.Size = New System.Drawing.Size(251, 23)
        ChDesMP.TabIndex = 5
        '
        'ChDesProcesosPrevios
        '
        ChDesProcesosPrevios.Location = New System.Drawing.Point(5, 104)
        ChDesProcesosPrevios.Name = "ChDesProcesosPrevios"
        ChDesProcesosPrevios.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChDesProcesosPrevios.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        ChDesProcesosPrevios.Properties.Appearance.Options.UseFont = True
        ChDesProcesosPrevios.Properties.Appearance.Options.UseForeColor = True
        ChDesProcesosPrevios.Properties.Caption = "Procesos previos (cuarteo)"
        ChDesProcesosPrevios.Size = New System.Drawing.Size(259, 23)
        ChDesProcesosPrevios.TabIndex = 4
        '
        'PanelChecksSacrificio
        '
        PanelChecksSacrificio.Controls.Add(ChSacVacunoDespojos)
        PanelChecksSacrificio.Controls.Add(LabelControl25)
        PanelChecksSacrificio.Controls.Add(ChSacVacunoClasificacion)
        PanelChecksSacrificio.Controls.Add(ChSacVacunoCrotales)
        PanelChecksSacrificio.Controls.Add(ChSacPorcino)
        PanelChecksSacrificio.Controls.Add(ChSacVacuno)
        PanelChecksSacrificio.Location = New System.Drawing.Point(291, 8)
        PanelChecksSacrificio.Name = "PanelChecksSacrificio"
        PanelChecksSacrificio.Size = New System.Drawing.Size(198, 168)
        PanelChecksSacrificio.TabIndex = 8
        '
        'ChSacVacunoDespojos
        '
        ChSacVacunoDespojos.EditValue = True
        ChSacVacunoDespojos.Location = New System.Drawing.Point(83, 94)
        ChSacVacunoDespojos.Name = "ChSacVacunoDespojos"
        ChSacVacunoDespojos.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!)
        ChSacVacunoDespojos.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        ChSacVacunoDespojos.Properties.Appearance.Options.UseFont = True
        ChSacVacunoDespojos.Properties.Appearance.Options.UseForeColor = True
        ChSacVacunoDespojos.Properties.Caption = "Despojos"
        ChSacVacunoDespojos.Size = New System.Drawing.Size(110, 23)
        ChSacVacunoDespojos.TabIndex = 4
        '
        'LabelControl25
        '
        LabelControl25.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        LabelControl25.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelControl25.Appearance.Options.UseFont = True
        LabelControl25.Appearance.Options.UseForeColor = True
        LabelControl25.Location = New System.Drawing.Point(5, 5)
        LabelControl25.Name = "LabelControl25"
        LabelControl25.Size = New System.Drawing.Size(84, 25)
        LabelControl25.TabIndex = 0
        LabelControl25.Text = "Sacrificio"
        '
        'ChSacVacunoClasificacion
        '
        ChSacVacunoClasificacion.EditValue = True
        ChSacVacunoClasificacion.Location = New System.Drawing.Point(83, 65)
        ChSacVacunoClasificacion.Name = "ChSacVacunoClasificacion"
        ChSacVacunoClasificacion.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!)
        ChSacVacunoClasificacion.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        ChSacVacunoClasificacion.Properties.Appearance.Options.UseFont = True
        ChSacVacunoClasificacion.Properties.Appearance.Options.UseForeColor = True
        ChSacVacunoClasificacion.Properties.Caption = "Clasificación"
        ChSacVacunoClasificacion.Size = New System.Drawing.Size(110, 23)
        ChSacVacunoClasificacion.TabIndex = 3
        '
        'ChSacVacunoCrotales
        '
        ChSacVacunoCrotales.EditValue = True
        ChSacVacunoCrotales.Location = New System.Drawing.Point(83, 37)
        ChSacVacunoCrotales.Name = "ChSacVacunoCrotales"
        ChSacVacunoCrotales.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!)
        ChSacVacunoCrotales.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        ChSacVacunoCrotales.Properties.Appearance.Options.UseFont = True
        ChSacVacunoCrotales.Properties.Appearance.Options.UseForeColor = True
        ChSacVacunoCrotales.Properties.Caption = "Crotales"
        ChSacVacunoCrotales.Size = New System.Drawing.Size(110, 23)
        ChSacVacunoCrotales.TabIndex = 2
        '
        'ChSacPorcino
        '
        ChSacPorcino.Enabled = False
        ChSacPorcino.Location = New System.Drawing.Point(5, 129)
        ChSacPorcino.Name = "ChSacPorcino"
        ChSacPorcino.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!)
        ChSacPorcino.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        ChSacPorcino.Properties.Appearance.Options.UseFont = True
        ChSacPorcino.Properties.Appearance.Options.UseForeColor = True
        ChSacPorcino.Properties.Caption = "Porcino"
        ChSacPorcino.Size = New System.Drawing.Size(119, 23)
        ChSacPorcino.TabIndex = 5
        '
        'ChSacVacuno
        '
        ChSacVacuno.EditValue = True
        ChSacVacuno.Location = New System.Drawing.Point(5, 37)
        ChSacVacuno.Name = "ChSacVacuno"
        ChSacVacuno.Properties.Appearance.Font = New Drawing.Font("Tahoma", 12.0!)
        ChSacVacuno.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        ChSacVacuno.Properties.Appearance.Options.UseFont = True
        ChSacVacuno.Properties.Appearance.Options.UseForeColor = True
        ChSacVacuno.Properties.Caption = "Vacuno"
        ChSacVacuno.Size = New System.Drawing.Size(84, 23)
        ChSacVacuno.TabIndex = 1
        '
        'ChVerExpediciones
        '
        ChVerExpediciones.EditValue = True
        ChVerExpediciones.Location = New System.Drawing.Point(25, 287)
        ChVerExpediciones.Name = "ChVerExpediciones"
        ChVerExpediciones.Properties.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        ChVerExpediciones.Properties.Appearance.Options.UseFont = True
        ChVerExpediciones.Properties.Caption = "Ver expediciones"
        ChVerExpediciones.Size = New System.Drawing.Size(248, 29)
        ChVerExpediciones.TabIndex = 7
        '
        'ChVerAlmacen
        '
        ChVerAlmacen.EditValue = True
        ChVerAlmacen.Location = New System.Drawing.Point(25, 252)
        ChVerAlmacen.Name = "ChVerAlmacen"
        ChVerAlmacen.Properties.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        ChVerAlmacen.Properties.Appearance.Options.UseFont = True
        ChVerAlmacen.Properties.Caption = "Ver almacén"
        ChVerAlmacen.Size = New System.Drawing.Size(248, 29)
        ChVerAlmacen.TabIndex = 6
        '
        'ChVerCYE
        '
        ChVerCYE.EditValue = True
        ChVerCYE.Location = New System.Drawing.Point(25, 217)
        ChVerCYE.Name = "ChVerCYE"
        ChVerCYE.Properties.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        ChVerCYE.Properties.Appearance.Options.UseFont = True
        ChVerCYE.Properties.Caption = "Ver CYE"
        ChVerCYE.Size = New System.Drawing.Size(248, 29)
        ChVerCYE.TabIndex = 5
        '
        'ChVerTransformacion
        '
        ChVerTransformacion.EditValue = True
        ChVerTransformacion.Location = New System.Drawing.Point(25, 182)
        ChVerTransformacion.Name = "ChVerTransformacion"
        ChVerTransformacion.Properties.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        ChVerTransformacion.Properties.Appearance.Options.UseFont = True
        ChVerTransformacion.Properties.Caption = "Ver transformación"
        ChVerTransformacion.Size = New System.Drawing.Size(248, 29)
        ChVerTransformacion.TabIndex = 4
        '
        'ChVerSacrificio
        '
        ChVerSacrificio.Location = New System.Drawing.Point(25, 147)
        ChVerSacrificio.Name = "ChVerSacrificio"
        ChVerSacrificio.Properties.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        ChVerSacrificio.Properties.Appearance.Options.UseFont = True
        ChVerSacrificio.Properties.Caption = "Ver sacrificio"
        ChVerSacrificio.Size = New System.Drawing.Size(215, 29)
        ChVerSacrificio.TabIndex = 3
        '
        'ChVerRecepcion
        '
        ChVerRecepcion.EditValue = True
        ChVerRecepcion.Location = New System.Drawing.Point(25, 112)
        ChVerRecepcion.Name = "ChVerRecepcion"
        ChVerRecepcion.Properties.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        ChVerRecepcion.Properties.Appearance.Options.UseFont = True
        ChVerRecepcion.Properties.Caption = "Ver recepción"
        ChVerRecepcion.Size = New System.Drawing.Size(248, 29)
        ChVerRecepcion.TabIndex = 2
        '
        'ChVerPlanificacion
        '
        ChVerPlanificacion.Location = New System.Drawing.Point(25, 77)
        ChVerPlanificacion.Name = "ChVerPlanificacion"
        ChVerPlanificacion.Properties.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        ChVerPlanificacion.Properties.Appearance.Options.UseFont = True
        ChVerPlanificacion.Properties.Caption = "Ver planificación"
        ChVerPlanificacion.Size = New System.Drawing.Size(248, 29)
        ChVerPlanificacion.TabIndex = 1
        '
        'LabelControl16
        '
        LabelControl16.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        LabelControl16.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        LabelControl16.Appearance.Options.UseFont = True
        LabelControl16.Appearance.Options.UseForeColor = True
        LabelControl16.Location = New System.Drawing.Point(18, 27)
        LabelControl16.Name = "LabelControl16"
        LabelControl16.Size = New System.Drawing.Size(237, 25)
        LabelControl16.TabIndex = 0
        LabelControl16.Text = "Opciones de visualización"
        '
        'BEncoladoVentaExterna
        '
        BEncoladoVentaExterna.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        BEncoladoVentaExterna.Appearance.Options.UseFont = True
        BEncoladoVentaExterna.ImageOptions.Image = CType(resources.GetObject("BEncoladoVentaExterna.ImageOptions.Image"), System.Drawing.Image)
        BEncoladoVentaExterna.Location = New System.Drawing.Point(803, 214)
        BEncoladoVentaExterna.Name = "BEncoladoVentaExterna"
        BEncoladoVentaExterna.Size = New System.Drawing.Size(382, 50)
        BEncoladoVentaExterna.TabIndex = 3
        BEncoladoVentaExterna.Text = "Probar ENCOLADO Bizerba"
        '
        'BVariosRistraEtiGenerica
        '
        BVariosRistraEtiGenerica.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        BVariosRistraEtiGenerica.Appearance.Options.UseFont = True
        BVariosRistraEtiGenerica.ImageOptions.Image = CType(resources.GetObject("BVariosRistraEtiGenerica.ImageOptions.Image"), System.Drawing.Image)
        BVariosRistraEtiGenerica.Location = New System.Drawing.Point(803, 147)
        BVariosRistraEtiGenerica.Name = "BVariosRistraEtiGenerica"
        BVariosRistraEtiGenerica.Size = New System.Drawing.Size(382, 50)
        BVariosRistraEtiGenerica.TabIndex = 2
        BVariosRistraEtiGenerica.Text = "Ristra de ETIQUETAS genéricas"
        '
        'BProbarBascula
        '
        BProbarBascula.Appearance.Font = New Drawing.Font("Tahoma", 16.0!)
        BProbarBascula.Appearance.Options.UseFont = True
        BProbarBascula.ImageOptions.Image = CType(resources.GetObject("BProbarBascula.ImageOptions.Image"), System.Drawing.Image)
        BProbarBascula.Location = New System.Drawing.Point(803, 79)
        BProbarBascula.Name = "BProbarBascula"
        BProbarBascula.Size = New System.Drawing.Size(382, 50)
        BProbarBascula.TabIndex = 1
        BProbarBascula.Text = "Probar BÁSCULA"
        '
        'FrmOperaciones
        '
        AutoScaleDimensions = New Drawing.SizeF(6.0!, 13.0!)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(1200, 828)
        Controls.Add(XtraTabC)
        Controls.Add(PanelControl1)
        Controls.Add(PanelTop)
        KeyPreview = True
        Name = "FrmOperaciones"
        Text = "Operaciones"
        CType(PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        PanelTop.ResumeLayout(False)
        PanelTop.PerformLayout()
        CType(PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        PanelControl1.ResumeLayout(False)
        PanelControl1.PerformLayout()
        CType(XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        XtraTabC.ResumeLayout(False)
        XtraTabPageSacrificio.ResumeLayout(False)
        CType(XtraTabCSacrificio, System.ComponentModel.ISupportInitialize).EndInit()
        XtraTabCSacrificio.ResumeLayout(False)
        XtraTabPageSacVacuno.ResumeLayout(False)
        CType(PanelSacVacunoDespojos, System.ComponentModel.ISupportInitialize).EndInit()
        PanelSacVacunoDespojos.ResumeLayout(False)
        PanelSacVacunoDespojos.PerformLayout()
        CType(PanelSacVacuno, System.ComponentModel.ISupportInitialize).EndInit()
        PanelSacVacuno.ResumeLayout(False)
        PanelSacVacuno.PerformLayout()
        CType(PanelPlanificacionMatV, System.ComponentModel.ISupportInitialize).EndInit()
        PanelPlanificacionMatV.ResumeLayout(False)
        XtraTabPageRecepcion.ResumeLayout(False)
        CType(PanelRecepcion, System.ComponentModel.ISupportInitialize).EndInit()
        PanelRecepcion.ResumeLayout(False)
        CType(PanelPlanificacionCompras, System.ComponentModel.ISupportInitialize).EndInit()
        PanelPlanificacionCompras.ResumeLayout(False)
        XtraTabPageDespiece.ResumeLayout(False)
        CType(PanelDespiecePT, System.ComponentModel.ISupportInitialize).EndInit()
        PanelDespiecePT.ResumeLayout(False)
        PanelDespiecePT.PerformLayout()
        CType(PanelDespiecePZ, System.ComponentModel.ISupportInitialize).EndInit()
        PanelDespiecePZ.ResumeLayout(False)
        PanelDespiecePZ.PerformLayout()
        CType(PanelDespieceMP, System.ComponentModel.ISupportInitialize).EndInit()
        PanelDespieceMP.ResumeLayout(False)
        PanelDespieceMP.PerformLayout()
        CType(PanelDespiecePocesosPrevios, System.ComponentModel.ISupportInitialize).EndInit()
        PanelDespiecePocesosPrevios.ResumeLayout(False)
        PanelDespiecePocesosPrevios.PerformLayout()
        CType(PanelPlanificacionDespiece, System.ComponentModel.ISupportInitialize).EndInit()
        PanelPlanificacionDespiece.ResumeLayout(False)
        PanelPlanificacionDespiece.PerformLayout()
        XtraTabPageCYE.ResumeLayout(False)
        CType(PanelTransformacion, System.ComponentModel.ISupportInitialize).EndInit()
        PanelTransformacion.ResumeLayout(False)
        PanelTransformacion.PerformLayout()
        CType(PanelPlanificacionCYE, System.ComponentModel.ISupportInitialize).EndInit()
        PanelPlanificacionCYE.ResumeLayout(False)
        XtraTabPageAlmacen.ResumeLayout(False)
        CType(PanelSGA, System.ComponentModel.ISupportInitialize).EndInit()
        PanelSGA.ResumeLayout(False)
        PanelSGA.PerformLayout()
        CType(PanelAlmacen, System.ComponentModel.ISupportInitialize).EndInit()
        PanelAlmacen.ResumeLayout(False)
        PanelAlmacen.PerformLayout()
        XtraTabPageExpediciones.ResumeLayout(False)
        CType(PanelVentas, System.ComponentModel.ISupportInitialize).EndInit()
        PanelVentas.ResumeLayout(False)
        CType(PanelExpediciones, System.ComponentModel.ISupportInitialize).EndInit()
        PanelExpediciones.ResumeLayout(False)
        PanelExpediciones.PerformLayout()
        XtraTabPageOpciones.ResumeLayout(False)
        CType(PanelOpcionesVisualizacion, System.ComponentModel.ISupportInitialize).EndInit()
        PanelOpcionesVisualizacion.ResumeLayout(False)
        PanelOpcionesVisualizacion.PerformLayout()
        CType(PanelChecksTransformacion, System.ComponentModel.ISupportInitialize).EndInit()
        PanelChecksTransformacion.ResumeLayout(False)
        PanelChecksTransformacion.PerformLayout()
        CType(ChDesClasificador.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChFoss.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesPT_PaletMultilote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesPT_PaletMonolote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesTrazaPorAnimal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(CoDesPtDefecto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(CoDesPzDefecto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesMpAsignarOperario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesMP_Palets.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesMP_Completo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesMP_Parcial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(CoDesMpDefecto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TDesNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesPZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChDesProcesosPrevios.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PanelChecksSacrificio, System.ComponentModel.ISupportInitialize).EndInit()
        PanelChecksSacrificio.ResumeLayout(False)
        PanelChecksSacrificio.PerformLayout()
        CType(ChSacVacunoDespojos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChSacVacunoClasificacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChSacVacunoCrotales.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChSacPorcino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChSacVacuno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChVerExpediciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChVerAlmacen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChVerCYE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChVerTransformacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChVerSacrificio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChVerRecepcion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ChVerPlanificacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)

    End Sub

End Class
End Namespace
