<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitterControlLeft = New DevExpress.XtraEditors.SplitterControl()
        Me.StrAccordionControl = New StrAuth.StrAccordionControl()
        Me.AccordionControlElement1 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.BHI_Fecha = New DevExpress.XtraBars.BarHeaderItem()
        Me.BHI_Hora = New DevExpress.XtraBars.BarHeaderItem()
        Me.BSI_Servidor = New DevExpress.XtraBars.BarStaticItem()
        Me.BSI_BBDD = New DevExpress.XtraBars.BarStaticItem()
        Me.BSI_Usuario = New DevExpress.XtraBars.BarStaticItem()
        Me.BSI_Perfil = New DevExpress.XtraBars.BarStaticItem()
        Me.ribbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BBI_Refrescar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Diccionario = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_DiccionarioSistema = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Configuracion = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Arboles = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Formularios = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonGalleryBarItem1 = New DevExpress.XtraBars.RibbonGalleryBarItem()
        Me.SkinDropDownButtonItem1 = New DevExpress.XtraBars.SkinDropDownButtonItem()
        Me.SkinRibbonGalleryBarItem1 = New DevExpress.XtraBars.SkinRibbonGalleryBarItem()
        Me.SkinPaletteRibbonGalleryBarItem1 = New DevExpress.XtraBars.SkinPaletteRibbonGalleryBarItem()
        Me.BBI_ReportDesign = New DevExpress.XtraBars.BarButtonItem()
        Me.RP_Opciones = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RPG_Menus = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RP_Utilidades = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RPG_Diccionario = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RPG_Configuracion = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RPG_Sistema = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RPG_Skin = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrAccordionControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ribbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabbedMdiManager1
        '
        Me.XtraTabbedMdiManager1.MdiParent = Me
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'SplitterControlLeft
        '
        Me.SplitterControlLeft.Location = New System.Drawing.Point(232, 158)
        Me.SplitterControlLeft.Name = "SplitterControlLeft"
        Me.SplitterControlLeft.Size = New System.Drawing.Size(10, 585)
        Me.SplitterControlLeft.TabIndex = 13
        Me.SplitterControlLeft.TabStop = False
        '
        'StrAccordionControl
        '
        Me.StrAccordionControl.ChildLevelIndent = 30
        Me.StrAccordionControl.Dock = System.Windows.Forms.DockStyle.Left
        Me.StrAccordionControl.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement1})
        Me.StrAccordionControl.Location = New System.Drawing.Point(0, 158)
        Me.StrAccordionControl.Name = "StrAccordionControl"
        Me.StrAccordionControl.ShowFilterControl = DevExpress.XtraBars.Navigation.ShowFilterControl.Never
        Me.StrAccordionControl.Size = New System.Drawing.Size(232, 585)
        Me.StrAccordionControl.TabIndex = 12
        Me.StrAccordionControl.Text = "StrAccordionControl"
        Me.StrAccordionControl.ViewType = DevExpress.XtraBars.Navigation.AccordionControlViewType.HamburgerMenu
        '
        'AccordionControlElement1
        '
        Me.AccordionControlElement1.Name = "AccordionControlElement1"
        Me.AccordionControlElement1.Text = "Element1"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BHI_Fecha)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BHI_Hora)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BSI_Servidor)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BSI_BBDD)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BSI_Usuario)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BSI_Perfil)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 743)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.ribbonControl1
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1014, 24)
        '
        'BHI_Fecha
        '
        Me.BHI_Fecha.Caption = "Fecha"
        Me.BHI_Fecha.Id = 226
        Me.BHI_Fecha.Name = "BHI_Fecha"
        '
        'BHI_Hora
        '
        Me.BHI_Hora.Caption = "Hora"
        Me.BHI_Hora.Id = 227
        Me.BHI_Hora.Name = "BHI_Hora"
        '
        'BSI_Servidor
        '
        Me.BSI_Servidor.Caption = "Servidor"
        Me.BSI_Servidor.Id = 228
        Me.BSI_Servidor.Name = "BSI_Servidor"
        '
        'BSI_BBDD
        '
        Me.BSI_BBDD.Caption = "BBDD"
        Me.BSI_BBDD.Id = 229
        Me.BSI_BBDD.Name = "BSI_BBDD"
        '
        'BSI_Usuario
        '
        Me.BSI_Usuario.Caption = "Usuario"
        Me.BSI_Usuario.Id = 230
        Me.BSI_Usuario.Name = "BSI_Usuario"
        '
        'BSI_Perfil
        '
        Me.BSI_Perfil.Caption = "Perfil"
        Me.BSI_Perfil.Id = 231
        Me.BSI_Perfil.Name = "BSI_Perfil"
        '
        'ribbonControl1
        '
        Me.ribbonControl1.AutoHideEmptyItems = True
        Me.ribbonControl1.AutoSizeItems = True
        Me.ribbonControl1.ExpandCollapseItem.Id = 0
        Me.ribbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ribbonControl1.ExpandCollapseItem, Me.ribbonControl1.SearchEditItem, Me.BHI_Fecha, Me.BHI_Hora, Me.BSI_Servidor, Me.BSI_BBDD, Me.BSI_Usuario, Me.BSI_Perfil, Me.BBI_Refrescar, Me.BBI_Diccionario, Me.BBI_DiccionarioSistema, Me.BBI_Configuracion, Me.BBI_Arboles, Me.BBI_Formularios, Me.RibbonGalleryBarItem1, Me.SkinDropDownButtonItem1, Me.SkinRibbonGalleryBarItem1, Me.SkinPaletteRibbonGalleryBarItem1, Me.BBI_ReportDesign})
        Me.ribbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.ribbonControl1.MaxItemId = 243
        Me.ribbonControl1.Name = "ribbonControl1"
        Me.ribbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RP_Opciones, Me.RP_Utilidades})
        Me.ribbonControl1.ShowItemCaptionsInPageHeader = True
        Me.ribbonControl1.Size = New System.Drawing.Size(1014, 158)
        Me.ribbonControl1.StatusBar = Me.RibbonStatusBar1
        Me.ribbonControl1.TransparentEditorsMode = DevExpress.Utils.DefaultBoolean.[True]
        '
        'BBI_Refrescar
        '
        Me.BBI_Refrescar.Caption = "Refrescar Menús"
        Me.BBI_Refrescar.Id = 232
        Me.BBI_Refrescar.Name = "BBI_Refrescar"
        '
        'BBI_Diccionario
        '
        Me.BBI_Diccionario.Caption = "Diccionario"
        Me.BBI_Diccionario.Id = 233
        Me.BBI_Diccionario.Name = "BBI_Diccionario"
        '
        'BBI_DiccionarioSistema
        '
        Me.BBI_DiccionarioSistema.Caption = "Diccionario Sistema"
        Me.BBI_DiccionarioSistema.Id = 234
        Me.BBI_DiccionarioSistema.Name = "BBI_DiccionarioSistema"
        '
        'BBI_Configuracion
        '
        Me.BBI_Configuracion.Caption = "Configuración"
        Me.BBI_Configuracion.Id = 235
        Me.BBI_Configuracion.Name = "BBI_Configuracion"
        '
        'BBI_Arboles
        '
        Me.BBI_Arboles.Caption = "Árboles"
        Me.BBI_Arboles.Id = 236
        Me.BBI_Arboles.Name = "BBI_Arboles"
        '
        'BBI_Formularios
        '
        Me.BBI_Formularios.Caption = "Formularios"
        Me.BBI_Formularios.Id = 237
        Me.BBI_Formularios.Name = "BBI_Formularios"
        '
        'RibbonGalleryBarItem1
        '
        Me.RibbonGalleryBarItem1.Caption = "RibbonGalleryBarItem1"
        Me.RibbonGalleryBarItem1.Id = 238
        Me.RibbonGalleryBarItem1.Name = "RibbonGalleryBarItem1"
        '
        'SkinDropDownButtonItem1
        '
        Me.SkinDropDownButtonItem1.Id = 239
        Me.SkinDropDownButtonItem1.Name = "SkinDropDownButtonItem1"
        '
        'SkinRibbonGalleryBarItem1
        '
        Me.SkinRibbonGalleryBarItem1.Caption = "SkinRibbonGalleryBarItem1"
        Me.SkinRibbonGalleryBarItem1.Id = 240
        Me.SkinRibbonGalleryBarItem1.Name = "SkinRibbonGalleryBarItem1"
        '
        'SkinPaletteRibbonGalleryBarItem1
        '
        Me.SkinPaletteRibbonGalleryBarItem1.Caption = "SkinPaletteRibbonGalleryBarItem1"
        Me.SkinPaletteRibbonGalleryBarItem1.Id = 241
        Me.SkinPaletteRibbonGalleryBarItem1.Name = "SkinPaletteRibbonGalleryBarItem1"
        '
        'BBI_ReportDesign
        '
        Me.BBI_ReportDesign.Caption = "Diseñador de informes"
        Me.BBI_ReportDesign.Id = 242
        Me.BBI_ReportDesign.Name = "BBI_ReportDesign"
        '
        'RP_Opciones
        '
        Me.RP_Opciones.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RPG_Menus})
        Me.RP_Opciones.Name = "RP_Opciones"
        Me.RP_Opciones.Text = "Opciones"
        '
        'RPG_Menus
        '
        Me.RPG_Menus.ItemLinks.Add(Me.BBI_Refrescar)
        Me.RPG_Menus.Name = "RPG_Menus"
        Me.RPG_Menus.Text = "Inicio"
        '
        'RP_Utilidades
        '
        Me.RP_Utilidades.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RPG_Diccionario, Me.RPG_Configuracion, Me.RPG_Sistema, Me.RPG_Skin})
        Me.RP_Utilidades.Name = "RP_Utilidades"
        Me.RP_Utilidades.Text = "Utilidades"
        '
        'RPG_Diccionario
        '
        Me.RPG_Diccionario.ItemLinks.Add(Me.BBI_Diccionario)
        Me.RPG_Diccionario.ItemLinks.Add(Me.BBI_DiccionarioSistema)
        Me.RPG_Diccionario.Name = "RPG_Diccionario"
        Me.RPG_Diccionario.Text = "Base de Datos"
        '
        'RPG_Configuracion
        '
        Me.RPG_Configuracion.ItemLinks.Add(Me.BBI_Configuracion)
        Me.RPG_Configuracion.ItemLinks.Add(Me.BBI_ReportDesign)
        Me.RPG_Configuracion.Name = "RPG_Configuracion"
        Me.RPG_Configuracion.Text = "Configuración"
        '
        'RPG_Sistema
        '
        Me.RPG_Sistema.ItemLinks.Add(Me.BBI_Arboles)
        Me.RPG_Sistema.ItemLinks.Add(Me.BBI_Formularios)
        Me.RPG_Sistema.Name = "RPG_Sistema"
        Me.RPG_Sistema.Text = "Sistema"
        '
        'RPG_Skin
        '
        Me.RPG_Skin.ItemLinks.Add(Me.SkinDropDownButtonItem1)
        Me.RPG_Skin.ItemLinks.Add(Me.SkinRibbonGalleryBarItem1)
        Me.RPG_Skin.ItemLinks.Add(Me.SkinPaletteRibbonGalleryBarItem1)
        Me.RPG_Skin.Name = "RPG_Skin"
        Me.RPG_Skin.Text = "Skin"
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 767)
        Me.Controls.Add(Me.SplitterControlLeft)
        Me.Controls.Add(Me.StrAccordionControl)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.ribbonControl1)
        Me.IsMdiContainer = True
        Me.Name = "FrmMain"
        Me.Ribbon = Me.ribbonControl1
        Me.StatusBar = Me.RibbonStatusBar1
        Me.Text = "ValroLio"
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrAccordionControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ribbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents XtraTabbedMdiManager1 As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents Timer1 As Timer
    Friend WithEvents SplitterControlLeft As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents StrAccordionControl As StrAuth.StrAccordionControl
    Friend WithEvents AccordionControlElement1 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents BHI_Fecha As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents BHI_Hora As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents BSI_Servidor As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BSI_BBDD As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BSI_Usuario As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BSI_Perfil As DevExpress.XtraBars.BarStaticItem
    Private WithEvents ribbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Private WithEvents RP_Opciones As DevExpress.XtraBars.Ribbon.RibbonPage
    Private WithEvents RPG_Menus As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_Refrescar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RP_Utilidades As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RPG_Diccionario As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_Diccionario As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_DiccionarioSistema As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Configuracion As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RPG_Configuracion As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RPG_Sistema As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_Arboles As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Formularios As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonGalleryBarItem1 As DevExpress.XtraBars.RibbonGalleryBarItem
    Friend WithEvents SkinDropDownButtonItem1 As DevExpress.XtraBars.SkinDropDownButtonItem
    Friend WithEvents SkinRibbonGalleryBarItem1 As DevExpress.XtraBars.SkinRibbonGalleryBarItem
    Friend WithEvents SkinPaletteRibbonGalleryBarItem1 As DevExpress.XtraBars.SkinPaletteRibbonGalleryBarItem
    Friend WithEvents RPG_Skin As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_ReportDesign As DevExpress.XtraBars.BarButtonItem
End Class
