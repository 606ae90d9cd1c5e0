Namespace StrTrazabilidad
Partial Class FFrasLista
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        SW.Form.Posicion.generarEventosMantenerPosicion(Me)
        SW.Form.AmpliarSystemMenu(Me)
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents FrDivisa As System.Windows.Forms.GroupBox
    Public WithEvents ODivisa_0 As System.Windows.Forms.RadioButton
    Public WithEvents ODivisa_1 As System.Windows.Forms.RadioButton
    Public WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents PanelInferior As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents LListado As System.Windows.Forms.Label
    Friend WithEvents LNRegistros As Label
    Public WithEvents Frame1 As GroupBox
    Public WithEvents TSerie As TextBox
    Public WithEvents TEjercicio As TextBox
    Public WithEvents TDelegacion As TextBox
    Public WithEvents TEmpresa As TextBox
    Public WithEvents LDelega As Label
    Public WithEvents LEmpresa As Label
    Public WithEvents Label4 As Label
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label1 As Label
    Public WithEvents FrFechasProd_0 As GroupBox
    Public WithEvents BFecha_1 As Button
    Public WithEvents TFecha_1 As TextBox
    Public WithEvents TFecha_0 As TextBox
    Public WithEvents BFecha_0 As Button
    Public WithEvents LFecha_1 As Label
    Public WithEvents LFecha_0 As Label
    Public WithEvents CoDocumentos As ComboBox
    Public WithEvents Label13 As Label
    Public WithEvents CoEstado As ComboBox
    Public WithEvents Label5 As Label
    Public WithEvents CConta As ComboBox
    Public WithEvents LContabilidad As Label
    Public WithEvents CoEdi As ComboBox
    Public WithEvents LEdi As Label
    Public WithEvents CoExportacion As ComboBox
    Public WithEvents CoRectificativas As ComboBox
    Public WithEvents Label10 As Label
    Public WithEvents CoOrigen As ComboBox
    Public WithEvents Label11 As Label
    Public WithEvents CoCobro As ComboBox
    Public WithEvents Label8 As Label
    Public WithEvents FrCobros As GroupBox
    Public WithEvents TMedioPago As TextBox
    Public WithEvents TAgencia As TextBox
    Public WithEvents TFormaPago As TextBox
    Public WithEvents Label9 As Label
    Public WithEvents Label16 As Label
    Public WithEvents Label17 As Label
    Friend WithEvents GrFiltros As GroupBox
    Public WithEvents Label18 As Label
    Public WithEvents Label19 As Label
    Public WithEvents TNumeroD_1 As TextBox
    Public WithEvents TNumeroD_0 As TextBox
    Public WithEvents TNumero_1 As TextBox
    Public WithEvents TNumero_0 As TextBox
    Public WithEvents Label7 As Label
    Public WithEvents BCentro As Button
    Public WithEvents TCentro As TextBox
    Public WithEvents TTipoTercero As TextBox
    Public WithEvents TRefTercero As TextBox
    Public WithEvents Label20 As Label
    Public WithEvents Label21 As Label
    Public WithEvents Label22 As Label
    Public WithEvents Label23 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Public WithEvents TImporte_1 As TextBox
End Class
End Namespace
