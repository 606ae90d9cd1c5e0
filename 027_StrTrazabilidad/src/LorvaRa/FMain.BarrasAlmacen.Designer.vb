Namespace LorvaRa
Partial Class FMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents VentasAlbElementos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator43 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel10 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents VentasFraNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents VentasFraLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents VentasFraAgruparAlb As System.Windows.Forms.ToolStripButton
    Friend WithEvents VentasFraTpv As System.Windows.Forms.ToolStripButton
    Friend WithEvents VentasPedPocketPC As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_Transformacion As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents EscandallosButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MPButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PTButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EscandalloTeoricoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TransformacionPartidas As System.Windows.Forms.ToolStripButton
    Friend WithEvents TransformacionProcesos As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_Almacen As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel11 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents AlmacenButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeparadorAlmacen As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LAlmacenKj As System.Windows.Forms.ToolStripLabel
    Friend WithEvents AlmacenKjSolicitud As System.Windows.Forms.ToolStripButton
    Friend WithEvents AlmacenKjListado As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeparadorAlmacenKj As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LAlmacenMecalux As System.Windows.Forms.ToolStripLabel
    Friend WithEvents AlmacenMecaluxListado As System.Windows.Forms.ToolStripButton
    Public WithEvents BPanelOcultar As System.Windows.Forms.Button
    Public WithEvents BPanelMostrar As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TS_MostrarPanel As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripMostrarPanel As System.Windows.Forms.ToolStripButton
    Friend WithEvents SBP_Perfil As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ToolStripSeparator46 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GenerarEtiquetasArticulosAPrepararMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparadorAlmacenMecalux As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlmacenMecaluxReferencias As System.Windows.Forms.ToolStripButton
    Friend WithEvents InformesGeneralesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpedicionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpedicionDirectaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpedicionPesajeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpedicionLectorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpedicionEscaneoDeEtiquetasDePedidoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpedicionesDeCanalesYCuartosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator48 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CrearAlbaranDirectoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PantallaExpedicionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator49 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MostrarBarraHerramientasMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_Barra As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator50 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
