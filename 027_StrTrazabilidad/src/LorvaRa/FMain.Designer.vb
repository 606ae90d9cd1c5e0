Namespace LorvaRa
Partial Class FMain
    Inherits System.Windows.Forms.Form

    'NOTA: el siguiente procedimiento es necesario para el Diseñador de Windows Forms
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'ToolStripSeparator93
        '
        Me.ToolStripSeparator93.Size = New System.Drawing.Size(144, 6)
        '
        'MatVIncidenciasMenuItem
        '
        Me.MatVIncidenciasMenuItem.Name = "MatVIncidenciasMenuItem"
        Me.MatVIncidenciasMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.MatVIncidenciasMenuItem.Text = "Incidencias"
        '
        'MatVClasificacionMenuItem
        '
        Me.MatVClasificacionMenuItem.Name = "MatVClasificacionMenuItem"
        Me.MatVClasificacionMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.MatVClasificacionMenuItem.Text = "Clasificación"
        '
        'MatVLiquidacionesMenuItem
        '
        Me.MatVLiquidacionesMenuItem.Name = "MatVLiquidacionesMenuItem"
        Me.MatVLiquidacionesMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.MatVLiquidacionesMenuItem.Text = "Liquidaciones"
        '
        'MatVOperacionesMenuItem
        '
        Me.MatVOperacionesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MatVRegistroOrdenMatanzaMenuItem, Me.MatVClasificacionTasadoMenuItem})
        Me.MatVOperacionesMenuItem.Name = "MatVOperacionesMenuItem"
        Me.MatVOperacionesMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatVOperacionesMenuItem.Text = "Operaciones"
        '
        'MatVRegistroOrdenMatanzaMenuItem
        '
        Me.MatVRegistroOrdenMatanzaMenuItem.Name = "MatVRegistroOrdenMatanzaMenuItem"
        Me.MatVRegistroOrdenMatanzaMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MatVRegistroOrdenMatanzaMenuItem.Text = "Registro de orden de matanza"
        '
        'MatVClasificacionTasadoMenuItem
        '
        Me.MatVClasificacionTasadoMenuItem.Name = "MatVClasificacionTasadoMenuItem"
        Me.MatVClasificacionTasadoMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MatVClasificacionTasadoMenuItem.Text = "Clasificación y tasado"
        '
        'MatanzaPorcinoMenuItem
        '
        Me.MatanzaPorcinoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MatPRomaneoMenuItem, Me.MatPResumenMatanzaMenuItem, Me.ToolStripSeparator72, Me.MatPLiquidacionesMenuItem, Me.MatPPartidasMenuItem, Me.ToolStripSeparator73, Me.MatPPlanificacionMenuItem, Me.MatPClasificacionMenuItem})
        Me.MatanzaPorcinoMenuItem.Name = "MatanzaPorcinoMenuItem"
        Me.MatanzaPorcinoMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.MatanzaPorcinoMenuItem.Text = "Porcino / ovino"
        '
        'MatPRomaneoMenuItem
        '
        Me.MatPRomaneoMenuItem.Name = "MatPRomaneoMenuItem"
        Me.MatPRomaneoMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatPRomaneoMenuItem.Text = "Romaneo"
        '
        'MatPResumenMatanzaMenuItem
        '
        Me.MatPResumenMatanzaMenuItem.Name = "MatPResumenMatanzaMenuItem"
        Me.MatPResumenMatanzaMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatPResumenMatanzaMenuItem.Text = "Resumen de matanza"
        '
        'ToolStripSeparator72
        '
        Me.ToolStripSeparator72.Name = "ToolStripSeparator72"
        Me.ToolStripSeparator72.Size = New System.Drawing.Size(203, 6)
        '
        'MatPLiquidacionesMenuItem
        '
        Me.MatPLiquidacionesMenuItem.Name = "MatPLiquidacionesMenuItem"
        Me.MatPLiquidacionesMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatPLiquidacionesMenuItem.Text = "Liquidaciones"
        Me.MatPLiquidacionesMenuItem.Visible = False
        '
        'MatPPartidasMenuItem
        '
        Me.MatPPartidasMenuItem.Name = "MatPPartidasMenuItem"
        Me.MatPPartidasMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatPPartidasMenuItem.Text = "Partidas"
        Me.MatPPartidasMenuItem.Visible = False
        '
        'ToolStripSeparator73
        '
        Me.ToolStripSeparator73.Name = "ToolStripSeparator73"
        Me.ToolStripSeparator73.Size = New System.Drawing.Size(203, 6)
        Me.ToolStripSeparator73.Visible = False
        '
        'MatPPlanificacionMenuItem
        '
        Me.MatPPlanificacionMenuItem.Name = "MatPPlanificacionMenuItem"
        Me.MatPPlanificacionMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatPPlanificacionMenuItem.Text = "Planificación de matanza"
        '
        'MatPClasificacionMenuItem
        '
        Me.MatPClasificacionMenuItem.Name = "MatPClasificacionMenuItem"
        Me.MatPClasificacionMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatPClasificacionMenuItem.Text = "Clasificación de canales"
        '
        'ToolStripSeparator94
        '
        Me.ToolStripSeparator94.Name = "ToolStripSeparator94"
        Me.ToolStripSeparator94.Size = New System.Drawing.Size(215, 6)
        '
        'GeneradorDeLiquidacionesMenuItem
        '
        Me.GeneradorDeLiquidacionesMenuItem.Name = "GeneradorDeLiquidacionesMenuItem"
        Me.GeneradorDeLiquidacionesMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.GeneradorDeLiquidacionesMenuItem.Text = "Generador de liquidaciones"
        '
        'ComprasMenuItem
        '
        Me.ComprasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OfertasToolStripMenuItem, Me.PedidosToolStripMenuItem, Me.AlbaranesToolStripMenuItem, Me.FacturasToolStripMenuItem, Me.ToolStripSeparator102, Me.ContratosCompraMenuItem, Me.ToolStripSeparator108, Me.MrpMenuItem})
        Me.ComprasMenuItem.Image = My.Resources.Imagenes.Compras16
        Me.ComprasMenuItem.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.ComprasMenuItem.Name = "ComprasMenuItem"
        Me.ComprasMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.ComprasMenuItem.Text = "Compras"
        '
        'OfertasToolStripMenuItem
        '
        Me.OfertasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator16, Me.NuevaOfertaDeProveedorToolStripMenuItem, Me.ListaDeOfertasDeProveedorToolStripMenuItem})
        Me.OfertasToolStripMenuItem.Image = My.Resources.Imagenes.Ofertas_161
        Me.OfertasToolStripMenuItem.Name = "OfertasToolStripMenuItem"
        Me.OfertasToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.OfertasToolStripMenuItem.Text = "Ofertas"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Enabled = False
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem1.Text = "Solicitud de oferta a proveedor"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(233, 6)
        '
        'NuevaOfertaDeProveedorToolStripMenuItem
        '
        Me.NuevaOfertaDeProveedorToolStripMenuItem.Name = "NuevaOfertaDeProveedorToolStripMenuItem"
        Me.NuevaOfertaDeProveedorToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.NuevaOfertaDeProveedorToolStripMenuItem.Text = "Nueva oferta de proveedor"
        '
        'ListaDeOfertasDeProveedorToolStripMenuItem
        '
        Me.ListaDeOfertasDeProveedorToolStripMenuItem.Name = "ListaDeOfertasDeProveedorToolStripMenuItem"
        Me.ListaDeOfertasDeProveedorToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ListaDeOfertasDeProveedorToolStripMenuItem.Text = "Lista de ofertas de proveedor"
        '
        'PedidosToolStripMenuItem
        '
        Me.PedidosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoPedidoToolStripMenuItem, Me.ComprasListaDePedidosMenuItem, Me.ToolStripSeparator17, Me.RecepcionPedidosMenuItem})
        Me.PedidosToolStripMenuItem.Image = My.Resources.Imagenes.Pedido_16
        Me.PedidosToolStripMenuItem.Name = "PedidosToolStripMenuItem"
        Me.PedidosToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.PedidosToolStripMenuItem.Text = "Pedidos"
        '
        'NuevoPedidoToolStripMenuItem
        '
        Me.NuevoPedidoToolStripMenuItem.Name = "NuevoPedidoToolStripMenuItem"
        Me.NuevoPedidoToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.NuevoPedidoToolStripMenuItem.Text = "Nuevo pedido"
        '
        'ComprasListaDePedidosMenuItem
        '
        Me.ComprasListaDePedidosMenuItem.Name = "ComprasListaDePedidosMenuItem"
        Me.ComprasListaDePedidosMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ComprasListaDePedidosMenuItem.Text = "Lista de pedidos"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(187, 6)
        '
        'RecepcionPedidosMenuItem
        '
        Me.RecepcionPedidosMenuItem.Name = "RecepcionPedidosMenuItem"
        Me.RecepcionPedidosMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.RecepcionPedidosMenuItem.Text = "Recepción de pedidos"
        '
        'AlbaranesToolStripMenuItem
        '
        Me.AlbaranesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprasNuevoAlbaranMenuItem, Me.ListaDeAlbaranesDeCompraToolStripMenuItem, Me.ToolStripSeparator18, Me.ListaDeElementosToolStripMenuItem, Me.ToolStripSeparator19, Me.SeguimientoDePartidasToolStripMenuItem})
        Me.AlbaranesToolStripMenuItem.Image = My.Resources.Imagenes.Albaran_16
        Me.AlbaranesToolStripMenuItem.Name = "AlbaranesToolStripMenuItem"
        Me.AlbaranesToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.AlbaranesToolStripMenuItem.Text = "Albaranes"
        '
        'ComprasNuevoAlbaranMenuItem
        '
        Me.ComprasNuevoAlbaranMenuItem.Name = "ComprasNuevoAlbaranMenuItem"
        Me.ComprasNuevoAlbaranMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ComprasNuevoAlbaranMenuItem.Text = "Nuevo albarán de compra"
        '
        'ListaDeAlbaranesDeCompraToolStripMenuItem
        '
        Me.ListaDeAlbaranesDeCompraToolStripMenuItem.Name = "ListaDeAlbaranesDeCompraToolStripMenuItem"
        Me.ListaDeAlbaranesDeCompraToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ListaDeAlbaranesDeCompraToolStripMenuItem.Text = "Lista de albaranes de compra"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(262, 6)
        '
        'ListaDeElementosToolStripMenuItem
        '
        Me.ListaDeElementosToolStripMenuItem.Image = My.Resources.Imagenes.HtmlBalanceBracesHS
        Me.ListaDeElementosToolStripMenuItem.Name = "ListaDeElementosToolStripMenuItem"
        Me.ListaDeElementosToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ListaDeElementosToolStripMenuItem.Text = "Lista de elementos de materia prima"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(262, 6)
        '
        'SeguimientoDePartidasToolStripMenuItem
        '
        Me.SeguimientoDePartidasToolStripMenuItem.Name = "SeguimientoDePartidasToolStripMenuItem"
        Me.SeguimientoDePartidasToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.SeguimientoDePartidasToolStripMenuItem.Text = "Seguimiento de partidas"
        '
        'FacturasToolStripMenuItem
        '
        Me.FacturasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaFacturaToolStripMenuItem, Me.ListaDeFacturasToolStripMenuItem})
        Me.FacturasToolStripMenuItem.Image = My.Resources.Imagenes.Factura_16
        Me.FacturasToolStripMenuItem.Name = "FacturasToolStripMenuItem"
        Me.FacturasToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.FacturasToolStripMenuItem.Text = "Facturas"
        '
        'NuevaFacturaToolStripMenuItem
        '
        Me.NuevaFacturaToolStripMenuItem.Name = "NuevaFacturaToolStripMenuItem"
        Me.NuevaFacturaToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.NuevaFacturaToolStripMenuItem.Text = "Nueva factura"
        '
        'ListaDeFacturasToolStripMenuItem
        '
        Me.ListaDeFacturasToolStripMenuItem.Name = "ListaDeFacturasToolStripMenuItem"
        Me.ListaDeFacturasToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ListaDeFacturasToolStripMenuItem.Text = "Lista de facturas"
        '
        'ToolStripSeparator102
        '
        Me.ToolStripSeparator102.Name = "ToolStripSeparator102"
        Me.ToolStripSeparator102.Size = New System.Drawing.Size(123, 6)
        '
        'ContratosCompraMenuItem
        '
        Me.ContratosCompraMenuItem.Name = "ContratosCompraMenuItem"
        Me.ContratosCompraMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ContratosCompraMenuItem.Text = "Contratos"
        '
        'ToolStripSeparator108
        '
        Me.ToolStripSeparator108.Name = "ToolStripSeparator108"
        Me.ToolStripSeparator108.Size = New System.Drawing.Size(123, 6)
        '
        'MrpMenuItem
        '
        Me.MrpMenuItem.Name = "MrpMenuItem"
        Me.MrpMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.MrpMenuItem.Text = "MRP"
        '
        'AlmacenMenuItem
        '
        Me.AlmacenMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlmacenConTrazabilidadMenu, Me.AlmacenKjMenuItem, Me.AlmacenMecaluxMenuItem, Me.ToolStripSeparator15, Me.AlmacenPorSaldosMenuItem})
        Me.AlmacenMenuItem.Image = My.Resources.Imagenes.Almacen16
        Me.AlmacenMenuItem.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.AlmacenMenuItem.Name = "AlmacenMenuItem"
        Me.AlmacenMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.AlmacenMenuItem.Text = "Almacén"
        '
        'AlmacenConTrazabilidadMenu
        '
        Me.AlmacenConTrazabilidadMenu.Name = "AlmacenConTrazabilidadMenu"
        Me.AlmacenConTrazabilidadMenu.Size = New System.Drawing.Size(208, 22)
        Me.AlmacenConTrazabilidadMenu.Text = "Almacén con trazabilidad"
        '
        'AlmacenKjMenuItem
        '
        Me.AlmacenKjMenuItem.Name = "AlmacenKjMenuItem"
        Me.AlmacenKjMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AlmacenKjMenuItem.Text = "Almacén mecanizado KJ"
        Me.AlmacenKjMenuItem.Visible = False
        '
        'AlmacenMecaluxMenuItem
        '
        Me.AlmacenMecaluxMenuItem.Name = "AlmacenMecaluxMenuItem"
        Me.AlmacenMecaluxMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AlmacenMecaluxMenuItem.Text = "Almacén Mecalux"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(205, 6)
        '
        'AlmacenPorSaldosMenuItem
        '
        Me.AlmacenPorSaldosMenuItem.Name = "AlmacenPorSaldosMenuItem"
        Me.AlmacenPorSaldosMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AlmacenPorSaldosMenuItem.Text = "Almacén por saldos"
        '
        'TransformacionToolStripMenuItem
        '
        Me.TransformacionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EscandallosToolStripMenuItem, Me.EscandallosTeoricosMenuItem, Me.ToolStripSeparator24, Me.ListaDeMateriaPrimaToolStripMenuItem, Me.ListaDeProductoTerminadoToolStripMenuItem, Me.ToolStripSeparator25, Me.TrazabilidadMenuItem, Me.ToolStripSeparator92, Me.DefiniciónYSeguimientoDePartidasToolStripMenuItem, Me.ControlDeTiemposDeOperacionesToolStripMenuItem, Me.ToolStripSeparator26, Me.PartesMenuItem, Me.FormulasSeparadorMenuItem, Me.FormulasMenuItem, Me.CYESeparadorMenuItem, Me.LotesMenuItem, Me.ToolStripSeparator112, Me.DespieceMenuItem, Me.CYEMenuItem})
        Me.TransformacionToolStripMenuItem.Image = My.Resources.Imagenes.Transformacion
        Me.TransformacionToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.TransformacionToolStripMenuItem.Name = "TransformacionToolStripMenuItem"
        Me.TransformacionToolStripMenuItem.Size = New System.Drawing.Size(117, 20)
        Me.TransformacionToolStripMenuItem.Text = "Transformación"
        '
        'EscandallosToolStripMenuItem
        '
        Me.EscandallosToolStripMenuItem.Name = "EscandallosToolStripMenuItem"
        Me.EscandallosToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.EscandallosToolStripMenuItem.Text = "Escandallos"
        '
        'EscandallosTeoricosMenuItem
        '
        Me.EscandallosTeoricosMenuItem.Name = "EscandallosTeoricosMenuItem"
        Me.EscandallosTeoricosMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.EscandallosTeoricosMenuItem.Text = "Escandallos teóricos"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(264, 6)
        '
        'ListaDeMateriaPrimaToolStripMenuItem
        '
        Me.ListaDeMateriaPrimaToolStripMenuItem.Name = "ListaDeMateriaPrimaToolStripMenuItem"
        Me.ListaDeMateriaPrimaToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.ListaDeMateriaPrimaToolStripMenuItem.Text = "Lista de materia prima"
        '
        'ListaDeProductoTerminadoToolStripMenuItem
        '
        Me.ListaDeProductoTerminadoToolStripMenuItem.Name = "ListaDeProductoTerminadoToolStripMenuItem"
        Me.ListaDeProductoTerminadoToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.ListaDeProductoTerminadoToolStripMenuItem.Text = "Lista de producto terminado"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(264, 6)
        '
        'TrazabilidadMenuItem
        '
        Me.TrazabilidadMenuItem.Name = "TrazabilidadMenuItem"
        Me.TrazabilidadMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.TrazabilidadMenuItem.Text = "Seguimiento de la trazabilidad"
        '
        'ToolStripSeparator92
        '
        Me.ToolStripSeparator92.Name = "ToolStripSeparator92"
        Me.ToolStripSeparator92.Size = New System.Drawing.Size(264, 6)
        '
        'DefiniciónYSeguimientoDePartidasToolStripMenuItem
        '
        Me.DefiniciónYSeguimientoDePartidasToolStripMenuItem.Enabled = False
        Me.DefiniciónYSeguimientoDePartidasToolStripMenuItem.Name = "DefiniciónYSeguimientoDePartidasToolStripMenuItem"
        Me.DefiniciónYSeguimientoDePartidasToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.DefiniciónYSeguimientoDePartidasToolStripMenuItem.Text = "Definición y seguimiento de partidas"
        '
        'ControlDeTiemposDeOperacionesToolStripMenuItem
        '
        Me.ControlDeTiemposDeOperacionesToolStripMenuItem.Name = "ControlDeTiemposDeOperacionesToolStripMenuItem"
        Me.ControlDeTiemposDeOperacionesToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.ControlDeTiemposDeOperacionesToolStripMenuItem.Text = "Control de tiempos de operaciones"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(264, 6)
        '
        'PartesMenuItem
        '
        Me.PartesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PartesDeDespieceToolStripMenuItem, Me.PartesDeFileteadoToolStripMenuItem, Me.PartesDePulidoToolStripMenuItem})
        Me.PartesMenuItem.Name = "PartesMenuItem"
        Me.PartesMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.PartesMenuItem.Text = "Partes de trabajo"
        '
        'PartesDeDespieceToolStripMenuItem
        '
        Me.PartesDeDespieceToolStripMenuItem.Name = "PartesDeDespieceToolStripMenuItem"
        Me.PartesDeDespieceToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PartesDeDespieceToolStripMenuItem.Text = "Partes de despiece"
        '
        'PartesDeFileteadoToolStripMenuItem
        '
        Me.PartesDeFileteadoToolStripMenuItem.Name = "PartesDeFileteadoToolStripMenuItem"
        Me.PartesDeFileteadoToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PartesDeFileteadoToolStripMenuItem.Text = "Partes de fileteado"
        '
        'PartesDePulidoToolStripMenuItem
        '
        Me.PartesDePulidoToolStripMenuItem.Name = "PartesDePulidoToolStripMenuItem"
        Me.PartesDePulidoToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PartesDePulidoToolStripMenuItem.Text = "Partes de pulido"
        '
        'FormulasSeparadorMenuItem
        '
        Me.FormulasSeparadorMenuItem.Name = "FormulasSeparadorMenuItem"
        Me.FormulasSeparadorMenuItem.Size = New System.Drawing.Size(264, 6)
        Me.FormulasSeparadorMenuItem.Visible = False
        '
        'FormulasMenuItem
        '
        Me.FormulasMenuItem.Name = "FormulasMenuItem"
        Me.FormulasMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.FormulasMenuItem.Text = "Fórmulas"
        Me.FormulasMenuItem.Visible = False
        '
        'CYESeparadorMenuItem
        '
        Me.CYESeparadorMenuItem.Name = "CYESeparadorMenuItem"
        Me.CYESeparadorMenuItem.Size = New System.Drawing.Size(264, 6)
        Me.CYESeparadorMenuItem.Visible = False
        '
        'LotesMenuItem
        '
        Me.LotesMenuItem.Name = "LotesMenuItem"
        Me.LotesMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.LotesMenuItem.Text = "Lotes"
        '
        'ToolStripSeparator112
        '
        Me.ToolStripSeparator112.Name = "ToolStripSeparator112"
        Me.ToolStripSeparator112.Size = New System.Drawing.Size(264, 6)
        '
        'DespieceMenuItem
        '
        Me.DespieceMenuItem.Name = "DespieceMenuItem"
        Me.DespieceMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.DespieceMenuItem.Text = "Despiece"
        Me.DespieceMenuItem.Visible = False
        '
        'CYEMenuItem
        '
        Me.CYEMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParteCYEMenuItem, Me.GraficoCYEMenuItem, Me.ToolStripSeparator104, Me.OrdenesCYEMenuItem})
        Me.CYEMenuItem.Name = "CYEMenuItem"
        Me.CYEMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.CYEMenuItem.Text = "Corte y envasado"
        Me.CYEMenuItem.Visible = False
        '
        'ParteCYEMenuItem
        '
        Me.ParteCYEMenuItem.Name = "ParteCYEMenuItem"
        Me.ParteCYEMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.ParteCYEMenuItem.Text = "CYE - Parte"
        '
        'GraficoCYEMenuItem
        '
        Me.GraficoCYEMenuItem.Name = "GraficoCYEMenuItem"
        Me.GraficoCYEMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.GraficoCYEMenuItem.Text = "CYE - Gráfico"
        '
        'ToolStripSeparator104
        '
        Me.ToolStripSeparator104.Name = "ToolStripSeparator104"
        Me.ToolStripSeparator104.Size = New System.Drawing.Size(227, 6)
        '
        'OrdenesCYEMenuItem
        '
        Me.OrdenesCYEMenuItem.Name = "OrdenesCYEMenuItem"
        Me.OrdenesCYEMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.OrdenesCYEMenuItem.Text = "CYE - Órdenes de producción"
        '
        'VentasToolStripMenuItem
        '
        Me.VentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OfertasToolStripMenuItem1, Me.PedidosToolStripMenuItem1, Me.ExpedicionesMenuItem, Me.AlbaranesToolStripMenuItem1, Me.FacturasToolStripMenuItem1, Me.ToolStripSeparator109, Me.ContratosVentaMenuItem, Me.ToolStripSeparator27, Me.TPVToolStripMenuItem, Me.ToolStripSeparator28, Me.PocketPCToolStripMenuItem, Me.ToolStripSeparator53, Me.EnvasesMenuItem, Me.ToolStripSeparator50, Me.EdiToolStripMenuItem, Me.ToolStripSeparator51})
        Me.VentasToolStripMenuItem.Image = My.Resources.Imagenes.Ventas16
        Me.VentasToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.VentasToolStripMenuItem.Name = "VentasToolStripMenuItem"
        Me.VentasToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.VentasToolStripMenuItem.Text = "Ventas"
        '
        'OfertasToolStripMenuItem1
        '
        Me.OfertasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OfeCNuevaMenuItem, Me.ListaOfeVMenuItem})
        Me.OfertasToolStripMenuItem1.Image = My.Resources.Imagenes.Ofertas_161
        Me.OfertasToolStripMenuItem1.Name = "OfertasToolStripMenuItem1"
        Me.OfertasToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.OfertasToolStripMenuItem1.Text = "Ofertas"
        '
        'OfeCNuevaMenuItem
        '
        Me.OfeCNuevaMenuItem.Name = "OfeCNuevaMenuItem"
        Me.OfeCNuevaMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.OfeCNuevaMenuItem.Text = "Nueva oferta a cliente"
        '
        'ListaOfeVMenuItem
        '
        Me.ListaOfeVMenuItem.Name = "ListaOfeVMenuItem"
        Me.ListaOfeVMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ListaOfeVMenuItem.Text = "Lista de ofertas a clientes"
        '
        'PedidosToolStripMenuItem1
        '
        Me.PedidosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VentasNuevoPedidoMenuItem, Me.NuevoPedidoBarquetasToolStripMenuItem, Me.ToolStripSeparator29, Me.VentasListaDePedidosMenuItem, Me.ToolStripSeparator30, Me.VentasListaDeArticulosAPrepararMenuItem, Me.ToolStripSeparator46, Me.GenerarEtiquetasArticulosAPrepararMenuItem, Me.ToolStripSeparator83, Me.ImportarPedidosTXTMenuItem, Me.ActualizarPreciosDePedidosToolStripMenuItem, Me.ImprimirPedidosPendientesPorRutaMenuItem})
        Me.PedidosToolStripMenuItem1.Image = My.Resources.Imagenes.Pedido_16
        Me.PedidosToolStripMenuItem1.Name = "PedidosToolStripMenuItem1"
        Me.PedidosToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.PedidosToolStripMenuItem1.Text = "Pedidos"
        '
        'VentasNuevoPedidoMenuItem
        '
        Me.VentasNuevoPedidoMenuItem.Name = "VentasNuevoPedidoMenuItem"
        Me.VentasNuevoPedidoMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.VentasNuevoPedidoMenuItem.Text = "Nuevo pedido"
        '
        'NuevoPedidoBarquetasToolStripMenuItem
        '
        Me.NuevoPedidoBarquetasToolStripMenuItem.Name = "NuevoPedidoBarquetasToolStripMenuItem"
        Me.NuevoPedidoBarquetasToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.NuevoPedidoBarquetasToolStripMenuItem.Text = "Nuevo pedido barquetas"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(283, 6)
        '
        'VentasListaDePedidosMenuItem
        '
        Me.VentasListaDePedidosMenuItem.Name = "VentasListaDePedidosMenuItem"
        Me.VentasListaDePedidosMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.VentasListaDePedidosMenuItem.Text = "Lista de pedidos"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(283, 6)
        '
        'VentasListaDeArticulosAPrepararMenuItem
        '
        Me.VentasListaDeArticulosAPrepararMenuItem.Name = "VentasListaDeArticulosAPrepararMenuItem"
        Me.VentasListaDeArticulosAPrepararMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.VentasListaDeArticulosAPrepararMenuItem.Text = "Lista de artículos a preparar"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(283, 6)
        '
        'GenerarEtiquetasArticulosAPrepararMenuItem
        '
        Me.GenerarEtiquetasArticulosAPrepararMenuItem.Name = "GenerarEtiquetasArticulosAPrepararMenuItem"
        Me.GenerarEtiquetasArticulosAPrepararMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.GenerarEtiquetasArticulosAPrepararMenuItem.Text = "Generar etiquetas de artículos a preparar"
        '
        'ToolStripSeparator83
        '
        Me.ToolStripSeparator83.Name = "ToolStripSeparator83"
        Me.ToolStripSeparator83.Size = New System.Drawing.Size(283, 6)
        '
        'ImportarPedidosTXTMenuItem
        '
        Me.ImportarPedidosTXTMenuItem.Name = "ImportarPedidosTXTMenuItem"
        Me.ImportarPedidosTXTMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.ImportarPedidosTXTMenuItem.Text = "Importar pedidos TXT (SCIC)"
        '
        'ActualizarPreciosDePedidosToolStripMenuItem
        '
        Me.ActualizarPreciosDePedidosToolStripMenuItem.Name = "ActualizarPreciosDePedidosToolStripMenuItem"
        Me.ActualizarPreciosDePedidosToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.ActualizarPreciosDePedidosToolStripMenuItem.Text = "Actualizar precios de pedidos (SCIC)"
        '
        'ImprimirPedidosPendientesPorRutaMenuItem
        '
        Me.ImprimirPedidosPendientesPorRutaMenuItem.Name = "ImprimirPedidosPendientesPorRutaMenuItem"
        Me.ImprimirPedidosPendientesPorRutaMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.ImprimirPedidosPendientesPorRutaMenuItem.Text = "Imprimir pedidos pendientes por rutas"
        '
        'ExpedicionesMenuItem
        '
        Me.ExpedicionesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaExpedicionesMenuItem, Me.ToolStripSeparator49, Me.ExpedicionDirectaMenuItem, Me.ExpedicionPesajeMenuItem, Me.ExpedicionLectorMenuItem, Me.ExpedicionEscaneoDeEtiquetasDePedidoMenuItem, Me.ExpedicionesDeCanalesYCuartosToolStripMenuItem, Me.ToolStripSeparator48, Me.CrearAlbaranDirectoMenuItem})
        Me.ExpedicionesMenuItem.Name = "ExpedicionesMenuItem"
        Me.ExpedicionesMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ExpedicionesMenuItem.Text = "Expediciones"
        '
        'PantallaExpedicionesMenuItem
        '
        Me.PantallaExpedicionesMenuItem.Name = "PantallaExpedicionesMenuItem"
        Me.PantallaExpedicionesMenuItem.Size = New System.Drawing.Size(473, 22)
        Me.PantallaExpedicionesMenuItem.Text = "Pantalla general de expediciones"
        '
        'ToolStripSeparator49
        '
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Size = New System.Drawing.Size(470, 6)
        '
        'ExpedicionDirectaMenuItem
        '
        Me.ExpedicionDirectaMenuItem.Name = "ExpedicionDirectaMenuItem"
        Me.ExpedicionDirectaMenuItem.Size = New System.Drawing.Size(473, 22)
        Me.ExpedicionDirectaMenuItem.Text = "EXPEDICION DIRECTA (Colocar en el pedido los kg reales del albarán)"
        '
        'ExpedicionPesajeMenuItem
        '
        Me.ExpedicionPesajeMenuItem.Name = "ExpedicionPesajeMenuItem"
        Me.ExpedicionPesajeMenuItem.Size = New System.Drawing.Size(473, 22)
        Me.ExpedicionPesajeMenuItem.Text = "PESAJE DE PRODUCTO (Producto que hay que etiquetar y asignar al pedido)"
        '
        'ExpedicionLectorMenuItem
        '
        Me.ExpedicionLectorMenuItem.Name = "ExpedicionLectorMenuItem"
        Me.ExpedicionLectorMenuItem.Size = New System.Drawing.Size(473, 22)
        Me.ExpedicionLectorMenuItem.Text = "ESCANEO DE PRODUCTO existente etiquetado (Lector inalámbrico)"
        '
        'ExpedicionEscaneoDeEtiquetasDePedidoMenuItem
        '
        Me.ExpedicionEscaneoDeEtiquetasDePedidoMenuItem.Name = "ExpedicionEscaneoDeEtiquetasDePedidoMenuItem"
        Me.ExpedicionEscaneoDeEtiquetasDePedidoMenuItem.Size = New System.Drawing.Size(473, 22)
        Me.ExpedicionEscaneoDeEtiquetasDePedidoMenuItem.Text = "ESCANEO DE ETIQUETAS DE PEDIDO (KJ o sala de despiece)"
        '
        'ExpedicionesDeCanalesYCuartosToolStripMenuItem
        '
        Me.ExpedicionesDeCanalesYCuartosToolStripMenuItem.Name = "ExpedicionesDeCanalesYCuartosToolStripMenuItem"
        Me.ExpedicionesDeCanalesYCuartosToolStripMenuItem.Size = New System.Drawing.Size(473, 22)
        Me.ExpedicionesDeCanalesYCuartosToolStripMenuItem.Text = "Expediciones de CANALES Y CUARTOS (mercancía colgada)"
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(470, 6)
        '
        'CrearAlbaranDirectoMenuItem
        '
        Me.CrearAlbaranDirectoMenuItem.Name = "CrearAlbaranDirectoMenuItem"
        Me.CrearAlbaranDirectoMenuItem.Size = New System.Drawing.Size(473, 22)
        Me.CrearAlbaranDirectoMenuItem.Text = "Crear albarán directo"
        '
        'AlbaranesToolStripMenuItem1
        '
        Me.AlbaranesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoAlbaránToolStripMenuItem, Me.ListaDeAlbaranesToolStripMenuItem, Me.ToolStripSeparator64, Me.AlbVPackingMenuItem, Me.ComparativosToolStripMenuItem, Me.HojasDeControlDeTransporteToolStripMenuItem, Me.ToolStripSeparator82, Me.AlbVModificarRepartidorMenuItem, Me.ConformarAlbaranesMenuItem})
        Me.AlbaranesToolStripMenuItem1.Image = My.Resources.Imagenes.Albaran_16
        Me.AlbaranesToolStripMenuItem1.Name = "AlbaranesToolStripMenuItem1"
        Me.AlbaranesToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.AlbaranesToolStripMenuItem1.Text = "Albaranes"
        '
        'NuevoAlbaránToolStripMenuItem
        '
        Me.NuevoAlbaránToolStripMenuItem.Name = "NuevoAlbaránToolStripMenuItem"
        Me.NuevoAlbaránToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.NuevoAlbaránToolStripMenuItem.Text = "Nuevo albarán"
        '
        'ListaDeAlbaranesToolStripMenuItem
        '
        Me.ListaDeAlbaranesToolStripMenuItem.Name = "ListaDeAlbaranesToolStripMenuItem"
        Me.ListaDeAlbaranesToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ListaDeAlbaranesToolStripMenuItem.Text = "Lista de albaranes"
        '
        'ToolStripSeparator64
        '
        Me.ToolStripSeparator64.Name = "ToolStripSeparator64"
        Me.ToolStripSeparator64.Size = New System.Drawing.Size(246, 6)
        '
        'AlbVPackingMenuItem
        '
        Me.AlbVPackingMenuItem.Image = My.Resources.Imagenes.HtmlBalanceBracesHS
        Me.AlbVPackingMenuItem.Name = "AlbVPackingMenuItem"
        Me.AlbVPackingMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.AlbVPackingMenuItem.Text = "Packing-list"
        '
        'ComparativosToolStripMenuItem
        '
        Me.ComparativosToolStripMenuItem.Name = "ComparativosToolStripMenuItem"
        Me.ComparativosToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ComparativosToolStripMenuItem.Text = "Comparativos entre dos periodos"
        '
        'HojasDeControlDeTransporteToolStripMenuItem
        '
        Me.HojasDeControlDeTransporteToolStripMenuItem.Name = "HojasDeControlDeTransporteToolStripMenuItem"
        Me.HojasDeControlDeTransporteToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.HojasDeControlDeTransporteToolStripMenuItem.Text = "Hojas de control de transporte"
        '
        'ToolStripSeparator82
        '
        Me.ToolStripSeparator82.Name = "ToolStripSeparator82"
        Me.ToolStripSeparator82.Size = New System.Drawing.Size(246, 6)
        '
        'AlbVModificarRepartidorMenuItem
        '
        Me.AlbVModificarRepartidorMenuItem.Name = "AlbVModificarRepartidorMenuItem"
        Me.AlbVModificarRepartidorMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.AlbVModificarRepartidorMenuItem.Text = "Modificar repartidor de albaranes"
        '
        'ConformarAlbaranesMenuItem
        '
        Me.ConformarAlbaranesMenuItem.Name = "ConformarAlbaranesMenuItem"
        Me.ConformarAlbaranesMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ConformarAlbaranesMenuItem.Text = "Conformar albaranes"
        '
        'FacturasToolStripMenuItem1
        '
        Me.FacturasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaFacturaToolStripMenuItem1, Me.VentasAlbVAgruparMenuItem, Me.ListaDeFacturasToolStripMenuItem1, Me.ToolStripSeparator65, Me.GenerarFacturasDeAlmacenamientoToolStripMenuItem})
        Me.FacturasToolStripMenuItem1.Image = My.Resources.Imagenes.Factura_16
        Me.FacturasToolStripMenuItem1.Name = "FacturasToolStripMenuItem1"
        Me.FacturasToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.FacturasToolStripMenuItem1.Text = "Facturas"
        '
        'NuevaFacturaToolStripMenuItem1
        '
        Me.NuevaFacturaToolStripMenuItem1.Name = "NuevaFacturaToolStripMenuItem1"
        Me.NuevaFacturaToolStripMenuItem1.Size = New System.Drawing.Size(268, 22)
        Me.NuevaFacturaToolStripMenuItem1.Text = "Nueva factura"
        '
        'VentasAlbVAgruparMenuItem
        '
        Me.VentasAlbVAgruparMenuItem.Name = "VentasAlbVAgruparMenuItem"
        Me.VentasAlbVAgruparMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.VentasAlbVAgruparMenuItem.Text = "Agrupar albaranes en facturas"
        '
        'ListaDeFacturasToolStripMenuItem1
        '
        Me.ListaDeFacturasToolStripMenuItem1.Name = "ListaDeFacturasToolStripMenuItem1"
        Me.ListaDeFacturasToolStripMenuItem1.Size = New System.Drawing.Size(268, 22)
        Me.ListaDeFacturasToolStripMenuItem1.Text = "Lista de facturas"
        '
        'ToolStripSeparator65
        '
        Me.ToolStripSeparator65.Name = "ToolStripSeparator65"
        Me.ToolStripSeparator65.Size = New System.Drawing.Size(265, 6)
        '
        'GenerarFacturasDeAlmacenamientoToolStripMenuItem
        '
        Me.GenerarFacturasDeAlmacenamientoToolStripMenuItem.Name = "GenerarFacturasDeAlmacenamientoToolStripMenuItem"
        Me.GenerarFacturasDeAlmacenamientoToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.GenerarFacturasDeAlmacenamientoToolStripMenuItem.Text = "Generar facturas de almacenamiento"
        '
        'ToolStripSeparator109
        '
        Me.ToolStripSeparator109.Name = "ToolStripSeparator109"
        Me.ToolStripSeparator109.Size = New System.Drawing.Size(140, 6)
        '
        'ContratosVentaMenuItem
        '
        Me.ContratosVentaMenuItem.Name = "ContratosVentaMenuItem"
        Me.ContratosVentaMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ContratosVentaMenuItem.Text = "Contratos"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(140, 6)
        '
        'TPVToolStripMenuItem
        '
        Me.TPVToolStripMenuItem.Name = "TPVToolStripMenuItem"
        Me.TPVToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.TPVToolStripMenuItem.Text = "TPV"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(140, 6)
        '
        'PocketPCToolStripMenuItem
        '
        Me.PocketPCToolStripMenuItem.Name = "PocketPCToolStripMenuItem"
        Me.PocketPCToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PocketPCToolStripMenuItem.Text = "Pocket PC"
        '
        'ToolStripSeparator53
        '
        Me.ToolStripSeparator53.Name = "ToolStripSeparator53"
        Me.ToolStripSeparator53.Size = New System.Drawing.Size(140, 6)
        '
        'EnvasesMenuItem
        '
        Me.EnvasesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlEnvasesMenuItem, Me.DevolucionEnvasesMenuItem})
        Me.EnvasesMenuItem.Name = "EnvasesMenuItem"
        Me.EnvasesMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.EnvasesMenuItem.Text = "Envases"
        '
        'ControlEnvasesMenuItem
        '
        Me.ControlEnvasesMenuItem.Name = "ControlEnvasesMenuItem"
        Me.ControlEnvasesMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ControlEnvasesMenuItem.Text = "Control de envases"
        '
        'DevolucionEnvasesMenuItem
        '
        Me.DevolucionEnvasesMenuItem.Name = "DevolucionEnvasesMenuItem"
        Me.DevolucionEnvasesMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DevolucionEnvasesMenuItem.Text = "Devolución de envases"
        '
        'ToolStripSeparator50
        '
        Me.ToolStripSeparator50.Name = "ToolStripSeparator50"
        Me.ToolStripSeparator50.Size = New System.Drawing.Size(140, 6)
        '
        'EdiToolStripMenuItem
        '
        Me.EdiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EdiImportarPedidosMenuItem, Me.EdiImportarRecadvMenuItem, Me.ToolStripSeparator101, Me.CasacionAlbaranesMenuItem})
        Me.EdiToolStripMenuItem.Name = "EdiToolStripMenuItem"
        Me.EdiToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.EdiToolStripMenuItem.Text = "Edi"
        '
        'EdiImportarPedidosMenuItem
        '
        Me.EdiImportarPedidosMenuItem.Name = "EdiImportarPedidosMenuItem"
        Me.EdiImportarPedidosMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.EdiImportarPedidosMenuItem.Text = "Importar pedidos EDI  (ORDERS)"
        '
        'EdiImportarRecadvMenuItem
        '
        Me.EdiImportarRecadvMenuItem.Name = "EdiImportarRecadvMenuItem"
        Me.EdiImportarRecadvMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.EdiImportarRecadvMenuItem.Text = "Importar avisos de recepción (RECADV)"
        Me.EdiImportarRecadvMenuItem.Visible = False
        '
        'ToolStripSeparator101
        '
        Me.ToolStripSeparator101.Name = "ToolStripSeparator101"
        Me.ToolStripSeparator101.Size = New System.Drawing.Size(278, 6)
        '
        'CasacionAlbaranesMenuItem
        '
        Me.CasacionAlbaranesMenuItem.Name = "CasacionAlbaranesMenuItem"
        Me.CasacionAlbaranesMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.CasacionAlbaranesMenuItem.Text = "Casación de albaranes"
        '
        'ToolStripSeparator51
        '
        Me.ToolStripSeparator51.Name = "ToolStripSeparator51"
        Me.ToolStripSeparator51.Size = New System.Drawing.Size(140, 6)
        '
        'InformesMenuItem
        '
        Me.InformesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesReportsMenuItem, Me.InformesEmailMenuItem, Me.InformesDashboardMenuItem, Me.InformesListadosMenuItem, Me.ToolStripSeparator103, Me.InformesDefinirMenuItem})
        Me.InformesMenuItem.Name = "InformesMenuItem"
        Me.InformesMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.InformesMenuItem.Text = "·Informes"
        '
        'InformesReportsMenuItem
        '
        Me.InformesReportsMenuItem.Name = "InformesReportsMenuItem"
        Me.InformesReportsMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.InformesReportsMenuItem.Text = "Reports"
        '
        'InformesEmailMenuItem
        '
        Me.InformesEmailMenuItem.Name = "InformesEmailMenuItem"
        Me.InformesEmailMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.InformesEmailMenuItem.Text = "Email"
        '
        'InformesDashboardMenuItem
        '
        Me.InformesDashboardMenuItem.Name = "InformesDashboardMenuItem"
        Me.InformesDashboardMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.InformesDashboardMenuItem.Text = "Dashboard"
        '
        'InformesListadosMenuItem
        '
        Me.InformesListadosMenuItem.Name = "InformesListadosMenuItem"
        Me.InformesListadosMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.InformesListadosMenuItem.Text = "Listados y tablas"
        '
        'ToolStripSeparator103
        '
        Me.ToolStripSeparator103.Name = "ToolStripSeparator103"
        Me.ToolStripSeparator103.Size = New System.Drawing.Size(157, 6)
        Me.ToolStripSeparator103.Visible = False
        '
        'InformesDefinirMenuItem
        '
        Me.InformesDefinirMenuItem.Name = "InformesDefinirMenuItem"
        Me.InformesDefinirMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.InformesDefinirMenuItem.Text = "Definir"
        '
        'DepositoMenuItem
        '
        Me.DepositoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntradaADepósitoToolStripMenuItem, Me.DepoCliSalidaMenuItem, Me.DepoCliRegistrarProcesoMenuItem, Me.ToolStripSeparator56, Me.ListaDocumentosMenuItem, Me.ListaPorPesadasToolStripMenuItem, Me.SaldosPorArtículosToolStripMenuItem, Me.MovimientosPorArtículosToolStripMenuItem, Me.MovimientosDeUnClienteToolStripMenuItem, Me.ToolStripSeparator57, Me.TarifasToolStripMenuItem, Me.GeneraciónDeFacturasToolStripMenuItem, Me.DepoListaFacturasMenuItem, Me.ToolStripSeparator58, Me.ConfiguraciónToolStripMenuItem})
        Me.DepositoMenuItem.Name = "DepositoMenuItem"
        Me.DepositoMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.DepositoMenuItem.Text = "Depósito"
        '
        'EntradaADepósitoToolStripMenuItem
        '
        Me.EntradaADepósitoToolStripMenuItem.Name = "EntradaADepósitoToolStripMenuItem"
        Me.EntradaADepósitoToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.EntradaADepósitoToolStripMenuItem.Text = "Entrada a depósito"
        '
        'DepoCliSalidaMenuItem
        '
        Me.DepoCliSalidaMenuItem.Name = "DepoCliSalidaMenuItem"
        Me.DepoCliSalidaMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.DepoCliSalidaMenuItem.Text = "Salida de depósito"
        '
        'DepoCliRegistrarProcesoMenuItem
        '
        Me.DepoCliRegistrarProcesoMenuItem.Name = "DepoCliRegistrarProcesoMenuItem"
        Me.DepoCliRegistrarProcesoMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.DepoCliRegistrarProcesoMenuItem.Text = "Registro de procesos"
        '
        'ToolStripSeparator56
        '
        Me.ToolStripSeparator56.Name = "ToolStripSeparator56"
        Me.ToolStripSeparator56.Size = New System.Drawing.Size(212, 6)
        '
        'ListaDocumentosMenuItem
        '
        Me.ListaDocumentosMenuItem.Name = "ListaDocumentosMenuItem"
        Me.ListaDocumentosMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ListaDocumentosMenuItem.Text = "Lista de documentos"
        '
        'ListaPorPesadasToolStripMenuItem
        '
        Me.ListaPorPesadasToolStripMenuItem.Name = "ListaPorPesadasToolStripMenuItem"
        Me.ListaPorPesadasToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ListaPorPesadasToolStripMenuItem.Text = "Lista por pesadas"
        '
        'SaldosPorArtículosToolStripMenuItem
        '
        Me.SaldosPorArtículosToolStripMenuItem.Name = "SaldosPorArtículosToolStripMenuItem"
        Me.SaldosPorArtículosToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.SaldosPorArtículosToolStripMenuItem.Text = "Saldos por artículos"
        '
        'MovimientosPorArtículosToolStripMenuItem
        '
        Me.MovimientosPorArtículosToolStripMenuItem.Name = "MovimientosPorArtículosToolStripMenuItem"
        Me.MovimientosPorArtículosToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.MovimientosPorArtículosToolStripMenuItem.Text = "Movimientos por artículos"
        '
        'MovimientosDeUnClienteToolStripMenuItem
        '
        Me.MovimientosDeUnClienteToolStripMenuItem.Name = "MovimientosDeUnClienteToolStripMenuItem"
        Me.MovimientosDeUnClienteToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.MovimientosDeUnClienteToolStripMenuItem.Text = "Movimientos de un cliente"
        '
        'ToolStripSeparator57
        '
        Me.ToolStripSeparator57.Name = "ToolStripSeparator57"
        Me.ToolStripSeparator57.Size = New System.Drawing.Size(212, 6)
        '
        'TarifasToolStripMenuItem
        '
        Me.TarifasToolStripMenuItem.Name = "TarifasToolStripMenuItem"
        Me.TarifasToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.TarifasToolStripMenuItem.Text = "Tarifas"
        '
        'GeneraciónDeFacturasToolStripMenuItem
        '
        Me.GeneraciónDeFacturasToolStripMenuItem.Name = "GeneraciónDeFacturasToolStripMenuItem"
        Me.GeneraciónDeFacturasToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.GeneraciónDeFacturasToolStripMenuItem.Text = "Generación de facturas"
        '
        'DepoListaFacturasMenuItem
        '
        Me.DepoListaFacturasMenuItem.Name = "DepoListaFacturasMenuItem"
        Me.DepoListaFacturasMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.DepoListaFacturasMenuItem.Text = "Lista de facturas"
        '
        'ToolStripSeparator58
        '
        Me.ToolStripSeparator58.Name = "ToolStripSeparator58"
        Me.ToolStripSeparator58.Size = New System.Drawing.Size(212, 6)
        '
        'ConfiguraciónToolStripMenuItem
        '
        Me.ConfiguraciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DepoConceptosMenuItem, Me.DepoArticulosMenuItem, Me.DepoPaisesMenuItem, Me.DepoProcesosMenuItem, Me.ToolStripSeparator59, Me.DepoTiposDeDepositoMenuItem, Me.DepoTiposDeMovimientosMenuItem, Me.ToolStripSeparator60, Me.DepoConfiguracionMenuItem})
        Me.ConfiguraciónToolStripMenuItem.Name = "ConfiguraciónToolStripMenuItem"
        Me.ConfiguraciónToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ConfiguraciónToolStripMenuItem.Text = "Datos básicos"
        '
        'DepoConceptosMenuItem
        '
        Me.DepoConceptosMenuItem.Name = "DepoConceptosMenuItem"
        Me.DepoConceptosMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.DepoConceptosMenuItem.Text = "Conceptos"
        '
        'DepoArticulosMenuItem
        '
        Me.DepoArticulosMenuItem.Name = "DepoArticulosMenuItem"
        Me.DepoArticulosMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.DepoArticulosMenuItem.Text = "Artículos"
        '
        'DepoPaisesMenuItem
        '
        Me.DepoPaisesMenuItem.Name = "DepoPaisesMenuItem"
        Me.DepoPaisesMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.DepoPaisesMenuItem.Text = "Países"
        '
        'DepoProcesosMenuItem
        '
        Me.DepoProcesosMenuItem.Name = "DepoProcesosMenuItem"
        Me.DepoProcesosMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.DepoProcesosMenuItem.Text = "Procesos"
        '
        'ToolStripSeparator59
        '
        Me.ToolStripSeparator59.Name = "ToolStripSeparator59"
        Me.ToolStripSeparator59.Size = New System.Drawing.Size(188, 6)
        '
        'DepoTiposDeDepositoMenuItem
        '
        Me.DepoTiposDeDepositoMenuItem.Name = "DepoTiposDeDepositoMenuItem"
        Me.DepoTiposDeDepositoMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.DepoTiposDeDepositoMenuItem.Text = "Tipos de depósito"
        '
        'DepoTiposDeMovimientosMenuItem
        '
        Me.DepoTiposDeMovimientosMenuItem.Name = "DepoTiposDeMovimientosMenuItem"
        Me.DepoTiposDeMovimientosMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.DepoTiposDeMovimientosMenuItem.Text = "Tipos de movimientos"
        '
        'ToolStripSeparator60
        '
        Me.ToolStripSeparator60.Name = "ToolStripSeparator60"
        Me.ToolStripSeparator60.Size = New System.Drawing.Size(188, 6)
        '
        'DepoConfiguracionMenuItem
        '
        Me.DepoConfiguracionMenuItem.Name = "DepoConfiguracionMenuItem"
        Me.DepoConfiguracionMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.DepoConfiguracionMenuItem.Text = "Configuración"
        '
        'TSM_Nexus
        '
        Me.TSM_Nexus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.A3ErpCarteraMenuItem, Me.NexusEfectosVMenuItem, Me.NexusEfectosCMenuItem, Me.ContabilidadToolStripMenuItem})
        Me.TSM_Nexus.Name = "TSM_Nexus"
        Me.TSM_Nexus.Size = New System.Drawing.Size(53, 20)
        Me.TSM_Nexus.Text = "A3ERP"
        '
        'A3ErpCarteraMenuItem
        '
        Me.A3ErpCarteraMenuItem.Name = "A3ErpCarteraMenuItem"
        Me.A3ErpCarteraMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.A3ErpCarteraMenuItem.Text = "Cartera"
        '
        'NexusEfectosVMenuItem
        '
        Me.NexusEfectosVMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignarACobradorToolStripMenuItem, Me.RecepciónDeEfectosToolStripMenuItem1, Me.ToolStripSeparator52, Me.NexusListaEfectosVMenuItem})
        Me.NexusEfectosVMenuItem.Name = "NexusEfectosVMenuItem"
        Me.NexusEfectosVMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.NexusEfectosVMenuItem.Text = "Efectos de venta"
        '
        'AsignarACobradorToolStripMenuItem
        '
        Me.AsignarACobradorToolStripMenuItem.Name = "AsignarACobradorToolStripMenuItem"
        Me.AsignarACobradorToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AsignarACobradorToolStripMenuItem.Text = "Asignar a cobrador"
        '
        'RecepciónDeEfectosToolStripMenuItem1
        '
        Me.RecepciónDeEfectosToolStripMenuItem1.Name = "RecepciónDeEfectosToolStripMenuItem1"
        Me.RecepciónDeEfectosToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
        Me.RecepciónDeEfectosToolStripMenuItem1.Text = "Recepción de efectos"
        '
        'ToolStripSeparator52
        '
        Me.ToolStripSeparator52.Name = "ToolStripSeparator52"
        Me.ToolStripSeparator52.Size = New System.Drawing.Size(183, 6)
        '
        'NexusListaEfectosVMenuItem
        '
        Me.NexusListaEfectosVMenuItem.Name = "NexusListaEfectosVMenuItem"
        Me.NexusListaEfectosVMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.NexusListaEfectosVMenuItem.Text = "Lista de efectos"
        '
        'NexusEfectosCMenuItem
        '
        Me.NexusEfectosCMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NexusListaEfectosCMenuItem, Me.ToolStripSeparator95, Me.A3erpMontarRemesas, Me.ToolStripSeparator98, Me.GenerarArchivoConfirmingMenuItem, Me.EnvioCartaPagoEmailMenuItem})
        Me.NexusEfectosCMenuItem.Name = "NexusEfectosCMenuItem"
        Me.NexusEfectosCMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.NexusEfectosCMenuItem.Text = "Efectos de compra"
        '
        'NexusListaEfectosCMenuItem
        '
        Me.NexusListaEfectosCMenuItem.Name = "NexusListaEfectosCMenuItem"
        Me.NexusListaEfectosCMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.NexusListaEfectosCMenuItem.Text = "Lista de efectos"
        '
        'ToolStripSeparator95
        '
        Me.ToolStripSeparator95.Name = "ToolStripSeparator95"
        Me.ToolStripSeparator95.Size = New System.Drawing.Size(249, 6)
        '
        'A3erpMontarRemesas
        '
        Me.A3erpMontarRemesas.Name = "A3erpMontarRemesas"
        Me.A3erpMontarRemesas.Size = New System.Drawing.Size(252, 22)
        Me.A3erpMontarRemesas.Text = "Agrupar y remesar efectos"
        '
        'ToolStripSeparator98
        '
        Me.ToolStripSeparator98.Name = "ToolStripSeparator98"
        Me.ToolStripSeparator98.Size = New System.Drawing.Size(249, 6)
        '
        'GenerarArchivoConfirmingMenuItem
        '
        Me.GenerarArchivoConfirmingMenuItem.Name = "GenerarArchivoConfirmingMenuItem"
        Me.GenerarArchivoConfirmingMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.GenerarArchivoConfirmingMenuItem.Text = "Generar archivo confirming"
        '
        'EnvioCartaPagoEmailMenuItem
        '
        Me.EnvioCartaPagoEmailMenuItem.Name = "EnvioCartaPagoEmailMenuItem"
        Me.EnvioCartaPagoEmailMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.EnvioCartaPagoEmailMenuItem.Text = "Envío de cartas de pago por email"
        '
        'ContabilidadToolStripMenuItem
        '
        Me.ContabilidadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NexusContaAsientoLiquidacionMenuItem, Me.AsientosDesdeExcelMenuItem})
        Me.ContabilidadToolStripMenuItem.Name = "ContabilidadToolStripMenuItem"
        Me.ContabilidadToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ContabilidadToolStripMenuItem.Text = "Contabilidad"
        '
        'NexusContaAsientoLiquidacionMenuItem
        '
        Me.NexusContaAsientoLiquidacionMenuItem.Name = "NexusContaAsientoLiquidacionMenuItem"
        Me.NexusContaAsientoLiquidacionMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.NexusContaAsientoLiquidacionMenuItem.Text = "Asientos de liquidación"
        '
        'AsientosDesdeExcelMenuItem
        '
        Me.AsientosDesdeExcelMenuItem.Name = "AsientosDesdeExcelMenuItem"
        Me.AsientosDesdeExcelMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.AsientosDesdeExcelMenuItem.Text = "Asientos desde Excel"
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoCorreoElectrónicoToolStripMenuItem, Me.ToolStripSeparator22, Me.TareasToolStripMenuItem, Me.ControlDeTiemposToolStripMenuItem, Me.ToolStripSeparator45, Me.ImportarXMLDeDocumentosMenuItem, Me.ImportarDeSGIMenuItem})
        Me.OpcionesToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.OpcionesToolStripMenuItem.Name = "OpcionesToolStripMenuItem"
        Me.OpcionesToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.OpcionesToolStripMenuItem.Text = "Opciones"
        '
        'NuevoCorreoElectrónicoToolStripMenuItem
        '
        Me.NuevoCorreoElectrónicoToolStripMenuItem.Name = "NuevoCorreoElectrónicoToolStripMenuItem"
        Me.NuevoCorreoElectrónicoToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.NuevoCorreoElectrónicoToolStripMenuItem.Text = "Nuevo correo electrónico"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(230, 6)
        '
        'TareasToolStripMenuItem
        '
        Me.TareasToolStripMenuItem.Image = My.Resources.Imagenes.TaskHS
        Me.TareasToolStripMenuItem.Name = "TareasToolStripMenuItem"
        Me.TareasToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.TareasToolStripMenuItem.Text = "Tareas"
        Me.TareasToolStripMenuItem.Visible = False
        '
        'ControlDeTiemposToolStripMenuItem
        '
        Me.ControlDeTiemposToolStripMenuItem.Image = My.Resources.Imagenes.ExpirationHS
        Me.ControlDeTiemposToolStripMenuItem.Name = "ControlDeTiemposToolStripMenuItem"
        Me.ControlDeTiemposToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ControlDeTiemposToolStripMenuItem.Text = "Control de tiempos"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(230, 6)
        '
        'ImportarXMLDeDocumentosMenuItem
        '
        Me.ImportarXMLDeDocumentosMenuItem.Name = "ImportarXMLDeDocumentosMenuItem"
        Me.ImportarXMLDeDocumentosMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ImportarXMLDeDocumentosMenuItem.Text = "Importar XML de documentos"
        '
        'ImportarDeSGIMenuItem
        '
        Me.ImportarDeSGIMenuItem.Name = "ImportarDeSGIMenuItem"
        Me.ImportarDeSGIMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ImportarDeSGIMenuItem.Text = "Importar de SGI"
        '
        'ProgramasMenuItem
        '
        Me.ProgramasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramasMenu, Me.ToolStripSeparator21, Me.CalculadoraMenuItem, Me.ToolStripSeparator110, Me.StrOfficeMenuItem, Me.StrTextMenuItem, Me.SquareMenuItem, Me.DiagramasMenuItem, Me.ToolStripSeparator111, Me.SnapMenuItem})
        Me.ProgramasMenuItem.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.ProgramasMenuItem.Name = "ProgramasMenuItem"
        Me.ProgramasMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.ProgramasMenuItem.Text = "Programas"
        '
        'ProgramasMenu
        '
        Me.ProgramasMenu.Name = "ProgramasMenu"
        Me.ProgramasMenu.Size = New System.Drawing.Size(199, 22)
        Me.ProgramasMenu.Text = "Definición de programa"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(196, 6)
        '
        'CalculadoraMenuItem
        '
        Me.CalculadoraMenuItem.Image = My.Resources.Imagenes.CalculatorHS
        Me.CalculadoraMenuItem.Name = "CalculadoraMenuItem"
        Me.CalculadoraMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CalculadoraMenuItem.Text = "Calculadora"
        '
        'ToolStripSeparator110
        '
        Me.ToolStripSeparator110.Name = "ToolStripSeparator110"
        Me.ToolStripSeparator110.Size = New System.Drawing.Size(196, 6)
        '
        'StrOfficeMenuItem
        '
        Me.StrOfficeMenuItem.Name = "StrOfficeMenuItem"
        Me.StrOfficeMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.StrOfficeMenuItem.Text = "Vantix Office"
        '
        'StrTextMenuItem
        '
        Me.StrTextMenuItem.Image = My.Resources.Imagenes.Word
        Me.StrTextMenuItem.Name = "StrTextMenuItem"
        Me.StrTextMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.StrTextMenuItem.Text = "Vantix Text"
        '
        'SquareMenuItem
        '
        Me.SquareMenuItem.Image = My.Resources.Resources.Excel_128
        Me.SquareMenuItem.Name = "SquareMenuItem"
        Me.SquareMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.SquareMenuItem.Text = "Square"
        '
        'DiagramasMenuItem
        '
        Me.DiagramasMenuItem.Image = My.Resources.Imagenes.Arbol_16
        Me.DiagramasMenuItem.Name = "DiagramasMenuItem"
        Me.DiagramasMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.DiagramasMenuItem.Text = "Diagramas"
        '
        'ToolStripSeparator111
        '
        Me.ToolStripSeparator111.Name = "ToolStripSeparator111"
        Me.ToolStripSeparator111.Size = New System.Drawing.Size(196, 6)
        '
        'SnapMenuItem
        '
        Me.SnapMenuItem.Image = My.Resources.Imagenes.Word
        Me.SnapMenuItem.Name = "SnapMenuItem"
        Me.SnapMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.SnapMenuItem.Text = "Snap"
        '
        'VentanaMenu
        '
        Me.VentanaMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MostrarBarraHerramientasMenu, Me.MostrarBuscadorMenuItem, Me.MostrarPanelMdi, Me.MostrarBarraVerticalMenu, Me.ToolStripSeparator33, Me.VentanaHorizontalMenuItem, Me.VentanaVerticalMenuItem, Me.VentanaCascadaMenuItem})
        Me.VentanaMenu.MergeIndex = 90
        Me.VentanaMenu.Name = "VentanaMenu"
        Me.VentanaMenu.Size = New System.Drawing.Size(61, 20)
        Me.VentanaMenu.Text = "Ventana"
        '
        'MostrarBarraHerramientasMenu
        '
        Me.MostrarBarraHerramientasMenu.CheckOnClick = True
        Me.MostrarBarraHerramientasMenu.Name = "MostrarBarraHerramientasMenu"
        Me.MostrarBarraHerramientasMenu.Size = New System.Drawing.Size(257, 22)
        Me.MostrarBarraHerramientasMenu.Text = "Mostrar barra de herramientas"
        '
        'MostrarBuscadorMenuItem
        '
        Me.MostrarBuscadorMenuItem.Name = "MostrarBuscadorMenuItem"
        Me.MostrarBuscadorMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.MostrarBuscadorMenuItem.Text = "Mostrar buscador"
        '
        'MostrarPanelMdi
        '
        Me.MostrarPanelMdi.Checked = True
        Me.MostrarPanelMdi.CheckOnClick = True
        Me.MostrarPanelMdi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MostrarPanelMdi.Name = "MostrarPanelMdi"
        Me.MostrarPanelMdi.Size = New System.Drawing.Size(257, 22)
        Me.MostrarPanelMdi.Text = "Mostrar panel de ventanas abiertas"
        '
        'MostrarBarraVerticalMenu
        '
        Me.MostrarBarraVerticalMenu.Checked = True
        Me.MostrarBarraVerticalMenu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MostrarBarraVerticalMenu.Name = "MostrarBarraVerticalMenu"
        Me.MostrarBarraVerticalMenu.Size = New System.Drawing.Size(257, 22)
        Me.MostrarBarraVerticalMenu.Text = "Mostrar barra vertical"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(254, 6)
        '
        'VentanaHorizontalMenuItem
        '
        Me.VentanaHorizontalMenuItem.Name = "VentanaHorizontalMenuItem"
        Me.VentanaHorizontalMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.VentanaHorizontalMenuItem.Text = "Horizontal"
        '
        'VentanaVerticalMenuItem
        '
        Me.VentanaVerticalMenuItem.Name = "VentanaVerticalMenuItem"
        Me.VentanaVerticalMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.VentanaVerticalMenuItem.Text = "Vertical"
        '
        'VentanaCascadaMenuItem
        '
        Me.VentanaCascadaMenuItem.Name = "VentanaCascadaMenuItem"
        Me.VentanaCascadaMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.VentanaCascadaMenuItem.Text = "Cascada"
        '
        'AyudaPrincipalMenuItem
        '
        Me.AyudaPrincipalMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaMenuItem, Me.GestionCambiosMenuItem, Me.ToolStripSeparator54, Me.TSM_CapturarPantalla, Me.ToolStripSeparator63, Me.PaginaWebStr, Me.CambiosVersionMenuItem, Me.DescargasMenuItem, Me.ToolStripSeparator67, Me.LinksMenuItem, Me.ToolStripSeparator55, Me.AcercaDeStrTrazabilidadToolStripMenuItem})
        Me.AyudaPrincipalMenuItem.MergeIndex = 100
        Me.AyudaPrincipalMenuItem.Name = "AyudaPrincipalMenuItem"
        Me.AyudaPrincipalMenuItem.Size = New System.Drawing.Size(24, 20)
        Me.AyudaPrincipalMenuItem.Text = "?"
        '
        'AyudaMenuItem
        '
        Me.AyudaMenuItem.Name = "AyudaMenuItem"
        Me.AyudaMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.AyudaMenuItem.Text = "Ayuda"
        '
        'GestionCambiosMenuItem
        '
        Me.GestionCambiosMenuItem.Name = "GestionCambiosMenuItem"
        Me.GestionCambiosMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.GestionCambiosMenuItem.Text = "Gestión de cambios"
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        Me.ToolStripSeparator54.Size = New System.Drawing.Size(202, 6)
        '
        'TSM_CapturarPantalla
        '
        Me.TSM_CapturarPantalla.Name = "TSM_CapturarPantalla"
        Me.TSM_CapturarPantalla.Size = New System.Drawing.Size(205, 22)
        Me.TSM_CapturarPantalla.Text = "Capturar pantalla"
        '
        'ToolStripSeparator63
        '
        Me.ToolStripSeparator63.Name = "ToolStripSeparator63"
        Me.ToolStripSeparator63.Size = New System.Drawing.Size(202, 6)
        '
        'PaginaWebStr
        '
        Me.PaginaWebStr.Name = "PaginaWebStr"
        Me.PaginaWebStr.Size = New System.Drawing.Size(205, 22)
        Me.PaginaWebStr.Text = "Ir a la página web de Vantix"
        '
        'CambiosVersionMenuItem
        '
        Me.CambiosVersionMenuItem.Name = "CambiosVersionMenuItem"
        Me.CambiosVersionMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.CambiosVersionMenuItem.Text = "Cambios en la versión"
        '
        'DescargasMenuItem
        '
        Me.DescargasMenuItem.Name = "DescargasMenuItem"
        Me.DescargasMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.DescargasMenuItem.Text = "Descargas Vantix"
        '
        'ToolStripSeparator67
        '
        Me.ToolStripSeparator67.Name = "ToolStripSeparator67"
        Me.ToolStripSeparator67.Size = New System.Drawing.Size(202, 6)
        '
        'LinksMenuItem
        '
        Me.LinksMenuItem.Name = "LinksMenuItem"
        Me.LinksMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.LinksMenuItem.Text = "Links"
        '
        'ToolStripSeparator55
        '
        Me.ToolStripSeparator55.Name = "ToolStripSeparator55"
        Me.ToolStripSeparator55.Size = New System.Drawing.Size(202, 6)
        '
        'AcercaDeLorvaRaToolStripMenuItem
        '
        Me.AcercaDeStrTrazabilidadToolStripMenuItem.Name = "AcercaDeLorvaRaToolStripMenuItem"
        Me.AcercaDeStrTrazabilidadToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.AcercaDeStrTrazabilidadToolStripMenuItem.Text = "Acerca de LorvaRa"
        '
        'SplitPanelIzda
        '
        Me.SplitPanelIzda.Dock = System.Windows.Forms.DockStyle.Left
        Me.SplitPanelIzda.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitPanelIzda.Location = New System.Drawing.Point(0, 24)
        Me.SplitPanelIzda.Name = "SplitPanelIzda"
        Me.SplitPanelIzda.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitPanelIzda.Panel1
        '
        Me.SplitPanelIzda.Panel1.AutoScroll = True
        Me.SplitPanelIzda.Panel1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_MatanzaPorcino)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_MostrarPanel)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_Compras)
    End Sub

End Class
End Namespace
