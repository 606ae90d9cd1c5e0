' Declares the StrVisor user control's labels as public WithEvents fields, so code outside the
' class can reach them and methods inside it can handle their events with Handles clauses.
Imports DevExpress.XtraEditors

Partial Public Class StrVisor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each field starts as Nothing, so using one before a Label is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Public WithEvents LInfoCom As System.Windows.Forms.Label
    Public WithEvents lkg As System.Windows.Forms.Label
    Public WithEvents LLNeto As System.Windows.Forms.Label
    Public WithEvents LPesoNeto As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a new Label to any of these fields moves Handles-bound handlers from the old label
    ''' to the new one.
    ''' </summary>
    Public WithEvents LLTara As System.Windows.Forms.Label
    Public WithEvents LTaraPalet As System.Windows.Forms.Label
    Public WithEvents LTaraPieza As System.Windows.Forms.Label
    Public WithEvents LTaraCaja As System.Windows.Forms.Label
    Public WithEvents LUnidadesCaja As System.Windows.Forms.Label
    Public WithEvents LTaraPiezas As System.Windows.Forms.Label
    Public WithEvents LTaraCajas As System.Windows.Forms.Label
    Public WithEvents LTaraPalets As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LPesoMaximo As System.Windows.Forms.Label
    Public WithEvents LPesoMinimo As System.Windows.Forms.Label
    Public WithEvents LTara As System.Windows.Forms.Label

End Class
