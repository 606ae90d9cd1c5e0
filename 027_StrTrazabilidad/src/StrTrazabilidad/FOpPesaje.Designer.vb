Namespace StrTrazabilidad
Partial Class FOpPesaje
    Inherits System.Windows.Forms.Form

    Friend WithEvents SeleccionarDatosDeOrigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
