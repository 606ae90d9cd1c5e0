Namespace LorvaRa
Partial Class FMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents RaP_MatanzaPorcino As System.Windows.Forms.RadioButton
    Friend WithEvents RaP_Ventas As System.Windows.Forms.RadioButton
    Friend WithEvents RaP_Compras As System.Windows.Forms.RadioButton
    Friend WithEvents RaP_Transformacion As System.Windows.Forms.RadioButton
    Friend WithEvents RaP_Almacen As System.Windows.Forms.RadioButton
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents BarraSuperiorIzq As System.Windows.Forms.ToolStrip
    Friend WithEvents ArticulosButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TarifasButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LTituloBarra As System.Windows.Forms.Label
    Friend WithEvents TS_Compras As System.Windows.Forms.ToolStrip
    Friend WithEvents ComprasLOfertas As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComprasOfertaNueva As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprasOfertaLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComprasPedNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprasPedLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComprasAlbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprasAlbLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprasAlbListaElementos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComprasFraNueva As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprasFraLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprasRecepcion As System.Windows.Forms.ToolStripButton
    Friend WithEvents TercerosButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ProveedoresMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClienteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductividadButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CalculadoraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CalculadoraButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_MatanzaPorcino As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents MatanzaPorcinoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator39 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OperacionesButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_Ventas As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSB_OfeVNueva As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_OfeVLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel8 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents VentasPedNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents VentasPedLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents VentasPedResumen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel9 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents VentasAlbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents VentasAlbLista As System.Windows.Forms.ToolStripButton
End Class
End Namespace
