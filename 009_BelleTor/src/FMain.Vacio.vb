Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DorraLor
Imports StrLib

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

End Class
