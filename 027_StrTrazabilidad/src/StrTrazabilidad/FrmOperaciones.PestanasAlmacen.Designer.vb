Namespace StrTrazabilidad
Partial Class FrmOperaciones
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOperaciones))
        Me.PanelPlanificacionCYE.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelPlanificacionCYE.Controls.Add(Me.BCYE_PantallaGeneral)
        Me.PanelPlanificacionCYE.Controls.Add(Me.BCyeSeguimiento)
        Me.PanelPlanificacionCYE.Controls.Add(Me.BCYE_PlanPT)
        Me.PanelPlanificacionCYE.Controls.Add(Me.BCYE_PlanMP)
        Me.PanelPlanificacionCYE.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPlanificacionCYE.Location = New System.Drawing.Point(0, 0)
        Me.PanelPlanificacionCYE.Name = "PanelPlanificacionCYE"
        Me.PanelPlanificacionCYE.Size = New System.Drawing.Size(1198, 81)
        Me.PanelPlanificacionCYE.TabIndex = 1
        Me.PanelPlanificacionCYE.Visible = False
        '
        'BCYE_PantallaGeneral
        '
        Me.BCYE_PantallaGeneral.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCYE_PantallaGeneral.Appearance.Options.UseFont = True
        Me.BCYE_PantallaGeneral.ImageOptions.SvgImage = My.Resources.Resources.bo_appearance
        Me.BCYE_PantallaGeneral.Location = New System.Drawing.Point(826, 12)
        Me.BCYE_PantallaGeneral.Name = "BCYE_PantallaGeneral"
        Me.BCYE_PantallaGeneral.Size = New System.Drawing.Size(90, 50)
        Me.BCYE_PantallaGeneral.TabIndex = 3
        Me.BCYE_PantallaGeneral.Text = "+"
        Me.BCYE_PantallaGeneral.ToolTip = "Pantalla general de CYE"
        '
        'BCyeSeguimiento
        '
        Me.BCyeSeguimiento.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCyeSeguimiento.Appearance.Options.UseFont = True
        Me.BCyeSeguimiento.ImageOptions.SvgImage = My.Resources.Resources.bar
        Me.BCyeSeguimiento.Location = New System.Drawing.Point(606, 12)
        Me.BCyeSeguimiento.Name = "BCyeSeguimiento"
        Me.BCyeSeguimiento.Size = New System.Drawing.Size(191, 50)
        Me.BCyeSeguimiento.TabIndex = 2
        Me.BCyeSeguimiento.Text = "Seguimiento"
        Me.BCyeSeguimiento.ToolTip = "Gráfico de seguimiento de la producción"
        '
        'BCYE_PlanPT
        '
        Me.BCYE_PlanPT.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCYE_PlanPT.Appearance.Options.UseFont = True
        Me.BCYE_PlanPT.ImageOptions.Image = CType(resources.GetObject("BCYE_PlanPT.ImageOptions.Image"), System.Drawing.Image)
        Me.BCYE_PlanPT.Location = New System.Drawing.Point(337, 12)
        Me.BCYE_PlanPT.Name = "BCYE_PlanPT"
        Me.BCYE_PlanPT.Size = New System.Drawing.Size(249, 50)
        Me.BCYE_PlanPT.TabIndex = 1
        Me.BCYE_PlanPT.Text = "Plan. Producción"
        Me.BCYE_PlanPT.ToolTip = "Planificación producción CYE"
        '
        'BCYE_PlanMP
        '
        Me.BCYE_PlanMP.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCYE_PlanMP.Appearance.Options.UseFont = True
        Me.BCYE_PlanMP.ImageOptions.Image = CType(resources.GetObject("BCYE_PlanMP.ImageOptions.Image"), System.Drawing.Image)
        Me.BCYE_PlanMP.Location = New System.Drawing.Point(51, 12)
        Me.BCYE_PlanMP.Name = "BCYE_PlanMP"
        Me.BCYE_PlanMP.Size = New System.Drawing.Size(270, 50)
        Me.BCYE_PlanMP.TabIndex = 0
        Me.BCYE_PlanMP.Text = "Plan. Materia Prima"
        Me.BCYE_PlanMP.ToolTip = "Planificación materia prima CYE"
        '
        'XtraTabPageAlmacen
        '
        Me.XtraTabPageAlmacen.Controls.Add(Me.PanelSGA)
        Me.XtraTabPageAlmacen.Controls.Add(Me.PanelAlmacen)
        Me.XtraTabPageAlmacen.Name = "XtraTabPageAlmacen"
        Me.XtraTabPageAlmacen.Size = New System.Drawing.Size(1198, 687)
        Me.XtraTabPageAlmacen.Text = "Almacén"
        '
        'PanelSGA
        '
        Me.PanelSGA.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelSGA.Appearance.Options.UseBackColor = True
        Me.PanelSGA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelSGA.Controls.Add(Me.BSgaPuntosDecision)
        Me.PanelSGA.Controls.Add(Me.LSGA)
        Me.PanelSGA.Controls.Add(Me.SimpleButton1)
        Me.PanelSGA.Controls.Add(Me.BReetiquetadoCajasE2)
        Me.PanelSGA.Controls.Add(Me.BSGA_DeclararEntrada)
        Me.PanelSGA.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSGA.Location = New System.Drawing.Point(446, 0)
        Me.PanelSGA.Name = "PanelSGA"
        Me.PanelSGA.Size = New System.Drawing.Size(752, 341)
        Me.PanelSGA.TabIndex = 1
        '
        'BSgaPuntosDecision
        '
        Me.BSgaPuntosDecision.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BSgaPuntosDecision.Appearance.Options.UseFont = True
        Me.BSgaPuntosDecision.ImageOptions.Image = CType(resources.GetObject("BSgaPuntosDecision.ImageOptions.Image"), System.Drawing.Image)
        Me.BSgaPuntosDecision.Location = New System.Drawing.Point(51, 243)
        Me.BSgaPuntosDecision.Name = "BSgaPuntosDecision"
        Me.BSgaPuntosDecision.Size = New System.Drawing.Size(372, 50)
        Me.BSgaPuntosDecision.TabIndex = 4
        Me.BSgaPuntosDecision.Text = "Puntos de decisión"
        '
        'LSGA
        '
        Me.LSGA.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LSGA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LSGA.Appearance.Options.UseFont = True
        Me.LSGA.Appearance.Options.UseForeColor = True
        Me.LSGA.Location = New System.Drawing.Point(51, 13)
        Me.LSGA.Name = "LSGA"
        Me.LSGA.Size = New System.Drawing.Size(40, 25)
        Me.LSGA.TabIndex = 0
        Me.LSGA.Text = "SGA"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(51, 181)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(372, 50)
        Me.SimpleButton1.TabIndex = 3
        Me.SimpleButton1.Text = "..."
        Me.SimpleButton1.Visible = False
        '
        'BReetiquetadoCajasE2
        '
        Me.BReetiquetadoCajasE2.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BReetiquetadoCajasE2.Appearance.Options.UseFont = True
        Me.BReetiquetadoCajasE2.ImageOptions.Image = CType(resources.GetObject("BReetiquetadoCajasE2.ImageOptions.Image"), System.Drawing.Image)
        Me.BReetiquetadoCajasE2.Location = New System.Drawing.Point(51, 119)
        Me.BReetiquetadoCajasE2.Name = "BReetiquetadoCajasE2"
        Me.BReetiquetadoCajasE2.Size = New System.Drawing.Size(372, 50)
        Me.BReetiquetadoCajasE2.TabIndex = 2
        Me.BReetiquetadoCajasE2.Text = "Reetiquetado de cajas E2"
        '
        'BSGA_DeclararEntrada
        '
        Me.BSGA_DeclararEntrada.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BSGA_DeclararEntrada.Appearance.Options.UseFont = True
        Me.BSGA_DeclararEntrada.ImageOptions.Image = CType(resources.GetObject("BSGA_DeclararEntrada.ImageOptions.Image"), System.Drawing.Image)
        Me.BSGA_DeclararEntrada.Location = New System.Drawing.Point(51, 56)
        Me.BSGA_DeclararEntrada.Name = "BSGA_DeclararEntrada"
        Me.BSGA_DeclararEntrada.Size = New System.Drawing.Size(372, 50)
        Me.BSGA_DeclararEntrada.TabIndex = 1
        Me.BSGA_DeclararEntrada.Text = "Declarar entrada en SGA"
        '
        'PanelAlmacen
        '
        Me.PanelAlmacen.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelAlmacen.Appearance.Options.UseBackColor = True
        Me.PanelAlmacen.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelAlmacen.Controls.Add(Me.BAumentarPesada)
        Me.PanelAlmacen.Controls.Add(Me.BDuplicarEtiquetas)
        Me.PanelAlmacen.Controls.Add(Me.BAlmacenAgruparPalets)
        Me.PanelAlmacen.Controls.Add(Me.BDividir)
        Me.PanelAlmacen.Controls.Add(Me.BInventario)
        Me.PanelAlmacen.Controls.Add(Me.BAlmacenAgruparCajas)
        Me.PanelAlmacen.Controls.Add(Me.BConsultaStock)
        Me.PanelAlmacen.Controls.Add(Me.LabelControl17)
        Me.PanelAlmacen.Controls.Add(Me.LabelControl19)
        Me.PanelAlmacen.Controls.Add(Me.BAlmacenMov)
        Me.PanelAlmacen.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelAlmacen.Location = New System.Drawing.Point(0, 0)
        Me.PanelAlmacen.Name = "PanelAlmacen"
        Me.PanelAlmacen.Size = New System.Drawing.Size(446, 687)
        Me.PanelAlmacen.TabIndex = 0
        '
        'BAumentarPesada
        '
        Me.BAumentarPesada.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BAumentarPesada.Appearance.Options.UseFont = True
        Me.BAumentarPesada.ImageOptions.Image = CType(resources.GetObject("BAumentarPesada.ImageOptions.Image"), System.Drawing.Image)
        Me.BAumentarPesada.Location = New System.Drawing.Point(25, 407)
        Me.BAumentarPesada.Name = "BAumentarPesada"
        Me.BAumentarPesada.Size = New System.Drawing.Size(388, 45)
        Me.BAumentarPesada.TabIndex = 10
        Me.BAumentarPesada.Text = "AUMENTAR pesada"
        '
        'BDuplicarEtiquetas
        '
        Me.BDuplicarEtiquetas.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDuplicarEtiquetas.Appearance.Options.UseFont = True
        Me.BDuplicarEtiquetas.ImageOptions.Image = CType(resources.GetObject("BDuplicarEtiquetas.ImageOptions.Image"), System.Drawing.Image)
        Me.BDuplicarEtiquetas.Location = New System.Drawing.Point(25, 356)
        Me.BDuplicarEtiquetas.Name = "BDuplicarEtiquetas"
        Me.BDuplicarEtiquetas.Size = New System.Drawing.Size(388, 45)
        Me.BDuplicarEtiquetas.TabIndex = 9
        Me.BDuplicarEtiquetas.Text = "DUPLICAR etiquetas"
        '
        'BAlmacenAgruparPalets
        '
        Me.BAlmacenAgruparPalets.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BAlmacenAgruparPalets.Appearance.Options.UseFont = True
        Me.BAlmacenAgruparPalets.ImageOptions.Image = CType(resources.GetObject("BAlmacenAgruparPalets.ImageOptions.Image"), System.Drawing.Image)
        Me.BAlmacenAgruparPalets.Location = New System.Drawing.Point(25, 152)
        Me.BAlmacenAgruparPalets.Name = "BAlmacenAgruparPalets"
        Me.BAlmacenAgruparPalets.Size = New System.Drawing.Size(388, 45)
        Me.BAlmacenAgruparPalets.TabIndex = 4
        Me.BAlmacenAgruparPalets.Text = "Reagrupar PALETS"
        '
        'BDividir
        '
        Me.BDividir.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDividir.Appearance.Options.UseFont = True
        Me.BDividir.ImageOptions.Image = CType(resources.GetObject("BDividir.ImageOptions.Image"), System.Drawing.Image)
        Me.BDividir.Location = New System.Drawing.Point(25, 203)
        Me.BDividir.Name = "BDividir"
        Me.BDividir.Size = New System.Drawing.Size(388, 45)
        Me.BDividir.TabIndex = 5
        Me.BDividir.Text = "DIVIDIR pesada"
        '
        'BInventario
        '
        Me.BInventario.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BInventario.Appearance.Options.UseFont = True
        Me.BInventario.ImageOptions.Image = CType(resources.GetObject("BInventario.ImageOptions.Image"), System.Drawing.Image)
        Me.BInventario.Location = New System.Drawing.Point(25, 305)
        Me.BInventario.Name = "BInventario"
        Me.BInventario.Size = New System.Drawing.Size(388, 45)
        Me.BInventario.TabIndex = 7
        Me.BInventario.Text = "INVENTARIO"
        '
        'BAlmacenAgruparCajas
        '
        Me.BAlmacenAgruparCajas.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BAlmacenAgruparCajas.Appearance.Options.UseFont = True
        Me.BAlmacenAgruparCajas.ImageOptions.Image = CType(resources.GetObject("BAlmacenAgruparCajas.ImageOptions.Image"), System.Drawing.Image)
        Me.BAlmacenAgruparCajas.Location = New System.Drawing.Point(25, 101)
        Me.BAlmacenAgruparCajas.Name = "BAlmacenAgruparCajas"
        Me.BAlmacenAgruparCajas.Size = New System.Drawing.Size(388, 45)
        Me.BAlmacenAgruparCajas.TabIndex = 3
        Me.BAlmacenAgruparCajas.Text = "Agrupar cajas en PALET"
        '
        'BConsultaStock
        '
        Me.BConsultaStock.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BConsultaStock.Appearance.Options.UseFont = True
        Me.BConsultaStock.ImageOptions.Image = CType(resources.GetObject("BConsultaStock.ImageOptions.Image"), System.Drawing.Image)
        Me.BConsultaStock.Location = New System.Drawing.Point(25, 254)
        Me.BConsultaStock.Name = "BConsultaStock"
        Me.BConsultaStock.Size = New System.Drawing.Size(388, 45)
        Me.BConsultaStock.TabIndex = 6
        Me.BConsultaStock.Text = "Consultar STOCK"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LabelControl17.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Appearance.Options.UseForeColor = True
        Me.LabelControl17.Location = New System.Drawing.Point(211, 13)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(91, 25)
        Me.LabelControl17.TabIndex = 1
        Me.LabelControl17.Text = "ALMACÉN"
        '
        'LabelControl19
        '
        Me.LabelControl19.ImageOptions.Image = CType(resources.GetObject("LabelControl19.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl19.Location = New System.Drawing.Point(162, 12)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(32, 32)
        Me.LabelControl19.TabIndex = 0
        '
        'BAlmacenMov
        '
        Me.BAlmacenMov.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BAlmacenMov.Appearance.Options.UseFont = True
        Me.BAlmacenMov.ImageOptions.Image = CType(resources.GetObject("BAlmacenMov.ImageOptions.Image"), System.Drawing.Image)
        Me.BAlmacenMov.Location = New System.Drawing.Point(25, 50)
        Me.BAlmacenMov.Name = "BAlmacenMov"
        Me.BAlmacenMov.Size = New System.Drawing.Size(388, 45)
        Me.BAlmacenMov.TabIndex = 2
        Me.BAlmacenMov.Text = "Asignar &UBICACION"
        '
        'XtraTabPageExpediciones
        '
        Me.XtraTabPageExpediciones.Controls.Add(Me.PanelVentas)
        Me.XtraTabPageExpediciones.Controls.Add(Me.PanelExpediciones)
        Me.XtraTabPageExpediciones.Name = "XtraTabPageExpediciones"
        Me.XtraTabPageExpediciones.Size = New System.Drawing.Size(1198, 687)
        Me.XtraTabPageExpediciones.Text = "Expediciones"
        '
        'PanelVentas
        '
        Me.PanelVentas.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelVentas.Appearance.Options.UseBackColor = True
        Me.PanelVentas.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelVentas.Controls.Add(Me.BRolVentas)
        Me.PanelVentas.Controls.Add(Me.BAlbVLista)
        Me.PanelVentas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelVentas.Location = New System.Drawing.Point(0, 583)
        Me.PanelVentas.Name = "PanelVentas"
        Me.PanelVentas.Size = New System.Drawing.Size(1198, 104)
        Me.PanelVentas.TabIndex = 1
        '
        'BRolVentas
        '
        Me.BRolVentas.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BRolVentas.Appearance.Options.UseFont = True
        Me.BRolVentas.Enabled = False
        Me.BRolVentas.Location = New System.Drawing.Point(296, 27)
        Me.BRolVentas.Name = "BRolVentas"
        Me.BRolVentas.Size = New System.Drawing.Size(162, 50)
        Me.BRolVentas.TabIndex = 1
        Me.BRolVentas.Text = "Rol ventas"
        '
        'BAlbVLista
        '
        Me.BAlbVLista.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BAlbVLista.Appearance.Options.UseFont = True
        Me.BAlbVLista.Enabled = False
        Me.BAlbVLista.Location = New System.Drawing.Point(25, 27)
        Me.BAlbVLista.Name = "BAlbVLista"
        Me.BAlbVLista.Size = New System.Drawing.Size(259, 50)
        Me.BAlbVLista.TabIndex = 0
        Me.BAlbVLista.Text = "Albaranes de venta"
        Me.BAlbVLista.Visible = False
        '
        'PanelExpediciones
        '
        Me.PanelExpediciones.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelExpediciones.Appearance.Options.UseBackColor = True
        Me.PanelExpediciones.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelExpediciones.Controls.Add(Me.BExpComprobarCodigos)
        Me.PanelExpediciones.Controls.Add(Me.LExpedicionPesaje)
        Me.PanelExpediciones.Controls.Add(Me.BExpedicionPesaje)
        Me.PanelExpediciones.Controls.Add(Me.LPantallaGeneralExpediciones)
        Me.PanelExpediciones.Controls.Add(Me.LRecepcionarDevolucionCliente)
        Me.PanelExpediciones.Controls.Add(Me.LExpMedianteEtiPedido)
        Me.PanelExpediciones.Controls.Add(Me.LExpedicionCanales)
        Me.PanelExpediciones.Controls.Add(Me.LExpedicionPorId)
        Me.PanelExpediciones.Controls.Add(Me.BExpMedianteEtiPedido)
        Me.PanelExpediciones.Controls.Add(Me.BExpedicionCanales)
        Me.PanelExpediciones.Controls.Add(Me.BExpedicionPorId)
        Me.PanelExpediciones.Controls.Add(Me.LExpedicionesLector)
        Me.PanelExpediciones.Controls.Add(Me.BExpedicionesLector)
        Me.PanelExpediciones.Controls.Add(Me.BPantallaGeneralExpediciones)
        Me.PanelExpediciones.Controls.Add(Me.BRecepcionarDevolucionCliente)
        Me.PanelExpediciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelExpediciones.Location = New System.Drawing.Point(0, 0)
        Me.PanelExpediciones.Name = "PanelExpediciones"
        Me.PanelExpediciones.Size = New System.Drawing.Size(1198, 388)
        Me.PanelExpediciones.TabIndex = 0
        '
        'BExpComprobarCodigos
        '
        Me.BExpComprobarCodigos.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BExpComprobarCodigos.Appearance.Options.UseFont = True
        Me.BExpComprobarCodigos.Location = New System.Drawing.Point(25, 168)
        Me.BExpComprobarCodigos.Name = "BExpComprobarCodigos"
        Me.BExpComprobarCodigos.Size = New System.Drawing.Size(248, 50)
        Me.BExpComprobarCodigos.TabIndex = 14
        Me.BExpComprobarCodigos.Text = "Comprobar códigos"
        '
        'LExpedicionPesaje
        '
        Me.LExpedicionPesaje.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LExpedicionPesaje.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LExpedicionPesaje.Appearance.Options.UseFont = True
        Me.LExpedicionPesaje.Appearance.Options.UseForeColor = True
        Me.LExpedicionPesaje.Location = New System.Drawing.Point(729, 79)
        Me.LExpedicionPesaje.Name = "LExpedicionPesaje"
        Me.LExpedicionPesaje.Size = New System.Drawing.Size(366, 75)
        Me.LExpedicionPesaje.TabIndex = 5
        Me.LExpedicionPesaje.Text = "Pesaje, etiquetado y expedición directa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de producto recien producido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "todavía sin etiquetar"
        Me.LExpedicionPesaje.Visible = False
        '
        'BExpedicionPesaje
        '
        Me.BExpedicionPesaje.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BExpedicionPesaje.Appearance.Options.UseFont = True
        Me.BExpedicionPesaje.ImageOptions.Image = CType(resources.GetObject("BExpedicionPesaje.ImageOptions.Image"), System.Drawing.Image)
        Me.BExpedicionPesaje.Location = New System.Drawing.Point(333, 87)
        Me.BExpedicionPesaje.Name = "BExpedicionPesaje"
        Me.BExpedicionPesaje.Size = New System.Drawing.Size(376, 50)
        Me.BExpedicionPesaje.TabIndex = 4
        Me.BExpedicionPesaje.Text = "Expedición mediante PESAJE"
        '
        'LPantallaGeneralExpediciones
        '
        Me.LPantallaGeneralExpediciones.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LPantallaGeneralExpediciones.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LPantallaGeneralExpediciones.Appearance.Options.UseFont = True
        Me.LPantallaGeneralExpediciones.Appearance.Options.UseForeColor = True
        Me.LPantallaGeneralExpediciones.Location = New System.Drawing.Point(75, 86)
        Me.LPantallaGeneralExpediciones.Name = "LPantallaGeneralExpediciones"
        Me.LPantallaGeneralExpediciones.Size = New System.Drawing.Size(151, 50)
        Me.LPantallaGeneralExpediciones.TabIndex = 1
        Me.LPantallaGeneralExpediciones.Text = "Pantalla general" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de expediciones"
        Me.LPantallaGeneralExpediciones.Visible = False
        '
        'LRecepcionarDevolucionCliente
        '
        Me.LRecepcionarDevolucionCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LRecepcionarDevolucionCliente.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LRecepcionarDevolucionCliente.Appearance.Options.UseFont = True
        Me.LRecepcionarDevolucionCliente.Appearance.Options.UseForeColor = True
        Me.LRecepcionarDevolucionCliente.Location = New System.Drawing.Point(729, 325)
        Me.LRecepcionarDevolucionCliente.Name = "LRecepcionarDevolucionCliente"
        Me.LRecepcionarDevolucionCliente.Size = New System.Drawing.Size(364, 50)
        Me.LRecepcionarDevolucionCliente.TabIndex = 13
        Me.LRecepcionarDevolucionCliente.Text = "Registro mediante lector" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de la mercancía devuelta por el cliente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LRecepcionarDevolucionCliente.Visible = False
        '
        'LExpMedianteEtiPedido
        '
        Me.LExpMedianteEtiPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LExpMedianteEtiPedido.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LExpMedianteEtiPedido.Appearance.Options.UseFont = True
        Me.LExpMedianteEtiPedido.Appearance.Options.UseForeColor = True
        Me.LExpMedianteEtiPedido.Location = New System.Drawing.Point(729, 267)
        Me.LExpMedianteEtiPedido.Name = "LExpMedianteEtiPedido"
        Me.LExpMedianteEtiPedido.Size = New System.Drawing.Size(289, 50)
        Me.LExpMedianteEtiPedido.TabIndex = 11
        Me.LExpMedianteEtiPedido.Text = "Basado en etiquetas de pedido " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "impresas previamente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LExpMedianteEtiPedido.Visible = False
        '
        'LExpedicionCanales
        '
        Me.LExpedicionCanales.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LExpedicionCanales.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LExpedicionCanales.Appearance.Options.UseFont = True
        Me.LExpedicionCanales.Appearance.Options.UseForeColor = True
        Me.LExpedicionCanales.Location = New System.Drawing.Point(729, 208)
        Me.LExpedicionCanales.Name = "LExpedicionCanales"
        Me.LExpedicionCanales.Size = New System.Drawing.Size(419, 50)
        Me.LExpedicionCanales.TabIndex = 9
        Me.LExpedicionCanales.Text = "Expedición parcial o total de cuartos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Requiere pesar y etiquetar la parte expedid" &
    "a"
        Me.LExpedicionCanales.Visible = False
        '
        'LExpedicionPorId
        '
        Me.LExpedicionPorId.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LExpedicionPorId.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LExpedicionPorId.Appearance.Options.UseFont = True
        Me.LExpedicionPorId.Appearance.Options.UseForeColor = True
        Me.LExpedicionPorId.Location = New System.Drawing.Point(729, 147)
        Me.LExpedicionPorId.Name = "LExpedicionPorId"
        Me.LExpedicionPorId.Size = New System.Drawing.Size(533, 50)
        Me.LExpedicionPorId.TabIndex = 7
        Me.LExpedicionPorId.Text = "Expedición parcial o total (normalmente palets parciales)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Requiere pesar y etiquetar la parte expedida"
        Me.LExpedicionPorId.Visible = False
        '
        'BExpMedianteEtiPedido
        '
        Me.BExpMedianteEtiPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BExpMedianteEtiPedido.Appearance.Options.UseFont = True
        Me.BExpMedianteEtiPedido.ImageOptions.Image = CType(resources.GetObject("BExpMedianteEtiPedido.ImageOptions.Image"), System.Drawing.Image)
        Me.BExpMedianteEtiPedido.Location = New System.Drawing.Point(333, 267)
        Me.BExpMedianteEtiPedido.Name = "BExpMedianteEtiPedido"
        Me.BExpMedianteEtiPedido.Size = New System.Drawing.Size(376, 48)
        Me.BExpMedianteEtiPedido.TabIndex = 10
        Me.BExpMedianteEtiPedido.Text = "Mediante ETIQUETAS de pedido"
        '
        'BExpedicionCanales
        '
        Me.BExpedicionCanales.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BExpedicionCanales.Appearance.Options.UseFont = True
        Me.BExpedicionCanales.ImageOptions.Image = My.Resources.Imagenes.Gancho_16
        Me.BExpedicionCanales.Location = New System.Drawing.Point(333, 208)
        Me.BExpedicionCanales.Name = "BExpedicionCanales"
        Me.BExpedicionCanales.Size = New System.Drawing.Size(376, 48)
        Me.BExpedicionCanales.TabIndex = 8
        Me.BExpedicionCanales.Text = "Exp. CANALES Y CUARTOS"
        '
        'BExpedicionPorId
        '
        Me.BExpedicionPorId.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BExpedicionPorId.Appearance.Options.UseFont = True
        Me.BExpedicionPorId.ImageOptions.Image = CType(resources.GetObject("BExpedicionPorId.ImageOptions.Image"), System.Drawing.Image)
        Me.BExpedicionPorId.Location = New System.Drawing.Point(333, 149)
        Me.BExpedicionPorId.Name = "BExpedicionPorId"
        Me.BExpedicionPorId.Size = New System.Drawing.Size(376, 48)
        Me.BExpedicionPorId.TabIndex = 6
        Me.BExpedicionPorId.Text = "Exp. mediante ID (parcial)"
        '
        'LExpedicionesLector
        '
        Me.LExpedicionesLector.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LExpedicionesLector.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LExpedicionesLector.Appearance.Options.UseFont = True
        Me.LExpedicionesLector.Appearance.Options.UseForeColor = True
        Me.LExpedicionesLector.Location = New System.Drawing.Point(729, 27)
        Me.LExpedicionesLector.Name = "LExpedicionesLector"
        Me.LExpedicionesLector.Size = New System.Drawing.Size(340, 50)
        Me.LExpedicionesLector.TabIndex = 3
        Me.LExpedicionesLector.Text = "Expedición completa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de elementos con etiqueta definitiva" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LExpedicionesLector.Visible = False
        '
        'BExpedicionesLector
        '
        Me.BExpedicionesLector.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BExpedicionesLector.Appearance.Options.UseFont = True
        Me.BExpedicionesLector.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.BExpedicionesLector.Location = New System.Drawing.Point(333, 27)
        Me.BExpedicionesLector.Name = "BExpedicionesLector"
        Me.BExpedicionesLector.Size = New System.Drawing.Size(376, 50)
        Me.BExpedicionesLector.TabIndex = 2
        Me.BExpedicionesLector.Text = "Expedición mediante  LECTOR"
        '
        'BPantallaGeneralExpediciones
        '
        Me.BPantallaGeneralExpediciones.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BPantallaGeneralExpediciones.Appearance.Options.UseFont = True
        Me.BPantallaGeneralExpediciones.ImageOptions.Image = CType(resources.GetObject("BPantallaGeneralExpediciones.ImageOptions.Image"), System.Drawing.Image)
        Me.BPantallaGeneralExpediciones.Location = New System.Drawing.Point(25, 27)
        Me.BPantallaGeneralExpediciones.Name = "BPantallaGeneralExpediciones"
        Me.BPantallaGeneralExpediciones.Size = New System.Drawing.Size(248, 50)
        Me.BPantallaGeneralExpediciones.TabIndex = 0
        Me.BPantallaGeneralExpediciones.Text = "E&XPEDICIONES"
        '
        'BRecepcionarDevolucionCliente
        '
        Me.BRecepcionarDevolucionCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BRecepcionarDevolucionCliente.Appearance.Options.UseFont = True
        Me.BRecepcionarDevolucionCliente.ImageOptions.Image = CType(resources.GetObject("BRecepcionarDevolucionCliente.ImageOptions.Image"), System.Drawing.Image)
        Me.BRecepcionarDevolucionCliente.Location = New System.Drawing.Point(333, 325)
        Me.BRecepcionarDevolucionCliente.Name = "BRecepcionarDevolucionCliente"
        Me.BRecepcionarDevolucionCliente.Size = New System.Drawing.Size(376, 50)
        Me.BRecepcionarDevolucionCliente.TabIndex = 12
        Me.BRecepcionarDevolucionCliente.Text = "Recep. devolución de cliente"
        '
        'XtraTabPageOpciones
        '
        Me.XtraTabPageOpciones.Controls.Add(Me.PanelOpcionesVisualizacion)
        Me.XtraTabPageOpciones.Controls.Add(Me.BEncoladoVentaExterna)
        Me.XtraTabPageOpciones.Controls.Add(Me.BVariosRistraEtiGenerica)
        Me.XtraTabPageOpciones.Controls.Add(Me.BProbarBascula)
        Me.XtraTabPageOpciones.Name = "XtraTabPageOpciones"
        Me.XtraTabPageOpciones.Size = New System.Drawing.Size(1198, 687)
        Me.XtraTabPageOpciones.Text = "Opciones"
        '
        'PanelOpcionesVisualizacion
        '
        Me.PanelOpcionesVisualizacion.Controls.Add(Me.PanelChecksTransformacion)
        Me.PanelOpcionesVisualizacion.Controls.Add(Me.PanelChecksSacrificio)
        Me.PanelOpcionesVisualizacion.Controls.Add(Me.ChVerExpediciones)
        Me.PanelOpcionesVisualizacion.Controls.Add(Me.ChVerAlmacen)
        Me.PanelOpcionesVisualizacion.Controls.Add(Me.ChVerCYE)
        Me.PanelOpcionesVisualizacion.Controls.Add(Me.ChVerTransformacion)
        Me.PanelOpcionesVisualizacion.Controls.Add(Me.ChVerSacrificio)
        Me.PanelOpcionesVisualizacion.Controls.Add(Me.ChVerRecepcion)
        Me.PanelOpcionesVisualizacion.Controls.Add(Me.ChVerPlanificacion)
        Me.PanelOpcionesVisualizacion.Controls.Add(Me.LabelControl16)
        Me.PanelOpcionesVisualizacion.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelOpcionesVisualizacion.Location = New System.Drawing.Point(0, 0)
        Me.PanelOpcionesVisualizacion.Name = "PanelOpcionesVisualizacion"
        Me.PanelOpcionesVisualizacion.Size = New System.Drawing.Size(788, 687)
        Me.PanelOpcionesVisualizacion.TabIndex = 0
        '
        'PanelChecksTransformacion
        '
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesClasificador)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChFoss)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesPT_PaletMultilote)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesPT_PaletMonolote)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesTrazaPorAnimal)
        Me.PanelChecksTransformacion.Controls.Add(Me.CoDesPtDefecto)
        Me.PanelChecksTransformacion.Controls.Add(Me.LDesPtDefecto)
        Me.PanelChecksTransformacion.Controls.Add(Me.CoDesPzDefecto)
        Me.PanelChecksTransformacion.Controls.Add(Me.LDesPzDefecto)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesMpAsignarOperario)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesMP_Palets)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesMP_Completo)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesMP_Parcial)
        Me.PanelChecksTransformacion.Controls.Add(Me.CoDesMpDefecto)
        Me.PanelChecksTransformacion.Controls.Add(Me.LDesMpDefecto)
        Me.PanelChecksTransformacion.Controls.Add(Me.TDesNombre)
        Me.PanelChecksTransformacion.Controls.Add(Me.LDesNombre)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesPT)
        Me.PanelChecksTransformacion.Controls.Add(Me.LabelControl26)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesPZ)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesMP)
        Me.PanelChecksTransformacion.Controls.Add(Me.ChDesProcesosPrevios)
        Me.PanelChecksTransformacion.Location = New System.Drawing.Point(495, 8)
        Me.PanelChecksTransformacion.Name = "PanelChecksTransformacion"
        Me.PanelChecksTransformacion.Size = New System.Drawing.Size(285, 480)
        Me.PanelChecksTransformacion.TabIndex = 9
        '
        'ChDesClasificador
        '
        Me.ChDesClasificador.Location = New System.Drawing.Point(95, 318)
        Me.ChDesClasificador.Name = "ChDesClasificador"
        Me.ChDesClasificador.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChDesClasificador.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChDesClasificador.Properties.Appearance.Options.UseFont = True
        Me.ChDesClasificador.Properties.Appearance.Options.UseForeColor = True
        Me.ChDesClasificador.Properties.Caption = "Clasificador"
        Me.ChDesClasificador.Size = New System.Drawing.Size(114, 23)
        Me.ChDesClasificador.TabIndex = 16
        '
        'ChFoss
        '
        Me.ChFoss.Location = New System.Drawing.Point(95, 296)
        Me.ChFoss.Name = "ChFoss"
        Me.ChFoss.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChFoss.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChFoss.Properties.Appearance.Options.UseFont = True
        Me.ChFoss.Properties.Appearance.Options.UseForeColor = True
        Me.ChFoss.Properties.Caption = "Foss"
        Me.ChFoss.Size = New System.Drawing.Size(68, 23)
        Me.ChFoss.TabIndex = 15
        '
        'ChDesPT_PaletMultilote
        '
        Me.ChDesPT_PaletMultilote.Location = New System.Drawing.Point(95, 433)
        Me.ChDesPT_PaletMultilote.Name = "ChDesPT_PaletMultilote"
        Me.ChDesPT_PaletMultilote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChDesPT_PaletMultilote.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.ChDesPT_PaletMultilote.Properties.Appearance.Options.UseFont = True
        Me.ChDesPT_PaletMultilote.Properties.Appearance.Options.UseForeColor = True
        Me.ChDesPT_PaletMultilote.Properties.Caption = "Palet multilote"
        Me.ChDesPT_PaletMultilote.Size = New System.Drawing.Size(138, 23)
        Me.ChDesPT_PaletMultilote.TabIndex = 21
        Me.ChDesPT_PaletMultilote.ToolTip = "Palet MULTILOTE"
        '
        'ChDesPT_PaletMonolote
        '
        Me.ChDesPT_PaletMonolote.Location = New System.Drawing.Point(95, 409)
        Me.ChDesPT_PaletMonolote.Name = "ChDesPT_PaletMonolote"
        Me.ChDesPT_PaletMonolote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChDesPT_PaletMonolote.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.ChDesPT_PaletMonolote.Properties.Appearance.Options.UseFont = True
        Me.ChDesPT_PaletMonolote.Properties.Appearance.Options.UseForeColor = True
        Me.ChDesPT_PaletMonolote.Properties.Caption = "Palet monolote"
        Me.ChDesPT_PaletMonolote.Size = New System.Drawing.Size(161, 23)
        Me.ChDesPT_PaletMonolote.TabIndex = 20
        Me.ChDesPT_PaletMonolote.ToolTip = "Palet MONOLOTE"
        '
        'ChDesTrazaPorAnimal
        '
        Me.ChDesTrazaPorAnimal.Location = New System.Drawing.Point(5, 75)
        Me.ChDesTrazaPorAnimal.Name = "ChDesTrazaPorAnimal"
        Me.ChDesTrazaPorAnimal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChDesTrazaPorAnimal.Properties.Appearance.Options.UseFont = True
        Me.ChDesTrazaPorAnimal.Properties.Caption = "Trazabilidad por animal"
        Me.ChDesTrazaPorAnimal.Size = New System.Drawing.Size(228, 23)
        Me.ChDesTrazaPorAnimal.TabIndex = 3
        Me.ChDesTrazaPorAnimal.ToolTip = resources.GetString("ChDesTrazaPorAnimal.ToolTip")
        '
        'CoDesPtDefecto
        '
        Me.CoDesPtDefecto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoDesPtDefecto.Location = New System.Drawing.Point(145, 376)
        Me.CoDesPtDefecto.Name = "CoDesPtDefecto"
        Me.CoDesPtDefecto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDesPtDefecto.Properties.Appearance.Options.UseFont = True
        Me.CoDesPtDefecto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.CoDesPtDefecto.Size = New System.Drawing.Size(135, 26)
        Me.CoDesPtDefecto.TabIndex = 19
        '
        'LDesPtDefecto
        '
        Me.LDesPtDefecto.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDesPtDefecto.Appearance.ForeColor = System.Drawing.Color.Green
        Me.LDesPtDefecto.Appearance.Options.UseFont = True
        Me.LDesPtDefecto.Appearance.Options.UseForeColor = True
        Me.LDesPtDefecto.Location = New System.Drawing.Point(53, 379)
        Me.LDesPtDefecto.Name = "LDesPtDefecto"
        Me.LDesPtDefecto.Size = New System.Drawing.Size(86, 19)
        Me.LDesPtDefecto.TabIndex = 18
        Me.LDesPtDefecto.Text = "Por defecto:"
        '
        'CoDesPzDefecto
        '
        Me.CoDesPzDefecto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoDesPzDefecto.Location = New System.Drawing.Point(145, 267)
        Me.CoDesPzDefecto.Name = "CoDesPzDefecto"
        Me.CoDesPzDefecto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDesPzDefecto.Properties.Appearance.Options.UseFont = True
        Me.CoDesPzDefecto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.CoDesPzDefecto.Size = New System.Drawing.Size(135, 26)
        Me.CoDesPzDefecto.TabIndex = 14
        '
        'LDesPzDefecto
        '
        Me.LDesPzDefecto.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDesPzDefecto.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LDesPzDefecto.Appearance.Options.UseFont = True
        Me.LDesPzDefecto.Appearance.Options.UseForeColor = True
        Me.LDesPzDefecto.Location = New System.Drawing.Point(53, 270)
        Me.LDesPzDefecto.Name = "LDesPzDefecto"
        Me.LDesPzDefecto.Size = New System.Drawing.Size(86, 19)
        Me.LDesPzDefecto.TabIndex = 13
        Me.LDesPzDefecto.Text = "Por defecto:"
        '
        'ChDesMpAsignarOperario
        '
        Me.ChDesMpAsignarOperario.Location = New System.Drawing.Point(51, 215)
        Me.ChDesMpAsignarOperario.Name = "ChDesMpAsignarOperario"
        Me.ChDesMpAsignarOperario.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChDesMpAsignarOperario.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.ChDesMpAsignarOperario.Properties.Appearance.Options.UseFont = True
        Me.ChDesMpAsignarOperario.Properties.Appearance.Options.UseForeColor = True
        Me.ChDesMpAsignarOperario.Properties.Caption = "Asignar operario a MP"
        Me.ChDesMpAsignarOperario.Size = New System.Drawing.Size(229, 23)
        Me.ChDesMpAsignarOperario.TabIndex = 11
        '
        'ChDesMP_Palets
        '
        Me.ChDesMP_Palets.Location = New System.Drawing.Point(212, 191)
        Me.ChDesMP_Palets.Name = "ChDesMP_Palets"
        Me.ChDesMP_Palets.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChDesMP_Palets.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.ChDesMP_Palets.Properties.Appearance.Options.UseFont = True
        Me.ChDesMP_Palets.Properties.Appearance.Options.UseForeColor = True
        Me.ChDesMP_Palets.Properties.Caption = "Palets"
        Me.ChDesMP_Palets.Size = New System.Drawing.Size(73, 23)
        Me.ChDesMP_Palets.TabIndex = 10
        '
        'ChDesMP_Completo
        '
        Me.ChDesMP_Completo.Location = New System.Drawing.Point(123, 191)
        Me.ChDesMP_Completo.Name = "ChDesMP_Completo"
        Me.ChDesMP_Completo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChDesMP_Completo.Properties.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.ChDesMP_Completo.Properties.Appearance.Options.UseFont = True
        Me.ChDesMP_Completo.Properties.Appearance.Options.UseForeColor = True
        Me.ChDesMP_Completo.Properties.Caption = "Completo"
        Me.ChDesMP_Completo.Size = New System.Drawing.Size(112, 23)
        Me.ChDesMP_Completo.TabIndex = 9
        '
        'ChDesMP_Parcial
        '
        Me.ChDesMP_Parcial.Location = New System.Drawing.Point(51, 191)
        Me.ChDesMP_Parcial.Name = "ChDesMP_Parcial"
    End Sub

End Class
End Namespace
