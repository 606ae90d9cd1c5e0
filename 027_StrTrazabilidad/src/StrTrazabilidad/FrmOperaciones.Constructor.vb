' Builds the form's controls, then stores the passed core object in _core.
Namespace StrTrazabilidad
Partial Public Class FrmOperaciones
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New(core_ As CalriRia.__Core)
        InitializeComponent()
        _core = core_
    End Sub

End Class
End Namespace
