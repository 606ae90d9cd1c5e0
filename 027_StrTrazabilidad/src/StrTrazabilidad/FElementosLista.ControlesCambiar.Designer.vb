Namespace StrTrazabilidad
Partial Class FElementosLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents TSM_SelCambiarLoteDestino As ToolStripMenuItem
    Friend WithEvents TSM_SelCambiarLote2Origen As ToolStripMenuItem
    Friend WithEvents TSM_SelCambiarLote2Destino As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents DividorElementoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TSM_SelCambiarFechaRec As ToolStripMenuItem
    Friend WithEvents TSM_CambiarFechaEntrada As ToolStripMenuItem
    Friend WithEvents TSM_SelCambiarFechaProd As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents TSM_SelCambiarFechaOrigen As ToolStripMenuItem
    Friend WithEvents TSM_SelCambiarFechaDestino As ToolStripMenuItem
    Friend WithEvents TSM_SelCambiarPrecio As ToolStripMenuItem
    Friend WithEvents TSM_SelCambiarPrecioCompra As ToolStripMenuItem
    Friend WithEvents TSM_SelCambiarPrecioTransf As ToolStripMenuItem
    Friend WithEvents TSM_SelCambiarPrecioOtrosCostes As ToolStripMenuItem
    Friend WithEvents TSM_SelCambiarPrecioVenta As ToolStripMenuItem
    Friend WithEvents ElementoDespieceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents TSM_SelMarcarComoFinalizados As ToolStripMenuItem
    Friend WithEvents TSM_SelMarcarComoPteFinalizar As ToolStripMenuItem
    Friend WithEvents TSM_MostrarIncidencias As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator22 As ToolStripSeparator
    Friend WithEvents PegarValoresDeCamposPegandoDesdeExcelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As ToolStripSeparator
    Friend WithEvents GenerarArchivoDeExpediciónMECALUXToolStripMenuItem As ToolStripMenuItem
    Public WithEvents CoSituacion As ComboBox
    Public WithEvents Label59 As Label
    Friend WithEvents ToolStripSeparator24 As ToolStripSeparator
    Friend WithEvents ExportarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SeleccionBackupMenuItem As ToolStripMenuItem
    Friend WithEvents PanelTop As Panel
    Friend WithEvents Label60 As Label
    Friend WithEvents RaAgrupados As RadioButton
    Friend WithEvents RaSinAgrupar As RadioButton
    Friend WithEvents GrAgrupacionDatos As GroupBox
    Friend WithEvents ChAgruparPalet As CheckBox
    Friend WithEvents ChAgruparCaja As CheckBox
    Friend WithEvents ChAgruparUbicacion As CheckBox
    Friend WithEvents ChAgruparArticulo As CheckBox
    Friend WithEvents ChAgruparFechaProduccion As CheckBox
    Friend WithEvents ChAgruparFechaRecepcion As CheckBox
    Friend WithEvents ChAgruparFechaEntradaTransformacion As CheckBox
    Friend WithEvents ChAgruparFechaExpedicion As CheckBox
End Class
End Namespace
