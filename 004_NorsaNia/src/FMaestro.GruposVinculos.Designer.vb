Partial Class FMaestro
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BBI_Filtros As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GrFiltroFecha As DorraLor.GroupControlFechas
    Friend WithEvents BBI_Permisos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Tareas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_TareasPendientes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Restricciones As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_ConexionPropiedades As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Eventos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Vinculos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_GruposTipos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitCGrupos As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelTopGrupos As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CoGruposTipo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LTipoGrupo As DevExpress.XtraEditors.LabelControl
    Private WithEvents GridGrupos As DevExpress.XtraGrid.GridControl
    Private WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BBI_Grupos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Ver As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarCheckVerGrupos As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ChVerGrupos As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BBI_AsignarGrupo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_ActualEjecutarSql As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_ActualEjecutarSQL As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_SeleccionEjecutarSQL As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_OpcionesEjecutarSQL As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_SqlPredefinidas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_RLS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Relaciones As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_RelacionesHijos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_RelacionesPadres As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Excelerator As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_Excelerator As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_ActualExportarXML As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_ImportarXML As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_CodigosAlternativos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCheckVerVinculos As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ChVerVinculos As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SplitCVinculos As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents BSI_Vinculos As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BBI_Enviar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_SeleccionEnviar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_MailManager As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_SMTP As DevExpress.XtraBars.BarButtonItem
End Class
