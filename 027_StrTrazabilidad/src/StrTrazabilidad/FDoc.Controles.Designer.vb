Namespace StrTrazabilidad
Partial Class FDoc
    Inherits System.Windows.Forms.Form

    Friend WithEvents TSB_Opciones As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ActualizarDatosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PermitirInactivosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CoTerceroInterno As System.Windows.Forms.ComboBox
    Friend WithEvents LTerceroInterno As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TBaseIrpf As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TPorcIrpf As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents GrTotales As System.Windows.Forms.GroupBox
    Friend WithEvents GrTotalesEur As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents LBaseEur As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents LIrpfEur As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents LIvaEur As System.Windows.Forms.Label
    Friend WithEvents LTotalEur As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents LReEur As System.Windows.Forms.Label
    Friend WithEvents TSL_Moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TCambioEur As System.Windows.Forms.TextBox
    Friend WithEvents LMoneda As System.Windows.Forms.Label
    Friend WithEvents GrTotalEur As System.Windows.Forms.GroupBox
    Friend WithEvents LTotalEurCab As System.Windows.Forms.Label
    Friend WithEvents LCodIva As System.Windows.Forms.Label
    Friend WithEvents BLinOpciones As System.Windows.Forms.Button
    Friend WithEvents ContextMenuLineasOpciones As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LinPermitirEdicionConceptoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinPermitirEdicionPrecioMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinPreguntarPrecioSiEsCeroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelSegundaFecha As System.Windows.Forms.Panel
    Friend WithEvents LSegundaFechaDiaSemana As System.Windows.Forms.Label
    Friend WithEvents BSegundaFecha As System.Windows.Forms.Button
    Friend WithEvents LSegundaFecha As System.Windows.Forms.Label
    Friend WithEvents TSegundaFecha As System.Windows.Forms.TextBox
    Friend WithEvents LLSegundaFecha As System.Windows.Forms.Label
    Friend WithEvents LinPermitirEdicionEstadoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitCLineas As System.Windows.Forms.SplitContainer
    Friend WithEvents ChRecientes As System.Windows.Forms.CheckBox
    Friend WithEvents ListaArtTipicos As System.Windows.Forms.ListBox
    Friend WithEvents ContextMenuTipicos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TipicosDiasCalculoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipicosCalculadosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TipicosCargarPanelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipicosVerPrecios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CoTipoMarca As System.Windows.Forms.ComboBox
    Friend WithEvents LTipoMarca As System.Windows.Forms.Label
    Friend WithEvents ChMarca As System.Windows.Forms.CheckBox
    Friend WithEvents LUltimoPrecio As System.Windows.Forms.Label

End Class
End Namespace
