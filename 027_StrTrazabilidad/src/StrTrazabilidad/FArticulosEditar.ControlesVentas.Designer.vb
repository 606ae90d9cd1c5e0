Namespace StrTrazabilidad
Partial Public Class FArticulosEditar
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public WithEvents TDato_68 As System.Windows.Forms.TextBox
    Public WithEvents TDato_39 As System.Windows.Forms.TextBox
    Public WithEvents TDato_41 As System.Windows.Forms.TextBox
    Public WithEvents TDato_37 As System.Windows.Forms.TextBox
    Public WithEvents Label81 As System.Windows.Forms.Label
    Public WithEvents Label80 As System.Windows.Forms.Label
    Public WithEvents Label77 As System.Windows.Forms.Label
    Public WithEvents Label75 As System.Windows.Forms.Label
    Public WithEvents Label74 As System.Windows.Forms.Label
    Public WithEvents Label72 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents TabPage6 As System.Windows.Forms.TabPage
    Public WithEvents FrProduccion As System.Windows.Forms.GroupBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents TDato_95 As System.Windows.Forms.TextBox
    Public WithEvents TDato_92 As System.Windows.Forms.TextBox
    Public WithEvents Label97 As System.Windows.Forms.Label
    Public WithEvents Label100 As System.Windows.Forms.Label
    Public WithEvents TDato_49 As System.Windows.Forms.TextBox
    Public WithEvents TDato_67 As System.Windows.Forms.TextBox
    Public WithEvents TDato_66 As System.Windows.Forms.TextBox
    Public WithEvents TDato_50 As System.Windows.Forms.TextBox
    Public WithEvents Label71 As System.Windows.Forms.Label
    Public WithEvents Label70 As System.Windows.Forms.Label
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents Label53 As System.Windows.Forms.Label
    Public WithEvents TabPage7 As System.Windows.Forms.TabPage
    Public WithEvents FrVentas As System.Windows.Forms.GroupBox
    Public WithEvents BTipoMp As System.Windows.Forms.Button
    Public WithEvents BUdExpedicion As System.Windows.Forms.Button
    Public WithEvents BUdFact As System.Windows.Forms.Button
    Public WithEvents TDato_74 As System.Windows.Forms.TextBox
    Public WithEvents TDato_69 As System.Windows.Forms.TextBox
    Public WithEvents TDato_59 As System.Windows.Forms.TextBox
    Public WithEvents TDato_56 As System.Windows.Forms.TextBox
    Public WithEvents TDato_55 As System.Windows.Forms.TextBox
    Public WithEvents TDato_51 As System.Windows.Forms.TextBox
    Public WithEvents TDato_47 As System.Windows.Forms.TextBox
    Public WithEvents TDato_46 As System.Windows.Forms.TextBox
    Public WithEvents TDato_45 As System.Windows.Forms.TextBox
    Public WithEvents BTipoTercero As System.Windows.Forms.Button
    Public WithEvents Label96 As System.Windows.Forms.Label
    Public WithEvents Label95 As System.Windows.Forms.Label
    Public WithEvents Label94 As System.Windows.Forms.Label
    Public WithEvents Label78 As System.Windows.Forms.Label
    Public WithEvents Label73 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents Label58 As System.Windows.Forms.Label
    Public WithEvents Label59 As System.Windows.Forms.Label
    Public WithEvents Label63 As System.Windows.Forms.Label
    Public WithEvents TabPage8 As System.Windows.Forms.TabPage
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents BRehacerLista As System.Windows.Forms.Button
    Public WithEvents BSustNuevo As System.Windows.Forms.Button
    Public WithEvents BSustEditar As System.Windows.Forms.Button
    Public WithEvents BSustBorrar As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LV_Sust As ListView
    Public WithEvents TUdFact As TextBox
    Public WithEvents TUdExpedicion As TextBox
    Public WithEvents TextBox1 As TextBox
    Public WithEvents Label62 As Label
    Public WithEvents TextBox2 As TextBox
    Public WithEvents Label102 As Label
    Public WithEvents Label103 As Label
    Public WithEvents TTipoCaja As TextBox
    Public WithEvents BTipoCaja As Button
#End Region

End Class
End Namespace
