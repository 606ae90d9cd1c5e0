Namespace StrTrazabilidad
Partial Class FAlbCLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSM_UsarBackup As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CoFiltroArticulos As System.Windows.Forms.ComboBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TSM_Modificar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarValorDeCampoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualGenerarXmlMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MostrarFichaProveedorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarRecepcionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarExpedicionDeOtraEmpresaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LNumeroRegistrosSeleccionados As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LSeleccionSumaCampo As System.Windows.Forms.Label
    Public WithEvents LSeleccionCampo As System.Windows.Forms.Label
    Friend WithEvents FirmarAprobacionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CoAprobacion As System.Windows.Forms.ComboBox
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageCabecera As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageLineas As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridControlLineas As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GrArticulos As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportarAlbcDeSgiMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaAlbCDeOrmaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarSgiMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportacionStrSincroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportacionTraspasoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrAprobacion As System.Windows.Forms.GroupBox
    Public WithEvents TDepartamento As System.Windows.Forms.TextBox
    Public WithEvents LDepartamento As System.Windows.Forms.Label
    Friend WithEvents TSB_VistaPrevia As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CambiarDepartamentoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailOrdenCompraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReasignarTarifaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoListaLin As System.Windows.Forms.ComboBox
    Friend WithEvents InformesLinMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitCab As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OkTicketMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SacarEtiquetaResumenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualMostrarFacturaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnviarAlbaranMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConformarMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
