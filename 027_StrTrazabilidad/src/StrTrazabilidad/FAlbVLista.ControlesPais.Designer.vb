Namespace StrTrazabilidad
Partial Class FAlbVLista
    Inherits System.Windows.Forms.Form

    Public WithEvents CoTipoAccion As ComboBox
    Public WithEvents Label16 As Label
    Public WithEvents TDocTte As TextBox
    Public WithEvents Label27 As Label
    Public WithEvents BPais As Button
    Public WithEvents TPais As TextBox
    Public WithEvents Label28 As Label
End Class
End Namespace
