' Declares part of the StrVisor user control: six public label fields and one private __Logistica
' field, all WithEvents so the class can attach handlers through Handles clauses.
Imports DevExpress.XtraBars
Imports SL
Imports StrLib
Imports DevExpress.XtraEditors
Imports SW
Imports StrAuth
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraTreeList
Imports StrExtensiones
Imports StrConfig
Imports StrPrint
Imports DevExpress.XtraGrid.Columns



Partial Public Class StrVisor
    Inherits System.Windows.Forms.UserControl

    Public WithEvents LPesoNetoUdFijo As Label
    Public WithEvents LTaraTapa As Label
    Public WithEvents LNumeroFlejes As Label
    Public WithEvents LTaraTapas As Label
    Public WithEvents LPesoNetoMedioPieza As Label
    Public WithEvents LPesoFijoBruto As Label

    ''' <summary>
    ''' Because this field is WithEvents, assigning a new object to it moves any Handles-bound
    ''' handlers to that object.
    ''' </summary>
    Private WithEvents _Logistica As __Logistica

End Class
