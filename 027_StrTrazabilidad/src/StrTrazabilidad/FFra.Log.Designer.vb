Namespace StrTrazabilidad
Partial Class FFra
    Inherits System.Windows.Forms.Form

    Friend WithEvents LFechaConta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLFechaConta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUsuarioConta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLUsuarioConta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrExportacion As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LCodNexus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LFechaExp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLFechaExp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUsuarioExp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLUsuarioExp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrLogCreacion As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LFechaCrea As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLFechaCrea As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUsuarioCrea As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLUsuarioCrea As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrLogEdi As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LFechaEdi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLFechaEdi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUsuarioEdi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLUsuarioEdi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrEmail As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LFechaEmail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLFechaEmail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUsuarioEmail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLUsuarioEmail As DevExpress.XtraEditors.LabelControl
    Public WithEvents ChBloquearPago As CheckBox
    Public WithEvents Label2 As Label
    Public WithEvents LIdContrato As Label
    Friend WithEvents XtraTabPageCabecera As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GrImpuestos As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SL_TipoFactura As DorraLor.StrSearchLookupEdit
    Friend WithEvents SL_TipoOperacion As DorraLor.StrSearchLookupEdit
    Friend WithEvents LTipoFactura As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TObsConsignatario As DevExpress.XtraEditors.MemoEdit
End Class
End Namespace
