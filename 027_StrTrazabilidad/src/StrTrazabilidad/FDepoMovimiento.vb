' Declares fields of the designer-generated DevExpress form FDepoMovimiento in the StrTrazabilidad
' namespace: buttons, a memo, a summary tab page and grid, combo boxes with labels for destination
' centre, third party and type, location and row-limit combos, and check boxes. It also declares
' private lookup, flag and grid-manager fields. Because the class is Partial, every member here is
' shared with its other declarations. Nothing is created or wired here, so each field stays
' Nothing (or False) until assigned.
Imports DorraLor
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraBars.Alerter
Imports System.ComponentModel
Imports NorsaNia
Imports PelveDor

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FDepoMovimiento
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets code anywhere in the assembly reach these controls and lets methods
    ''' bind to their events through Handles clauses. Assigning a different control to one of these
    ''' fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents BBajarParte As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BBajarPorId As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCancelar2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BFinalizar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents XtraTabPageResumen As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridResumen As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' Each destination group pairs a ComboBoxEdit with LabelControls whose names differ only by
    ''' suffix, so renaming one of them also means updating any code that refers to it.
    ''' </summary>
    Friend WithEvents LDestNCentros As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDestCentroNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoDestCentro As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LDestCentro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LDestNTerceros As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDestTerceroNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDestTercero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoDestTercero As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LdestNTipos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDestTipo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoDestTipo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LDestTipoNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCambiarPesoSalida As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChVerLote2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChVerLote As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LSeleccionBultos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUbicacionDefecto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLUbicacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoUbicacion As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ChOmitirProcesados As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LProcesoPrevio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BRehacerListas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TTop As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChMantenerRegistrosDeExpedicionFallida As DevExpress.XtraEditors.CheckEdit

        ''' <summary>
        ''' Dim at class level is Private, so this pair is visible only inside FDepoMovimiento's
        ''' partial declarations.
        ''' </summary>
        Dim _BusquedaTipoTercero As __BusquedaMaestro
        Dim _BusquedaTercero As __BusquedaMaestro
    ''' <summary>
    ''' Defaults to False, and _Proceso to Nothing, until some code sets them.
    ''' </summary>
    Private _TipoAutomatico As Boolean
    Private _Proceso As String

    ''' <summary>
    ''' Three separate XtraGridManager references; each one starts as Nothing.
    ''' </summary>
    Dim _StrGridDepo As XtraGridManager
    Dim _StrGridProcesar As XtraGridManager
    Dim _StrGridResumen As XtraGridManager

    ''' <summary>
    ''' A second pair of __BusquedaMaestro fields, separate from the two declared above; assigning
    ''' one pair does not affect the other.
    ''' </summary>
    Dim _BusquedaDestTipoTercero As __BusquedaMaestro
    Dim _BusquedaDestTercero As __BusquedaMaestro

End Class
End Namespace
