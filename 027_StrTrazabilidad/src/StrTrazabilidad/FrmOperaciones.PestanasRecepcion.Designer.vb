Namespace StrTrazabilidad
Partial Class FrmOperaciones
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOperaciones))
        '
        'BMatVCrotales
        '
        Me.BMatVCrotales.TabIndex = 2
        Me.BMatVCrotales.Text = "Orden de sacrificio. Lectura de CROTALES"
        '
        'LabelControl23
        '
        Me.LabelControl23.ImageOptions.Image = CType(resources.GetObject("LabelControl23.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl23.Location = New System.Drawing.Point(13, 178)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(32, 32)
        Me.LabelControl23.TabIndex = 6
        '
        'LabelControl24
        '
        Me.LabelControl24.ImageOptions.Image = CType(resources.GetObject("LabelControl24.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl24.Location = New System.Drawing.Point(13, 60)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(32, 32)
        Me.LabelControl24.TabIndex = 1
        '
        'PanelPlanificacionMatV
        '
        Me.PanelPlanificacionMatV.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelPlanificacionMatV.Appearance.Options.UseBackColor = True
        Me.PanelPlanificacionMatV.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelPlanificacionMatV.Controls.Add(Me.BSacInfoGanaderos)
        Me.PanelPlanificacionMatV.Controls.Add(Me.BMatVPartidas)
        Me.PanelPlanificacionMatV.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPlanificacionMatV.Location = New System.Drawing.Point(0, 0)
        Me.PanelPlanificacionMatV.Name = "PanelPlanificacionMatV"
        Me.PanelPlanificacionMatV.Size = New System.Drawing.Size(1160, 81)
        Me.PanelPlanificacionMatV.TabIndex = 2
        Me.PanelPlanificacionMatV.Visible = False
        '
        'BSacInfoGanaderos
        '
        Me.BSacInfoGanaderos.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BSacInfoGanaderos.Appearance.Options.UseFont = True
        Me.BSacInfoGanaderos.ImageOptions.SvgImage = My.Resources.Resources.tooltips
        Me.BSacInfoGanaderos.Location = New System.Drawing.Point(629, 15)
        Me.BSacInfoGanaderos.Name = "BSacInfoGanaderos"
        Me.BSacInfoGanaderos.Size = New System.Drawing.Size(299, 50)
        Me.BSacInfoGanaderos.TabIndex = 1
        Me.BSacInfoGanaderos.Text = "Información ganaderos"
        '
        'BMatVPartidas
        '
        Me.BMatVPartidas.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BMatVPartidas.Appearance.Options.UseFont = True
        Me.BMatVPartidas.ImageOptions.Image = CType(resources.GetObject("BMatVPartidas.ImageOptions.Image"), System.Drawing.Image)
        Me.BMatVPartidas.Location = New System.Drawing.Point(51, 16)
        Me.BMatVPartidas.Name = "BMatVPartidas"
        Me.BMatVPartidas.Size = New System.Drawing.Size(535, 50)
        Me.BMatVPartidas.TabIndex = 0
        Me.BMatVPartidas.Text = "Registro de partidas de sacrificio"
        '
        'XtraTabPageSacPorcino
        '
        Me.XtraTabPageSacPorcino.Name = "XtraTabPageSacPorcino"
        Me.XtraTabPageSacPorcino.PageVisible = False
        Me.XtraTabPageSacPorcino.Size = New System.Drawing.Size(1160, 685)
        Me.XtraTabPageSacPorcino.Text = "Porcino/cordero"
        '
        'XtraTabPageRecepcion
        '
        Me.XtraTabPageRecepcion.Controls.Add(Me.PanelRecepcion)
        Me.XtraTabPageRecepcion.Controls.Add(Me.PanelPlanificacionCompras)
        Me.XtraTabPageRecepcion.Name = "XtraTabPageRecepcion"
        Me.XtraTabPageRecepcion.Size = New System.Drawing.Size(1198, 687)
        Me.XtraTabPageRecepcion.Text = "Recepción"
        '
        'PanelRecepcion
        '
        Me.PanelRecepcion.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelRecepcion.Appearance.Options.UseBackColor = True
        Me.PanelRecepcion.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelRecepcion.Controls.Add(Me.BRecExpedicionDeOtraDelegacion)
        Me.PanelRecepcion.Controls.Add(Me.BRecReclasificar)
        Me.PanelRecepcion.Controls.Add(Me.BExpDevolucionProveedor)
        Me.PanelRecepcion.Controls.Add(Me.BRecepcionDeposito)
        Me.PanelRecepcion.Controls.Add(Me.BDesglosarRecepcion)
        Me.PanelRecepcion.Controls.Add(Me.BRecepcion)
        Me.PanelRecepcion.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelRecepcion.Location = New System.Drawing.Point(0, 81)
        Me.PanelRecepcion.Name = "PanelRecepcion"
        Me.PanelRecepcion.Size = New System.Drawing.Size(1198, 230)
        Me.PanelRecepcion.TabIndex = 0
        '
        'BRecExpedicionDeOtraDelegacion
        '
        Me.BRecExpedicionDeOtraDelegacion.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BRecExpedicionDeOtraDelegacion.Appearance.Options.UseFont = True
        Me.BRecExpedicionDeOtraDelegacion.ImageOptions.SvgImage = My.Resources.Resources.filldown
        Me.BRecExpedicionDeOtraDelegacion.Location = New System.Drawing.Point(25, 82)
        Me.BRecExpedicionDeOtraDelegacion.Name = "BRecExpedicionDeOtraDelegacion"
        Me.BRecExpedicionDeOtraDelegacion.Size = New System.Drawing.Size(443, 50)
        Me.BRecExpedicionDeOtraDelegacion.TabIndex = 1
        Me.BRecExpedicionDeOtraDelegacion.Text = "Rec. una expedición de otra delegación"
        Me.BRecExpedicionDeOtraDelegacion.ToolTip = "Recepcionar la mercancía expedida en otra delegación" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mediante la impo" &
    "rtación de registros"
        '
        'BRecReclasificar
        '
        Me.BRecReclasificar.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BRecReclasificar.Appearance.Options.UseFont = True
        Me.BRecReclasificar.ImageOptions.Image = CType(resources.GetObject("BRecReclasificar.ImageOptions.Image"), System.Drawing.Image)
        Me.BRecReclasificar.Location = New System.Drawing.Point(496, 82)
        Me.BRecReclasificar.Name = "BRecReclasificar"
        Me.BRecReclasificar.Size = New System.Drawing.Size(328, 50)
        Me.BRecReclasificar.TabIndex = 4
        Me.BRecReclasificar.Text = "Reclasificar recepción"
        '
        'BExpDevolucionProveedor
        '
        Me.BExpDevolucionProveedor.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BExpDevolucionProveedor.Appearance.Options.UseFont = True
        Me.BExpDevolucionProveedor.ImageOptions.Image = CType(resources.GetObject("BExpDevolucionProveedor.ImageOptions.Image"), System.Drawing.Image)
        Me.BExpDevolucionProveedor.Location = New System.Drawing.Point(496, 149)
        Me.BExpDevolucionProveedor.Name = "BExpDevolucionProveedor"
        Me.BExpDevolucionProveedor.Size = New System.Drawing.Size(328, 50)
        Me.BExpDevolucionProveedor.TabIndex = 5
        Me.BExpDevolucionProveedor.Text = "Exp. devolución a proveedor"
        Me.BExpDevolucionProveedor.ToolTip = "Expedición de una devolución al proveedor"
        '
        'BRecepcionDeposito
        '
        Me.BRecepcionDeposito.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BRecepcionDeposito.Appearance.Options.UseFont = True
        Me.BRecepcionDeposito.ImageOptions.Image = CType(resources.GetObject("BRecepcionDeposito.ImageOptions.Image"), System.Drawing.Image)
        Me.BRecepcionDeposito.Location = New System.Drawing.Point(25, 149)
        Me.BRecepcionDeposito.Name = "BRecepcionDeposito"
        Me.BRecepcionDeposito.Size = New System.Drawing.Size(443, 50)
        Me.BRecepcionDeposito.TabIndex = 2
        Me.BRecepcionDeposito.Text = "Rec. depósito en almacén externo"
        '
        'BDesglosarRecepcion
        '
        Me.BDesglosarRecepcion.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDesglosarRecepcion.Appearance.Options.UseFont = True
        Me.BDesglosarRecepcion.ImageOptions.Image = CType(resources.GetObject("BDesglosarRecepcion.ImageOptions.Image"), System.Drawing.Image)
        Me.BDesglosarRecepcion.Location = New System.Drawing.Point(496, 15)
        Me.BDesglosarRecepcion.Name = "BDesglosarRecepcion"
        Me.BDesglosarRecepcion.Size = New System.Drawing.Size(328, 50)
        Me.BDesglosarRecepcion.TabIndex = 3
        Me.BDesglosarRecepcion.Text = "Desglosar recepción"
        '
        'BRecepcion
        '
        Me.BRecepcion.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BRecepcion.Appearance.Options.UseFont = True
        Me.BRecepcion.ImageOptions.Image = CType(resources.GetObject("BRecepcion.ImageOptions.Image"), System.Drawing.Image)
        Me.BRecepcion.Location = New System.Drawing.Point(25, 15)
        Me.BRecepcion.Name = "BRecepcion"
        Me.BRecepcion.Size = New System.Drawing.Size(443, 50)
        Me.BRecepcion.TabIndex = 0
        Me.BRecepcion.Text = "&RECEPCION de compras"
        '
        'PanelPlanificacionCompras
        '
        Me.PanelPlanificacionCompras.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelPlanificacionCompras.Appearance.Options.UseBackColor = True
        Me.PanelPlanificacionCompras.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelPlanificacionCompras.Controls.Add(Me.BPedCLista)
        Me.PanelPlanificacionCompras.Controls.Add(Me.BRolCompras)
        Me.PanelPlanificacionCompras.Controls.Add(Me.BAlbCLista)
        Me.PanelPlanificacionCompras.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPlanificacionCompras.Location = New System.Drawing.Point(0, 0)
        Me.PanelPlanificacionCompras.Name = "PanelPlanificacionCompras"
        Me.PanelPlanificacionCompras.Size = New System.Drawing.Size(1198, 81)
        Me.PanelPlanificacionCompras.TabIndex = 1
        '
        'BPedCLista
        '
        Me.BPedCLista.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BPedCLista.Appearance.Options.UseFont = True
        Me.BPedCLista.Location = New System.Drawing.Point(25, 15)
        Me.BPedCLista.Name = "BPedCLista"
        Me.BPedCLista.Size = New System.Drawing.Size(145, 50)
        Me.BPedCLista.TabIndex = 0
        Me.BPedCLista.Text = "Pedidos"
        '
        'BRolCompras
        '
        Me.BRolCompras.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BRolCompras.Appearance.Options.UseFont = True
        Me.BRolCompras.Location = New System.Drawing.Point(452, 15)
        Me.BRolCompras.Name = "BRolCompras"
        Me.BRolCompras.Size = New System.Drawing.Size(149, 50)
        Me.BRolCompras.TabIndex = 2
        Me.BRolCompras.Text = "Rol compras"
        '
        'BAlbCLista
        '
        Me.BAlbCLista.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BAlbCLista.Appearance.Options.UseFont = True
        Me.BAlbCLista.Location = New System.Drawing.Point(280, 15)
        Me.BAlbCLista.Name = "BAlbCLista"
        Me.BAlbCLista.Size = New System.Drawing.Size(166, 50)
        Me.BAlbCLista.TabIndex = 1
        Me.BAlbCLista.Text = "Albaranes"
        '
        'XtraTabPageDespiece
        '
        Me.XtraTabPageDespiece.Controls.Add(Me.PanelDespiecePT)
        Me.XtraTabPageDespiece.Controls.Add(Me.PanelDespiecePZ)
        Me.XtraTabPageDespiece.Controls.Add(Me.PanelDespieceMP)
        Me.XtraTabPageDespiece.Controls.Add(Me.PanelDespiecePocesosPrevios)
        Me.XtraTabPageDespiece.Controls.Add(Me.PanelPlanificacionDespiece)
        Me.XtraTabPageDespiece.Name = "XtraTabPageDespiece"
        Me.XtraTabPageDespiece.Size = New System.Drawing.Size(1198, 687)
        Me.XtraTabPageDespiece.Text = "Despiece"
        '
        'PanelDespiecePT
        '
        Me.PanelDespiecePT.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelDespiecePT.Appearance.Options.UseBackColor = True
        Me.PanelDespiecePT.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelDespiecePT.Controls.Add(Me.LDespieceAgruparEnCajas)
        Me.PanelDespiecePT.Controls.Add(Me.BPT_PaletMultilote)
        Me.PanelDespiecePT.Controls.Add(Me.BPT_PaletMonolote)
        Me.PanelDespiecePT.Controls.Add(Me.LabelControl14)
        Me.PanelDespiecePT.Controls.Add(Me.BDespieceAgruparEnCajas)
        Me.PanelDespiecePT.Controls.Add(Me.BDespiecePT)
        Me.PanelDespiecePT.Controls.Add(Me.LabelControl6)
        Me.PanelDespiecePT.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDespiecePT.Location = New System.Drawing.Point(0, 346)
        Me.PanelDespiecePT.Name = "PanelDespiecePT"
        Me.PanelDespiecePT.Size = New System.Drawing.Size(1198, 97)
        Me.PanelDespiecePT.TabIndex = 3
        '
        'LDespieceAgruparEnCajas
        '
        Me.LDespieceAgruparEnCajas.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDespieceAgruparEnCajas.Appearance.ForeColor = System.Drawing.Color.Teal
        Me.LDespieceAgruparEnCajas.Appearance.Options.UseFont = True
        Me.LDespieceAgruparEnCajas.Appearance.Options.UseForeColor = True
        Me.LDespieceAgruparEnCajas.Location = New System.Drawing.Point(781, 7)
        Me.LDespieceAgruparEnCajas.Name = "LDespieceAgruparEnCajas"
        Me.LDespieceAgruparEnCajas.Size = New System.Drawing.Size(173, 19)
        Me.LDespieceAgruparEnCajas.TabIndex = 5
        Me.LDespieceAgruparEnCajas.Text = "Trazabilidad por animal:"
        Me.LDespieceAgruparEnCajas.Visible = False
        '
        'BPT_PaletMultilote
        '
        Me.BPT_PaletMultilote.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BPT_PaletMultilote.Appearance.Options.UseFont = True
        Me.BPT_PaletMultilote.ImageOptions.Image = CType(resources.GetObject("BPT_PaletMultilote.ImageOptions.Image"), System.Drawing.Image)
        Me.BPT_PaletMultilote.Location = New System.Drawing.Point(587, 32)
        Me.BPT_PaletMultilote.Name = "BPT_PaletMultilote"
        Me.BPT_PaletMultilote.Size = New System.Drawing.Size(188, 50)
        Me.BPT_PaletMultilote.TabIndex = 4
        Me.BPT_PaletMultilote.Text = "Palet MULTILOTE"
        Me.BPT_PaletMultilote.Visible = False
        '
        'BPT_PaletMonolote
        '
        Me.BPT_PaletMonolote.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BPT_PaletMonolote.Appearance.Options.UseFont = True
        Me.BPT_PaletMonolote.ImageOptions.Image = CType(resources.GetObject("BPT_PaletMonolote.ImageOptions.Image"), System.Drawing.Image)
        Me.BPT_PaletMonolote.Location = New System.Drawing.Point(370, 32)
        Me.BPT_PaletMonolote.Name = "BPT_PaletMonolote"
        Me.BPT_PaletMonolote.Size = New System.Drawing.Size(211, 50)
        Me.BPT_PaletMonolote.TabIndex = 3
        Me.BPT_PaletMonolote.Text = "Palet MONOLOTE"
        Me.BPT_PaletMonolote.Visible = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.ForeColor = System.Drawing.Color.Teal
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Appearance.Options.UseForeColor = True
        Me.LabelControl14.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(313, 19)
        Me.LabelControl14.TabIndex = 0
        Me.LabelControl14.Text = "Pesaje de PRODUCTO de la transformación:"
        '
        'BDespieceAgruparEnCajas
        '
        Me.BDespieceAgruparEnCajas.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDespieceAgruparEnCajas.Appearance.Options.UseFont = True
        Me.BDespieceAgruparEnCajas.ImageOptions.Image = CType(resources.GetObject("BDespieceAgruparEnCajas.ImageOptions.Image"), System.Drawing.Image)
        Me.BDespieceAgruparEnCajas.Location = New System.Drawing.Point(781, 32)
        Me.BDespieceAgruparEnCajas.Name = "BDespieceAgruparEnCajas"
        Me.BDespieceAgruparEnCajas.Size = New System.Drawing.Size(283, 50)
        Me.BDespieceAgruparEnCajas.TabIndex = 6
        Me.BDespieceAgruparEnCajas.Text = "Agrupación de piezas en cajas"
        Me.BDespieceAgruparEnCajas.Visible = False
        '
        'BDespiecePT
        '
        Me.BDespiecePT.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDespiecePT.Appearance.Options.UseFont = True
        Me.BDespiecePT.ImageOptions.Image = CType(resources.GetObject("BDespiecePT.ImageOptions.Image"), System.Drawing.Image)
        Me.BDespiecePT.Location = New System.Drawing.Point(54, 32)
        Me.BDespiecePT.Name = "BDespiecePT"
        Me.BDespiecePT.Size = New System.Drawing.Size(310, 50)
        Me.BDespiecePT.TabIndex = 2
        Me.BDespiecePT.Text = "Pesaje de PRODUCTO"
        '
        'LabelControl6
        '
        Me.LabelControl6.ImageOptions.Image = CType(resources.GetObject("LabelControl6.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl6.Location = New System.Drawing.Point(16, 42)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(32, 32)
        Me.LabelControl6.TabIndex = 1
        '
        'PanelDespiecePZ
        '
        Me.PanelDespiecePZ.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelDespiecePZ.Appearance.Options.UseBackColor = True
        Me.PanelDespiecePZ.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelDespiecePZ.Controls.Add(Me.LDespieceAsignarPeso)
        Me.PanelDespiecePZ.Controls.Add(Me.LabelControl15)
        Me.PanelDespiecePZ.Controls.Add(Me.BDesClasificador)
        Me.PanelDespiecePZ.Controls.Add(Me.BFoss)
        Me.PanelDespiecePZ.Controls.Add(Me.BDespieceAsignarPeso)
        Me.PanelDespiecePZ.Controls.Add(Me.BDespieceGenerarProductoDesdeEan13)
        Me.PanelDespiecePZ.Controls.Add(Me.BDespiecePZ)
        Me.PanelDespiecePZ.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDespiecePZ.Location = New System.Drawing.Point(0, 250)
        Me.PanelDespiecePZ.Name = "PanelDespiecePZ"
        Me.PanelDespiecePZ.Size = New System.Drawing.Size(1198, 96)
        Me.PanelDespiecePZ.TabIndex = 2
        '
        'LDespieceAsignarPeso
        '
        Me.LDespieceAsignarPeso.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDespieceAsignarPeso.Appearance.ForeColor = System.Drawing.Color.Teal
        Me.LDespieceAsignarPeso.Appearance.Options.UseFont = True
        Me.LDespieceAsignarPeso.Appearance.Options.UseForeColor = True
        Me.LDespieceAsignarPeso.Location = New System.Drawing.Point(781, 9)
        Me.LDespieceAsignarPeso.Name = "LDespieceAsignarPeso"
        Me.LDespieceAsignarPeso.Size = New System.Drawing.Size(173, 19)
        Me.LDespieceAsignarPeso.TabIndex = 4
        Me.LDespieceAsignarPeso.Text = "Trazabilidad por animal:"
        Me.LDespieceAsignarPeso.Visible = False
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.ForeColor = System.Drawing.Color.Teal
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Appearance.Options.UseForeColor = True
        Me.LabelControl15.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(328, 19)
        Me.LabelControl15.TabIndex = 0
        Me.LabelControl15.Text = "Procesos INTERMEDIOS de la transformación:"
        '
        'BDesClasificador
        '
        Me.BDesClasificador.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BDesClasificador.Appearance.Options.UseFont = True
        Me.BDesClasificador.ImageOptions.Image = CType(resources.GetObject("BDesClasificador.ImageOptions.Image"), System.Drawing.Image)
        Me.BDesClasificador.Location = New System.Drawing.Point(508, 31)
        Me.BDesClasificador.Name = "BDesClasificador"
        Me.BDesClasificador.Size = New System.Drawing.Size(267, 50)
        Me.BDesClasificador.TabIndex = 3
        Me.BDesClasificador.Text = "Clasificador - Asignar destino"
        Me.BDesClasificador.Visible = False
        '
        'BFoss
        '
        Me.BFoss.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BFoss.Appearance.Options.UseFont = True
        Me.BFoss.Location = New System.Drawing.Point(370, 31)
        Me.BFoss.Name = "BFoss"
        Me.BFoss.Size = New System.Drawing.Size(132, 50)
        Me.BFoss.TabIndex = 2
        Me.BFoss.Text = "FOSS"
        Me.BFoss.Visible = False
        '
        'BDespieceAsignarPeso
        '
        Me.BDespieceAsignarPeso.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BDespieceAsignarPeso.Appearance.Options.UseFont = True
        Me.BDespieceAsignarPeso.ImageOptions.Image = CType(resources.GetObject("BDespieceAsignarPeso.ImageOptions.Image"), System.Drawing.Image)
        Me.BDespieceAsignarPeso.Location = New System.Drawing.Point(781, 31)
        Me.BDespieceAsignarPeso.Name = "BDespieceAsignarPeso"
        Me.BDespieceAsignarPeso.Size = New System.Drawing.Size(283, 50)
        Me.BDespieceAsignarPeso.TabIndex = 5
        Me.BDespieceAsignarPeso.Text = "Asignar PESO a piezas de la ristra"
        Me.BDespieceAsignarPeso.Visible = False
        '
        'BDespieceGenerarProductoDesdeEan13
        '
        Me.BDespieceGenerarProductoDesdeEan13.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDespieceGenerarProductoDesdeEan13.Appearance.Options.UseFont = True
        Me.BDespieceGenerarProductoDesdeEan13.ImageOptions.Image = CType(resources.GetObject("BDespieceGenerarProductoDesdeEan13.ImageOptions.Image"), System.Drawing.Image)
        Me.BDespieceGenerarProductoDesdeEan13.Location = New System.Drawing.Point(1087, 182)
        Me.BDespieceGenerarProductoDesdeEan13.Name = "BDespieceGenerarProductoDesdeEan13"
        Me.BDespieceGenerarProductoDesdeEan13.Size = New System.Drawing.Size(380, 50)
        Me.BDespieceGenerarProductoDesdeEan13.TabIndex = 16
        Me.BDespieceGenerarProductoDesdeEan13.Text = "Generar producto desde EAN13"
        '
        'BDespiecePZ
        '
        Me.BDespiecePZ.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDespiecePZ.Appearance.Options.UseFont = True
        Me.BDespiecePZ.ImageOptions.Image = CType(resources.GetObject("BDespiecePZ.ImageOptions.Image"), System.Drawing.Image)
        Me.BDespiecePZ.Location = New System.Drawing.Point(54, 31)
        Me.BDespiecePZ.Name = "BDespiecePZ"
        Me.BDespiecePZ.Size = New System.Drawing.Size(310, 50)
        Me.BDespiecePZ.TabIndex = 1
        Me.BDespiecePZ.Text = "ETIQUETADO de piezas"
        '
        'PanelDespieceMP
        '
        Me.PanelDespieceMP.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelDespieceMP.Appearance.Options.UseBackColor = True
        Me.PanelDespieceMP.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelDespieceMP.Controls.Add(Me.LabelControl12)
        Me.PanelDespieceMP.Controls.Add(Me.BDespieceMP)
        Me.PanelDespieceMP.Controls.Add(Me.LabelControl7)
        Me.PanelDespieceMP.Controls.Add(Me.BMP_Parcial)
        Me.PanelDespieceMP.Controls.Add(Me.BMP_Completo)
        Me.PanelDespieceMP.Controls.Add(Me.BMP_Palets)
        Me.PanelDespieceMP.Controls.Add(Me.BDesMpAsignarOperario)
        Me.PanelDespieceMP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDespieceMP.Location = New System.Drawing.Point(0, 152)
        Me.PanelDespieceMP.Name = "PanelDespieceMP"
        Me.PanelDespieceMP.Size = New System.Drawing.Size(1198, 98)
        Me.PanelDespieceMP.TabIndex = 1
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.Teal
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(204, 19)
        Me.LabelControl12.TabIndex = 0
        Me.LabelControl12.Text = "Fichaje de MATERIA PRIMA:"
        '
        'BDespieceMP
        '
        Me.BDespieceMP.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDespieceMP.Appearance.Options.UseFont = True
        Me.BDespieceMP.ImageOptions.Image = CType(resources.GetObject("BDespieceMP.ImageOptions.Image"), System.Drawing.Image)
        Me.BDespieceMP.Location = New System.Drawing.Point(54, 30)
        Me.BDespieceMP.Name = "BDespieceMP"
        Me.BDespieceMP.Size = New System.Drawing.Size(310, 50)
        Me.BDespieceMP.TabIndex = 2
        Me.BDespieceMP.Text = "Entrada &MATERIA PRIMA"
        Me.BDespieceMP.ToolTip = "Entrada a TRANSFORMACION de materia prima"
        '
        'LabelControl7
        '
        Me.LabelControl7.ImageOptions.Image = CType(resources.GetObject("LabelControl7.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl7.Location = New System.Drawing.Point(16, 40)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(32, 32)
        Me.LabelControl7.TabIndex = 1
        '
        'BMP_Parcial
        '
        Me.BMP_Parcial.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BMP_Parcial.Appearance.Options.UseFont = True
        Me.BMP_Parcial.ImageOptions.Image = CType(resources.GetObject("BMP_Parcial.ImageOptions.Image"), System.Drawing.Image)
        Me.BMP_Parcial.Location = New System.Drawing.Point(370, 30)
        Me.BMP_Parcial.Name = "BMP_Parcial"
        Me.BMP_Parcial.Size = New System.Drawing.Size(132, 50)
        Me.BMP_Parcial.TabIndex = 3
        Me.BMP_Parcial.Text = "Id Parcial"
        Me.BMP_Parcial.ToolTip = "Entrada parcial de MP, por ejemplo CUARTOS"
        Me.BMP_Parcial.Visible = False
        '
        'BMP_Completo
        '
        Me.BMP_Completo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BMP_Completo.Appearance.Options.UseFont = True
        Me.BMP_Completo.ImageOptions.Image = CType(resources.GetObject("BMP_Completo.ImageOptions.Image"), System.Drawing.Image)
        Me.BMP_Completo.Location = New System.Drawing.Point(508, 30)
        Me.BMP_Completo.Name = "BMP_Completo"
        Me.BMP_Completo.Size = New System.Drawing.Size(153, 50)
        Me.BMP_Completo.TabIndex = 4
        Me.BMP_Completo.Text = "Id Completo"
        Me.BMP_Completo.Visible = False
        '
        'BMP_Palets
        '
        Me.BMP_Palets.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BMP_Palets.Appearance.Options.UseFont = True
        Me.BMP_Palets.ImageOptions.Image = CType(resources.GetObject("BMP_Palets.ImageOptions.Image"), System.Drawing.Image)
        Me.BMP_Palets.Location = New System.Drawing.Point(667, 30)
        Me.BMP_Palets.Name = "BMP_Palets"
        Me.BMP_Palets.Size = New System.Drawing.Size(108, 50)
        Me.BMP_Palets.TabIndex = 5
        Me.BMP_Palets.Text = "Palets"
        Me.BMP_Palets.Visible = False
        '
        'BDesMpAsignarOperario
        '
        Me.BDesMpAsignarOperario.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BDesMpAsignarOperario.Appearance.Options.UseFont = True
        Me.BDesMpAsignarOperario.ImageOptions.Image = CType(resources.GetObject("BDesMpAsignarOperario.ImageOptions.Image"), System.Drawing.Image)
        Me.BDesMpAsignarOperario.Location = New System.Drawing.Point(781, 30)
        Me.BDesMpAsignarOperario.Name = "BDesMpAsignarOperario"
        Me.BDesMpAsignarOperario.Size = New System.Drawing.Size(283, 50)
        Me.BDesMpAsignarOperario.TabIndex = 6
        Me.BDesMpAsignarOperario.Text = "Asignar OPERARIO a M.P."
        Me.BDesMpAsignarOperario.Visible = False
        '
        'PanelDespiecePocesosPrevios
        '
        Me.PanelDespiecePocesosPrevios.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelDespiecePocesosPrevios.Appearance.Options.UseBackColor = True
        Me.PanelDespiecePocesosPrevios.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelDespiecePocesosPrevios.Controls.Add(Me.LabelControl2)
        Me.PanelDespiecePocesosPrevios.Controls.Add(Me.BCuarteo)
        Me.PanelDespiecePocesosPrevios.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDespiecePocesosPrevios.Location = New System.Drawing.Point(0, 80)
        Me.PanelDespiecePocesosPrevios.Name = "PanelDespiecePocesosPrevios"
        Me.PanelDespiecePocesosPrevios.Size = New System.Drawing.Size(1198, 72)
        Me.PanelDespiecePocesosPrevios.TabIndex = 0
        Me.PanelDespiecePocesosPrevios.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.Teal
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(1, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(124, 19)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Procesos previos:"
        '
        'BCuarteo
        '
        Me.BCuarteo.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCuarteo.Appearance.Options.UseFont = True
        Me.BCuarteo.ImageOptions.Image = CType(resources.GetObject("BCuarteo.ImageOptions.Image"), System.Drawing.Image)
        Me.BCuarteo.Location = New System.Drawing.Point(141, 11)
        Me.BCuarteo.Name = "BCuarteo"
        Me.BCuarteo.Size = New System.Drawing.Size(287, 50)
        Me.BCuarteo.TabIndex = 1
        Me.BCuarteo.Text = "CUARTEO"
        '
        'PanelPlanificacionDespiece
        '
        Me.PanelPlanificacionDespiece.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelPlanificacionDespiece.Appearance.Options.UseBackColor = True
        Me.PanelPlanificacionDespiece.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelPlanificacionDespiece.Controls.Add(Me.BDespiecePlanificacion)
        Me.PanelPlanificacionDespiece.Controls.Add(Me.BRolPT)
        Me.PanelPlanificacionDespiece.Controls.Add(Me.BEscandallo)
        Me.PanelPlanificacionDespiece.Controls.Add(Me.BRolMP)
        Me.PanelPlanificacionDespiece.Controls.Add(Me.LabelControl5)
        Me.PanelPlanificacionDespiece.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPlanificacionDespiece.Location = New System.Drawing.Point(0, 0)
        Me.PanelPlanificacionDespiece.Name = "PanelPlanificacionDespiece"
        Me.PanelPlanificacionDespiece.Size = New System.Drawing.Size(1198, 80)
        Me.PanelPlanificacionDespiece.TabIndex = 4
        Me.PanelPlanificacionDespiece.Visible = False
        '
        'BDespiecePlanificacion
        '
        Me.BDespiecePlanificacion.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDespiecePlanificacion.Appearance.Options.UseFont = True
        Me.BDespiecePlanificacion.ImageOptions.Image = CType(resources.GetObject("BDespiecePlanificacion.ImageOptions.Image"), System.Drawing.Image)
        Me.BDespiecePlanificacion.Location = New System.Drawing.Point(141, 15)
        Me.BDespiecePlanificacion.Name = "BDespiecePlanificacion"
        Me.BDespiecePlanificacion.Size = New System.Drawing.Size(535, 50)
        Me.BDespiecePlanificacion.TabIndex = 1
        Me.BDespiecePlanificacion.Text = "Planificación DESPIECE - Ordenes de producción"
        '
        'BRolPT
        '
        Me.BRolPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRolPT.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BRolPT.Appearance.Options.UseFont = True
        Me.BRolPT.Location = New System.Drawing.Point(1102, 15)
        Me.BRolPT.Name = "BRolPT"
        Me.BRolPT.Size = New System.Drawing.Size(85, 50)
        Me.BRolPT.TabIndex = 4
        Me.BRolPT.Text = "Rol PT"
        '
        'BEscandallo
        '
        Me.BEscandallo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEscandallo.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BEscandallo.Appearance.Options.UseFont = True
        Me.BEscandallo.ImageOptions.Image = CType(resources.GetObject("BEscandallo.ImageOptions.Image"), System.Drawing.Image)
        Me.BEscandallo.Location = New System.Drawing.Point(821, 15)
        Me.BEscandallo.Name = "BEscandallo"
        Me.BEscandallo.Size = New System.Drawing.Size(184, 50)
        Me.BEscandallo.TabIndex = 2
        Me.BEscandallo.Text = "Escandallos"
        '
        'BRolMP
        '
        Me.BRolMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRolMP.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BRolMP.Appearance.Options.UseFont = True
        Me.BRolMP.Location = New System.Drawing.Point(1011, 15)
        Me.BRolMP.Name = "BRolMP"
        Me.BRolMP.Size = New System.Drawing.Size(85, 50)
        Me.BRolMP.TabIndex = 3
        Me.BRolMP.Text = "Rol MP"
        Me.BRolMP.ToolTip = "Rol detalle Materia Prima"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(14, 28)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(95, 25)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "DESPIECE"
        '
        'XtraTabPageCYE
        '
        Me.XtraTabPageCYE.Controls.Add(Me.PanelTransformacion)
        Me.XtraTabPageCYE.Controls.Add(Me.PanelPlanificacionCYE)
        Me.XtraTabPageCYE.Name = "XtraTabPageCYE"
        Me.XtraTabPageCYE.Size = New System.Drawing.Size(1198, 687)
        Me.XtraTabPageCYE.Text = "CYE"
        '
        'PanelTransformacion
        '
        Me.PanelTransformacion.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelTransformacion.Appearance.Options.UseBackColor = True
        Me.PanelTransformacion.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTransformacion.Controls.Add(Me.BCYE_PaletizadoAutomatico)
        Me.PanelTransformacion.Controls.Add(Me.BCYE_PT)
        Me.PanelTransformacion.Controls.Add(Me.BCYE_Enfardado)
        Me.PanelTransformacion.Controls.Add(Me.LTipoPT)
        Me.PanelTransformacion.Controls.Add(Me.BValidacionEncolado)
        Me.PanelTransformacion.Controls.Add(Me.LTipoMP)
        Me.PanelTransformacion.Controls.Add(Me.LTransformacion)
        Me.PanelTransformacion.Controls.Add(Me.BCYE_Encajado)
        Me.PanelTransformacion.Controls.Add(Me.BCYE_PZ)
        Me.PanelTransformacion.Controls.Add(Me.BCYE_MP)
        Me.PanelTransformacion.Controls.Add(Me.LabelControl4)
        Me.PanelTransformacion.Controls.Add(Me.LabelControl3)
        Me.PanelTransformacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTransformacion.Location = New System.Drawing.Point(0, 81)
        Me.PanelTransformacion.Name = "PanelTransformacion"
        Me.PanelTransformacion.Size = New System.Drawing.Size(1198, 392)
        Me.PanelTransformacion.TabIndex = 0
        '
        'BCYE_PaletizadoAutomatico
        '
        Me.BCYE_PaletizadoAutomatico.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCYE_PaletizadoAutomatico.Appearance.Options.UseFont = True
        Me.BCYE_PaletizadoAutomatico.Location = New System.Drawing.Point(655, 181)
        Me.BCYE_PaletizadoAutomatico.Name = "BCYE_PaletizadoAutomatico"
        Me.BCYE_PaletizadoAutomatico.Size = New System.Drawing.Size(326, 49)
        Me.BCYE_PaletizadoAutomatico.TabIndex = 11
        Me.BCYE_PaletizadoAutomatico.Text = "PALETIZADO automático"
        '
        'BCYE_PT
        '
        Me.BCYE_PT.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCYE_PT.Appearance.Options.UseFont = True
        Me.BCYE_PT.ImageOptions.Image = CType(resources.GetObject("BCYE_PT.ImageOptions.Image"), System.Drawing.Image)
        Me.BCYE_PT.Location = New System.Drawing.Point(50, 308)
        Me.BCYE_PT.Name = "BCYE_PT"
        Me.BCYE_PT.Size = New System.Drawing.Size(535, 50)
        Me.BCYE_PT.TabIndex = 10
        Me.BCYE_PT.Text = "Pesaje y etiquetado MANUAL de palets"
        '
        'BCYE_Enfardado
        '
        Me.BCYE_Enfardado.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCYE_Enfardado.Appearance.Options.UseFont = True
        Me.BCYE_Enfardado.ImageOptions.Image = CType(resources.GetObject("BCYE_Enfardado.ImageOptions.Image"), System.Drawing.Image)
        Me.BCYE_Enfardado.Location = New System.Drawing.Point(51, 244)
        Me.BCYE_Enfardado.Name = "BCYE_Enfardado"
        Me.BCYE_Enfardado.Size = New System.Drawing.Size(535, 50)
        Me.BCYE_Enfardado.TabIndex = 9
        Me.BCYE_Enfardado.Text = "ENFARDADO de palets (automático)"
        '
        'LTipoPT
        '
        Me.LTipoPT.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LTipoPT.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LTipoPT.Appearance.Options.UseFont = True
        Me.LTipoPT.Appearance.Options.UseForeColor = True
        Me.LTipoPT.Location = New System.Drawing.Point(592, 191)
        Me.LTipoPT.Name = "LTipoPT"
        Me.LTipoPT.Size = New System.Drawing.Size(25, 25)
        Me.LTipoPT.TabIndex = 8
        Me.LTipoPT.Text = "PT"
        '
        'BValidacionEncolado
        '
        Me.BValidacionEncolado.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BValidacionEncolado.Appearance.Options.UseFont = True
        Me.BValidacionEncolado.Location = New System.Drawing.Point(655, 119)
        Me.BValidacionEncolado.Name = "BValidacionEncolado"
        Me.BValidacionEncolado.Size = New System.Drawing.Size(326, 49)
        Me.BValidacionEncolado.TabIndex = 5
        Me.BValidacionEncolado.Text = "Validación ENCOLADO"
        '
        'LTipoMP
        '
        Me.LTipoMP.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LTipoMP.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LTipoMP.Appearance.Options.UseFont = True
        Me.LTipoMP.Appearance.Options.UseForeColor = True
        Me.LTipoMP.Location = New System.Drawing.Point(591, 66)
        Me.LTipoMP.Name = "LTipoMP"
        Me.LTipoMP.Size = New System.Drawing.Size(28, 25)
        Me.LTipoMP.TabIndex = 3
        Me.LTipoMP.Text = "MP"
        '
        'LTransformacion
        '
        Me.LTransformacion.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LTransformacion.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LTransformacion.Appearance.Options.UseFont = True
        Me.LTransformacion.Appearance.Options.UseForeColor = True
        Me.LTransformacion.Location = New System.Drawing.Point(51, 13)
        Me.LTransformacion.Name = "LTransformacion"
        Me.LTransformacion.Size = New System.Drawing.Size(211, 25)
        Me.LTransformacion.TabIndex = 0
        Me.LTransformacion.Text = "Proceso CYE en planta"
        '
        'BCYE_Encajado
        '
        Me.BCYE_Encajado.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCYE_Encajado.Appearance.Options.UseFont = True
        Me.BCYE_Encajado.ImageOptions.Image = CType(resources.GetObject("BCYE_Encajado.ImageOptions.Image"), System.Drawing.Image)
        Me.BCYE_Encajado.Location = New System.Drawing.Point(51, 181)
        Me.BCYE_Encajado.Name = "BCYE_Encajado"
        Me.BCYE_Encajado.Size = New System.Drawing.Size(535, 50)
        Me.BCYE_Encajado.TabIndex = 7
        Me.BCYE_Encajado.Text = "ENCAJADO y PALETIZADO"
        '
        'BCYE_PZ
        '
        Me.BCYE_PZ.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCYE_PZ.Appearance.Options.UseFont = True
        Me.BCYE_PZ.Enabled = False
        Me.BCYE_PZ.ImageOptions.Image = CType(resources.GetObject("BCYE_PZ.ImageOptions.Image"), System.Drawing.Image)
        Me.BCYE_PZ.Location = New System.Drawing.Point(51, 119)
        Me.BCYE_PZ.Name = "BCYE_PZ"
        Me.BCYE_PZ.Size = New System.Drawing.Size(535, 50)
        Me.BCYE_PZ.TabIndex = 4
        Me.BCYE_PZ.Text = "ETIQUETADO de barquetas"
        Me.BCYE_PZ.Visible = False
        '
        'BCYE_MP
        '
        Me.BCYE_MP.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCYE_MP.Appearance.Options.UseFont = True
        Me.BCYE_MP.ImageOptions.Image = CType(resources.GetObject("BCYE_MP.ImageOptions.Image"), System.Drawing.Image)
        Me.BCYE_MP.Location = New System.Drawing.Point(51, 56)
        Me.BCYE_MP.Name = "BCYE_MP"
        Me.BCYE_MP.Size = New System.Drawing.Size(535, 50)
        Me.BCYE_MP.TabIndex = 2
        Me.BCYE_MP.Text = "Entrada de &MATERIA PRIMA"
        '
        'LabelControl4
        '
        Me.LabelControl4.ImageOptions.Image = CType(resources.GetObject("LabelControl4.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl4.Location = New System.Drawing.Point(13, 191)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(32, 32)
        Me.LabelControl4.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.ImageOptions.Image = CType(resources.GetObject("LabelControl3.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl3.Location = New System.Drawing.Point(13, 66)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(32, 32)
        Me.LabelControl3.TabIndex = 1
        '
        'PanelPlanificacionCYE
        '
        Me.PanelPlanificacionCYE.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelPlanificacionCYE.Appearance.Options.UseBackColor = True
    End Sub
End Class
End Namespace
