Namespace StrTrazabilidad
Partial Class FTercerosLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents ActualDtoPorArticuloMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualDtoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualCreditoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualRiegoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FichasDeTerceroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TarifasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarPantallaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirListaActualMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirListadoStrInformesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents ActualDatosLiqMatanza As ToolStripMenuItem
    Friend WithEvents ListaUltimaSqlMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents ActualDomiciliosPagoMenu As ToolStripMenuItem
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSBLista As ToolStripSplitButton
    Friend WithEvents CopiarListaToolStripMenu As ToolStripMenuItem
    Friend WithEvents CopiarSelecciónToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents TSBNuevo As ToolStripButton
    Friend WithEvents TSBEditar As ToolStripButton
    Friend WithEvents TSBBorrar As ToolStripButton
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents TSBBloquear As ToolStripButton
    Friend WithEvents CerrarMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents TSB_ImprimirLista As ToolStripSplitButton
    Friend WithEvents TSB_EnviarEmail As ToolStripButton
    Friend WithEvents Clonar As ToolStripMenuItem
    Friend WithEvents ImprimirListaActualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImprimirListadoStrInformesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ImportarClientesSAPdebmas06ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Public WithEvents CoFiltroTerceros As ComboBox
    Public WithEvents Label25 As Label
    Friend WithEvents ExportarMenuItem As ToolStripMenuItem
    Friend WithEvents ExportarAA3ERPMenuItem As ToolStripMenuItem
    Friend WithEvents ExportarAOtraEmpresaMenuItem As ToolStripMenuItem
    Friend WithEvents TiposBasicosDeTercerosMenuItem As ToolStripMenuItem
    Friend WithEvents ClasificacionTiposTercerosMenuItem As ToolStripMenuItem
    Friend WithEvents InformaciónCuentasContablesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents MaestroDeTercerosMenuItem As ToolStripMenuItem
End Class
End Namespace
