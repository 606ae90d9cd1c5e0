Imports DorraLor
Imports StrLib
Imports DevExpress.XtraGrid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports StrControles
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEtiqueta
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The bar manager, its three bars and the four dock controls are declared without WithEvents,
    ''' so no method can bind to their events with a Handles clause. Wire them with AddHandler, or
    ''' add WithEvents first.
    ''' </summary>
    Friend barManager1 As DevExpress.XtraBars.BarManager
    Friend bar1 As DevExpress.XtraBars.Bar
    Friend bar2 As DevExpress.XtraBars.Bar
    Friend bar3 As DevExpress.XtraBars.Bar
    Friend barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' WithEvents is what lets this form's handlers bind to each bar item with Handles. Removing
    ''' the keyword turns every such Handles clause into a compile error.
    ''' </summary>
    Friend WithEvents BBI_StrInformes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label80 As Global.System.Windows.Forms.Label
    Friend WithEvents Label79 As Global.System.Windows.Forms.Label
    Friend WithEvents Label78 As Global.System.Windows.Forms.Label
    Friend WithEvents Label68 As Global.System.Windows.Forms.Label
    Friend WithEvents Label65 As Global.System.Windows.Forms.Label
    Friend WithEvents Label64 As Global.System.Windows.Forms.Label
    Friend WithEvents Label34 As Global.System.Windows.Forms.Label
    Friend WithEvents Label22 As Global.System.Windows.Forms.Label
    Friend WithEvents Label23 As Global.System.Windows.Forms.Label
    Friend WithEvents Label24 As Global.System.Windows.Forms.Label
    Friend WithEvents Label21 As Global.System.Windows.Forms.Label
    Friend WithEvents Label20 As Global.System.Windows.Forms.Label
    Friend WithEvents Label19 As Global.System.Windows.Forms.Label
    Friend WithEvents Label18 As Global.System.Windows.Forms.Label
    Friend WithEvents Label17 As Global.System.Windows.Forms.Label
    Friend WithEvents TabArticulo As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label103 As Global.System.Windows.Forms.Label
    Friend WithEvents Label102 As Global.System.Windows.Forms.Label
    Friend WithEvents Label97 As Global.System.Windows.Forms.Label
    Friend WithEvents Label98 As Global.System.Windows.Forms.Label
    Friend WithEvents Label96 As Global.System.Windows.Forms.Label
    Friend WithEvents Label95 As Global.System.Windows.Forms.Label
    Friend WithEvents Label11 As Global.System.Windows.Forms.Label
    Friend WithEvents Label12 As Global.System.Windows.Forms.Label
    Friend WithEvents Label10 As Global.System.Windows.Forms.Label
    Friend WithEvents Label9 As Global.System.Windows.Forms.Label
    Friend WithEvents Label8 As Global.System.Windows.Forms.Label
    Friend WithEvents Label7 As Global.System.Windows.Forms.Label
    Friend WithEvents Label6 As Global.System.Windows.Forms.Label
    Friend WithEvents Label5 As Global.System.Windows.Forms.Label
    Friend WithEvents Label15 As Global.System.Windows.Forms.Label
    Friend WithEvents Label16 As Global.System.Windows.Forms.Label
    Friend WithEvents Label26 As Global.System.Windows.Forms.Label
    Friend WithEvents Label27 As Global.System.Windows.Forms.Label
    Friend WithEvents TabEan As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label87 As Global.System.Windows.Forms.Label
    Friend WithEvents Label58 As Global.System.Windows.Forms.Label
    Friend WithEvents Label57 As Global.System.Windows.Forms.Label
    Friend WithEvents Label56 As Global.System.Windows.Forms.Label
    Friend WithEvents TabPesos As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label44 As Global.System.Windows.Forms.Label
    Friend WithEvents Label45 As Global.System.Windows.Forms.Label
    Friend WithEvents Label42 As Global.System.Windows.Forms.Label
    Friend WithEvents Label43 As Global.System.Windows.Forms.Label
    Friend WithEvents Label41 As Global.System.Windows.Forms.Label
    Friend WithEvents Label40 As Global.System.Windows.Forms.Label
    Friend WithEvents Label39 As Global.System.Windows.Forms.Label
    Friend WithEvents Label38 As Global.System.Windows.Forms.Label
    Friend WithEvents Label37 As Global.System.Windows.Forms.Label
    Friend WithEvents Label36 As Global.System.Windows.Forms.Label
    Friend WithEvents Label35 As Global.System.Windows.Forms.Label
    Friend WithEvents TabCompras As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label33 As Global.System.Windows.Forms.Label
    Friend WithEvents Label30 As Global.System.Windows.Forms.Label
    Friend WithEvents Label29 As Global.System.Windows.Forms.Label
    Friend WithEvents Label28 As Global.System.Windows.Forms.Label
    Friend WithEvents Label46 As Global.System.Windows.Forms.Label
    Friend WithEvents Label47 As Global.System.Windows.Forms.Label
    Friend WithEvents TabTrazabilidad As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label67 As Global.System.Windows.Forms.Label
    Friend WithEvents Label66 As Global.System.Windows.Forms.Label
    Friend WithEvents Label63 As Global.System.Windows.Forms.Label
    Friend WithEvents Label62 As Global.System.Windows.Forms.Label
    Friend WithEvents Label61 As Global.System.Windows.Forms.Label
    Friend WithEvents Label60 As Global.System.Windows.Forms.Label
    Friend WithEvents Label59 As Global.System.Windows.Forms.Label
    Friend WithEvents TabVentas As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label77 As Global.System.Windows.Forms.Label
    Friend WithEvents Label75 As Global.System.Windows.Forms.Label
    Friend WithEvents Label76 As Global.System.Windows.Forms.Label
    Friend WithEvents Label74 As Global.System.Windows.Forms.Label
    Friend WithEvents Label73 As Global.System.Windows.Forms.Label
    Friend WithEvents Label72 As Global.System.Windows.Forms.Label
    Friend WithEvents Label71 As Global.System.Windows.Forms.Label
    Friend WithEvents Label70 As Global.System.Windows.Forms.Label
    Friend WithEvents Label69 As Global.System.Windows.Forms.Label
    Friend WithEvents Label48 As Global.System.Windows.Forms.Label
    Friend WithEvents Label50 As Global.System.Windows.Forms.Label
    ''' <summary>
    ''' A bar item like BBI_GrabarCerrar, not a label, despite being listed among them. Like the
    ''' other bar items it is declared WithEvents, so handlers can bind to it with Handles.
    ''' </summary>
    Friend WithEvents BBI_ListaEtiquetas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label2 As Global.System.Windows.Forms.Label
    Friend WithEvents Label1 As Global.System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label107 As Global.System.Windows.Forms.Label
    Friend WithEvents Label106 As Global.System.Windows.Forms.Label
    Friend WithEvents Label105 As Global.System.Windows.Forms.Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label94 As Global.System.Windows.Forms.Label
    Friend WithEvents Label104 As Global.System.Windows.Forms.Label
    Friend WithEvents Label4 As Global.System.Windows.Forms.Label
    Friend WithEvents Label3 As Global.System.Windows.Forms.Label
    Friend WithEvents GrId As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ChCajaE2 As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' The printer type selector is written with the full DorraLor name even though DorraLor is imported.
    ''' Both forms name the same type.
    ''' </summary>
    Friend WithEvents SL_TipoEtiquetadora As DorraLor.StrSearchLookupEdit
    ''' <summary>
    ''' Unlike the Friend controls, these two are Private, so only frmEtiqueta's own code, in any of
    ''' its partial files, can read or set them.
    ''' </summary>
    Private _core As __Core
    Private _etiqueta As String
End Class
