' Declares the controls and state of the FDocs form: a tab control with a filters tab, a toolbar
' with new and print actions, a copy-selection menu item, a date grid and five group boxes. Each
' control is declared WithEvents, so a method in this class can attach to its events with a
' Handles clause.
Imports StrTrazabilidad.StrT.Doc
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid
Imports StrControles
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDocs
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabFiltrosL As System.Windows.Forms.TabPage
    Friend WithEvents TabV As System.Windows.Forms.TabControl
    Friend WithEvents CopiarSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Nuevo As ToolStripButton
    ''' <summary>
    ''' As a split button, clicking its main part and picking an item from its drop-down raise
    ''' separate events.
    ''' </summary>
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ImprimirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaPreviaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StrGrFecha As StrControles.StrGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Public, so code outside the form can set the document type directly.
    ''' </summary>
    Public z_TipoDoc As TiposDocumentos
    Private _DS As DataSet
    ''' <summary>
    ''' Starts as False, the Boolean default, until code in the class sets it.
    ''' </summary>
    Private _FormActivado As Boolean
    ''' <summary>
    ''' Holds Nothing until a PrinterSettings instance is assigned.
    ''' </summary>
    Private _PSettings As PrinterSettings
End Class
End Namespace
