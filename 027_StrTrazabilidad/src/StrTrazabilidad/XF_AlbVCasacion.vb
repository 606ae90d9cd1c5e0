' Designer side of a DevExpress XtraForm. It declares the form's buttons, grids, grid views,
' panels, split containers, labels, tab page and check box as WithEvents fields. It holds three
' private state fields, and it frees the designer component container when the form is disposed.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DorraLor

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class XF_AlbVCasacion
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses wire these controls' events. Assigning a new control
    ''' to a field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents BSubirSinCasar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabPageConfirmarCasaciones As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridAlbVSgiTemp As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BDesahacerCasacion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BConfirmarCasacion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LSeleccionadosTemporales As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAlbSGITemp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControlEdiCasados As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridControlCabEdiCasados As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView7 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControlSgiCasados As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridControlCabSgiCasados As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ChVerConformados As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BEditarAlbaran As DevExpress.XtraEditors.SimpleButton

    Private _gridCabCasadosTemp As XtraGridManager
    Private _formCargado As Boolean
    ''' <summary>
    ''' Until assigned, this holds the enum's zero value, just as the Boolean above starts False.
    ''' </summary>
    Private _tipoCasacion As TiposCasacion

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, not on finalization, and
        ' only if it was assigned, because calling Dispose on Nothing would throw.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so XtraForm still releases its own resources when
        ' there is no container.
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
