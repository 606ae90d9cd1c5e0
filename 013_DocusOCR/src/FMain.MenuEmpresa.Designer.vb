Partial Class FMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ArchivoSeleccionarEmpresaMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As ToolStripSeparator
End Class
