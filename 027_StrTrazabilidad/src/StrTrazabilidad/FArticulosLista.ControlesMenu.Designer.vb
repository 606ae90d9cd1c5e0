Namespace StrTrazabilidad
Partial Class FArticulosLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStripArticulos As MenuStrip
    Friend WithEvents ListaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RehacerListaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopiarListaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents CerrarPantallaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArtículosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NuevoArticuloMenuItem As ToolStripMenuItem
    Friend WithEvents EditarArtículoActualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents BorrarArticuloMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ListaArtTodosCamposMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents TasasMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents GenerarCodigosEAN13MenuItem As ToolStripMenuItem
    Friend WithEvents CalculoStockMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents ArtTipicosMenuItem As ToolStripMenuItem
    Friend WithEvents ArtTipicosComunesMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents RecalcularLosArtTipicosMenuItem As ToolStripMenuItem
    Friend WithEvents ListaArtTipicosMenuItem As ToolStripMenuItem
    Friend WithEvents FamiliasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NuevaFamiliaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditarFamiliaActualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents BorrarFamiliaActualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ListaDeFamiliasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents CrearUnaFamiliaBasadaEnOtraMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents IncrementarPreciosDeLosArtículosDeLaFamiliaActualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IncrPrecioDeCompraMenuItem As ToolStripMenuItem
    Friend WithEvents IncrPrecioDeCosteDeReferenciaMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents PrecioMínimoDeVentaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrecioDeVentaDeReferenciaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IncrementarStockajeDeLosArtículosDeLaFamiliaActualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IncrStockMaximoMenuItem As ToolStripMenuItem
    Friend WithEvents IncrStockMinimoMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents SubfamiliasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DespiecesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DefiniciónDeDespiecesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DefiniciónDeArtículosComplementariosDeCuarteoToolStripMenuItem As ToolStripMenuItem
End Class
End Namespace
