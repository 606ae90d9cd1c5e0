Namespace StrTrazabilidad
Partial Class FMatVClasificacion
    Inherits System.Windows.Forms.Form

    Friend WithEvents RaGMas As System.Windows.Forms.RadioButton
    Friend WithEvents RaG As System.Windows.Forms.RadioButton
    Friend WithEvents RaG9 As System.Windows.Forms.RadioButton
    Friend WithEvents RaG8 As System.Windows.Forms.RadioButton
    Friend WithEvents RaG7 As System.Windows.Forms.RadioButton
    Friend WithEvents RaG6 As System.Windows.Forms.RadioButton
    Friend WithEvents RaG5 As System.Windows.Forms.RadioButton
    Friend WithEvents RaG4 As System.Windows.Forms.RadioButton
    Friend WithEvents RaG3 As System.Windows.Forms.RadioButton
    Friend WithEvents RaG2 As System.Windows.Forms.RadioButton
    Friend WithEvents RaG1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TClasificacion As System.Windows.Forms.TextBox
    Public WithEvents LTipoClasificacion As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LInfoCom As System.Windows.Forms.Label
    Friend WithEvents CoUbicacion As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents LPaisCri As System.Windows.Forms.Label
    Public WithEvents LPaisOri As System.Windows.Forms.Label
    Public WithEvents LCrotal As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents LCrotal2 As System.Windows.Forms.Label
    Public WithEvents LFechaNacimiento As System.Windows.Forms.Label
    Public WithEvents LEdadMeses As System.Windows.Forms.Label
    Public WithEvents LEdadDias As System.Windows.Forms.Label
    Friend WithEvents TabC As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TS1 As ToolStrip
    Friend WithEvents TSB_IncLista As ToolStripButton
    Friend WithEvents TSB_IncCopiar As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents TSB_IncNuevo As ToolStripButton
    Friend WithEvents TSB_IncEditar As ToolStripButton
    Friend WithEvents TSB_IncBorrar As ToolStripButton
    Public WithEvents LvInc As ListView
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSB_Deshacer As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TSB_ModificarPesoCanal As ToolStripButton
    Friend WithEvents ChSolicitarConfirmacionPeso As CheckBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents TSS_Sacrificados As ToolStripStatusLabel
    Friend WithEvents LSacrificados As ToolStripStatusLabel
    Friend WithEvents TSS_Pendiente As ToolStripStatusLabel
    Friend WithEvents LPendiente As ToolStripStatusLabel
    Friend WithEvents TSB_Apartar As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TSB_VerApartados As ToolStripButton
    Friend WithEvents TSS_Apartados As ToolStripStatusLabel
    Friend WithEvents LApartados As ToolStripStatusLabel
    Public WithEvents LFechaMatanza As Label
    Public WithEvents Label11 As Label
End Class
End Namespace
