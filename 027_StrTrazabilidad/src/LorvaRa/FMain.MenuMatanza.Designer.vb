Namespace LorvaRa
Partial Class FMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents DepoCliRegistrarProcesoMenuItem As ToolStripMenuItem
    Friend WithEvents DepoProcesosMenuItem As ToolStripMenuItem
    Friend WithEvents PruebasPlcMenuItem As ToolStripMenuItem
    Friend WithEvents MatanzaVacunoMenuItem As ToolStripMenuItem
    Friend WithEvents MatVPartidasMenuItem As ToolStripMenuItem
    Friend WithEvents MatanzaPorcinoMenuItem As ToolStripMenuItem
    Friend WithEvents MatVRomaneosMenuItem As ToolStripMenuItem
    Friend WithEvents MatVCuerosMenuItem As ToolStripMenuItem
    Friend WithEvents MatVPCalidadMenuItem As ToolStripMenuItem
    Friend WithEvents MatVInfoGanaderosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator47 As ToolStripSeparator
    Friend WithEvents MatVDatosBasicosMenuItem As ToolStripMenuItem
    Friend WithEvents MatVRazasMenuItem As ToolStripMenuItem
    Friend WithEvents MatVSexosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator61 As ToolStripSeparator
    Friend WithEvents MatVEstadosMenuItem As ToolStripMenuItem
    Friend WithEvents MatVInspeccionMenuItem As ToolStripMenuItem
    Friend WithEvents MatVTRitosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator93 As ToolStripSeparator
    Friend WithEvents MatVIncidenciasMenuItem As ToolStripMenuItem
    Friend WithEvents MatVClasificacionMenuItem As ToolStripMenuItem
    Friend WithEvents MatVLiquidacionesMenuItem As ToolStripMenuItem
    Friend WithEvents MatVOperacionesMenuItem As ToolStripMenuItem
    Friend WithEvents MatVRegistroOrdenMatanzaMenuItem As ToolStripMenuItem
    Friend WithEvents MatVClasificacionTasadoMenuItem As ToolStripMenuItem
    Friend WithEvents MatPRomaneoMenuItem As ToolStripMenuItem
    Friend WithEvents MatPResumenMatanzaMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator72 As ToolStripSeparator
    Friend WithEvents MatPLiquidacionesMenuItem As ToolStripMenuItem
    Friend WithEvents MatPPartidasMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator73 As ToolStripSeparator
    Friend WithEvents MatPPlanificacionMenuItem As ToolStripMenuItem
    Friend WithEvents MatPClasificacionMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator94 As ToolStripSeparator
    Friend WithEvents GeneradorDeLiquidacionesMenuItem As ToolStripMenuItem
    Friend WithEvents DatosBasicosMatanzaMenuItem As ToolStripMenuItem
    Friend WithEvents DatosBasicosMatanzaTiposSacrificioMenuItem As ToolStripMenuItem
    Friend WithEvents SquareMenuItem As ToolStripMenuItem
    Friend WithEvents UtilidadProcesarArchivosTextoMenuItem As ToolStripMenuItem
    Friend WithEvents UtilidadesPropControlMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator95 As ToolStripSeparator
    Friend WithEvents GenerarArchivoConfirmingMenuItem As ToolStripMenuItem
    Friend WithEvents CYEMenuItem As ToolStripMenuItem
    Friend WithEvents CYESeparadorMenuItem As ToolStripSeparator
    Friend WithEvents ToolStripSeparator97 As ToolStripSeparator
    Friend WithEvents ModuloProduccionMenuItem As ToolStripMenuItem
    Friend WithEvents A3erpMontarRemesas As ToolStripMenuItem
End Class
End Namespace
