Namespace StrTrazabilidad
Partial Class FArticulosEditar
    Inherits System.Windows.Forms.Form

    Public WithEvents TEnvase As System.Windows.Forms.TextBox
    Public WithEvents BEnvase As System.Windows.Forms.Button
    Public WithEvents TDato_75 As System.Windows.Forms.TextBox
    Public WithEvents TextBox7 As System.Windows.Forms.TextBox
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Public WithEvents TextBox5 As System.Windows.Forms.TextBox
    Public WithEvents TextBox4 As System.Windows.Forms.TextBox
    Public WithEvents Label79 As System.Windows.Forms.Label
    Public WithEvents LDescripcionEstadistica As System.Windows.Forms.Label
    Friend WithEvents BCodEstadEstado As System.Windows.Forms.Button
    Public WithEvents TTipoMP As System.Windows.Forms.TextBox
    Public WithEvents ChPedidosVenta As System.Windows.Forms.CheckBox
    Public WithEvents ChPesajeDeposito As System.Windows.Forms.CheckBox
    Public WithEvents SSTabDeposito As System.Windows.Forms.TabPage
    Public WithEvents TDiasPref As System.Windows.Forms.TextBox
    Public WithEvents TTipoTercero As System.Windows.Forms.TextBox
    Public WithEvents ChPesoFijo1 As System.Windows.Forms.CheckBox
    Public WithEvents ChPesoFijo2 As System.Windows.Forms.CheckBox
    Public WithEvents TPesoFijo As System.Windows.Forms.TextBox
    Public WithEvents TPvpFijo As System.Windows.Forms.TextBox
    Public WithEvents ChPvpFijo As System.Windows.Forms.CheckBox

    Public WithEvents ChPLU_EtCont As System.Windows.Forms.CheckBox
    Public WithEvents ChMatPrimaEtCont As System.Windows.Forms.CheckBox

    Public WithEvents TNombre As System.Windows.Forms.TextBox
    Public WithEvents BCodigoArticulo As System.Windows.Forms.Button
    Public WithEvents ChPocketPc As System.Windows.Forms.CheckBox
    Public WithEvents TextBox8 As System.Windows.Forms.TextBox
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents TextBox9 As System.Windows.Forms.TextBox
    Public WithEvents Label104 As System.Windows.Forms.Label
    Public WithEvents Label105 As System.Windows.Forms.Label
    Public WithEvents Label106 As System.Windows.Forms.Label
    Public WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents GrEstructura As System.Windows.Forms.GroupBox
    Public WithEvents TextBox10 As System.Windows.Forms.TextBox
    Public WithEvents Label108 As System.Windows.Forms.Label
    Public WithEvents TextBox11 As System.Windows.Forms.TextBox
    Public WithEvents Label109 As System.Windows.Forms.Label
    Public WithEvents TextBox12 As System.Windows.Forms.TextBox
    Public WithEvents Label110 As System.Windows.Forms.Label
    Public WithEvents TextBox13 As System.Windows.Forms.TextBox
    Public WithEvents Label111 As System.Windows.Forms.Label
    Public WithEvents TextBox14 As System.Windows.Forms.TextBox
    Public WithEvents TFamProve As System.Windows.Forms.TextBox
    Public WithEvents Label113 As System.Windows.Forms.Label
    Public WithEvents TextBox15 As System.Windows.Forms.TextBox
    Public WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControlVentas As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabProduccion1 As System.Windows.Forms.TabPage
    Friend WithEvents TabEtiquetado1 As System.Windows.Forms.TabPage
    Friend WithEvents TabTextos As System.Windows.Forms.TabPage
    Public WithEvents TextBox16 As System.Windows.Forms.TextBox
    Public WithEvents Label115 As System.Windows.Forms.Label
    Public WithEvents Label116 As System.Windows.Forms.Label
    Public WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabContabilidad As System.Windows.Forms.TabPage
    Public WithEvents Label120 As System.Windows.Forms.Label
    Public WithEvents Label119 As System.Windows.Forms.Label
    Public WithEvents Label118 As System.Windows.Forms.Label
    Public WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Public WithEvents BAlbCFichaCalidad As System.Windows.Forms.Button
    Public WithEvents TAlbCFichaCalidad As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TFechaMecalux As System.Windows.Forms.TextBox

End Class
End Namespace
