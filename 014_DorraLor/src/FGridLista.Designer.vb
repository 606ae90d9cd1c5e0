<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGridLista
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGridLista))
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.gridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.MenuBar = New DevExpress.XtraBars.Bar()
        Me.BarBRehacerLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BarBCopiar = New DevExpress.XtraBars.BarButtonItem()
        Me.BarBImprimir = New DevExpress.XtraBars.BarButtonItem()
        Me.BarBVistaPrevia = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItemExportar = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItemExportarXls = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemExportarTxt = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemExportarRtf = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemExportarPdf = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemExportarHtml = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemExportarXmlDatos = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItemExportarXml = New DevExpress.XtraBars.BarButtonItem()
        Me.LFiltro = New DevExpress.XtraBars.BarStaticItem()
        Me.TFiltro = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarOpciones = New DevExpress.XtraBars.BarSubItem()
        Me.EditableMenuItem = New DevExpress.XtraBars.BarCheckItem()
        Me.FiltroSoloComienzoMenuItem = New DevExpress.XtraBars.BarCheckItem()
        Me.TSB_CandadoCerrado = New DevExpress.XtraBars.BarCheckItem()
        Me.TSB_CandadoAbierto = New DevExpress.XtraBars.BarCheckItem()
        Me.BBI_Editar = New DevExpress.XtraBars.BarButtonItem()
        Me.TSB_Grabar = New DevExpress.XtraBars.BarButtonItem()
        Me.TSB_Aceptar = New DevExpress.XtraBars.BarButtonItem()
        Me.TSB_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.TSB_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.LNRegistros = New DevExpress.XtraBars.BarStaticItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItemInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_EsquemaDeTabla = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 53)
        Me.GridControl1.MainView = Me.gridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1100, 620)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridView1})
        '
        'gridView1
        '
        Me.gridView1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gridView1.GridControl = Me.GridControl1
        Me.gridView1.Name = "gridView1"
        Me.gridView1.OptionsFind.FindDelay = 500
        Me.gridView1.OptionsFind.FindNullPrompt = "Introduzca el texto a buscar..."
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.MenuBar, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageList1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarBRehacerLista, Me.BarBCopiar, Me.BarBImprimir, Me.BarBVistaPrevia, Me.BarSubItemExportar, Me.BarButtonItemExportarXls, Me.BarButtonItemExportarTxt, Me.BarButtonItemExportarRtf, Me.BarButtonItemExportarPdf, Me.BarButtonItemExportarHtml, Me.BarButtonItemExportarXmlDatos, Me.BarButtonItemExportarXml, Me.TFiltro, Me.BarOpciones, Me.EditableMenuItem, Me.FiltroSoloComienzoMenuItem, Me.TSB_CandadoAbierto, Me.TSB_CandadoCerrado, Me.TSB_Grabar, Me.TSB_Aceptar, Me.TSB_Cancelar, Me.TSB_Cerrar, Me.LNRegistros, Me.LFiltro, Me.BarButtonItemInfo, Me.BBI_Editar, Me.BarSubItem1, Me.BBI_EsquemaDeTabla})
        Me.BarManager1.MainMenu = Me.MenuBar
        Me.BarManager1.MaxItemId = 33
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Herramientas"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.Text = "Herramientas"
        Me.Bar1.Visible = False
        '
        'MenuBar
        '
        Me.MenuBar.BarName = "Menú principal"
        Me.MenuBar.DockCol = 0
        Me.MenuBar.DockRow = 0
        Me.MenuBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.MenuBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarBRehacerLista), New DevExpress.XtraBars.LinkPersistInfo(Me.BarBCopiar), New DevExpress.XtraBars.LinkPersistInfo(Me.BarBImprimir), New DevExpress.XtraBars.LinkPersistInfo(Me.BarBVistaPrevia), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItemExportar, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.LFiltro, True), New DevExpress.XtraBars.LinkPersistInfo(Me.TFiltro), New DevExpress.XtraBars.LinkPersistInfo(Me.BarOpciones, True), New DevExpress.XtraBars.LinkPersistInfo(Me.TSB_CandadoCerrado), New DevExpress.XtraBars.LinkPersistInfo(Me.TSB_CandadoAbierto), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Editar), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.TSB_Grabar, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.TSB_Aceptar, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.TSB_Cancelar, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.TSB_Cerrar, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.MenuBar.OptionsBar.MultiLine = True
        Me.MenuBar.OptionsBar.UseWholeRow = True
        Me.MenuBar.Text = "Menú principal"
        '
        'BarBRehacerLista
        '
        Me.BarBRehacerLista.Caption = "(F5) Rehacer lista"
        Me.BarBRehacerLista.Id = 0
        Me.BarBRehacerLista.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Recurrence_16x16
        Me.BarBRehacerLista.ImageOptions.ImageIndex = 0
        Me.BarBRehacerLista.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Recurrence_32x32
        Me.BarBRehacerLista.Name = "BarBRehacerLista"
        '
        'BarBCopiar
        '
        Me.BarBCopiar.Caption = "Copiar"
        Me.BarBCopiar.Id = 1
        Me.BarBCopiar.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Copy_16x16
        Me.BarBCopiar.ImageOptions.ImageIndex = 1
        Me.BarBCopiar.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Copy_32x32
        Me.BarBCopiar.Name = "BarBCopiar"
        '
        'BarBImprimir
        '
        Me.BarBImprimir.Caption = "Imprimir"
        Me.BarBImprimir.Id = 2
        Me.BarBImprimir.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Print_16x16
        Me.BarBImprimir.ImageOptions.ImageIndex = 2
        Me.BarBImprimir.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Print_32x32
        Me.BarBImprimir.Name = "BarBImprimir"
        '
        'BarBVistaPrevia
        '
        Me.BarBVistaPrevia.Caption = "Vista previa"
        Me.BarBVistaPrevia.Id = 3
        Me.BarBVistaPrevia.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Preview_16x16
        Me.BarBVistaPrevia.ImageOptions.ImageIndex = 3
        Me.BarBVistaPrevia.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Preview_32x32
        Me.BarBVistaPrevia.Name = "BarBVistaPrevia"
        '
        'BarSubItemExportar
        '
        Me.BarSubItemExportar.Caption = "Exportar"
        Me.BarSubItemExportar.Id = 4
        Me.BarSubItemExportar.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Export_16x16
        Me.BarSubItemExportar.ImageOptions.ImageIndex = 4
        Me.BarSubItemExportar.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Export_32x32
        Me.BarSubItemExportar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemExportarXls), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemExportarTxt), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemExportarRtf), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemExportarPdf), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemExportarHtml), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemExportarXmlDatos), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemExportarXml)})
        Me.BarSubItemExportar.Name = "BarSubItemExportar"
        '
        'BarButtonItemExportarXls
        '
        Me.BarButtonItemExportarXls.Caption = "Exportar a Excel (XLS)"
        Me.BarButtonItemExportarXls.Id = 5
        Me.BarButtonItemExportarXls.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.ExportToXLS_16x16
        Me.BarButtonItemExportarXls.ImageOptions.ImageIndex = 6
        Me.BarButtonItemExportarXls.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.ExportToXLS_32x32
        Me.BarButtonItemExportarXls.Name = "BarButtonItemExportarXls"
        '
        'BarButtonItemExportarTxt
        '
        Me.BarButtonItemExportarTxt.Caption = "Exportar a texto (TXT)"
        Me.BarButtonItemExportarTxt.Id = 6
        Me.BarButtonItemExportarTxt.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.ExportToText_16x16
        Me.BarButtonItemExportarTxt.ImageOptions.ImageIndex = 10
        Me.BarButtonItemExportarTxt.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.ExportToText_32x32
        Me.BarButtonItemExportarTxt.Name = "BarButtonItemExportarTxt"
        '
        'BarButtonItemExportarRtf
        '
        Me.BarButtonItemExportarRtf.Caption = "Exportar a texto con formato (RTF)"
        Me.BarButtonItemExportarRtf.Id = 7
        Me.BarButtonItemExportarRtf.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.ExportToRTF_16x16
        Me.BarButtonItemExportarRtf.ImageOptions.ImageIndex = 9
        Me.BarButtonItemExportarRtf.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.ExportToRTF_32x32
        Me.BarButtonItemExportarRtf.Name = "BarButtonItemExportarRtf"
        '
        'BarButtonItemExportarPdf
        '
        Me.BarButtonItemExportarPdf.Caption = "Exportar a PDF"
        Me.BarButtonItemExportarPdf.Id = 8
        Me.BarButtonItemExportarPdf.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.ExportToPDF_16x16
        Me.BarButtonItemExportarPdf.ImageOptions.ImageIndex = 8
        Me.BarButtonItemExportarPdf.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.ExportToPDF_32x32
        Me.BarButtonItemExportarPdf.Name = "BarButtonItemExportarPdf"
        '
        'BarButtonItemExportarHtml
        '
        Me.BarButtonItemExportarHtml.Caption = "Exportar a HTML"
        Me.BarButtonItemExportarHtml.Id = 10
        Me.BarButtonItemExportarHtml.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.ExportToHTML_16x16
        Me.BarButtonItemExportarHtml.ImageOptions.ImageIndex = 7
        Me.BarButtonItemExportarHtml.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.ExportToHTML_32x32
        Me.BarButtonItemExportarHtml.Name = "BarButtonItemExportarHtml"
        '
        'BarButtonItemExportarXmlDatos
        '
        Me.BarButtonItemExportarXmlDatos.Caption = "Exportar a XML (Sólo datos)"
        Me.BarButtonItemExportarXmlDatos.Id = 11
        Me.BarButtonItemExportarXmlDatos.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.ExportToXML_16x16
        Me.BarButtonItemExportarXmlDatos.ImageOptions.ImageIndex = 11
        Me.BarButtonItemExportarXmlDatos.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.ExportToXML_32x32
        Me.BarButtonItemExportarXmlDatos.Name = "BarButtonItemExportarXmlDatos"
        '
        'BarButtonItemExportarXml
        '
        Me.BarButtonItemExportarXml.Caption = "Exportar a XML (Esquema y datos)"
        Me.BarButtonItemExportarXml.Id = 12
        Me.BarButtonItemExportarXml.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.ExportToXML_16x16
        Me.BarButtonItemExportarXml.ImageOptions.ImageIndex = 11
        Me.BarButtonItemExportarXml.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.ExportToXML_32x32
        Me.BarButtonItemExportarXml.Name = "BarButtonItemExportarXml"
        '
        'LFiltro
        '
        Me.LFiltro.Caption = "Filtro"
        Me.LFiltro.Id = 28
        Me.LFiltro.Name = "LFiltro"
        '
        'TFiltro
        '
        Me.TFiltro.Caption = " "
        Me.TFiltro.Edit = Me.RepositoryItemTextEdit1
        Me.TFiltro.EditWidth = 100
        Me.TFiltro.Id = 15
        Me.TFiltro.Name = "TFiltro"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'BarOpciones
        '
        Me.BarOpciones.Caption = "Opciones"
        Me.BarOpciones.Id = 16
        Me.BarOpciones.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.EditableMenuItem), New DevExpress.XtraBars.LinkPersistInfo(Me.FiltroSoloComienzoMenuItem)})
        Me.BarOpciones.Name = "BarOpciones"
        '
        'EditableMenuItem
        '
        Me.EditableMenuItem.Caption = "Editable"
        Me.EditableMenuItem.Id = 17
        Me.EditableMenuItem.Name = "EditableMenuItem"
        '
        'FiltroSoloComienzoMenuItem
        '
        Me.FiltroSoloComienzoMenuItem.Caption = "Sólo elementos que comiencen por el filtro indicado"
        Me.FiltroSoloComienzoMenuItem.Id = 18
        Me.FiltroSoloComienzoMenuItem.Name = "FiltroSoloComienzoMenuItem"
        '
        'TSB_CandadoCerrado
        '
        Me.TSB_CandadoCerrado.BindableChecked = True
        Me.TSB_CandadoCerrado.Caption = "Bloquear"
        Me.TSB_CandadoCerrado.Checked = True
        Me.TSB_CandadoCerrado.Id = 22
        Me.TSB_CandadoCerrado.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.lock_16x16
        Me.TSB_CandadoCerrado.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Lock_32x32
        Me.TSB_CandadoCerrado.Name = "TSB_CandadoCerrado"
        '
        'TSB_CandadoAbierto
        '
        Me.TSB_CandadoAbierto.Caption = "Permitir"
        Me.TSB_CandadoAbierto.Id = 19
        Me.TSB_CandadoAbierto.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.LockOff_16x16
        Me.TSB_CandadoAbierto.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.LockOff_32x32
        Me.TSB_CandadoAbierto.Name = "TSB_CandadoAbierto"
        '
        'BBI_Editar
        '
        Me.BBI_Editar.Caption = "Editar registro"
        Me.BBI_Editar.Id = 30
        Me.BBI_Editar.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Open_16x16
        Me.BBI_Editar.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Open_32x32
        Me.BBI_Editar.Name = "BBI_Editar"
        Me.BBI_Editar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Caption = "(F3) Grabar"
        Me.TSB_Grabar.Id = 23
        Me.TSB_Grabar.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Save_16x16
        Me.TSB_Grabar.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Save_32x32
        Me.TSB_Grabar.Name = "TSB_Grabar"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Caption = "(F3) Aceptar"
        Me.TSB_Aceptar.Id = 24
        Me.TSB_Aceptar.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Ok_16x16
        Me.TSB_Aceptar.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Ok_32x32
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Caption = "Cancelar"
        Me.TSB_Cancelar.Id = 25
        Me.TSB_Cancelar.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Cancel_16x16
        Me.TSB_Cancelar.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Cancel_32x32
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Caption = "Cerrar"
        Me.TSB_Cerrar.Id = 26
        Me.TSB_Cerrar.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Close_16x16
        Me.TSB_Cerrar.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Close_32x32
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Barra de estado"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.LNRegistros), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Barra de estado"
        '
        'LNRegistros
        '
        Me.LNRegistros.Caption = "Nº de registros"
        Me.LNRegistros.Id = 27
        Me.LNRegistros.Name = "LNRegistros"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Info"
        Me.BarSubItem1.Id = 31
        Me.BarSubItem1.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Info_16x16
        Me.BarSubItem1.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Info_32x32
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemInfo), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_EsquemaDeTabla)})
        Me.BarSubItem1.Name = "BarSubItem1"
        Me.BarSubItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'BarButtonItemInfo
        '
        Me.BarButtonItemInfo.Caption = "Información"
        Me.BarButtonItemInfo.Id = 29
        Me.BarButtonItemInfo.ImageOptions.Image = Global.DorraLor.My.Resources.Resources.Info_16x16
        Me.BarButtonItemInfo.ImageOptions.LargeImage = Global.DorraLor.My.Resources.Resources.Info_32x32
        Me.BarButtonItemInfo.Name = "BarButtonItemInfo"
        '
        'BBI_EsquemaDeTabla
        '
        Me.BBI_EsquemaDeTabla.Caption = "Esquema"
        Me.BBI_EsquemaDeTabla.Id = 32
        Me.BBI_EsquemaDeTabla.Name = "BBI_EsquemaDeTabla"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1100, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 673)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1100, 27)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 53)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 620)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1100, 53)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 620)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Action_Reload.png")
        Me.ImageList1.Images.SetKeyName(1, "Action_Copy.png")
        Me.ImageList1.Images.SetKeyName(2, "Action_Printing_Print.png")
        Me.ImageList1.Images.SetKeyName(3, "Action_Printing_Preview.png")
        Me.ImageList1.Images.SetKeyName(4, "Export_16x16.png")
        Me.ImageList1.Images.SetKeyName(5, "Info_16x16.png")
        Me.ImageList1.Images.SetKeyName(6, "Action_Export_ToExcel.png")
        Me.ImageList1.Images.SetKeyName(7, "Action_Export_ToHTML.png")
        Me.ImageList1.Images.SetKeyName(8, "Action_Export_ToPDF.png")
        Me.ImageList1.Images.SetKeyName(9, "Action_Export_ToRTF.png")
        Me.ImageList1.Images.SetKeyName(10, "Action_Export_ToText.png")
        Me.ImageList1.Images.SetKeyName(11, "Action_Export_ToXML.png")
        Me.ImageList1.Images.SetKeyName(12, "Action_Filter.png")
        Me.ImageList1.Images.SetKeyName(13, "Action_Save.png")
        Me.ImageList1.Images.SetKeyName(14, "Action_Grant.png")
        Me.ImageList1.Images.SetKeyName(15, "Action_ParametrizedAction_Clear_12x12.png")
        Me.ImageList1.Images.SetKeyName(16, "Close_16x16.png")
        Me.ImageList1.Images.SetKeyName(17, "lock-16x16.png")
        Me.ImageList1.Images.SetKeyName(18, "lock-off-16x16.png")
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.Caption = "Permitir"
        Me.BarCheckItem1.Id = 19
        Me.BarCheckItem1.Name = "BarCheckItem1"
        '
        'FGridLista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 700)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "FGridLista"
        Me.Text = "Listado"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Private WithEvents gridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents MenuBar As DevExpress.XtraBars.Bar
    Friend WithEvents BarBRehacerLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarBCopiar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarBImprimir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BarBVistaPrevia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItemExportar As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItemExportarXls As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemExportarTxt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemExportarRtf As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemExportarPdf As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemExportarHtml As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemExportarXmlDatos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemExportarXml As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TFiltro As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarOpciones As DevExpress.XtraBars.BarSubItem
    Friend WithEvents EditableMenuItem As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents FiltroSoloComienzoMenuItem As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents TSB_CandadoAbierto As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents TSB_CandadoCerrado As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents TSB_Grabar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TSB_Aceptar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TSB_Cancelar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TSB_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LFiltro As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LNRegistros As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItemInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Editar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_EsquemaDeTabla As DevExpress.XtraBars.BarButtonItem
End Class
