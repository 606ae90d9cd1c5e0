Partial Class FMain
    Inherits System.Windows.Forms.Form

    Public WithEvents BInformeExcel As System.Windows.Forms.Button
    Public WithEvents BObjVariables As System.Windows.Forms.Button
    Public WithEvents BObjSaltoPagina As System.Windows.Forms.Button
    Public WithEvents BObjCodBarras As System.Windows.Forms.Button
    Public WithEvents BObjGrafico As System.Windows.Forms.Button
    Public WithEvents RaAlineacionJustificada As System.Windows.Forms.RadioButton
    Public WithEvents RaAlineacionDerecha As System.Windows.Forms.RadioButton
    Public WithEvents RaAlineacionCentrada As System.Windows.Forms.RadioButton
    Public WithEvents RaAlineacionIzquierda As System.Windows.Forms.RadioButton
End Class
