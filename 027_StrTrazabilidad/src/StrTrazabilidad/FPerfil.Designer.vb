Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPerfil
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso a datos básicos")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Definir etiquetas")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Datos básicos", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso pantallas de operaciones y pesaje")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Recepciones")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cambios de ubicación // Agrupación en palets")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Consultas de Stock")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Expedición")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Almacén", New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode6, TreeNode7, TreeNode8})
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrada a transformación")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pesaje de pìezas")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pesaje de producto")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Despiece", New System.Windows.Forms.TreeNode() {TreeNode10, TreeNode11, TreeNode12})
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fichaje de materia prima")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pesaje de barquetas")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Encajado")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("CYE", New System.Windows.Forms.TreeNode() {TreeNode14, TreeNode15, TreeNode16})
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Operaciones", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode9, TreeNode13, TreeNode17})
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso productividad")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso terceros")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear terceros")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar terceros")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar tercero")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Terceros", New System.Windows.Forms.TreeNode() {TreeNode20, TreeNode21, TreeNode22, TreeNode23})
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso artículos")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear artículos")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar artículos")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar artículos")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Definir despieces")
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Artículos", New System.Windows.Forms.TreeNode() {TreeNode25, TreeNode26, TreeNode27, TreeNode28, TreeNode29})
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso tarifas")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear tarifas")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar tarifas")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar tarifas")
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tarifas", New System.Windows.Forms.TreeNode() {TreeNode31, TreeNode32, TreeNode33, TreeNode34})
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso matanza vacuno")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Administración datos básicos")
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Registro de partidas")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Registro de orden de sacrificio")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Registro de clasificación")
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso a romaneos")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Liquidaciones")
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Análisis rendimientos")
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sacrificio vacuno", New System.Windows.Forms.TreeNode() {TreeNode36, TreeNode37, TreeNode38, TreeNode39, TreeNode40, TreeNode41, TreeNode42, TreeNode43})
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso matanza porcino")
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Planificación")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Registro de partidas")
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Clasificación")
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Generar liquidaciones")
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sacrificio porcino", New System.Windows.Forms.TreeNode() {TreeNode45, TreeNode46, TreeNode47, TreeNode48, TreeNode49})
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sacrificio", New System.Windows.Forms.TreeNode() {TreeNode44, TreeNode50})
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso compras")
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lista de ofertas de proveedores")
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear ofertas de proveedores")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar ofertas de proveedores")
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar ofertas de proveedores")
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ofertas", New System.Windows.Forms.TreeNode() {TreeNode53, TreeNode54, TreeNode55, TreeNode56})
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lista de pedidos de compra")
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear pedidos de compra")
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar pedidos de compra")
        Dim TreeNode61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar pedidos de compra")
        Dim TreeNode62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pedidos", New System.Windows.Forms.TreeNode() {TreeNode58, TreeNode59, TreeNode60, TreeNode61})
        Dim TreeNode63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lista de albaranes")
        Dim TreeNode64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear albaranes de compra")
        Dim TreeNode65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar albaranes de compra")
        Dim TreeNode66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar albaranes de compra")
        Dim TreeNode67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Albaranes", New System.Windows.Forms.TreeNode() {TreeNode63, TreeNode64, TreeNode65, TreeNode66})
        Dim TreeNode68 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lista de facturas de compra")
        Dim TreeNode69 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear facturas de compra")
        Dim TreeNode70 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar facturas de compra")
        Dim TreeNode71 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar facturas de compra")
        Dim TreeNode72 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Exportar facturas a contabilidad")
        Dim TreeNode73 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturas", New System.Windows.Forms.TreeNode() {TreeNode68, TreeNode69, TreeNode70, TreeNode71, TreeNode72})
        Dim TreeNode74 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Compras", New System.Windows.Forms.TreeNode() {TreeNode52, TreeNode57, TreeNode62, TreeNode67, TreeNode73})
        Dim TreeNode75 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso transformación")
        Dim TreeNode76 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transformación", New System.Windows.Forms.TreeNode() {TreeNode75})
        Dim TreeNode77 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso ventas")
        Dim TreeNode78 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lista de ofertas a clientes")
        Dim TreeNode79 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear ofertas a clientes")
        Dim TreeNode80 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar ofertas a clientes")
        Dim TreeNode81 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar ofertas a clientes")
        Dim TreeNode82 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ofertas", New System.Windows.Forms.TreeNode() {TreeNode78, TreeNode79, TreeNode80, TreeNode81})
        Dim TreeNode83 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lista de pedidos de venta")
        Dim TreeNode84 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear pedidos de venta")
        Dim TreeNode85 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar pedidos de venta")
        Dim TreeNode86 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar pedidos de venta")
        Dim TreeNode87 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pedidos", New System.Windows.Forms.TreeNode() {TreeNode83, TreeNode84, TreeNode85, TreeNode86})
        Dim TreeNode88 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lista de albaranes de venta")
        Dim TreeNode89 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear albaranes de venta")
        Dim TreeNode90 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar albaranes de venta")
        Dim TreeNode91 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar albaranes de venta")
        Dim TreeNode92 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Albaranes", New System.Windows.Forms.TreeNode() {TreeNode88, TreeNode89, TreeNode90, TreeNode91})
        Dim TreeNode93 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lista de facturas de venta")
        Dim TreeNode94 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Crear facturas de venta")
        Dim TreeNode95 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Editar facturas de venta")
        Dim TreeNode96 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Borrar facturas de venta")
        Dim TreeNode97 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Exportar facturas a contabilidad")
        Dim TreeNode98 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturas", New System.Windows.Forms.TreeNode() {TreeNode93, TreeNode94, TreeNode95, TreeNode96, TreeNode97})
        Dim TreeNode99 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ventas", New System.Windows.Forms.TreeNode() {TreeNode77, TreeNode82, TreeNode87, TreeNode92, TreeNode98})
        Dim TreeNode100 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso depósito")
        Dim TreeNode101 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Registro de entradas")
        Dim TreeNode102 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Registro de salidas")
        Dim TreeNode103 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Consultas")
        Dim TreeNode104 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación")
        Dim TreeNode105 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Depósito", New System.Windows.Forms.TreeNode() {TreeNode100, TreeNode101, TreeNode102, TreeNode103, TreeNode104})
        Dim TreeNode106 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso menú Nexus")
        Dim TreeNode107 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cartera de compra")
        Dim TreeNode108 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cartera de venta")
        Dim TreeNode109 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturas de compra")
        Dim TreeNode110 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturas de venta")
        Dim TreeNode111 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Nexus", New System.Windows.Forms.TreeNode() {TreeNode106, TreeNode107, TreeNode108, TreeNode109, TreeNode110})
        Dim TreeNode112 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso al menú Administrador")
        Dim TreeNode113 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Acceso usuarios y perfiles")
        Dim TreeNode114 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Propiedades de la empresa")
        Dim TreeNode115 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Administración del sistema", New System.Windows.Forms.TreeNode() {TreeNode112, TreeNode113, TreeNode114})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPerfil))
        Me.TV = New System.Windows.Forms.TreeView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BDesmarcarTodo = New System.Windows.Forms.Button()
        Me.BMarcarTodo = New System.Windows.Forms.Button()
        Me.BContraerTodo = New System.Windows.Forms.Button()
        Me.BExpandirTodo = New System.Windows.Forms.Button()
        Me.PanelInf = New System.Windows.Forms.Panel()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TPerfil = New System.Windows.Forms.TextBox()
        Me.LPerfil = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.PanelInf.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'TV
        '
        Me.TV.CheckBoxes = True
        Me.TV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV.Location = New System.Drawing.Point(116, 61)
        Me.TV.Name = "TV"
        TreeNode1.Name = "ACCESO_DATOS_BASICOS"
        TreeNode1.Text = "Acceso a datos básicos"
        TreeNode2.Name = "ETIQUETAS"
        TreeNode2.Text = "Definir etiquetas"
        TreeNode3.Name = "_DatosBasicos"
        TreeNode3.Text = "Datos básicos"
        TreeNode4.Name = "ACCESO_PESAJE"
        TreeNode4.Text = "Acceso pantallas de operaciones y pesaje"
        TreeNode5.Name = "ACCESO_RECEPCION"
        TreeNode5.Text = "Recepciones"
        TreeNode6.Name = "ALM_UBICACION"
        TreeNode6.Text = "Cambios de ubicación // Agrupación en palets"
        TreeNode7.Name = "ACCESO_ALMACEN"
        TreeNode7.Text = "Consultas de Stock"
        TreeNode8.Name = "ACCESO_EXPEDICIONES"
        TreeNode8.Text = "Expedición"
        TreeNode9.Name = "_Almacen"
        TreeNode9.Text = "Almacén"
        TreeNode10.Name = "DESP_ET"
        TreeNode10.Text = "Entrada a transformación"
        TreeNode11.Name = "DESP_PZ"
        TreeNode11.Text = "Pesaje de pìezas"
        TreeNode12.Name = "DESP_PT"
        TreeNode12.Text = "Pesaje de producto"
        TreeNode13.Name = "_Despiece"
        TreeNode13.Text = "Despiece"
        TreeNode14.Name = "CYE_ET"
        TreeNode14.Text = "Fichaje de materia prima"
        TreeNode15.Name = "CYE_BARQUETAS"
        TreeNode15.Text = "Pesaje de barquetas"
        TreeNode16.Name = "CYE_ENCAJADO"
        TreeNode16.Text = "Encajado"
        TreeNode17.Name = "_CYE"
        TreeNode17.Text = "CYE"
        TreeNode18.Name = "_Operaciones"
        TreeNode18.Text = "Operaciones"
        TreeNode19.Name = "ACCESO_PRODUCTIVIDAD"
        TreeNode19.Text = "Acceso productividad"
        TreeNode20.Name = "ACCESO_TERCEROS"
        TreeNode20.Text = "Acceso terceros"
        TreeNode21.Name = "TERCEROS_NUEVO"
        TreeNode21.Text = "Crear terceros"
        TreeNode22.Name = "TERCEROS_EDITAR"
        TreeNode22.Text = "Editar terceros"
        TreeNode23.Name = "TERCEROS_BORRAR"
        TreeNode23.Text = "Borrar tercero"
        TreeNode24.Name = "_Terceros"
        TreeNode24.Text = "Terceros"
        TreeNode25.Name = "ACCESO_ARTICULOS"
        TreeNode25.Text = "Acceso artículos"
        TreeNode26.Name = "ARTICULOS_NUEVO"
        TreeNode26.Text = "Crear artículos"
        TreeNode27.Name = "ARTICULOS_EDITAR"
        TreeNode27.Text = "Editar artículos"
        TreeNode28.Name = "ARTICULOS_BORRAR"
        TreeNode28.Text = "Borrar artículos"
        TreeNode29.Name = "ARTICULOS_DESPIECE"
        TreeNode29.Text = "Definir despieces"
        TreeNode30.Name = "_Articulos"
        TreeNode30.Text = "Artículos"
        TreeNode31.Name = "ACCESO_TARIFAS"
        TreeNode31.Text = "Acceso tarifas"
        TreeNode32.Name = "TARIFAS_NUEVO"
        TreeNode32.Text = "Crear tarifas"
        TreeNode33.Name = "TARIFAS_EDITAR"
        TreeNode33.Text = "Editar tarifas"
        TreeNode34.Name = "TARIFAS_BORRAR"
        TreeNode34.Text = "Borrar tarifas"
        TreeNode35.Name = "_Tarifas"
        TreeNode35.Text = "Tarifas"
        TreeNode36.Name = "ACCESO_MATANZA_VACUNO"
        TreeNode36.Text = "Acceso matanza vacuno"
        TreeNode37.Name = "MATANZA_V_ADMIN"
        TreeNode37.Text = "Administración datos básicos"
        TreeNode38.Name = "MATANZA_V_PARTIDAS"
        TreeNode38.Text = "Registro de partidas"
        TreeNode39.Name = "MATANZA_V_OP_ORDEN"
        TreeNode39.Text = "Registro de orden de sacrificio"
        TreeNode40.Name = "MATANZA_V_OP_CLASIFICACION"
        TreeNode40.Text = "Registro de clasificación"
        TreeNode41.Name = "MATANZA_V_ROMANEOS"
        TreeNode41.Text = "Acceso a romaneos"
        TreeNode42.Name = "MATANZA_V_LIQ"
        TreeNode42.Text = "Liquidaciones"
        TreeNode43.Name = "MATANZA_V_ANALISIS"
        TreeNode43.Text = "Análisis rendimientos"
        TreeNode44.Name = "_MatanzaVacuno"
        TreeNode44.Text = "Sacrificio vacuno"
        TreeNode45.Name = "ACCESO_MATANZA_PORCINO"
        TreeNode45.Text = "Acceso matanza porcino"
        TreeNode46.Name = "MATANZA_P_PLANIFICACION"
        TreeNode46.Text = "Planificación"
        TreeNode47.Name = "MATANZA_P_REGISTRO"
        TreeNode47.Text = "Registro de partidas"
        TreeNode48.Name = "MATANZA_P_CLASIFICACION"
        TreeNode48.Text = "Clasificación"
        TreeNode49.Name = "MATANZA_P_LIQUIDACIONES"
        TreeNode49.Text = "Generar liquidaciones"
        TreeNode50.Name = "_MatanzaPorcino"
        TreeNode50.Text = "Sacrificio porcino"
        TreeNode51.Name = "ACCESO_MATANZA"
        TreeNode51.Text = "Sacrificio"
        TreeNode52.Name = "ACCESO_COMPRAS"
        TreeNode52.Text = "Acceso compras"
        TreeNode53.Name = "OFEC_LISTA"
        TreeNode53.Text = "Lista de ofertas de proveedores"
        TreeNode54.Name = "OFEC_NUEVO"
        TreeNode54.Text = "Crear ofertas de proveedores"
        TreeNode55.Name = "OFEC_EDITAR"
        TreeNode55.Text = "Editar ofertas de proveedores"
        TreeNode56.Name = "OFEC_BORRAR"
        TreeNode56.Text = "Borrar ofertas de proveedores"
        TreeNode57.Name = "_OfeC"
        TreeNode57.Text = "Ofertas"
        TreeNode58.Name = "PEDC_LISTA"
        TreeNode58.Text = "Lista de pedidos de compra"
        TreeNode59.Name = "PEDC_NUEVO"
        TreeNode59.Text = "Crear pedidos de compra"
        TreeNode60.Name = "PEDC_EDITAR"
        TreeNode60.Text = "Editar pedidos de compra"
        TreeNode61.Name = "PEDC_BORRAR"
        TreeNode61.Text = "Borrar pedidos de compra"
        TreeNode62.Name = "_PedC"
        TreeNode62.Text = "Pedidos"
        TreeNode63.Name = "ALBC_LISTA"
        TreeNode63.Text = "Lista de albaranes"
        TreeNode64.Name = "ALBC_NUEVO"
        TreeNode64.Text = "Crear albaranes de compra"
        TreeNode65.Name = "ALBC_EDITAR"
        TreeNode65.Text = "Editar albaranes de compra"
        TreeNode66.Name = "ALBC_BORRAR"
        TreeNode66.Text = "Borrar albaranes de compra"
        TreeNode67.Name = "_AlbC"
        TreeNode67.Text = "Albaranes"
        TreeNode68.Name = "FRAC_LISTA"
        TreeNode68.Text = "Lista de facturas de compra"
        TreeNode69.Name = "FRAC_NUEVA"
        TreeNode69.Text = "Crear facturas de compra"
        TreeNode70.Name = "FRAC_EDITAR"
        TreeNode70.Text = "Editar facturas de compra"
        TreeNode71.Name = "FRAC_BORRAR"
        TreeNode71.Text = "Borrar facturas de compra"
        TreeNode72.Name = "FRAC_EXPORTAR"
        TreeNode72.Text = "Exportar facturas a contabilidad"
        TreeNode73.Name = "_FraC"
        TreeNode73.Text = "Facturas"
        TreeNode74.Name = "_Compras"
        TreeNode74.Text = "Compras"
        TreeNode75.Name = "ACCESO_TRANSFORMACION"
        TreeNode75.Text = "Acceso transformación"
        TreeNode76.Name = "_Transformacion"
        TreeNode76.Text = "Transformación"
        TreeNode77.Name = "ACCESO_VENTAS"
        TreeNode77.Text = "Acceso ventas"
        TreeNode78.Name = "OFEV_LISTA"
        TreeNode78.Text = "Lista de ofertas a clientes"
        TreeNode79.Name = "OFEV_NUEVO"
        TreeNode79.Text = "Crear ofertas a clientes"
        TreeNode80.Name = "OFEV_EDITAR"
        TreeNode80.Text = "Editar ofertas a clientes"
        TreeNode81.Name = "OFEV_BORRAR"
        TreeNode81.Text = "Borrar ofertas a clientes"
        TreeNode82.Name = "_OfeV"
        TreeNode82.Text = "Ofertas"
        TreeNode83.Name = "PEDV_LISTA"
        TreeNode83.Text = "Lista de pedidos de venta"
        TreeNode84.Name = "PEDV_NUEVO"
        TreeNode84.Text = "Crear pedidos de venta"
        TreeNode85.Name = "PEDV_EDITAR"
        TreeNode85.Text = "Editar pedidos de venta"
        TreeNode86.Name = "PEDV_BORRAR"
        TreeNode86.Text = "Borrar pedidos de venta"
        TreeNode87.Name = "_PedV"
        TreeNode87.Text = "Pedidos"
        TreeNode88.Name = "ALBV_LISTA"
        TreeNode88.Text = "Lista de albaranes de venta"
        TreeNode89.Name = "ALBV_NUEVO"
        TreeNode89.Text = "Crear albaranes de venta"
        TreeNode90.Name = "ALBV_EDITAR"
        TreeNode90.Text = "Editar albaranes de venta"
        TreeNode91.Name = "ALBV_BORRAR"
        TreeNode91.Text = "Borrar albaranes de venta"
        TreeNode92.Name = "_AlbV"
        TreeNode92.Text = "Albaranes"
        TreeNode93.Name = "FRAV_LISTA"
        TreeNode93.Text = "Lista de facturas de venta"
        TreeNode94.Name = "FRAV_NUEVA"
        TreeNode94.Text = "Crear facturas de venta"
        TreeNode95.Name = "FRAV_EDITAR"
        TreeNode95.Text = "Editar facturas de venta"
        TreeNode96.Name = "FRAV_BORRAR"
        TreeNode96.Text = "Borrar facturas de venta"
        TreeNode97.Name = "FRAV_EXPORTAR"
        TreeNode97.Text = "Exportar facturas a contabilidad"
        TreeNode98.Name = "_Frav"
        TreeNode98.Text = "Facturas"
        TreeNode99.Name = "_Ventas"
        TreeNode99.Text = "Ventas"
        TreeNode100.Name = "ACCESO_DEPOSITO"
        TreeNode100.Text = "Acceso depósito"
        TreeNode101.Name = "DEPOSITO_ENTRADAS"
        TreeNode101.Text = "Registro de entradas"
        TreeNode102.Name = "DEPOSITO_SALIDAS"
        TreeNode102.Text = "Registro de salidas"
        TreeNode103.Name = "DEPOSITO_CONSULTAS"
        TreeNode103.Text = "Consultas"
        TreeNode104.Name = "DEPOSITO_FACTURACION"
        TreeNode104.Text = "Facturación"
        TreeNode105.Name = "_Deposito"
        TreeNode105.Text = "Depósito"
        TreeNode106.Name = "ACCESO_NEXUS"
        TreeNode106.Text = "Acceso menú Nexus"
        TreeNode107.Name = "NEXUS_CARTERA_C"
        TreeNode107.Text = "Cartera de compra"
        TreeNode108.Name = "NEXUS_CARTERA_V"
        TreeNode108.Text = "Cartera de venta"
        TreeNode109.Name = "NEXUS_FRAC"
        TreeNode109.Text = "Facturas de compra"
        TreeNode110.Name = "NEXUS_FRAV"
        TreeNode110.Text = "Facturas de venta"
        TreeNode111.Name = "_Nexus"
        TreeNode111.Text = "Nexus"
        TreeNode112.Name = "ACCESO_ADMIN"
        TreeNode112.Text = "Acceso al menú Administrador"
        TreeNode113.Name = "ADM_ACCESO_USUARIOS"
        TreeNode113.Text = "Acceso usuarios y perfiles"
        TreeNode114.Name = "ADM_ACCESO_EMPRESA"
        TreeNode114.Text = "Propiedades de la empresa"
        TreeNode115.Name = "_Sistema"
        TreeNode115.Text = "Administración del sistema"
        Me.TV.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3, TreeNode18, TreeNode19, TreeNode24, TreeNode30, TreeNode35, TreeNode51, TreeNode74, TreeNode76, TreeNode99, TreeNode105, TreeNode111, TreeNode115})
        Me.TV.Size = New System.Drawing.Size(500, 415)
        Me.TV.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BDesmarcarTodo)
        Me.Panel1.Controls.Add(Me.BMarcarTodo)
        Me.Panel1.Controls.Add(Me.BContraerTodo)
        Me.Panel1.Controls.Add(Me.BExpandirTodo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(116, 415)
        Me.Panel1.TabIndex = 7
        '
        'BDesmarcarTodo
        '
        Me.BDesmarcarTodo.Location = New System.Drawing.Point(4, 138)
        Me.BDesmarcarTodo.Name = "BDesmarcarTodo"
        Me.BDesmarcarTodo.Size = New System.Drawing.Size(106, 23)
        Me.BDesmarcarTodo.TabIndex = 3
        Me.BDesmarcarTodo.Text = "Desmarcar todo"
        Me.BDesmarcarTodo.UseVisualStyleBackColor = True
        '
        'BMarcarTodo
        '
        Me.BMarcarTodo.Location = New System.Drawing.Point(4, 109)
        Me.BMarcarTodo.Name = "BMarcarTodo"
        Me.BMarcarTodo.Size = New System.Drawing.Size(106, 23)
        Me.BMarcarTodo.TabIndex = 2
        Me.BMarcarTodo.Text = "Marcar todo"
        Me.BMarcarTodo.UseVisualStyleBackColor = True
        '
        'BContraerTodo
        '
        Me.BContraerTodo.Location = New System.Drawing.Point(4, 35)
        Me.BContraerTodo.Name = "BContraerTodo"
        Me.BContraerTodo.Size = New System.Drawing.Size(106, 23)
        Me.BContraerTodo.TabIndex = 1
        Me.BContraerTodo.Text = "Contraer todo"
        Me.BContraerTodo.UseVisualStyleBackColor = True
        '
        'BExpandirTodo
        '
        Me.BExpandirTodo.Location = New System.Drawing.Point(4, 6)
        Me.BExpandirTodo.Name = "BExpandirTodo"
        Me.BExpandirTodo.Size = New System.Drawing.Size(106, 23)
        Me.BExpandirTodo.TabIndex = 0
        Me.BExpandirTodo.Text = "Expandir todo"
        Me.BExpandirTodo.UseVisualStyleBackColor = True
        '
        'PanelInf
        '
        Me.PanelInf.Controls.Add(Me.BCancelar)
        Me.PanelInf.Controls.Add(Me.BAceptar)
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Location = New System.Drawing.Point(0, 476)
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Size = New System.Drawing.Size(616, 34)
        Me.PanelInf.TabIndex = 5
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Location = New System.Drawing.Point(529, 5)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(75, 23)
        Me.BCancelar.TabIndex = 3
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = True
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.Location = New System.Drawing.Point(436, 5)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(75, 23)
        Me.BAceptar.TabIndex = 2
        Me.BAceptar.Text = "&Aceptar"
        Me.BAceptar.UseVisualStyleBackColor = True
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.TObservacion)
        Me.PanelTop.Controls.Add(Me.Label2)
        Me.PanelTop.Controls.Add(Me.TPerfil)
        Me.PanelTop.Controls.Add(Me.LPerfil)
        Me.PanelTop.Controls.Add(Me.Label1)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(616, 61)
        Me.PanelTop.TabIndex = 4
        '
        'TObservacion
        '
        Me.TObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObservacion.Location = New System.Drawing.Point(116, 32)
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.Size = New System.Drawing.Size(488, 20)
        Me.TObservacion.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Observaciones"
        '
        'TPerfil
        '
        Me.TPerfil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPerfil.Location = New System.Drawing.Point(116, 6)
        Me.TPerfil.Name = "TPerfil"
        Me.TPerfil.Size = New System.Drawing.Size(488, 20)
        Me.TPerfil.TabIndex = 5
        '
        'LPerfil
        '
        Me.LPerfil.AutoSize = True
        Me.LPerfil.Location = New System.Drawing.Point(60, 9)
        Me.LPerfil.Name = "LPerfil"
        Me.LPerfil.Size = New System.Drawing.Size(19, 13)
        Me.LPerfil.TabIndex = 4
        Me.LPerfil.Text = "...."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Perfil"
        '
        'FPerfil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 510)
        Me.Controls.Add(Me.TV)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelInf)
        Me.Controls.Add(Me.PanelTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FPerfil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Perfil"
        Me.Panel1.ResumeLayout(False)
        Me.PanelInf.ResumeLayout(False)
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BDesmarcarTodo As System.Windows.Forms.Button
    Friend WithEvents BMarcarTodo As System.Windows.Forms.Button
    Friend WithEvents BContraerTodo As System.Windows.Forms.Button
    Friend WithEvents BExpandirTodo As System.Windows.Forms.Button
    Friend WithEvents PanelInf As System.Windows.Forms.Panel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents TObservacion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TPerfil As System.Windows.Forms.TextBox
    Friend WithEvents LPerfil As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
End Namespace
