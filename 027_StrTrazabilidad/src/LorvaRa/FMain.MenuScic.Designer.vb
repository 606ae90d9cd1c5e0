Namespace LorvaRa
Partial Class FMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents TSM_Rol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_Scic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator74 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Rol As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContabilidadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NexusContaAsientoLiquidacionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrMenuDesignMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator75 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator76 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EjecutarComandoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoEmailMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RistraEtiMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicProgramaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicObsoletoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicAgendaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicIncidenciasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicBtpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator77 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScicRomaneoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator78 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScicOperacionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BizerbaExportarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicExpedientesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicTransformacionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicEscandalloMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator79 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScicPesajePiezasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicPesajeProductoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator80 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScicListaPtMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicEntradaTransformacionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicListaLotesFinalesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicTpvMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicComprasRecepcionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicVentasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicNuevoPedidoVentaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicListaPedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator81 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScicNuevoAlbaranDirectoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator82 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScicDevolucionDeEnvasesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator83 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportarPedidosTXTMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizarPreciosDePedidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScicExpedicionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator84 As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
