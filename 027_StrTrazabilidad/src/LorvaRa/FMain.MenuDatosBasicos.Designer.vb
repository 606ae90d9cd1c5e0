Namespace LorvaRa
Partial Class FMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImprimirPedidosPendientesPorRutaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovanListaAlbaranesVentaMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovanNuevoAlbaranDevolucionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovanNuevoAlbaranFicticioMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovanEdiOrdersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovanEdiDesadvMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator85 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlbVModificarRepartidorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConformarAlbaranesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator86 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MelnovanNuevoMovInternoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovanGenerarAbonosPorConsumoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator87 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MelnovanConfiguracionVentasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator88 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PocketPcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovanPocketPCExportarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelnovanPocketPCImportarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FechasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculoFechaJulianaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalcularFechaDelIDMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdadMesesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatosBásicosGeneralesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents DatosBásicosDeVentasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DatosBasicosTransformacionMenuItem As ToolStripMenuItem
    Friend WithEvents StrInformesVariablesMenuItem As ToolStripMenuItem
    Friend WithEvents ContadoresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContadoresNumericosMenuItem As ToolStripMenuItem
    Friend WithEvents ContadoresAlfanumericosMenuItem As ToolStripMenuItem
    Friend WithEvents TiposDeContadoresMenuItem As ToolStripMenuItem
    Friend WithEvents FichasDeCalidadMenuItem As ToolStripMenuItem
    Friend WithEvents DatosBasicosAlmacenesMenuItem As ToolStripMenuItem
    Friend WithEvents UbicacionesMenuItem As ToolStripMenuItem
    Friend WithEvents TransformacionSeriesMenuItem As ToolStripMenuItem
    Friend WithEvents TransformacionOperariosMenuItem As ToolStripMenuItem
    Friend WithEvents TransformacionProcesosMenuItem As ToolStripMenuItem
    Friend WithEvents TransformacionAcabadosMenuItem As ToolStripMenuItem
    Friend WithEvents FormasPagoMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents VentasAgentesYRepartidoresMenuItem As ToolStripMenuItem
    Friend WithEvents VentasRutasMenuItem As ToolStripMenuItem
    Friend WithEvents DatosBasicosMarcasMenuItem As ToolStripMenuItem
    Friend WithEvents TiposDeFacturacionMenuItem As ToolStripMenuItem
End Class
End Namespace
