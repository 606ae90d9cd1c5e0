' Declares part of a DevExpress XtraForm as a partial class: the toolbar, editor, grid and tab
' controls it exposes, plus private state for an integer identifier, a filter string and three
' grid managers, none of which is assigned here.
Imports DevExpress.XtraGrid.Views.Grid
Imports StrControles
Imports DorraLor
Imports NorsaNia
Imports SW
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmContrato
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The bar manager, its three bars and the four dock controls are declared without WithEvents,
    ''' so no Handles clause can attach to their events and handlers would need AddHandler instead.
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
    ''' Controls from here on are declared WithEvents, which lets methods in any part of this
    ''' partial class handle their events through Handles clauses.
    ''' </summary>
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TImpPedidos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TNPedidos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LPedidos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLog As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CoTipoPrecio As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LUdPrecio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoUdPrecio As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TImporteEur As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPageRenovaciones As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LNombreRenovacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LIdRenovacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BRenovacionMas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRenovacionMenos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridRenovaciones As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl

    ''' <summary>
    ''' Until assigned, the Integer _idContrato reads 0 and the String _filtro reads Nothing, which
    ''' are the values any reader sees before they are set.
    ''' </summary>
    Private _core As __Core
    Private _idContrato As Integer
    Private _filtro As String
    ''' <summary>
    ''' Each of the three XtraGridManager fields is a separate reference that stays Nothing until an
    ''' instance is assigned to it.
    ''' </summary>
    Private _strGridLineas As XtraGridManager
    Private _strGridDocs As XtraGridManager
    Private _strGridRenova As XtraGridManager
End Class
