Namespace StrTrazabilidad
Partial Class FMatVClasificacion
    Inherits System.Windows.Forms.Form

    Public WithEvents Label6 As Label
    Friend WithEvents TSB_SeleccionarAnimal As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Public WithEvents LSexo As Label
    Public WithEvents LPrecio As Label
    Friend WithEvents TPrecio As TextBox
    Public WithEvents Label13 As Label
    Public WithEvents Label12 As Label
    Friend WithEvents BSiguiente As Button
    Friend WithEvents BAnterior As Button
    Friend WithEvents ChEspecial As CheckBox
    Friend WithEvents BAplicarPrecio As Button
    Public WithEvents LInfoClasificacion As Label
    Friend WithEvents CoClasificacionInterna As ComboBox
    Friend WithEvents LMayor48 As Label
    Friend WithEvents LMayor24 As Label
    Public WithEvents LPelo As Label
    Public WithEvents LGanadero As Label
    Public WithEvents LLGanadero As Label
    Public WithEvents LTratante As Label
    Public WithEvents LLTratante As Label
    Friend WithEvents ChPrecioAlzado As CheckBox
    Public WithEvents LMaquila As Label
    Friend WithEvents TSB_TasarDeNuevo As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents TImporte As TextBox
    Friend WithEvents TabPage3 As TabPage
    Public WithEvents Label4 As Label
    Friend WithEvents CoClasificacionInternaForzada As ComboBox
    Public WithEvents Label14 As Label
    Friend WithEvents LVP As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents GrMasDatos As GroupBox
    Public WithEvents LCrotalAmpliado As Label
    Public WithEvents Label18 As Label
    Public WithEvents LPeloAmpliado As Label
    Public WithEvents Label16 As Label
    Public WithEvents Label19 As Label
    Public WithEvents LTratanteAmpliado As Label
    Public WithEvents LLGanaderoAmpliado As Label
    Public WithEvents LGanaderoAmpliado As Label
    Friend WithEvents TSS_PteSacrificio As ToolStripStatusLabel
    Friend WithEvents TSL_PteSacrificio As ToolStripStatusLabel
    Friend WithEvents TSS_TotalHoy As ToolStripStatusLabel
    Friend WithEvents TSL_TOTALHOY As ToolStripStatusLabel
    Friend WithEvents tsb_eTIQUETAS As ToolStripSplitButton
    Friend WithEvents RepetirEtiquetasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EtiqToolStripMenuItem As ToolStripMenuItem
    Public WithEvents LPoblacion As Label
    Friend WithEvents LNetoConOreo As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label15 As Label
    Public WithEvents LPorcOreo As Label
    Friend WithEvents TSBOpciones As ToolStripDropDownButton
    Friend WithEvents SolicitarCanalMenuItem As ToolStripMenuItem
    Friend WithEvents BRepetirEtiquetas As Button
    Public WithEvents LIdElem As Label
End Class
End Namespace
