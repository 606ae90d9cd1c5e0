Namespace StrTrazabilidad
Partial Class FFrasLista
    Inherits System.Windows.Forms.Form
#Region "Inicializar el formulario"
    Friend WithEvents EdiMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarFacturasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitarMarcasDeExportadasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AsignarAgenciaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarValorDeCampoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoverAOtrasTablasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerAlbaranesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RegistrarCobroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerCobrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CreditoTerceroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RiesgoTerceroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirFacturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirReciboMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DescontabilizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnularToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarActualMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents TCodNexus As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ActualEditarNexus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionAsignarCuentas As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AgruparFrasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents LInfoLista As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_CopiarLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Nueva As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LInfoFiltro As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents IntrastatMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntrTipEntAMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActivarInstrastatMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesactivarIntrastatMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
End Namespace
