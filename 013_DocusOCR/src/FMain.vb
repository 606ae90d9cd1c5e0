' Declares the main window's state: a session object, an activation flag, a voice input object
' with three speech recognition grammars, and the timer, menu items, labels, text boxes and combo
' boxes it exposes as WithEvents fields. The DesignerGenerated attribute marks the class for the
' Windows Forms designer, which regenerates control fields like these, so hand edits to them can
' be overwritten.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports PelvoTra
Imports StrControles
Imports StrLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private and without an initializer, so it keeps its type's default value until code in the
    ''' class assigns it.
    ''' </summary>
    Private _nexusSession As __NE
    ''' <summary>
    ''' Starts as False, because a Boolean field with no initializer defaults to False.
    ''' </summary>
    Private _Activado As Boolean

    ''' <summary>
    ''' Stays Nothing until assigned, as do the three Grammar fields below, since Grammar is a class
    ''' from System.Speech.
    ''' </summary>
    Private _voiceInput As StrVoz.__StrVoz

    'para control por voz
    Private _GramaticaGeneral As System.Speech.Recognition.Grammar
    ''' <summary>
    ''' A System.Speech Grammar affects recognition only once it is loaded into a recognizer.
    ''' Keeping the general, number and alphabet grammars in separate fields allows each one to be
    ''' loaded or unloaded on its own.
    ''' </summary>
    Private _GramaticaNumeros As System.Speech.Recognition.Grammar
    Private _GramaticaAlfabeto As System.Speech.Recognition.Grammar

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to this timer with Handles clauses. A Windows Forms timer
    ''' raises Tick on the UI thread, so its handlers may touch controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ClientesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilidadesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LVoz As System.Windows.Forms.Label
    Friend WithEvents LGramatica As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActivarControlPorVozToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarteraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelGenerico As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TGenericoCodPostal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TGenericoNombre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LGenericoNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TGenericoCif As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LGenericoCif As DevExpress.XtraEditors.LabelControl
    Friend WithEvents OfertaMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These three DevExpress combo box editors are Friend, so other code in the same assembly can
    ''' read and set them, not only this form.
    ''' </summary>
    Friend WithEvents CoDocPago As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CoFormaPago As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CoBanco As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LNombreBanco As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSL_Usuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AsientoDeLiquidacionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpedicionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarDesdeExcelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportarDesdeBuzonMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarBuzonClientesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarBuzonProveedoresMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarBuzonArticulosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarBuzonDocumentosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImoportarTodosLosBuzonesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportarAsientosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgruparEfectosPtesEntregarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportarCarteraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarFacturasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StrSquareMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrTextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STRPdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Reassigning any WithEvents field detaches the handlers bound through Handles from the old
    ''' control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents STRVNCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
