' Declares the controls of a DevExpress XtraForm and two private fields, as one part of a partial
' class marked as designer-generated. The controls are buttons, panels, labels, check boxes, a
' text editor and combo box editors. Each control field is declared Friend WithEvents, so any
' method in the class can bind to its events with a Handles clause, and other code in the same
' assembly can reach it. The two fields in the "Declaraciones" region are private state shared by
' every method of the class, whichever file declares that method.
Imports DevExpress.Charts.Native
Imports DevExpress.Mvvm.POCO
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports StrControles.StrControles
Imports StrExtensiones
Imports StrLib
Imports StrPrint
Imports StrProduccion
Imports StrTrazabilidad.StrTrazabilidad
Imports CalriRia
Imports CalriRia.Trazabilidad
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmOperaciones
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves every
    ''' Handles-bound handler from the old control to the new one, and setting a field to Nothing
    ''' detaches those handlers. Until a control is assigned, the field is Nothing.
    ''' </summary>
    Friend WithEvents BGrupoOperarios As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDespieceAgruparEnCajas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDespieceAsignarPeso As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDesClasificador As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BExpComprobarCodigos As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' The panels are container controls, so the labels and editors placed in them are shown,
    ''' hidden and moved together with their panel.
    ''' </summary>
    Friend WithEvents PanelDespieceMP As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LDespieceAgruparEnCajas As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDespieceAsignarPeso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelDespiecePocesosPrevios As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelChecksTransformacion As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' Each CheckEdit exposes a Checked value, which is False unless something sets it.
    ''' </summary>
    Friend WithEvents ChDesPT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChDesPZ As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChDesMP As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChDesProcesosPrevios As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TDesNombre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LDesNombre As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Each ComboBoxEdit only offers the items placed in its Properties.Items collection, and its
    ''' EditValue stays Nothing until an item is chosen or a value is assigned.
    ''' </summary>
    Friend WithEvents CoDesMpDefecto As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LDesMpDefecto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChDesMP_Parcial As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChDesMP_Palets As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChDesMP_Completo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChDesMpAsignarOperario As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CoDesPtDefecto As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LDesPtDefecto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoDesPzDefecto As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LDesPzDefecto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LMatVEti As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LMatVCrotales As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LMatVClasificacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChDesTrazaPorAnimal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChFoss As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChDesPT_PaletMultilote As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChDesPT_PaletMonolote As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChDesClasificador As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LNombreProceso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTab As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCyeSeguimiento As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRecExpedicionDeOtraDelegacion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BSgaPuntosDecision As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCYE_PantallaGeneral As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCYE_PaletizadoAutomatico As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BSacInfoGanaderos As DevExpress.XtraEditors.SimpleButton

#Region "Declaraciones"
    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic, so only members of this class can use the
    ''' field. It starts as Nothing, and it holds an instance only once one is assigned.
    ''' </summary>
    Dim _core As __Core
    ''' <summary>
    ''' Starts as False, the default for Boolean, until code in the class sets it.
    ''' </summary>
    Dim _FrmActivado As Boolean
#End Region

End Class
End Namespace
