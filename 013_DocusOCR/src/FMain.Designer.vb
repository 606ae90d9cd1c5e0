Partial Class FMain
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProveedoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuentasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConfiguracionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarteraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConectarNaxMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AbrirEnNexusMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerAsientoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerCarteraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.PedirDescripcionArticuloCeroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TipoDocMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OfertaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ALBARANMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FACTURAMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizarCacheMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActivarControlPorVozToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsientoDeLiquidacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgruparEfectosPtesEntregarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExpedicionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.StrSquareMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrTextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.STRPdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.STRVNCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarDesdeExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarDesdeBuzonMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarBuzonClientesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarBuzonProveedoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarBuzonArticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarBuzonDocumentosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImoportarTodosLosBuzonesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarAsientosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarCarteraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarFacturasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.GestorLicenciasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AcercaDeNexusEscanerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.SeleccionarEmpresaMenuItem = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Empresa1MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL_CnxSistema = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL_Empresa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NaxConnectionLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL_Usuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabDocumentos = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TObservaciones = New System.Windows.Forms.TextBox()
        Me.PictDoc = New System.Windows.Forms.PictureBox()
        Me.GrDatosDocumento = New System.Windows.Forms.GroupBox()
        Me.PanelGenerico = New DevExpress.XtraEditors.PanelControl()
        Me.TGenericoCodPostal = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TGenericoNombre = New DevExpress.XtraEditors.TextEdit()
        Me.LGenericoNombre = New DevExpress.XtraEditors.LabelControl()
        Me.TGenericoCif = New DevExpress.XtraEditors.TextEdit()
        Me.LGenericoCif = New DevExpress.XtraEditors.LabelControl()
        Me.BActualizarCache = New System.Windows.Forms.Button()
        Me.LGramatica = New System.Windows.Forms.Label()
        Me.LTarifa = New System.Windows.Forms.Label()
        Me.LPorcIva = New System.Windows.Forms.Label()
        Me.GrDetalle = New System.Windows.Forms.GroupBox()
        Me.LPrecio = New System.Windows.Forms.Label()
        Me.LCantidad = New System.Windows.Forms.Label()
        Me.LNomArt = New System.Windows.Forms.Label()
        Me.StrGrLineas = New StrControles.StrGrid()
        Me.LTipIva = New System.Windows.Forms.Label()
        Me.LNregistros = New System.Windows.Forms.Label()
        Me.GrPago = New System.Windows.Forms.GroupBox()
        Me.CoFormaPago = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LEnviar = New System.Windows.Forms.Label()
        Me.CoBanco = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LNombreBanco = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CoDocPago = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LDocPagoNombre = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LFormaPagoNombre = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TFechaPago = New System.Windows.Forms.TextBox()
        Me.LFechaPago = New System.Windows.Forms.Label()
        Me.LLFechaPago = New System.Windows.Forms.Label()
        Me.GrImportes = New System.Windows.Forms.GroupBox()
        Me.LInfoT2 = New System.Windows.Forms.Label()
        Me.LInfoT1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LTotal = New System.Windows.Forms.Label()
        Me.LBase = New System.Windows.Forms.Label()
        Me.TTotal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.VatLabel = New System.Windows.Forms.Label()
        Me.LProveedorNombre = New System.Windows.Forms.Label()
        Me.LReferencia = New System.Windows.Forms.Label()
        Me.TReferencia = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LProveedor = New System.Windows.Forms.Label()
        Me.TProveedor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LFecha = New System.Windows.Forms.Label()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LVoz = New System.Windows.Forms.Label()
        Me.BProcesar = New System.Windows.Forms.Button()
        Me.TabLog = New System.Windows.Forms.TabPage()
        Me.LvLog = New System.Windows.Forms.ListView()
        Me.BarraLog = New System.Windows.Forms.ToolStrip()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_VerDoc = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_VerAsiento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_VerCartera = New System.Windows.Forms.ToolStripButton()
        Me.TS_Ultimo = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.LTipoDoc = New System.Windows.Forms.ToolStripLabel()
        Me.LIdNexus = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.LSerie = New System.Windows.Forms.ToolStripLabel()
        Me.LNumero = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.LLNumInterno = New System.Windows.Forms.ToolStripLabel()
        Me.LNumInterno = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.BAbrirDoc = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BVerAsiento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BVerCartera = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.LLImporte = New System.Windows.Forms.ToolStripLabel()
        Me.LTotalDoc = New System.Windows.Forms.ToolStripLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ArchivoSeleccionarEmpresaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabDocumentos.SuspendLayout()
        CType(Me.PictDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDatosDocumento.SuspendLayout()
        CType(Me.PanelGenerico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGenerico.SuspendLayout()
        CType(Me.TGenericoCodPostal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TGenericoNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TGenericoCif.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDetalle.SuspendLayout()
        Me.GrPago.SuspendLayout()
        CType(Me.CoFormaPago.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoBanco.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoDocPago.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrImportes.SuspendLayout()
        Me.TabLog.SuspendLayout()
        Me.BarraLog.SuspendLayout()
        Me.TS_Ultimo.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem, Me.CarteraMenuItem, Me.ToolStripMenuItem2, Me.UtilidadesMenuItem, Me.ImportarMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoSeleccionarEmpresaMenuItem, Me.ToolStripSeparator23, Me.ClientesMenuItem, Me.ProveedoresMenuItem, Me.AticulosMenuItem, Me.CuentasMenuItem, Me.ToolStripSeparator15, Me.ConfiguracionMenuItem, Me.ToolStripSeparator1, Me.SalirMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ArchivoToolStripMenuItem.Text = "Archivo"
        '
        'ClientesMenuItem
        '
        Me.ClientesMenuItem.Name = "ClientesMenuItem"
        Me.ClientesMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ClientesMenuItem.Text = "Clientes"
        '
        'ProveedoresMenuItem
        '
        Me.ProveedoresMenuItem.Name = "ProveedoresMenuItem"
        Me.ProveedoresMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ProveedoresMenuItem.Text = "Proveedores"
        '
        'AticulosMenuItem
        '
        Me.AticulosMenuItem.Name = "AticulosMenuItem"
        Me.AticulosMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.AticulosMenuItem.Text = "Artículos"
        '
        'CuentasMenuItem
        '
        Me.CuentasMenuItem.Name = "CuentasMenuItem"
        Me.CuentasMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CuentasMenuItem.Text = "Cuentas"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(179, 6)
        '
        'ConfiguracionMenuItem
        '
        Me.ConfiguracionMenuItem.Image = My.Resources.Resources.Reparar_16
        Me.ConfiguracionMenuItem.Name = "ConfiguracionMenuItem"
        Me.ConfiguracionMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ConfiguracionMenuItem.Text = "Configuración"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(179, 6)
        '
        'SalirMenuItem
        '
        Me.SalirMenuItem.Image = My.Resources.Resources.Cerrar16
        Me.SalirMenuItem.Name = "SalirMenuItem"
        Me.SalirMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.SalirMenuItem.Text = "Salir"
        '
        'CarteraMenuItem
        '
        Me.CarteraMenuItem.Name = "CarteraMenuItem"
        Me.CarteraMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.CarteraMenuItem.Text = "Cartera"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConectarNaxMenuItem, Me.ToolStripSeparator4, Me.AbrirEnNexusMenuItem, Me.VerAsientoMenuItem, Me.VerCarteraMenuItem, Me.ToolStripSeparator16, Me.PedirDescripcionArticuloCeroMenuItem, Me.ToolStripSeparator3, Me.TipoDocMenuItem, Me.ToolStripSeparator12, Me.ActualizarCacheMenuItem, Me.ToolStripSeparator18, Me.ActivarControlPorVozToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(69, 20)
        Me.ToolStripMenuItem2.Text = "Opciones"
        '
        'ConectarNaxMenuItem
        '
        Me.ConectarNaxMenuItem.Name = "ConectarNaxMenuItem"
        Me.ConectarNaxMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.ConectarNaxMenuItem.Text = "Reconectar NAX"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(306, 6)
        '
        'AbrirEnNexusMenuItem
        '
        Me.AbrirEnNexusMenuItem.CheckOnClick = True
        Me.AbrirEnNexusMenuItem.Name = "AbrirEnNexusMenuItem"
        Me.AbrirEnNexusMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.AbrirEnNexusMenuItem.Text = "Abrir el documento en Nexus tras procesarlo"
        '
        'VerAsientoMenuItem
        '
        Me.VerAsientoMenuItem.CheckOnClick = True
        Me.VerAsientoMenuItem.Name = "VerAsientoMenuItem"
        Me.VerAsientoMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.VerAsientoMenuItem.Text = "Ver asiento tras procesar factura"
        '
        'VerCarteraMenuItem
        '
        Me.VerCarteraMenuItem.CheckOnClick = True
        Me.VerCarteraMenuItem.Name = "VerCarteraMenuItem"
        Me.VerCarteraMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.VerCarteraMenuItem.Text = "Ver cartera tras procesar factura"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(306, 6)
        '
        'PedirDescripcionArticuloCeroMenuItem
        '
        Me.PedirDescripcionArticuloCeroMenuItem.CheckOnClick = True
        Me.PedirDescripcionArticuloCeroMenuItem.Name = "PedirDescripcionArticuloCeroMenuItem"
        Me.PedirDescripcionArticuloCeroMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.PedirDescripcionArticuloCeroMenuItem.Text = "Pedir descripción artículo 0"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(306, 6)
        '
        'TipoDocMenuItem
        '
        Me.TipoDocMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OfertaMenuItem, Me.ALBARANMenuItem, Me.FACTURAMenuItem})
        Me.TipoDocMenuItem.Name = "TipoDocMenuItem"
        Me.TipoDocMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.TipoDocMenuItem.Text = "Tipo de documento"
        '
        'OfertaMenuItem
        '
        Me.OfertaMenuItem.Name = "OfertaMenuItem"
        Me.OfertaMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.OfertaMenuItem.Text = "OFERTA"
        '
        'ALBARANMenuItem
        '
        Me.ALBARANMenuItem.Name = "ALBARANMenuItem"
        Me.ALBARANMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.ALBARANMenuItem.Text = "ALBARAN"
        '
        'FACTURAMenuItem
        '
        Me.FACTURAMenuItem.Checked = True
        Me.FACTURAMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FACTURAMenuItem.Name = "FACTURAMenuItem"
        Me.FACTURAMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.FACTURAMenuItem.Text = "FACTURA"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(306, 6)
        '
        'ActualizarCacheMenuItem
        '
        Me.ActualizarCacheMenuItem.Name = "ActualizarCacheMenuItem"
        Me.ActualizarCacheMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.ActualizarCacheMenuItem.Text = "Actualizar memoria caché"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(306, 6)
        '
        'ActivarControlPorVozToolStripMenuItem
        '
        Me.ActivarControlPorVozToolStripMenuItem.Name = "ActivarControlPorVozToolStripMenuItem"
        Me.ActivarControlPorVozToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.ActivarControlPorVozToolStripMenuItem.Text = "Activar control por voz"
        '
        'UtilidadesMenuItem
        '
        Me.UtilidadesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsientoDeLiquidacionMenuItem, Me.AgruparEfectosPtesEntregarMenuItem, Me.ToolStripSeparator21, Me.ExpedicionesMenuItem, Me.ToolStripSeparator22, Me.StrSquareMenuItem, Me.StrTextMenuItem, Me.STRPdfToolStripMenuItem, Me.STRVNCToolStripMenuItem})
        Me.UtilidadesMenuItem.Name = "UtilidadesMenuItem"
        Me.UtilidadesMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.UtilidadesMenuItem.Text = "Utilidades"
        '
        'AsientoDeLiquidacionMenuItem
        '
        Me.AsientoDeLiquidacionMenuItem.Name = "AsientoDeLiquidacionMenuItem"
        Me.AsientoDeLiquidacionMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.AsientoDeLiquidacionMenuItem.Text = "Asiento de liquidación"
        '
        'AgruparEfectosPtesEntregarMenuItem
        '
        Me.AgruparEfectosPtesEntregarMenuItem.Name = "AgruparEfectosPtesEntregarMenuItem"
        Me.AgruparEfectosPtesEntregarMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.AgruparEfectosPtesEntregarMenuItem.Text = "Agrupar efectos pendientes de entregar"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(279, 6)
        '
        'ExpedicionesMenuItem
        '
        Me.ExpedicionesMenuItem.Name = "ExpedicionesMenuItem"
        Me.ExpedicionesMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.ExpedicionesMenuItem.Text = "Expediciones con lector"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(279, 6)
        '
        'StrSquareMenuItem
        '
        Me.StrSquareMenuItem.Name = "StrSquareMenuItem"
        Me.StrSquareMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.StrSquareMenuItem.Text = "STR - Square"
        '
        'StrTextMenuItem
        '
        Me.StrTextMenuItem.Name = "StrTextMenuItem"
        Me.StrTextMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.StrTextMenuItem.Text = "STR - Text"
        '
        'STRPdfToolStripMenuItem
        '
        Me.STRPdfToolStripMenuItem.Name = "STRPdfToolStripMenuItem"
        Me.STRPdfToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.STRPdfToolStripMenuItem.Text = "STR - Pdf"
        '
        'STRVNCToolStripMenuItem
        '
        Me.STRVNCToolStripMenuItem.Name = "STRVNCToolStripMenuItem"
        Me.STRVNCToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.STRVNCToolStripMenuItem.Text = "STR - Vnc"
        '
        'ImportarMenuItem
        '
        Me.ImportarMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportarDesdeExcelMenuItem, Me.ToolStripSeparator17, Me.ImportarDesdeBuzonMenuItem, Me.ToolStripSeparator20, Me.ImportarAsientosMenuItem, Me.ImportarCarteraMenuItem, Me.ImportarFacturasMenuItem})
        Me.ImportarMenuItem.Name = "ImportarMenuItem"
        Me.ImportarMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ImportarMenuItem.Text = "Importar"
        '
        'ImportarDesdeExcelMenuItem
        '
        Me.ImportarDesdeExcelMenuItem.Name = "ImportarDesdeExcelMenuItem"
        Me.ImportarDesdeExcelMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.ImportarDesdeExcelMenuItem.Text = "Importar documentos desde Excel"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(251, 6)
        '
        'ImportarDesdeBuzonMenuItem
        '
        Me.ImportarDesdeBuzonMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportarBuzonClientesMenuItem, Me.ImportarBuzonProveedoresMenuItem, Me.ImportarBuzonArticulosMenuItem, Me.ImportarBuzonDocumentosMenuItem, Me.ToolStripSeparator19, Me.ImoportarTodosLosBuzonesMenuItem})
        Me.ImportarDesdeBuzonMenuItem.Enabled = False
        Me.ImportarDesdeBuzonMenuItem.Name = "ImportarDesdeBuzonMenuItem"
        Me.ImportarDesdeBuzonMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.ImportarDesdeBuzonMenuItem.Text = "Importar desde buzón"
        '
        'ImportarBuzonClientesMenuItem
        '
        Me.ImportarBuzonClientesMenuItem.Enabled = False
        Me.ImportarBuzonClientesMenuItem.Name = "ImportarBuzonClientesMenuItem"
        Me.ImportarBuzonClientesMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ImportarBuzonClientesMenuItem.Text = "Clientes"
        '
        'ImportarBuzonProveedoresMenuItem
        '
        Me.ImportarBuzonProveedoresMenuItem.Enabled = False
        Me.ImportarBuzonProveedoresMenuItem.Name = "ImportarBuzonProveedoresMenuItem"
        Me.ImportarBuzonProveedoresMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ImportarBuzonProveedoresMenuItem.Text = "Proveedores"
        '
        'ImportarBuzonArticulosMenuItem
        '
        Me.ImportarBuzonArticulosMenuItem.Enabled = False
        Me.ImportarBuzonArticulosMenuItem.Name = "ImportarBuzonArticulosMenuItem"
        Me.ImportarBuzonArticulosMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ImportarBuzonArticulosMenuItem.Text = "Artículos"
        '
        'ImportarBuzonDocumentosMenuItem
        '
        Me.ImportarBuzonDocumentosMenuItem.Enabled = False
        Me.ImportarBuzonDocumentosMenuItem.Name = "ImportarBuzonDocumentosMenuItem"
        Me.ImportarBuzonDocumentosMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ImportarBuzonDocumentosMenuItem.Text = "Documentos"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(222, 6)
        '
        'ImoportarTodosLosBuzonesMenuItem
        '
        Me.ImoportarTodosLosBuzonesMenuItem.Enabled = False
        Me.ImoportarTodosLosBuzonesMenuItem.Name = "ImoportarTodosLosBuzonesMenuItem"
        Me.ImoportarTodosLosBuzonesMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ImoportarTodosLosBuzonesMenuItem.Text = "Imoportar todos los buzones"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(251, 6)
        '
        'ImportarAsientosMenuItem
        '
        Me.ImportarAsientosMenuItem.Name = "ImportarAsientosMenuItem"
        Me.ImportarAsientosMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.ImportarAsientosMenuItem.Text = "Importar asientos"
        '
        'ImportarCarteraMenuItem
        '
        Me.ImportarCarteraMenuItem.Name = "ImportarCarteraMenuItem"
        Me.ImportarCarteraMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.ImportarCarteraMenuItem.Text = "Importar cartera"
        '
        'ImportarFacturasMenuItem
        '
        Me.ImportarFacturasMenuItem.Name = "ImportarFacturasMenuItem"
        Me.ImportarFacturasMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.ImportarFacturasMenuItem.Text = "Importar facturas"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaToolStripMenuItem, Me.ToolStripSeparator14, Me.GestorLicenciasMenuItem, Me.ToolStripSeparator2, Me.AcercaDeNexusEscanerMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(221, 6)
        '
        'GestorLicenciasMenuItem
        '
        Me.GestorLicenciasMenuItem.Name = "GestorLicenciasMenuItem"
        Me.GestorLicenciasMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.GestorLicenciasMenuItem.Text = "Acceso al gestor de licencias"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(221, 6)
        '
        'AcercaDeNexusEscanerMenuItem
        '
        Me.AcercaDeNexusEscanerMenuItem.Name = "AcercaDeNexusEscanerMenuItem"
        Me.AcercaDeNexusEscanerMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.AcercaDeNexusEscanerMenuItem.Text = "Acerca de DocusOCR"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionarEmpresaMenuItem, Me.ToolStripStatusLabel1, Me.TSL_CnxSistema, Me.ToolStripStatusLabel3, Me.TSL_Empresa, Me.ToolStripStatusLabel2, Me.NaxConnectionLabel, Me.ToolStripStatusLabel4, Me.TSL_Usuario})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 539)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'SeleccionarEmpresaMenuItem
        '
        Me.SeleccionarEmpresaMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Empresa1MenuItem})
        Me.SeleccionarEmpresaMenuItem.Name = "SeleccionarEmpresaMenuItem"
        Me.SeleccionarEmpresaMenuItem.Size = New System.Drawing.Size(128, 20)
        Me.SeleccionarEmpresaMenuItem.Text = "Seleccionar empresa"
        '
        'Empresa1MenuItem
        '
        Me.Empresa1MenuItem.Name = "Empresa1MenuItem"
        Me.Empresa1MenuItem.Size = New System.Drawing.Size(180, 22)
        Me.Empresa1MenuItem.Text = "Empresa1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(145, 17)
        Me.ToolStripStatusLabel1.Text = "Conexión a base de datos:"
        '
        'TSL_CnxSistema
        '
        Me.TSL_CnxSistema.Name = "TSL_CnxSistema"
        Me.TSL_CnxSistema.Size = New System.Drawing.Size(83, 17)
        Me.TSL_CnxSistema.Text = "(Sin conexión)"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(55, 17)
        Me.ToolStripStatusLabel3.Text = "Empresa:"
        '
        'TSL_Empresa
        '
        Me.TSL_Empresa.Name = "TSL_Empresa"
        Me.TSL_Empresa.Size = New System.Drawing.Size(68, 17)
        Me.TSL_Empresa.Text = "(Sin definir)"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(34, 17)
        Me.ToolStripStatusLabel2.Text = "NAX:"
        '
        'NaxConnectionLabel
        '
        Me.NaxConnectionLabel.Name = "NaxConnectionLabel"
        Me.NaxConnectionLabel.Size = New System.Drawing.Size(90, 17)
        Me.NaxConnectionLabel.Text = "(No conectado)"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(50, 17)
        Me.ToolStripStatusLabel4.Text = "Usuario:"
        '
        'TSL_Usuario
        '
        Me.TSL_Usuario.Name = "TSL_Usuario"
        Me.TSL_Usuario.Size = New System.Drawing.Size(55, 17)
        Me.TSL_Usuario.Text = "(Usuario)"
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabDocumentos)
        Me.TabC.Controls.Add(Me.TabLog)
        Me.TabC.Location = New System.Drawing.Point(5, 52)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(775, 484)
        Me.TabC.TabIndex = 0
        '
        'TabDocumentos
        '
        Me.TabDocumentos.Controls.Add(Me.Label6)
        Me.TabDocumentos.Controls.Add(Me.TObservaciones)
        Me.TabDocumentos.Controls.Add(Me.PictDoc)
        Me.TabDocumentos.Controls.Add(Me.GrDatosDocumento)
        Me.TabDocumentos.Controls.Add(Me.BProcesar)
        Me.TabDocumentos.Location = New System.Drawing.Point(4, 22)
        Me.TabDocumentos.Name = "TabDocumentos"
        Me.TabDocumentos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDocumentos.Size = New System.Drawing.Size(767, 458)
        Me.TabDocumentos.TabIndex = 0
        Me.TabDocumentos.Text = "Registro de documentos"
        Me.TabDocumentos.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(58, 378)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Observaciones"
        '
        'TObservaciones
        '
        Me.TObservaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObservaciones.Location = New System.Drawing.Point(142, 375)
        Me.TObservaciones.Multiline = True
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TObservaciones.Size = New System.Drawing.Size(294, 77)
        Me.TObservaciones.TabIndex = 14
        Me.TObservaciones.TabStop = False
        '
        'PictDoc
        '
        Me.PictDoc.BackColor = System.Drawing.Color.NavajoWhite
        Me.PictDoc.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictDoc.Location = New System.Drawing.Point(3, 3)
        Me.PictDoc.Name = "PictDoc"
        Me.PictDoc.Size = New System.Drawing.Size(40, 452)
        Me.PictDoc.TabIndex = 4
        Me.PictDoc.TabStop = False
        '
        'GrDatosDocumento
        '
        Me.GrDatosDocumento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatosDocumento.Controls.Add(Me.PanelGenerico)
        Me.GrDatosDocumento.Controls.Add(Me.BActualizarCache)
        Me.GrDatosDocumento.Controls.Add(Me.LGramatica)
        Me.GrDatosDocumento.Controls.Add(Me.LTarifa)
        Me.GrDatosDocumento.Controls.Add(Me.LPorcIva)
        Me.GrDatosDocumento.Controls.Add(Me.GrDetalle)
        Me.GrDatosDocumento.Controls.Add(Me.LTipIva)
        Me.GrDatosDocumento.Controls.Add(Me.LNregistros)
        Me.GrDatosDocumento.Controls.Add(Me.GrPago)
        Me.GrDatosDocumento.Controls.Add(Me.GrImportes)
        Me.GrDatosDocumento.Controls.Add(Me.LProveedorNombre)
        Me.GrDatosDocumento.Controls.Add(Me.LReferencia)
        Me.GrDatosDocumento.Controls.Add(Me.TReferencia)
        Me.GrDatosDocumento.Controls.Add(Me.Label3)
        Me.GrDatosDocumento.Controls.Add(Me.LProveedor)
        Me.GrDatosDocumento.Controls.Add(Me.TProveedor)
        Me.GrDatosDocumento.Controls.Add(Me.Label4)
        Me.GrDatosDocumento.Controls.Add(Me.LFecha)
        Me.GrDatosDocumento.Controls.Add(Me.TFecha)
        Me.GrDatosDocumento.Controls.Add(Me.Label1)
        Me.GrDatosDocumento.Controls.Add(Me.LVoz)
        Me.GrDatosDocumento.Location = New System.Drawing.Point(49, 6)
        Me.GrDatosDocumento.Name = "GrDatosDocumento"
        Me.GrDatosDocumento.Size = New System.Drawing.Size(712, 366)
        Me.GrDatosDocumento.TabIndex = 0
        Me.GrDatosDocumento.TabStop = False
        Me.GrDatosDocumento.Text = "Documento de compra"
        '
        'PanelGenerico
        '
        Me.PanelGenerico.Controls.Add(Me.TGenericoCodPostal)
        Me.PanelGenerico.Controls.Add(Me.LabelControl2)
        Me.PanelGenerico.Controls.Add(Me.TGenericoNombre)
        Me.PanelGenerico.Controls.Add(Me.LGenericoNombre)
        Me.PanelGenerico.Controls.Add(Me.TGenericoCif)
        Me.PanelGenerico.Controls.Add(Me.LGenericoCif)
        Me.PanelGenerico.Location = New System.Drawing.Point(300, 13)
        Me.PanelGenerico.Name = "PanelGenerico"
        Me.PanelGenerico.Size = New System.Drawing.Size(406, 89)
        Me.PanelGenerico.TabIndex = 4
        Me.PanelGenerico.Visible = False
        '
        'TGenericoCodPostal
        '
        Me.TGenericoCodPostal.Location = New System.Drawing.Point(79, 60)
        Me.TGenericoCodPostal.Name = "TGenericoCodPostal"
        Me.TGenericoCodPostal.Size = New System.Drawing.Size(68, 20)
        Me.TGenericoCodPostal.TabIndex = 5
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(18, 63)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl2.TabIndex = 4
        Me.LabelControl2.Text = "Cód. postal"
        '
        'TGenericoNombre
        '
        Me.TGenericoNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TGenericoNombre.Location = New System.Drawing.Point(79, 34)
        Me.TGenericoNombre.Name = "TGenericoNombre"
        Me.TGenericoNombre.Size = New System.Drawing.Size(321, 20)
        Me.TGenericoNombre.TabIndex = 3
        '
        'LGenericoNombre
        '
        Me.LGenericoNombre.Location = New System.Drawing.Point(18, 37)
        Me.LGenericoNombre.Name = "LGenericoNombre"
        Me.LGenericoNombre.Size = New System.Drawing.Size(37, 13)
        Me.LGenericoNombre.TabIndex = 2
        Me.LGenericoNombre.Text = "Nombre"
        '
        'TGenericoCif
        '
        Me.TGenericoCif.Location = New System.Drawing.Point(79, 8)
        Me.TGenericoCif.Name = "TGenericoCif"
        Me.TGenericoCif.Size = New System.Drawing.Size(153, 20)
        Me.TGenericoCif.TabIndex = 1
        '
        'LGenericoCif
        '
        Me.LGenericoCif.Location = New System.Drawing.Point(18, 11)
        Me.LGenericoCif.Name = "LGenericoCif"
        Me.LGenericoCif.Size = New System.Drawing.Size(17, 13)
        Me.LGenericoCif.TabIndex = 0
        Me.LGenericoCif.Text = "CIF"
        '
        'BActualizarCache
        '
        Me.BActualizarCache.Location = New System.Drawing.Point(354, 69)
        Me.BActualizarCache.Name = "BActualizarCache"
        Me.BActualizarCache.Size = New System.Drawing.Size(205, 27)
        Me.BActualizarCache.TabIndex = 15
        Me.BActualizarCache.TabStop = False
        Me.BActualizarCache.Text = "Actualizar memoria caché"
        Me.BActualizarCache.UseVisualStyleBackColor = True
        Me.BActualizarCache.Visible = False
        '
        'LGramatica
        '
        Me.LGramatica.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LGramatica.Location = New System.Drawing.Point(469, 54)
        Me.LGramatica.Name = "LGramatica"
        Me.LGramatica.Size = New System.Drawing.Size(235, 19)
        Me.LGramatica.TabIndex = 18
        Me.LGramatica.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LGramatica.Visible = False
        '
        'LTarifa
        '
        Me.LTarifa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTarifa.AutoSize = True
        Me.LTarifa.Location = New System.Drawing.Point(622, 34)
        Me.LTarifa.Name = "LTarifa"
        Me.LTarifa.Size = New System.Drawing.Size(13, 13)
        Me.LTarifa.TabIndex = 16
        Me.LTarifa.Text = ".."
        Me.ToolTip1.SetToolTip(Me.LTarifa, "Tarifa")
        '
        'LPorcIva
        '
        Me.LPorcIva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPorcIva.AutoSize = True
        Me.LPorcIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPorcIva.Location = New System.Drawing.Point(687, 34)
        Me.LPorcIva.Name = "LPorcIva"
        Me.LPorcIva.Size = New System.Drawing.Size(13, 13)
        Me.LPorcIva.TabIndex = 5
        Me.LPorcIva.Text = ".."
        '
        'GrDetalle
        '
        Me.GrDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDetalle.Controls.Add(Me.LPrecio)
        Me.GrDetalle.Controls.Add(Me.LCantidad)
        Me.GrDetalle.Controls.Add(Me.LNomArt)
        Me.GrDetalle.Controls.Add(Me.StrGrLineas)
        Me.GrDetalle.Location = New System.Drawing.Point(6, 103)
        Me.GrDetalle.Name = "GrDetalle"
        Me.GrDetalle.Size = New System.Drawing.Size(700, 137)
        Me.GrDetalle.TabIndex = 14
        Me.GrDetalle.TabStop = False
        Me.GrDetalle.Text = "Líneas de documento"
        '
        'LPrecio
        '
        Me.LPrecio.AutoSize = True
        Me.LPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPrecio.Location = New System.Drawing.Point(470, 16)
        Me.LPrecio.Name = "LPrecio"
        Me.LPrecio.Size = New System.Drawing.Size(15, 13)
        Me.LPrecio.TabIndex = 18
        Me.LPrecio.Text = ".."
        '
        'LCantidad
        '
        Me.LCantidad.AutoSize = True
        Me.LCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCantidad.Location = New System.Drawing.Point(345, 16)
        Me.LCantidad.Name = "LCantidad"
        Me.LCantidad.Size = New System.Drawing.Size(15, 13)
        Me.LCantidad.TabIndex = 17
        Me.LCantidad.Text = ".."
        '
        'LNomArt
        '
        Me.LNomArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNomArt.Location = New System.Drawing.Point(137, 16)
        Me.LNomArt.Name = "LNomArt"
        Me.LNomArt.Size = New System.Drawing.Size(202, 13)
        Me.LNomArt.TabIndex = 16
        Me.LNomArt.Text = ".."
        '
        'StrGrLineas
        '
        Me.StrGrLineas.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrLineas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrGrLineas.Location = New System.Drawing.Point(6, 32)
        Me.StrGrLineas.MostrarPanelInferior = False
        Me.StrGrLineas.MostrarPanelSuperior = False
        Me.StrGrLineas.Name = "StrGrLineas"
        Me.StrGrLineas.PieActualizacionAutomatica = False
        Me.StrGrLineas.Size = New System.Drawing.Size(688, 99)
        Me.StrGrLineas.TabIndex = 14
        Me.StrGrLineas.TabStop = False
        '
        'LTipIva
        '
        Me.LTipIva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTipIva.AutoSize = True
        Me.LTipIva.Location = New System.Drawing.Point(652, 34)
        Me.LTipIva.Name = "LTipIva"
        Me.LTipIva.Size = New System.Drawing.Size(13, 13)
        Me.LTipIva.TabIndex = 4
        Me.LTipIva.Text = ".."
        '
        'LNregistros
        '
        Me.LNregistros.AutoSize = True
        Me.LNregistros.BackColor = System.Drawing.Color.Red
        Me.LNregistros.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNregistros.ForeColor = System.Drawing.Color.White
        Me.LNregistros.Location = New System.Drawing.Point(9, 29)
        Me.LNregistros.Name = "LNregistros"
        Me.LNregistros.Size = New System.Drawing.Size(29, 19)
        Me.LNregistros.TabIndex = 0
        Me.LNregistros.Text = "22"
        Me.LNregistros.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LNregistros.Visible = False
        '
        'GrPago
        '
        Me.GrPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrPago.Controls.Add(Me.CoFormaPago)
        Me.GrPago.Controls.Add(Me.LEnviar)
        Me.GrPago.Controls.Add(Me.CoBanco)
        Me.GrPago.Controls.Add(Me.LNombreBanco)
        Me.GrPago.Controls.Add(Me.Label8)
        Me.GrPago.Controls.Add(Me.CoDocPago)
        Me.GrPago.Controls.Add(Me.LDocPagoNombre)
        Me.GrPago.Controls.Add(Me.Label14)
        Me.GrPago.Controls.Add(Me.LFormaPagoNombre)
        Me.GrPago.Controls.Add(Me.Label2)
        Me.GrPago.Controls.Add(Me.TFechaPago)
        Me.GrPago.Controls.Add(Me.LFechaPago)
        Me.GrPago.Controls.Add(Me.LLFechaPago)
        Me.GrPago.Location = New System.Drawing.Point(393, 246)
        Me.GrPago.Name = "GrPago"
        Me.GrPago.Size = New System.Drawing.Size(313, 115)
        Me.GrPago.TabIndex = 12
        Me.GrPago.TabStop = False
        Me.GrPago.Text = "Pago de la factura (dejar en blanco si no se paga todavía)"
        '
        'CoFormaPago
        '
        Me.CoFormaPago.Location = New System.Drawing.Point(104, 17)
        Me.CoFormaPago.Name = "CoFormaPago"
        Me.CoFormaPago.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoFormaPago.Size = New System.Drawing.Size(62, 20)
        Me.CoFormaPago.TabIndex = 27
        '
        'LEnviar
        '
        Me.LEnviar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEnviar.AutoSize = True
        Me.LEnviar.Location = New System.Drawing.Point(294, 42)
        Me.LEnviar.Name = "LEnviar"
        Me.LEnviar.Size = New System.Drawing.Size(13, 13)
        Me.LEnviar.TabIndex = 10
        Me.LEnviar.Text = ".."
        Me.ToolTip1.SetToolTip(Me.LEnviar, "Hay que enviar")
        '
        'CoBanco
        '
        Me.CoBanco.Location = New System.Drawing.Point(104, 61)
        Me.CoBanco.Name = "CoBanco"
        Me.CoBanco.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoBanco.Size = New System.Drawing.Size(62, 20)
        Me.CoBanco.TabIndex = 26
        '
        'LNombreBanco
        '
        Me.LNombreBanco.AutoSize = True
        Me.LNombreBanco.Location = New System.Drawing.Point(172, 64)
        Me.LNombreBanco.Name = "LNombreBanco"
        Me.LNombreBanco.Size = New System.Drawing.Size(13, 13)
        Me.LNombreBanco.TabIndex = 25
        Me.LNombreBanco.Text = ".."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Banco"
        '
        'CoDocPago
        '
        Me.CoDocPago.Location = New System.Drawing.Point(104, 39)
        Me.CoDocPago.Name = "CoDocPago"
        Me.CoDocPago.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoDocPago.Size = New System.Drawing.Size(62, 20)
        Me.CoDocPago.TabIndex = 23
        '
        'LDocPagoNombre
        '
        Me.LDocPagoNombre.AutoSize = True
        Me.LDocPagoNombre.Location = New System.Drawing.Point(172, 42)
        Me.LDocPagoNombre.Name = "LDocPagoNombre"
        Me.LDocPagoNombre.Size = New System.Drawing.Size(13, 13)
        Me.LDocPagoNombre.TabIndex = 8
        Me.LDocPagoNombre.Text = ".."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Doc. de pago"
        '
        'LFormaPagoNombre
        '
        Me.LFormaPagoNombre.AutoSize = True
        Me.LFormaPagoNombre.Location = New System.Drawing.Point(172, 21)
        Me.LFormaPagoNombre.Name = "LFormaPagoNombre"
        Me.LFormaPagoNombre.Size = New System.Drawing.Size(13, 13)
        Me.LFormaPagoNombre.TabIndex = 5
        Me.LFormaPagoNombre.Text = ".."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Forma de pago"
        '
        'TFechaPago
        '
        Me.TFechaPago.Location = New System.Drawing.Point(104, 87)
        Me.TFechaPago.Name = "TFechaPago"
        Me.TFechaPago.Size = New System.Drawing.Size(97, 20)
        Me.TFechaPago.TabIndex = 1
        '
        'LFechaPago
        '
        Me.LFechaPago.AutoSize = True
        Me.LFechaPago.Location = New System.Drawing.Point(215, 88)
        Me.LFechaPago.Name = "LFechaPago"
        Me.LFechaPago.Size = New System.Drawing.Size(13, 13)
        Me.LFechaPago.TabIndex = 2
        Me.LFechaPago.Text = ".."
        '
        'LLFechaPago
        '
        Me.LLFechaPago.AutoSize = True
        Me.LLFechaPago.Location = New System.Drawing.Point(17, 88)
        Me.LLFechaPago.Name = "LLFechaPago"
        Me.LLFechaPago.Size = New System.Drawing.Size(79, 13)
        Me.LLFechaPago.TabIndex = 0
        Me.LLFechaPago.Text = "Fecha de pago"
        '
        'GrImportes
        '
        Me.GrImportes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrImportes.Controls.Add(Me.LInfoT2)
        Me.GrImportes.Controls.Add(Me.LInfoT1)
        Me.GrImportes.Controls.Add(Me.Label5)
        Me.GrImportes.Controls.Add(Me.LTotal)
        Me.GrImportes.Controls.Add(Me.LBase)
        Me.GrImportes.Controls.Add(Me.TTotal)
        Me.GrImportes.Controls.Add(Me.Label7)
        Me.GrImportes.Controls.Add(Me.Label9)
        Me.GrImportes.Controls.Add(Me.VatLabel)
        Me.GrImportes.Location = New System.Drawing.Point(6, 246)
        Me.GrImportes.Name = "GrImportes"
        Me.GrImportes.Size = New System.Drawing.Size(381, 115)
        Me.GrImportes.TabIndex = 11
        Me.GrImportes.TabStop = False
        Me.GrImportes.Text = "Importes"
        '
        'LInfoT2
        '
        Me.LInfoT2.AutoSize = True
        Me.LInfoT2.Location = New System.Drawing.Point(228, 88)
        Me.LInfoT2.Name = "LInfoT2"
        Me.LInfoT2.Size = New System.Drawing.Size(157, 13)
        Me.LInfoT2.TabIndex = 10
        Me.LInfoT2.Text = "U: Recuperar último documento"
        Me.LInfoT2.Visible = False
        '
        'LInfoT1
        '
        Me.LInfoT1.AutoSize = True
        Me.LInfoT1.Location = New System.Drawing.Point(228, 74)
        Me.LInfoT1.Name = "LInfoT1"
        Me.LInfoT1.Size = New System.Drawing.Size(81, 13)
        Me.LInfoT1.TabIndex = 9
        Me.LInfoT1.Text = "L: Definir líneas"
        Me.LInfoT1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Base"
        '
        'LTotal
        '
        Me.LTotal.AutoSize = True
        Me.LTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotal.Location = New System.Drawing.Point(238, 73)
        Me.LTotal.Name = "LTotal"
        Me.LTotal.Size = New System.Drawing.Size(15, 13)
        Me.LTotal.TabIndex = 8
        Me.LTotal.Text = ".."
        '
        'LBase
        '
        Me.LBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBase.Location = New System.Drawing.Point(111, 14)
        Me.LBase.Name = "LBase"
        Me.LBase.Size = New System.Drawing.Size(117, 20)
        Me.LBase.TabIndex = 1
        Me.LBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTotal
        '
        Me.TTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TTotal.Location = New System.Drawing.Point(111, 77)
        Me.TTotal.Name = "TTotal"
        Me.TTotal.Size = New System.Drawing.Size(117, 20)
        Me.TTotal.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(42, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Iva"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(42, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "&Total"
        '
        'VatLabel
        '
        Me.VatLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VatLabel.Location = New System.Drawing.Point(111, 43)
        Me.VatLabel.Name = "VatLabel"
        Me.VatLabel.Size = New System.Drawing.Size(117, 20)
        Me.VatLabel.TabIndex = 3
        Me.VatLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LProveedorNombre
        '
        Me.LProveedorNombre.AutoSize = True
        Me.LProveedorNombre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LProveedorNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LProveedorNombre.Location = New System.Drawing.Point(297, 32)
        Me.LProveedorNombre.Name = "LProveedorNombre"
        Me.LProveedorNombre.Size = New System.Drawing.Size(15, 13)
        Me.LProveedorNombre.TabIndex = 4
        Me.LProveedorNombre.Text = ".."
        '
        'LReferencia
        '
        Me.LReferencia.AutoSize = True
        Me.LReferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LReferencia.Location = New System.Drawing.Point(240, 83)
        Me.LReferencia.Name = "LReferencia"
        Me.LReferencia.Size = New System.Drawing.Size(15, 13)
        Me.LReferencia.TabIndex = 10
        Me.LReferencia.Text = ".."
        '
        'TReferencia
        '
        Me.TReferencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TReferencia.Location = New System.Drawing.Point(117, 80)
        Me.TReferencia.Name = "TReferencia"
        Me.TReferencia.Size = New System.Drawing.Size(117, 20)
        Me.TReferencia.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(48, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "&Referencia"
        '
        'LProveedor
        '
        Me.LProveedor.AutoSize = True
        Me.LProveedor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LProveedor.Location = New System.Drawing.Point(240, 32)
        Me.LProveedor.Name = "LProveedor"
        Me.LProveedor.Size = New System.Drawing.Size(15, 13)
        Me.LProveedor.TabIndex = 3
        Me.LProveedor.Text = ".."
        '
        'TProveedor
        '
        Me.TProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TProveedor.Location = New System.Drawing.Point(117, 29)
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.Size = New System.Drawing.Size(117, 20)
        Me.TProveedor.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(48, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "&Proveedor"
        '
        'LFecha
        '
        Me.LFecha.AutoSize = True
        Me.LFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFecha.Location = New System.Drawing.Point(240, 57)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(15, 13)
        Me.LFecha.TabIndex = 7
        Me.LFecha.Text = ".."
        '
        'TFecha
        '
        Me.TFecha.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFecha.Location = New System.Drawing.Point(117, 54)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Size = New System.Drawing.Size(117, 20)
        Me.TFecha.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "&Fecha"
        '
        'LVoz
        '
        Me.LVoz.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LVoz.Location = New System.Drawing.Point(469, 69)
        Me.LVoz.Name = "LVoz"
        Me.LVoz.Size = New System.Drawing.Size(235, 27)
        Me.LVoz.TabIndex = 17
        Me.LVoz.Text = "VOZ"
        Me.LVoz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LVoz.Visible = False
        '
        'BProcesar
        '
        Me.BProcesar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BProcesar.Enabled = False
        Me.BProcesar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BProcesar.Image = My.Resources.Resources.services
        Me.BProcesar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BProcesar.Location = New System.Drawing.Point(528, 391)
        Me.BProcesar.Name = "BProcesar"
        Me.BProcesar.Size = New System.Drawing.Size(150, 44)
        Me.BProcesar.TabIndex = 13
        Me.BProcesar.Text = "F3 - Procesar"
        Me.BProcesar.UseVisualStyleBackColor = True
        '
        'TabLog
        '
        Me.TabLog.Controls.Add(Me.LvLog)
        Me.TabLog.Controls.Add(Me.BarraLog)
        Me.TabLog.Location = New System.Drawing.Point(4, 22)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLog.Size = New System.Drawing.Size(767, 458)
        Me.TabLog.TabIndex = 1
        Me.TabLog.Text = "Log"
        Me.TabLog.UseVisualStyleBackColor = True
        '
        'LvLog
        '
        Me.LvLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvLog.FullRowSelect = True
        Me.LvLog.GridLines = True
        Me.LvLog.HideSelection = False
        Me.LvLog.Location = New System.Drawing.Point(3, 28)
        Me.LvLog.Name = "LvLog"
        Me.LvLog.Size = New System.Drawing.Size(761, 427)
        Me.LvLog.TabIndex = 5
        Me.LvLog.UseCompatibleStateImageBehavior = False
        Me.LvLog.View = System.Windows.Forms.View.Details
        '
        'BarraLog
        '
        Me.BarraLog.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Copiar, Me.TSB_Borrar, Me.ToolStripSeparator5, Me.TSB_VerDoc, Me.ToolStripSeparator6, Me.TSB_VerAsiento, Me.ToolStripSeparator7, Me.TSB_VerCartera})
        Me.BarraLog.Location = New System.Drawing.Point(3, 3)
        Me.BarraLog.Name = "BarraLog"
        Me.BarraLog.Size = New System.Drawing.Size(761, 25)
        Me.BarraLog.TabIndex = 0
        Me.BarraLog.Text = "ToolStrip2"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Resources.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "Copiar al portapapeles de Windows"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Borrar.Enabled = False
        Me.TSB_Borrar.Image = My.Resources.Resources.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Borrar.Text = "Borrar log"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_VerDoc
        '
        Me.TSB_VerDoc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_VerDoc.Enabled = False
        Me.TSB_VerDoc.Image = CType(resources.GetObject("TSB_VerDoc.Image"), System.Drawing.Image)
        Me.TSB_VerDoc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VerDoc.Name = "TSB_VerDoc"
        Me.TSB_VerDoc.Size = New System.Drawing.Size(106, 22)
        Me.TSB_VerDoc.Text = "Editar documento"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_VerAsiento
        '
        Me.TSB_VerAsiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_VerAsiento.Enabled = False
        Me.TSB_VerAsiento.Image = CType(resources.GetObject("TSB_VerAsiento.Image"), System.Drawing.Image)
        Me.TSB_VerAsiento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VerAsiento.Name = "TSB_VerAsiento"
        Me.TSB_VerAsiento.Size = New System.Drawing.Size(68, 22)
        Me.TSB_VerAsiento.Text = "Ver asiento"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_VerCartera
        '
        Me.TSB_VerCartera.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_VerCartera.Enabled = False
        Me.TSB_VerCartera.Image = CType(resources.GetObject("TSB_VerCartera.Image"), System.Drawing.Image)
        Me.TSB_VerCartera.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VerCartera.Name = "TSB_VerCartera"
        Me.TSB_VerCartera.Size = New System.Drawing.Size(66, 22)
        Me.TSB_VerCartera.Text = "Ver cartera"
        '
        'TS_Ultimo
        '
        Me.TS_Ultimo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.LTipoDoc, Me.LIdNexus, Me.ToolStripLabel2, Me.LSerie, Me.LNumero, Me.ToolStripSeparator11, Me.LLNumInterno, Me.LNumInterno, Me.ToolStripSeparator8, Me.BAbrirDoc, Me.ToolStripSeparator9, Me.BVerAsiento, Me.ToolStripSeparator10, Me.BVerCartera, Me.ToolStripSeparator13, Me.LLImporte, Me.LTotalDoc})
        Me.TS_Ultimo.Location = New System.Drawing.Point(0, 24)
        Me.TS_Ultimo.Name = "TS_Ultimo"
        Me.TS_Ultimo.Size = New System.Drawing.Size(784, 25)
        Me.TS_Ultimo.TabIndex = 3
        Me.TS_Ultimo.Text = "Ultimo doc"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(169, 22)
        Me.ToolStripLabel1.Text = "Último documento procesado:"
        '
        'LTipoDoc
        '
        Me.LTipoDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LTipoDoc.Name = "LTipoDoc"
        Me.LTipoDoc.Size = New System.Drawing.Size(13, 22)
        Me.LTipoDoc.Text = "F"
        Me.LTipoDoc.ToolTipText = "Tipo de documento"
        '
        'LIdNexus
        '
        Me.LIdNexus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LIdNexus.Name = "LIdNexus"
        Me.LIdNexus.Size = New System.Drawing.Size(14, 22)
        Me.LIdNexus.Text = "0"
        Me.LIdNexus.ToolTipText = "Id del documento en Nexus"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(12, 22)
        Me.ToolStripLabel2.Text = "-"
        Me.ToolStripLabel2.ToolTipText = "Id del documento en Nexus"
        '
        'LSerie
        '
        Me.LSerie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LSerie.Name = "LSerie"
        Me.LSerie.Size = New System.Drawing.Size(12, 22)
        Me.LSerie.Text = "-"
        Me.LSerie.ToolTipText = "Serie"
        '
        'LNumero
        '
        Me.LNumero.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LNumero.Name = "LNumero"
        Me.LNumero.Size = New System.Drawing.Size(12, 22)
        Me.LNumero.Text = "-"
        Me.LNumero.ToolTipText = "Número"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'LLNumInterno
        '
        Me.LLNumInterno.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LLNumInterno.Name = "LLNumInterno"
        Me.LLNumInterno.Size = New System.Drawing.Size(65, 22)
        Me.LLNumInterno.Text = "Nº interno:"
        Me.LLNumInterno.ToolTipText = "Nº interno del asiento en Nexus"
        '
        'LNumInterno
        '
        Me.LNumInterno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LNumInterno.Name = "LNumInterno"
        Me.LNumInterno.Size = New System.Drawing.Size(14, 22)
        Me.LNumInterno.Text = "0"
        Me.LNumInterno.ToolTipText = "Nº interno del asiento en Nexus"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'BAbrirDoc
        '
        Me.BAbrirDoc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BAbrirDoc.Image = CType(resources.GetObject("BAbrirDoc.Image"), System.Drawing.Image)
        Me.BAbrirDoc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BAbrirDoc.Name = "BAbrirDoc"
        Me.BAbrirDoc.Size = New System.Drawing.Size(123, 22)
        Me.BAbrirDoc.Text = "F5-Editar documento"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'BVerAsiento
        '
        Me.BVerAsiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BVerAsiento.Image = CType(resources.GetObject("BVerAsiento.Image"), System.Drawing.Image)
        Me.BVerAsiento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BVerAsiento.Name = "BVerAsiento"
        Me.BVerAsiento.Size = New System.Drawing.Size(85, 22)
        Me.BVerAsiento.Text = "F6-Ver asiento"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'BVerCartera
        '
        Me.BVerCartera.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BVerCartera.Image = CType(resources.GetObject("BVerCartera.Image"), System.Drawing.Image)
        Me.BVerCartera.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BVerCartera.Name = "BVerCartera"
        Me.BVerCartera.Size = New System.Drawing.Size(83, 22)
        Me.BVerCartera.Text = "F7-Ver cartera"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'LLImporte
        '
        Me.LLImporte.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LLImporte.Name = "LLImporte"
        Me.LLImporte.Size = New System.Drawing.Size(100, 22)
        Me.LLImporte.Text = "Total documento:"
        '
        'LTotalDoc
        '
        Me.LTotalDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LTotalDoc.Name = "LTotalDoc"
        Me.LTotalDoc.Size = New System.Drawing.Size(14, 22)
        Me.LTotalDoc.Text = "0"
        Me.LTotalDoc.ToolTipText = "Total documento"
        '
        'Timer1
        '
        '
        'ArchivoSeleccionarEmpresaMenuItem
        '
        Me.ArchivoSeleccionarEmpresaMenuItem.Name = "ArchivoSeleccionarEmpresaMenuItem"
        Me.ArchivoSeleccionarEmpresaMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ArchivoSeleccionarEmpresaMenuItem.Text = "Seleccionar empresa"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(179, 6)
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.TS_Ultimo)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "FMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Docus OCR"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabDocumentos.ResumeLayout(False)
        Me.TabDocumentos.PerformLayout()
        CType(Me.PictDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDatosDocumento.ResumeLayout(False)
        Me.GrDatosDocumento.PerformLayout()
        CType(Me.PanelGenerico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGenerico.ResumeLayout(False)
        Me.PanelGenerico.PerformLayout()
        CType(Me.TGenericoCodPostal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TGenericoNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TGenericoCif.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDetalle.ResumeLayout(False)
        Me.GrDetalle.PerformLayout()
        Me.GrPago.ResumeLayout(False)
        Me.GrPago.PerformLayout()
        CType(Me.CoFormaPago.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoBanco.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoDocPago.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrImportes.ResumeLayout(False)
        Me.GrImportes.PerformLayout()
        Me.TabLog.ResumeLayout(False)
        Me.TabLog.PerformLayout()
        Me.BarraLog.ResumeLayout(False)
        Me.BarraLog.PerformLayout()
        Me.TS_Ultimo.ResumeLayout(False)
        Me.TS_Ultimo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
