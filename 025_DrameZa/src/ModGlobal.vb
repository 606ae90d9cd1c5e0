' Holds process-wide values shared by every form and module: a configuration string, five base
' strings and the system decimal separator.
Imports SW
Imports SL
Imports DorraLor
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Printing.Margins
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraPrinting
Imports DrameZa.Funciones
Imports DrameZa.Ambito
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid


Module ModGlobal

    Public Gl_Configuracion As String
    Public Base1 As String
    Public Base2 As String
    Public Base3 As String
    Public Base4 As String
    Public Base5 As String

    ''' <summary>
    ''' Read from the system when the module is first used, so later changes during the session are
    ''' not picked up.
    ''' </summary>
    Public gl_SepDec As String = SL.Sistema.SeparadorDecimal
End Module
