Partial Class FMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabLv As TabPage
    Friend WithEvents BLeerLayout As Button
    Friend WithEvents BGuardarLayout As Button
    Friend WithEvents BLvBajar As Button
    Friend WithEvents BLvSubir As Button
    Friend WithEvents BLvCopiar As Button
    Friend WithEvents LV As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents BLvSeleccion As Button
    Friend WithEvents TimerCapturarVentana As Timer
    Friend WithEvents TestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BCapturarImagenControl As Button
    Friend WithEvents BHash As Button
    Friend WithEvents Label47 As Label
    Friend WithEvents TCadenaTexto As TextBox
    Friend WithEvents BTextoEntreTexto As Button
    Friend WithEvents TSufijo As TextBox
    Friend WithEvents TPrefijo As TextBox
    Friend WithEvents BEan As Button
    Friend WithEvents BCargarImagenesStr As Button
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
