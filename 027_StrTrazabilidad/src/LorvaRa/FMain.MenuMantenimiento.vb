Namespace LorvaRa
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        '  
        'SalirToolStripMenuItem
        '  
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '  
        'MantenimientoMenuItem
        '  
        Me.MantenimientoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatosBásicosToolStripMenuItem, Me.ToolStripSeparator4, Me.ArtículosToolStripMenuItem, Me.TercerosToolStripMenuItem, Me.PreciosYTarifasToolStripMenuItem, Me.ToolStripSeparator7, Me.OperacionesDeRegistroDeDatosToolStripMenuItem, Me.TSM_Rol, Me.ProductividadMenuItem, Me.ExpedientesMenuItem, Me.ToolStripSeparator13, Me.VisitasMenuItem, Me.ToolStripSeparator5, Me.TSM_Scic, Me.ToolStripSeparator74, Me.ToolStripMenuItem3, Me.UtilidadesToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripSeparator6, Me.MenuAdministrador})
        Me.MantenimientoMenuItem.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MantenimientoMenuItem.Name = "MantenimientoMenuItem"
        Me.MantenimientoMenuItem.Size = New System.Drawing.Size(101, 20)
        Me.MantenimientoMenuItem.Text = "Mantenimiento"
        '  
        'DatosBásicosToolStripMenuItem
        '  
        Me.DatosBásicosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatosBásicosGeneralesToolStripMenuItem, Me.DatosBasicosMatanzaMenuItem, Me.ToolStripMenuItem6, Me.DatosBásicosDeVentasToolStripMenuItem, Me.DatosBasicosTransformacionMenuItem, Me.DatosBasicosAlmacenesMenuItem, Me.ToolStripSeparator89, Me.DefinicionEtiquetasMenuItem, Me.DefinicionInformesMenuItem})
        Me.DatosBásicosToolStripMenuItem.Name = "DatosBásicosToolStripMenuItem"
        Me.DatosBásicosToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.DatosBásicosToolStripMenuItem.Text = "Datos básicos"
        '  
        'DatosBásicosGeneralesToolStripMenuItem
        '  
        Me.DatosBásicosGeneralesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContadoresToolStripMenuItem, Me.FormasPagoMenuItem, Me.FichasDeCalidadMenuItem, Me.ToolStripMenuItem8, Me.DatosBasicosMarcasMenuItem, Me.LocalizacionMenuItem, Me.DatosBasicosEquivalenciasMenuItem, Me.EstructurasCodigosBarrasMenuItem, Me.CondicionesCompraVentaMenuItem, Me.UnidadesDeMedidaMenuItem, Me.ObservacionesPredefinidasMenuItem, Me.MotivosDevolucionMenuItem})
        Me.DatosBásicosGeneralesToolStripMenuItem.Name = "DatosBásicosGeneralesToolStripMenuItem"
        Me.DatosBásicosGeneralesToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.DatosBásicosGeneralesToolStripMenuItem.Text = "Datos básicos COMUNES"
        '  
        'ContadoresToolStripMenuItem
        '  
        Me.ContadoresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContadoresNumericosMenuItem, Me.ContadoresAlfanumericosMenuItem, Me.TiposDeContadoresMenuItem})
        Me.ContadoresToolStripMenuItem.Name = "ContadoresToolStripMenuItem"
        Me.ContadoresToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ContadoresToolStripMenuItem.Text = "Contadores"
        '  
        'ContadoresNumericosMenuItem
        '  
        Me.ContadoresNumericosMenuItem.Name = "ContadoresNumericosMenuItem"
        Me.ContadoresNumericosMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ContadoresNumericosMenuItem.Text = "Contadores numéricos"
        '  
        'ContadoresAlfanumericosMenuItem
        '  
        Me.ContadoresAlfanumericosMenuItem.Name = "ContadoresAlfanumericosMenuItem"
        Me.ContadoresAlfanumericosMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ContadoresAlfanumericosMenuItem.Text = "Contadores alfanuméricos"
        '  
        'TiposDeContadoresMenuItem
        '  
        Me.TiposDeContadoresMenuItem.Name = "TiposDeContadoresMenuItem"
        Me.TiposDeContadoresMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.TiposDeContadoresMenuItem.Text = "Tipos de contadores"
        '  
        'FormasPagoMenuItem
        '  
        Me.FormasPagoMenuItem.Name = "FormasPagoMenuItem"
        Me.FormasPagoMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.FormasPagoMenuItem.Text = "Formas de pago"
        '  
        'FichasDeCalidadMenuItem
        '  
        Me.FichasDeCalidadMenuItem.Name = "FichasDeCalidadMenuItem"
        Me.FichasDeCalidadMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.FichasDeCalidadMenuItem.Text = "Fichas de calidad"
        '  
        'ToolStripMenuItem8
        '  
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(244, 22)
        Me.ToolStripMenuItem8.Text = "Incidencias"
        '  
        'DatosBasicosMarcasMenuItem
        '  
        Me.DatosBasicosMarcasMenuItem.Name = "DatosBasicosMarcasMenuItem"
        Me.DatosBasicosMarcasMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.DatosBasicosMarcasMenuItem.Text = "Marcas"
        '  
        'LocalizacionMenuItem
        '  
        Me.LocalizacionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LocalizacionZonasMenuItem, Me.LocalizacionMercadosMenuItem, Me.SectoresLocalizacionMenuItem, Me.LocalizacionZonasNielsenMenuItem})
        Me.LocalizacionMenuItem.Name = "LocalizacionMenuItem"
        Me.LocalizacionMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.LocalizacionMenuItem.Text = "Localización"
        '  
        'LocalizacionZonasMenuItem
        '  
        Me.LocalizacionZonasMenuItem.Name = "LocalizacionZonasMenuItem"
        Me.LocalizacionZonasMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.LocalizacionZonasMenuItem.Text = "Zonas"
        '  
        'LocalizacionMercadosMenuItem
        '  
        Me.LocalizacionMercadosMenuItem.Name = "LocalizacionMercadosMenuItem"
        Me.LocalizacionMercadosMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.LocalizacionMercadosMenuItem.Text = "Mercados"
        '  
        'SectoresLocalizacionMenuItem
        '  
        Me.SectoresLocalizacionMenuItem.Name = "SectoresLocalizacionMenuItem"
        Me.SectoresLocalizacionMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SectoresLocalizacionMenuItem.Text = "Sectores"
        '  
        'LocalizacionZonasNielsenMenuItem
        '  
        Me.LocalizacionZonasNielsenMenuItem.Name = "LocalizacionZonasNielsenMenuItem"
        Me.LocalizacionZonasNielsenMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.LocalizacionZonasNielsenMenuItem.Text = "Zonas Nielsen"
        '  
        'DatosBasicosEquivalenciasMenuItem
        '  
        Me.DatosBasicosEquivalenciasMenuItem.Name = "DatosBasicosEquivalenciasMenuItem"
        Me.DatosBasicosEquivalenciasMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.DatosBasicosEquivalenciasMenuItem.Text = "Equivalencias"
        '  
        'EstructurasCodigosBarrasMenuItem
        '  
        Me.EstructurasCodigosBarrasMenuItem.Name = "EstructurasCodigosBarrasMenuItem"
        Me.EstructurasCodigosBarrasMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.EstructurasCodigosBarrasMenuItem.Text = "Estructuras de códigos de barras"
        '  
        'CondicionesCompraVentaMenuItem
        '  
        Me.CondicionesCompraVentaMenuItem.Name = "CondicionesCompraVentaMenuItem"
        Me.CondicionesCompraVentaMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.CondicionesCompraVentaMenuItem.Text = "Condiciones de compra/venta"
        '  
        'UnidadesDeMedidaMenuItem
        '  
        Me.UnidadesDeMedidaMenuItem.Name = "UnidadesDeMedidaMenuItem"
        Me.UnidadesDeMedidaMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.UnidadesDeMedidaMenuItem.Text = "Unidades de medida"
        '  
        'ObservacionesPredefinidasMenuItem
        '  
        Me.ObservacionesPredefinidasMenuItem.Name = "ObservacionesPredefinidasMenuItem"
        Me.ObservacionesPredefinidasMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ObservacionesPredefinidasMenuItem.Text = "Observaciones predefinidas"
        '  
        'MotivosDevolucionMenuItem
        '  
        Me.MotivosDevolucionMenuItem.Name = "MotivosDevolucionMenuItem"
        Me.MotivosDevolucionMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.MotivosDevolucionMenuItem.Text = "Motivos de devoluciones"
        '  
        'DatosBasicosMatanzaMenuItem
        '  
        Me.DatosBasicosMatanzaMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatosBasicosMatanzaTiposSacrificioMenuItem})
        Me.DatosBasicosMatanzaMenuItem.Name = "DatosBasicosMatanzaMenuItem"
        Me.DatosBasicosMatanzaMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.DatosBasicosMatanzaMenuItem.Text = "Datos básicos SACRIFICIO"
        '  
        'DatosBasicosMatanzaTiposSacrificioMenuItem
        '  
        Me.DatosBasicosMatanzaTiposSacrificioMenuItem.Name = "DatosBasicosMatanzaTiposSacrificioMenuItem"
        Me.DatosBasicosMatanzaTiposSacrificioMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.DatosBasicosMatanzaTiposSacrificioMenuItem.Text = "Tipos de sacrificio"
        '  
        'ToolStripMenuItem6
        '  
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DepositosOrigenMenuItem, Me.ClasificacionRecepcionMenuItem, Me.ComprasObservacionesRecepcionMenuItem, Me.ObservacionesPredefinidasDesgloseMenuItem})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(271, 22)
        Me.ToolStripMenuItem6.Text = "Datos básicos de COMPRAS"
        '  
        'DepositosOrigenMenuItem
        '  
        Me.DepositosOrigenMenuItem.Name = "DepositosOrigenMenuItem"
        Me.DepositosOrigenMenuItem.Size = New System.Drawing.Size(400, 22)
        Me.DepositosOrigenMenuItem.Text = "Depósitos origen de la mercancía de recepción"
        '  
        'ClasificacionRecepcionMenuItem
        '  
        Me.ClasificacionRecepcionMenuItem.Name = "ClasificacionRecepcionMenuItem"
        Me.ClasificacionRecepcionMenuItem.Size = New System.Drawing.Size(400, 22)
        Me.ClasificacionRecepcionMenuItem.Text = "Clasificación de artículos de recepción"
        '  
        'ComprasObservacionesRecepcionMenuItem
        '  
        Me.ComprasObservacionesRecepcionMenuItem.Name = "ComprasObservacionesRecepcionMenuItem"
        Me.ComprasObservacionesRecepcionMenuItem.Size = New System.Drawing.Size(400, 22)
        Me.ComprasObservacionesRecepcionMenuItem.Text = "Observaciones predefinidas de recepción"
        '  
        'ObservacionesPredefinidasDesgloseMenuItem
        '  
        Me.ObservacionesPredefinidasDesgloseMenuItem.Name = "ObservacionesPredefinidasDesgloseMenuItem"
        Me.ObservacionesPredefinidasDesgloseMenuItem.Size = New System.Drawing.Size(400, 22)
        Me.ObservacionesPredefinidasDesgloseMenuItem.Text = "Observaciones predefinidas al desglosar pesadas de recepción"
        '  
        'DatosBásicosDeVentasToolStripMenuItem
        '  
        Me.DatosBásicosDeVentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VentasAgentesYRepartidoresMenuItem, Me.VentasRutasMenuItem, Me.VehiculosMenuItem, Me.ToolStripSeparator99, Me.TiposDeFacturacionMenuItem, Me.VentasEnvasesMenuItem, Me.VentasMotivosModificacionAlbaranesMenuItem, Me.VentasAlbChecksMenuItem, Me.ToolStripSeparator36, Me.LíneasCalculadasEnAlbaranesToolStripMenuItem})
        Me.DatosBásicosDeVentasToolStripMenuItem.Name = "DatosBásicosDeVentasToolStripMenuItem"
        Me.DatosBásicosDeVentasToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.DatosBásicosDeVentasToolStripMenuItem.Text = "Datos básicos de VENTAS"
        '  
        'VentasAgentesYRepartidoresMenuItem
        '  
        Me.VentasAgentesYRepartidoresMenuItem.Name = "VentasAgentesYRepartidoresMenuItem"
        Me.VentasAgentesYRepartidoresMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.VentasAgentesYRepartidoresMenuItem.Text = "Agentes y repartidores"
        '  
        'VentasRutasMenuItem
        '  
        Me.VentasRutasMenuItem.Name = "VentasRutasMenuItem"
        Me.VentasRutasMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.VentasRutasMenuItem.Text = "Rutas"
        '  
        'VehiculosMenuItem
        '  
        Me.VehiculosMenuItem.Name = "VehiculosMenuItem"
        Me.VehiculosMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.VehiculosMenuItem.Text = "Vehículos"
        '  
        'ToolStripSeparator99
        '  
        Me.ToolStripSeparator99.Name = "ToolStripSeparator99"
        Me.ToolStripSeparator99.Size = New System.Drawing.Size(240, 6)
        '  
        'TiposDeFacturacionMenuItem
        '  
        Me.TiposDeFacturacionMenuItem.Name = "TiposDeFacturacionMenuItem"
        Me.TiposDeFacturacionMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.TiposDeFacturacionMenuItem.Text = "Tipos de facturación"
        '  
        'VentasEnvasesMenuItem
        '  
        Me.VentasEnvasesMenuItem.Name = "VentasEnvasesMenuItem"
        Me.VentasEnvasesMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.VentasEnvasesMenuItem.Text = "Envases"
        '  
        'VentasMotivosModificacionAlbaranesMenuItem
        '  
        Me.VentasMotivosModificacionAlbaranesMenuItem.Name = "VentasMotivosModificacionAlbaranesMenuItem"
        Me.VentasMotivosModificacionAlbaranesMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.VentasMotivosModificacionAlbaranesMenuItem.Text = "Motivos modificación albaranes"
        '  
        'VentasAlbChecksMenuItem
        '  
        Me.VentasAlbChecksMenuItem.Name = "VentasAlbChecksMenuItem"
        Me.VentasAlbChecksMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.VentasAlbChecksMenuItem.Text = "Checks en albaranes"
        '  
        'ToolStripSeparator36
        '  
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(240, 6)
        '  
        'LíneasCalculadasEnAlbaranesToolStripMenuItem
        '  
        Me.LíneasCalculadasEnAlbaranesToolStripMenuItem.Name = "LíneasCalculadasEnAlbaranesToolStripMenuItem"
        Me.LíneasCalculadasEnAlbaranesToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.LíneasCalculadasEnAlbaranesToolStripMenuItem.Text = "Líneas calculadas en albaranes"
        '  
        'DatosBasicosTransformacionMenuItem
        '  
        Me.DatosBasicosTransformacionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiposDeRegistrosMenuItem, Me.TiposDeTransformacionMenuItem, Me.TransformacionProcesosMenuItem, Me.ToolStripSeparator107, Me.DespiecesMenuItem, Me.TransformacionSeriesMenuItem, Me.TransformacionOperariosMenuItem, Me.TransformacionAcabadosMenuItem, Me.TransformacionTiposDeCajaMenuItem, Me.TransformacionTiposPaletMenuItem, Me.ToolStripSeparator97, Me.ModuloProduccionMenuItem})
        Me.DatosBasicosTransformacionMenuItem.Name = "DatosBasicosTransformacionMenuItem"
        Me.DatosBasicosTransformacionMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.DatosBasicosTransformacionMenuItem.Text = "Datos básicos de TRANSFORMACIÓN"
        '  
        'TiposDeRegistrosMenuItem
        '  
        Me.TiposDeRegistrosMenuItem.Name = "TiposDeRegistrosMenuItem"
        Me.TiposDeRegistrosMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TiposDeRegistrosMenuItem.Text = "Tipos de registros de pesaje"
        '  
        'TiposDeTransformacionMenuItem
        '  
        Me.TiposDeTransformacionMenuItem.Name = "TiposDeTransformacionMenuItem"
        Me.TiposDeTransformacionMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TiposDeTransformacionMenuItem.Text = "Tipos de transformación"
        '  
        'TransformacionProcesosMenuItem
        '  
        Me.TransformacionProcesosMenuItem.Name = "TransformacionProcesosMenuItem"
        Me.TransformacionProcesosMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TransformacionProcesosMenuItem.Text = "Procesos"
        '  
        'ToolStripSeparator107
        '  
        Me.ToolStripSeparator107.Name = "ToolStripSeparator107"
        Me.ToolStripSeparator107.Size = New System.Drawing.Size(215, 6)
        '  
        'DespiecesMenuItem
        '  
        Me.DespiecesMenuItem.Name = "DespiecesMenuItem"
        Me.DespiecesMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.DespiecesMenuItem.Text = "Despieces"
        '  
        'TransformacionSeriesMenuItem
        '  
        Me.TransformacionSeriesMenuItem.Name = "TransformacionSeriesMenuItem"
        Me.TransformacionSeriesMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TransformacionSeriesMenuItem.Text = "Series de producción"
        '  
        'TransformacionOperariosMenuItem
        '  
        Me.TransformacionOperariosMenuItem.Name = "TransformacionOperariosMenuItem"
        Me.TransformacionOperariosMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TransformacionOperariosMenuItem.Text = "Operarios"
        '  
        'TransformacionAcabadosMenuItem
        '  
        Me.TransformacionAcabadosMenuItem.Name = "TransformacionAcabadosMenuItem"
        Me.TransformacionAcabadosMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TransformacionAcabadosMenuItem.Text = "Acabados"
        '  
        'TransformacionTiposDeCajaMenuItem
        '  
        Me.TransformacionTiposDeCajaMenuItem.Name = "TransformacionTiposDeCajaMenuItem"
        Me.TransformacionTiposDeCajaMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TransformacionTiposDeCajaMenuItem.Text = "Tipos de caja"
        '  
        'TransformacionTiposPaletMenuItem
        '  
        Me.TransformacionTiposPaletMenuItem.Name = "TransformacionTiposPaletMenuItem"
        Me.TransformacionTiposPaletMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TransformacionTiposPaletMenuItem.Text = "Tipos de palet"
        '  
        'ToolStripSeparator97
        '  
        Me.ToolStripSeparator97.Name = "ToolStripSeparator97"
        Me.ToolStripSeparator97.Size = New System.Drawing.Size(215, 6)
        '  
        'ModuloProduccionMenuItem
        '  
        Me.ModuloProduccionMenuItem.Name = "ModuloProduccionMenuItem"
        Me.ModuloProduccionMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ModuloProduccionMenuItem.Text = "Producción"
        '  
        'DatosBasicosAlmacenesMenuItem
        '  
        Me.DatosBasicosAlmacenesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatosBasicosAlmacenesMaestroMenuItem, Me.DatosBasicosAlmacenesTiposMenuItem, Me.ToolStripSeparator31, Me.UbicacionesMenuItem, Me.AmacenPosicionesMenuItem, Me.ToolStripSeparator90, Me.AlamcenEtiquetasDeUbicacionMenuItem, Me.AlmacenEtiquetasDePosicionMenuItem})
        Me.DatosBasicosAlmacenesMenuItem.Name = "DatosBasicosAlmacenesMenuItem"
        Me.DatosBasicosAlmacenesMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.DatosBasicosAlmacenesMenuItem.Text = "Datos básicos de ALMACENES"
        '  
        'DatosBasicosAlmacenesMaestroMenuItem
        '  
        Me.DatosBasicosAlmacenesMaestroMenuItem.Name = "DatosBasicosAlmacenesMaestroMenuItem"
        Me.DatosBasicosAlmacenesMaestroMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.DatosBasicosAlmacenesMaestroMenuItem.Text = "Almacenes"
        '  
        'DatosBasicosAlmacenesTiposMenuItem
        '  
        Me.DatosBasicosAlmacenesTiposMenuItem.Name = "DatosBasicosAlmacenesTiposMenuItem"
        Me.DatosBasicosAlmacenesTiposMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.DatosBasicosAlmacenesTiposMenuItem.Text = "Tipos de almacén"
        '  
        'ToolStripSeparator31
        '  
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(264, 6)
        '  
        'UbicacionesMenuItem
        '  
        Me.UbicacionesMenuItem.Name = "UbicacionesMenuItem"
        Me.UbicacionesMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.UbicacionesMenuItem.Text = "Ubicaciones"
        '  
        'AmacenPosicionesMenuItem
        '  
        Me.AmacenPosicionesMenuItem.Name = "AmacenPosicionesMenuItem"
        Me.AmacenPosicionesMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.AmacenPosicionesMenuItem.Text = "Posiciones"
        '  
        'ToolStripSeparator90
        '  
        Me.ToolStripSeparator90.Name = "ToolStripSeparator90"
        Me.ToolStripSeparator90.Size = New System.Drawing.Size(264, 6)
        '  
        'AlamcenEtiquetasDeUbicacionMenuItem
        '  
        Me.AlamcenEtiquetasDeUbicacionMenuItem.Name = "AlamcenEtiquetasDeUbicacionMenuItem"
        Me.AlamcenEtiquetasDeUbicacionMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.AlamcenEtiquetasDeUbicacionMenuItem.Text = "Obtener etiquetas de las ubicaciones"
        '  
        'AlmacenEtiquetasDePosicionMenuItem
        '  
        Me.AlmacenEtiquetasDePosicionMenuItem.Name = "AlmacenEtiquetasDePosicionMenuItem"
        Me.AlmacenEtiquetasDePosicionMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.AlmacenEtiquetasDePosicionMenuItem.Text = "Obtener etiquetas de las posiciones"
        '  
        'ToolStripSeparator89
        '  
        Me.ToolStripSeparator89.Name = "ToolStripSeparator89"
        Me.ToolStripSeparator89.Size = New System.Drawing.Size(268, 6)
        '  
        'DefinicionEtiquetasMenuItem
        '  
        Me.DefinicionEtiquetasMenuItem.Name = "DefinicionEtiquetasMenuItem"
        Me.DefinicionEtiquetasMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.DefinicionEtiquetasMenuItem.Text = "Definición de ETIQUETAS"
        '  
        'DefinicionInformesMenuItem
        '  
        Me.DefinicionInformesMenuItem.Name = "DefinicionInformesMenuItem"
        Me.DefinicionInformesMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.DefinicionInformesMenuItem.Text = "Definición de INFORMES"
        '  
        'ToolStripSeparator4
        '  
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(244, 6)
        '  
        'ArtículosToolStripMenuItem
        '  
        Me.ArtículosToolStripMenuItem.Image = Global.My.Resources.Imagenes.BBDD_16
        Me.ArtículosToolStripMenuItem.Name = "ArtículosToolStripMenuItem"
        Me.ArtículosToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ArtículosToolStripMenuItem.Text = "Artículos"
        '  
        'TercerosToolStripMenuItem
        '  
        Me.TercerosToolStripMenuItem.Image = Global.My.Resources.Imagenes.Cara_16
        Me.TercerosToolStripMenuItem.Name = "TercerosToolStripMenuItem"
        Me.TercerosToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.TercerosToolStripMenuItem.Text = "Terceros"
        '  
        'PreciosYTarifasToolStripMenuItem
        '  
        Me.PreciosYTarifasToolStripMenuItem.Image = Global.My.Resources.Imagenes.Coste
        Me.PreciosYTarifasToolStripMenuItem.Name = "PreciosYTarifasToolStripMenuItem"
        Me.PreciosYTarifasToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.PreciosYTarifasToolStripMenuItem.Text = "Precios y tarifas"
        '  
        'ToolStripSeparator7
        '  
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(244, 6)
        '  
        'OperacionesDeRegistroDeDatosToolStripMenuItem
        '  
        Me.OperacionesDeRegistroDeDatosToolStripMenuItem.Image = Global.My.Resources.Imagenes.BarCodeHS
        Me.OperacionesDeRegistroDeDatosToolStripMenuItem.Name = "OperacionesDeRegistroDeDatosToolStripMenuItem"
        Me.OperacionesDeRegistroDeDatosToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.OperacionesDeRegistroDeDatosToolStripMenuItem.Text = "Operaciones de registro de datos"
        '  
        'TSM_Rol
        '  
        Me.TSM_Rol.Image = Global.My.Resources.Imagenes.HtmlBalanceBracesHS
        Me.TSM_Rol.Name = "TSM_Rol"
        Me.TSM_Rol.Size = New System.Drawing.Size(247, 22)
        Me.TSM_Rol.Text = "Rol de pesos"
        '  
        'ProductividadMenuItem
        '  
        Me.ProductividadMenuItem.Image = Global.My.Resources.Imagenes.ExpirationHS
        Me.ProductividadMenuItem.Name = "ProductividadMenuItem"
        Me.ProductividadMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ProductividadMenuItem.Text = "Productividad"
        '  
        'ExpedientesMenuItem
        '  
        Me.ExpedientesMenuItem.Name = "ExpedientesMenuItem"
        Me.ExpedientesMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ExpedientesMenuItem.Text = "Expedientes"
        '  
        'ToolStripSeparator13
        '  
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(244, 6)
        '  
        'VisitasMenuItem
        '  
        Me.VisitasMenuItem.Name = "VisitasMenuItem"
        Me.VisitasMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.VisitasMenuItem.Text = "Visitas"
        '  
        'ToolStripSeparator5
        '  
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(244, 6)
        '  
        'TSM_Scic
        '  
        Me.TSM_Scic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScicProgramaMenuItem, Me.ScicOperacionesMenuItem, Me.ToolStripSeparator78, Me.ScicRomaneoMenuItem, Me.ScicTransformacionMenuItem, Me.ScicVentasMenuItem, Me.ToolStripSeparator77, Me.ScicObsoletoMenuItem})
        Me.TSM_Scic.Image = Global.My.Resources.Imagenes.SCIC
        Me.TSM_Scic.Name = "TSM_Scic"
        Me.TSM_Scic.Size = New System.Drawing.Size(247, 22)
        Me.TSM_Scic.Text = "SCIC"
        '  
        'ScicProgramaMenuItem
        '  
        Me.ScicProgramaMenuItem.Name = "ScicProgramaMenuItem"
        Me.ScicProgramaMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ScicProgramaMenuItem.Text = "Programa"
        '  
        'ScicOperacionesMenuItem
        '  
        Me.ScicOperacionesMenuItem.Name = "ScicOperacionesMenuItem"
        Me.ScicOperacionesMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ScicOperacionesMenuItem.Text = "Operaciones y pesaje"
        '  
        'ToolStripSeparator78
        '  
        Me.ToolStripSeparator78.Name = "ToolStripSeparator78"
        Me.ToolStripSeparator78.Size = New System.Drawing.Size(182, 6)
        '  
        'ScicRomaneoMenuItem
        '  
        Me.ScicRomaneoMenuItem.Name = "ScicRomaneoMenuItem"
        Me.ScicRomaneoMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ScicRomaneoMenuItem.Text = "Matanza"
        '  
        'ScicTransformacionMenuItem
        '  
        Me.ScicTransformacionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScicEscandalloMenuItem, Me.ToolStripSeparator79, Me.ScicEntradaTransformacionMenuItem, Me.ScicPesajePiezasMenuItem, Me.ScicPesajeProductoMenuItem, Me.ToolStripSeparator80, Me.ScicListaPtMenuItem, Me.ScicListaLotesFinalesMenuItem})
        Me.ScicTransformacionMenuItem.Name = "ScicTransformacionMenuItem"
        Me.ScicTransformacionMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ScicTransformacionMenuItem.Text = "Transformación"
        '  
        'ScicEscandalloMenuItem
        '  
        Me.ScicEscandalloMenuItem.Name = "ScicEscandalloMenuItem"
        Me.ScicEscandalloMenuItem.Size = New System.Drawing.Size(316, 22)
        Me.ScicEscandalloMenuItem.Text = "Escandallo"
        '  
        'ToolStripSeparator79
        '  
        Me.ToolStripSeparator79.Name = "ToolStripSeparator79"
        Me.ToolStripSeparator79.Size = New System.Drawing.Size(313, 6)
        '  
        'ScicEntradaTransformacionMenuItem
        '  
        Me.ScicEntradaTransformacionMenuItem.Name = "ScicEntradaTransformacionMenuItem"
        Me.ScicEntradaTransformacionMenuItem.Size = New System.Drawing.Size(316, 22)
        Me.ScicEntradaTransformacionMenuItem.Text = "Registrar entrada a transformación"
        '  
        'ScicPesajePiezasMenuItem
        '  
        Me.ScicPesajePiezasMenuItem.Name = "ScicPesajePiezasMenuItem"
        Me.ScicPesajePiezasMenuItem.Size = New System.Drawing.Size(316, 22)
        Me.ScicPesajePiezasMenuItem.Text = "Pesaje de piezas"
        '  
        'ScicPesajeProductoMenuItem
        '  
        Me.ScicPesajeProductoMenuItem.Name = "ScicPesajeProductoMenuItem"
        Me.ScicPesajeProductoMenuItem.Size = New System.Drawing.Size(316, 22)
        Me.ScicPesajeProductoMenuItem.Text = "Pesaje de producto terminado"
        '  
        'ToolStripSeparator80
        '  
        Me.ToolStripSeparator80.Name = "ToolStripSeparator80"
        Me.ToolStripSeparator80.Size = New System.Drawing.Size(313, 6)
        '  
        'ScicListaPtMenuItem
        '  
        Me.ScicListaPtMenuItem.Name = "ScicListaPtMenuItem"
        Me.ScicListaPtMenuItem.Size = New System.Drawing.Size(316, 22)
        Me.ScicListaPtMenuItem.Text = "Lista de producto terminado"
        '  
        'ScicListaLotesFinalesMenuItem
        '  
        Me.ScicListaLotesFinalesMenuItem.Name = "ScicListaLotesFinalesMenuItem"
        Me.ScicListaLotesFinalesMenuItem.Size = New System.Drawing.Size(316, 22)
        Me.ScicListaLotesFinalesMenuItem.Text = "Lista de lotes finales (referenciados al artículo)"
        '  
        'ScicVentasMenuItem
        '  
        Me.ScicVentasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScicNuevoPedidoVentaMenuItem, Me.ScicListaPedidosMenuItem, Me.ToolStripSeparator81, Me.ScicNuevoAlbaranDirectoMenuItem, Me.ScicNuevoAlbaranDevolucionMenuItem, Me.ScicNuevoAlbaranFicticioMenuItem, Me.ScicListaAlbaranesVentaMenuItem1, Me.ToolStripSeparator86, Me.ScicNuevoMovInternoMenuItem, Me.ScicGenerarAbonosPorConsumoMenuItem, Me.ToolStripSeparator87, Me.ScicConfiguracionVentasMenuItem})
        Me.ScicVentasMenuItem.Name = "ScicVentasMenuItem"
        Me.ScicVentasMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ScicVentasMenuItem.Text = "Ventas"
        '  
        'ScicNuevoPedidoVentaMenuItem
        '  
        Me.ScicNuevoPedidoVentaMenuItem.Name = "ScicNuevoPedidoVentaMenuItem"
        Me.ScicNuevoPedidoVentaMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ScicNuevoPedidoVentaMenuItem.Text = "Nuevo pedido"
        '  
        'ScicListaPedidosMenuItem
        '  
        Me.ScicListaPedidosMenuItem.Name = "ScicListaPedidosMenuItem"
        Me.ScicListaPedidosMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ScicListaPedidosMenuItem.Text = "Lista de pedidos"
        '  
        'ToolStripSeparator81
        '  
        Me.ToolStripSeparator81.Name = "ToolStripSeparator81"
        Me.ToolStripSeparator81.Size = New System.Drawing.Size(228, 6)
        '  
        'ScicNuevoAlbaranDirectoMenuItem
        '  
        Me.ScicNuevoAlbaranDirectoMenuItem.Name = "ScicNuevoAlbaranDirectoMenuItem"
        Me.ScicNuevoAlbaranDirectoMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ScicNuevoAlbaranDirectoMenuItem.Text = "Nuevo albarán directo"
        '  
        'ScicNuevoAlbaranDevolucionMenuItem
        '  
        Me.ScicNuevoAlbaranDevolucionMenuItem.Name = "ScicNuevoAlbaranDevolucionMenuItem"
        Me.ScicNuevoAlbaranDevolucionMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ScicNuevoAlbaranDevolucionMenuItem.Text = "Nuevo albarán devolución"
        '  
        'ScicNuevoAlbaranFicticioMenuItem
        '  
        Me.ScicNuevoAlbaranFicticioMenuItem.Name = "ScicNuevoAlbaranFicticioMenuItem"
        Me.ScicNuevoAlbaranFicticioMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ScicNuevoAlbaranFicticioMenuItem.Text = "Nuevo albarán fábrica"
        '  
        'ScicListaAlbaranesVentaMenuItem1
        '  
        Me.ScicListaAlbaranesVentaMenuItem1.Name = "ScicListaAlbaranesVentaMenuItem1"
        Me.ScicListaAlbaranesVentaMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.ScicListaAlbaranesVentaMenuItem1.Text = "Lista de albaranes"
        '  
        'ToolStripSeparator86
        '  
        Me.ToolStripSeparator86.Name = "ToolStripSeparator86"
        Me.ToolStripSeparator86.Size = New System.Drawing.Size(228, 6)
        '  
        'ScicNuevoMovInternoMenuItem
        '  
        Me.ScicNuevoMovInternoMenuItem.Name = "ScicNuevoMovInternoMenuItem"
        Me.ScicNuevoMovInternoMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ScicNuevoMovInternoMenuItem.Text = "Nuevo movimiento interno"
        '  
        'ScicGenerarAbonosPorConsumoMenuItem
        '  
        Me.ScicGenerarAbonosPorConsumoMenuItem.Name = "ScicGenerarAbonosPorConsumoMenuItem"
        Me.ScicGenerarAbonosPorConsumoMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ScicGenerarAbonosPorConsumoMenuItem.Text = "Generar abonos por consumo"
        '  
        'ToolStripSeparator87
        '  
        Me.ToolStripSeparator87.Name = "ToolStripSeparator87"
        Me.ToolStripSeparator87.Size = New System.Drawing.Size(228, 6)
        '  
        'ScicConfiguracionVentasMenuItem
        '  
        Me.ScicConfiguracionVentasMenuItem.Name = "ScicConfiguracionVentasMenuItem"
        Me.ScicConfiguracionVentasMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ScicConfiguracionVentasMenuItem.Text = "Configuración de ventas"
        '  
        'ToolStripSeparator77
        '  
        Me.ToolStripSeparator77.Name = "ToolStripSeparator77"
        Me.ToolStripSeparator77.Size = New System.Drawing.Size(182, 6)
        '  
        'ScicObsoletoMenuItem
        '  
        Me.ScicObsoletoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScicComprasRecepcionMenuItem, Me.ScicExpedicionMenuItem, Me.ToolStripSeparator84, Me.ScicEdiOrdersMenuItem, Me.ScicEdiDesadvMenuItem, Me.ToolStripSeparator85, Me.ScicBtpMenuItem, Me.ScicAgendaMenuItem, Me.ScicIncidenciasMenuItem, Me.ScicExpedientesMenuItem, Me.ScicTpvMenuItem, Me.ScicDevolucionDeEnvasesMenuItem, Me.ToolStripSeparator88, Me.PocketPcMenuItem})
        Me.ScicObsoletoMenuItem.Name = "ScicObsoletoMenuItem"
        Me.ScicObsoletoMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ScicObsoletoMenuItem.Text = "Obsoleto (no usar)"
        '  
        'ScicComprasRecepcionMenuItem
        '  
        Me.ScicComprasRecepcionMenuItem.Name = "ScicComprasRecepcionMenuItem"
        Me.ScicComprasRecepcionMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScicComprasRecepcionMenuItem.Text = "Recepción"
        '  
        'ScicExpedicionMenuItem
        '  
        Me.ScicExpedicionMenuItem.Name = "ScicExpedicionMenuItem"
        Me.ScicExpedicionMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScicExpedicionMenuItem.Text = "Expedición"
        '  
        'ToolStripSeparator84
        '  
        Me.ToolStripSeparator84.Name = "ToolStripSeparator84"
        Me.ToolStripSeparator84.Size = New System.Drawing.Size(246, 6)
        '  
        'ScicEdiOrdersMenuItem
        '  
        Me.ScicEdiOrdersMenuItem.Name = "ScicEdiOrdersMenuItem"
        Me.ScicEdiOrdersMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScicEdiOrdersMenuItem.Text = "Edi - Importar pedidos"
        '  
        'ScicEdiDesadvMenuItem
        '  
        Me.ScicEdiDesadvMenuItem.Name = "ScicEdiDesadvMenuItem"
        Me.ScicEdiDesadvMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScicEdiDesadvMenuItem.Text = "Edi - Generar aviso de expedición"
        '  
        'ToolStripSeparator85
        '  
        Me.ToolStripSeparator85.Name = "ToolStripSeparator85"
        Me.ToolStripSeparator85.Size = New System.Drawing.Size(246, 6)
        '  
        'ScicBtpMenuItem
        '  
        Me.ScicBtpMenuItem.Name = "ScicBtpMenuItem"
        Me.ScicBtpMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScicBtpMenuItem.Text = "Programador de tareas"
        '  
        'ScicAgendaMenuItem
        '  
        Me.ScicAgendaMenuItem.Name = "ScicAgendaMenuItem"
        Me.ScicAgendaMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScicAgendaMenuItem.Text = "Agenda"
        '  
        'ScicIncidenciasMenuItem
        '  
        Me.ScicIncidenciasMenuItem.Name = "ScicIncidenciasMenuItem"
        Me.ScicIncidenciasMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScicIncidenciasMenuItem.Text = "Incidencias"
        '  
        'ScicExpedientesMenuItem
        '  
        Me.ScicExpedientesMenuItem.Name = "ScicExpedientesMenuItem"
        Me.ScicExpedientesMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScicExpedientesMenuItem.Text = "Expedientes"
        '  
        'ScicTpvMenuItem
        '  
        Me.ScicTpvMenuItem.Name = "ScicTpvMenuItem"
        Me.ScicTpvMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScicTpvMenuItem.Text = "Tpv"
        '  
        'ScicDevolucionDeEnvasesMenuItem
        '  
        Me.ScicDevolucionDeEnvasesMenuItem.Name = "ScicDevolucionDeEnvasesMenuItem"
        Me.ScicDevolucionDeEnvasesMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScicDevolucionDeEnvasesMenuItem.Text = "Devolución de envases"
        '  
        'ToolStripSeparator88
        '  
        Me.ToolStripSeparator88.Name = "ToolStripSeparator88"
        Me.ToolStripSeparator88.Size = New System.Drawing.Size(246, 6)
        '  
        'PocketPcMenuItem
        '  
        Me.PocketPcMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScicPocketPCExportarMenuItem, Me.ScicPocketPCImportarMenuItem})
        Me.PocketPcMenuItem.Name = "PocketPcMenuItem"
        Me.PocketPcMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.PocketPcMenuItem.Text = "Pocket PC"
        '  
        'ScicPocketPCExportarMenuItem
        '  
        Me.ScicPocketPCExportarMenuItem.Name = "ScicPocketPCExportarMenuItem"
        Me.ScicPocketPCExportarMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ScicPocketPCExportarMenuItem.Text = "Exportar datos"
        '  
        'ScicPocketPCImportarMenuItem
        '  
        Me.ScicPocketPCImportarMenuItem.Name = "ScicPocketPCImportarMenuItem"
        Me.ScicPocketPCImportarMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ScicPocketPCImportarMenuItem.Text = "Importar datos"
        '  
        'ToolStripSeparator74
        '  
        Me.ToolStripSeparator74.Name = "ToolStripSeparator74"
        Me.ToolStripSeparator74.Size = New System.Drawing.Size(244, 6)
        '  
        'ToolStripMenuItem3
        '  
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BizerbaImportarRegistrosMenuItem, Me.BizerbaExportarMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(247, 22)
        Me.ToolStripMenuItem3.Text = "Bizerba"
        '  
        'BizerbaImportarRegistrosMenuItem
        '  
        Me.BizerbaImportarRegistrosMenuItem.Name = "BizerbaImportarRegistrosMenuItem"
        Me.BizerbaImportarRegistrosMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.BizerbaImportarRegistrosMenuItem.Text = "Importar registros"
        '  
        'BizerbaExportarMenuItem
        '  
        Me.BizerbaExportarMenuItem.Name = "BizerbaExportarMenuItem"
        Me.BizerbaExportarMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.BizerbaExportarMenuItem.Text = "Exportar datos"
        '  
        'UtilidadesToolStripMenuItem
        '  
        Me.UtilidadesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem, Me.CálculoDeLetraDeNIFToolStripMenuItem, Me.CalculoDeDCDeCuentasBancariasToolStripMenuItem, Me.ToolStripSeparator8, Me.FechasMenuItem, Me.ToolStripSeparator9, Me.TareasMenuItem, Me.UtilidadProcesarArchivosTextoMenuItem, Me.TemporizadorToolStripMenuItem, Me.ToolStripSeparator23, Me.PruebasPlcMenuItem, Me.ToolStripSeparator69, Me.ImprimirLasEtiquetasDeOtroTerminalToolStripMenuItem, Me.ToolStripSeparator76, Me.EjecutarComandoToolStripMenuItem, Me.ToolStripSeparator100, Me.CambiarMotorInformesMenuItem})
        Me.UtilidadesToolStripMenuItem.Name = "UtilidadesToolStripMenuItem"
        Me.UtilidadesToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.UtilidadesToolStripMenuItem.Text = "Utilidades"
        '  
        'CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem
        '  
        Me.CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem.Name = "CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem"
        Me.CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem.Text = "Cálculo de dígito de control de códigos EAN"
        '  
        'CálculoDeLetraDeNIFToolStripMenuItem
        '  
        Me.CálculoDeLetraDeNIFToolStripMenuItem.Name = "CálculoDeLetraDeNIFToolStripMenuItem"
        Me.CálculoDeLetraDeNIFToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.CálculoDeLetraDeNIFToolStripMenuItem.Text = "Cálculo de letra de NIF, CIF"
        '  
        'CalculoDeDCDeCuentasBancariasToolStripMenuItem
        '  
        Me.CalculoDeDCDeCuentasBancariasToolStripMenuItem.Name = "CalculoDeDCDeCuentasBancariasToolStripMenuItem"
        Me.CalculoDeDCDeCuentasBancariasToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.CalculoDeDCDeCuentasBancariasToolStripMenuItem.Text = "Calculo de DC de cuentas bancarias"
        '  
        'ToolStripSeparator8
        '  
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(305, 6)
        '  
        'FechasMenuItem
        '  
        Me.FechasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculoFechaJulianaMenuItem, Me.CalcularFechaDelIDMenuItem, Me.EdadMesesMenuItem})
        Me.FechasMenuItem.Name = "FechasMenuItem"
        Me.FechasMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.FechasMenuItem.Text = "Fechas"
        '  
        'CalculoFechaJulianaMenuItem
        '  
        Me.CalculoFechaJulianaMenuItem.Name = "CalculoFechaJulianaMenuItem"
        Me.CalculoFechaJulianaMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.CalculoFechaJulianaMenuItem.Text = "Calculo de fecha juliana"
        '  
        'CalcularFechaDelIDMenuItem
        '  
        Me.CalcularFechaDelIDMenuItem.Name = "CalcularFechaDelIDMenuItem"
        Me.CalcularFechaDelIDMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.CalcularFechaDelIDMenuItem.Text = "Calcular fecha del ID de los elementos"
        '  
        'EdadMesesMenuItem
        '  
        Me.EdadMesesMenuItem.Name = "EdadMesesMenuItem"
        Me.EdadMesesMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.EdadMesesMenuItem.Text = "Cálculo de edad en meses"
        '  
        'ToolStripSeparator9
        '  
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(305, 6)
        '  
        'TareasMenuItem
        '  
        Me.TareasMenuItem.Name = "TareasMenuItem"
        Me.TareasMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.TareasMenuItem.Text = "Tareas"
        '  
        'UtilidadProcesarArchivosTextoMenuItem
        '  
        Me.UtilidadProcesarArchivosTextoMenuItem.Name = "UtilidadProcesarArchivosTextoMenuItem"
        Me.UtilidadProcesarArchivosTextoMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.UtilidadProcesarArchivosTextoMenuItem.Text = "Procesar archivos de texto"
        '  
        'TemporizadorToolStripMenuItem
        '  
        Me.TemporizadorToolStripMenuItem.Name = "TemporizadorToolStripMenuItem"
        Me.TemporizadorToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.TemporizadorToolStripMenuItem.Text = "Temporizador"
        '  
        'ToolStripSeparator23
        '  
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(305, 6)
        '  
        'PruebasPlcMenuItem
        '  
        Me.PruebasPlcMenuItem.Name = "PruebasPlcMenuItem"
        Me.PruebasPlcMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.PruebasPlcMenuItem.Text = "Pruebas comunicaciones con PLC Siemens"
        '  
        'ToolStripSeparator69
        '  
        Me.ToolStripSeparator69.Name = "ToolStripSeparator69"
        Me.ToolStripSeparator69.Size = New System.Drawing.Size(305, 6)
        '  
        'ImprimirLasEtiquetasDeOtroTerminalToolStripMenuItem
        '  
        Me.ImprimirLasEtiquetasDeOtroTerminalToolStripMenuItem.Name = "ImprimirLasEtiquetasDeOtroTerminalToolStripMenuItem"
        Me.ImprimirLasEtiquetasDeOtroTerminalToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.ImprimirLasEtiquetasDeOtroTerminalToolStripMenuItem.Text = "Imprimir las etiquetas de otro terminal"
        '  
        'ToolStripSeparator76
        '  
        Me.ToolStripSeparator76.Name = "ToolStripSeparator76"
        Me.ToolStripSeparator76.Size = New System.Drawing.Size(305, 6)
        '  
        'EjecutarComandoToolStripMenuItem
        '  
        Me.EjecutarComandoToolStripMenuItem.Name = "EjecutarComandoToolStripMenuItem"
        Me.EjecutarComandoToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.EjecutarComandoToolStripMenuItem.Text = "Ejecutar comando"
        '  
        'ToolStripSeparator100
        '  
        Me.ToolStripSeparator100.Name = "ToolStripSeparator100"
        Me.ToolStripSeparator100.Size = New System.Drawing.Size(305, 6)
        '  
        'CambiarMotorInformesMenuItem
        '  
        Me.CambiarMotorInformesMenuItem.Name = "CambiarMotorInformesMenuItem"
        Me.CambiarMotorInformesMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.CambiarMotorInformesMenuItem.Text = "Cambiar motor de informes"
        '  
        'ToolStripMenuItem4
        '  
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnvíoDeEmailToolStripMenuItem, Me.NuevoEmailMenuItem, Me.MensajesInstantaneosEnRedWindowsToolStripMenuItem, Me.ToolStripSeparator96, Me.EnviarEmailDeTestMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(247, 22)
        Me.ToolStripMenuItem4.Text = "Comunicaciones"
        '  
        'EnvíoDeEmailToolStripMenuItem
        '  
        Me.EnvíoDeEmailToolStripMenuItem.Name = "EnvíoDeEmailToolStripMenuItem"
        Me.EnvíoDeEmailToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.EnvíoDeEmailToolStripMenuItem.Text = "Envío de e-mail desde StrTrazabilidad"
        '  
        'NuevoEmailMenuItem
        '  
        Me.NuevoEmailMenuItem.Name = "NuevoEmailMenuItem"
        Me.NuevoEmailMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.NuevoEmailMenuItem.Text = "Nuevo email desde cliente de correo"
        '  
        'MensajesInstantaneosEnRedWindowsToolStripMenuItem
        '  
        Me.MensajesInstantaneosEnRedWindowsToolStripMenuItem.Name = "MensajesInstantaneosEnRedWindowsToolStripMenuItem"
        Me.MensajesInstantaneosEnRedWindowsToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.MensajesInstantaneosEnRedWindowsToolStripMenuItem.Text = "Mensajes instantaneos en red Windows"
        '  
        'ToolStripSeparator96
        '  
        Me.ToolStripSeparator96.Name = "ToolStripSeparator96"
        Me.ToolStripSeparator96.Size = New System.Drawing.Size(278, 6)
        '  
        'EnviarEmailDeTestMenuItem
        '  
        Me.EnviarEmailDeTestMenuItem.Name = "EnviarEmailDeTestMenuItem"
        Me.EnviarEmailDeTestMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.EnviarEmailDeTestMenuItem.Text = "Enviar email de test"
        '  
        'ToolStripSeparator6
        '  
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(244, 6)
        '  
        'MenuAdministrador
        '  
        Me.MenuAdministrador.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MantenimientoDeUsuariosToolStripMenuItem, Me.ConfiguraciónDePuestosToolStripMenuItem, Me.ParametrizacionMenuItem, Me.TSM_Log, Me.ToolStripSeparator10, Me.UtilidadesDelAdministradorToolStripMenuItem, Me.AdministradorBBDDMenuItem, Me.GridsMenuItem, Me.ToolStripSeparator11, Me.ActualizarProgramaToolStripMenuItem})
        Me.MenuAdministrador.Name = "MenuAdministrador"
        Me.MenuAdministrador.Size = New System.Drawing.Size(247, 22)
        Me.MenuAdministrador.Text = "Administrador"
        '  
        'MantenimientoDeUsuariosToolStripMenuItem
        '  
        Me.MantenimientoDeUsuariosToolStripMenuItem.Name = "MantenimientoDeUsuariosToolStripMenuItem"
        Me.MantenimientoDeUsuariosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.MantenimientoDeUsuariosToolStripMenuItem.Text = "Mantenimiento de usuarios"
        '  
        'ConfiguraciónDePuestosToolStripMenuItem
        '  
        Me.ConfiguraciónDePuestosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BasculasToolStripMenuItem, Me.EtiquetadorasToolStripMenuItem, Me.ToolStripSeparator12, Me.TiposDeBásculasToolStripMenuItem, Me.TiposDeEtiquetadorasToolStripMenuItem, Me.ToolStripSeparator32, Me.ClasificadoresMenuItem, Me.ToolStripSeparator44, Me.EtiquetasMenuItem})
        Me.ConfiguraciónDePuestosToolStripMenuItem.Name = "ConfiguraciónDePuestosToolStripMenuItem"
        Me.ConfiguraciónDePuestosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ConfiguraciónDePuestosToolStripMenuItem.Text = "Configuración de puestos"
        '  
        'BasculasToolStripMenuItem
        '  
        Me.BasculasToolStripMenuItem.Name = "BasculasToolStripMenuItem"
        Me.BasculasToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.BasculasToolStripMenuItem.Text = "Básculas de cada puesto"
        '  
        'EtiquetadorasToolStripMenuItem
        '  
        Me.EtiquetadorasToolStripMenuItem.Name = "EtiquetadorasToolStripMenuItem"
        Me.EtiquetadorasToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.EtiquetadorasToolStripMenuItem.Text = "Etiquetadoras de cada puesto"
        '  
        'ToolStripSeparator12
        '  
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(226, 6)
        '  
        'TiposDeBásculasToolStripMenuItem
        '  
        Me.TiposDeBásculasToolStripMenuItem.Name = "TiposDeBásculasToolStripMenuItem"
        Me.TiposDeBásculasToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.TiposDeBásculasToolStripMenuItem.Text = "Tipos de básculas"
        '  
        'TiposDeEtiquetadorasToolStripMenuItem
        '  
        Me.TiposDeEtiquetadorasToolStripMenuItem.Name = "TiposDeEtiquetadorasToolStripMenuItem"
        Me.TiposDeEtiquetadorasToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.TiposDeEtiquetadorasToolStripMenuItem.Text = "Tipos de etiquetadoras"
        '  
        'ToolStripSeparator32
        '  
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(226, 6)
        '  
        'ClasificadoresMenuItem
        '  
        Me.ClasificadoresMenuItem.Name = "ClasificadoresMenuItem"
        Me.ClasificadoresMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ClasificadoresMenuItem.Text = "Clasificadores automáticos"
        '  
        'ToolStripSeparator44
        '  
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(226, 6)
        '  
        'EtiquetasMenuItem
        '  
        Me.EtiquetasMenuItem.Name = "EtiquetasMenuItem"
        Me.EtiquetasMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.EtiquetasMenuItem.Text = "Definición de etiquetas"
        '  
        'ParametrizacionMenuItem
        '  
        Me.ParametrizacionMenuItem.Name = "ParametrizacionMenuItem"
        Me.ParametrizacionMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ParametrizacionMenuItem.Text = "Parametrización"
        '  
        'TSM_Log
        '  
        Me.TSM_Log.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogCfgMenuItem, Me.LogMenuItem, Me.ToolStripSeparator91, Me.LogMaestrosMenuItem})
        Me.TSM_Log.Name = "TSM_Log"
        Me.TSM_Log.Size = New System.Drawing.Size(222, 22)
        Me.TSM_Log.Text = "Log"
        '  
        'LogCfgMenuItem
        '  
        Me.LogCfgMenuItem.Name = "LogCfgMenuItem"
        Me.LogCfgMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.LogCfgMenuItem.Text = "Log de inicios de sesión"
        '  
        'LogMenuItem
        '  
        Me.LogMenuItem.Name = "LogMenuItem"
        Me.LogMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.LogMenuItem.Text = "Log de la empresa actual"
        '  
        'ToolStripSeparator91
        '  
        Me.ToolStripSeparator91.Name = "ToolStripSeparator91"
        Me.ToolStripSeparator91.Size = New System.Drawing.Size(236, 6)
        '  
        'LogMaestrosMenuItem
        '  
        Me.LogMaestrosMenuItem.Name = "LogMaestrosMenuItem"
        Me.LogMaestrosMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.LogMaestrosMenuItem.Text = "Estadísticas de uso de maestros"
        '  
        'ToolStripSeparator10
        '  
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(219, 6)
        '  
        'UtilidadesDelAdministradorToolStripMenuItem
        '  
        Me.UtilidadesDelAdministradorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IniciarStrInformesAplicaciónParaDefiniciónDeInformesToolStripMenuItem, Me.StrInformesVariablesMenuItem, Me.ZalsaNiaMenuItem, Me.StrExceleratorMenuItem, Me.StrMailMenuItem, Me.IniciarStrGeneradorArchivosMenu, Me.IniciarStrSincroMenu, Me.DefinicionMaestrosMenuItem, Me.UtilidadesPropControlMenuItem, Me.EventosMenuItem, Me.AdministradorFichasMenuItem, Me.IniciarPelveDorMenuItem, Me.ToolStripSeparator75, Me.ListadosMenuItem, Me.StrMenuDesignMenuItem, Me.ToolStripSeparator34, Me.AdministradorA3MenuItem, Me.ToolStripSeparator14, Me.InsertarRegistrosPegandoDesdeExcelToolStripMenuItem, Me.DefinicionDeTraspasosToolStripMenuItem, Me.DefinicionExportacionArchivosTextoMenu})
        Me.UtilidadesDelAdministradorToolStripMenuItem.Name = "UtilidadesDelAdministradorToolStripMenuItem"
        Me.UtilidadesDelAdministradorToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.UtilidadesDelAdministradorToolStripMenuItem.Text = "Utilidades del administrador"
        '  
        'IniciarStrInformesAplicaciónParaDefiniciónDeInformesToolStripMenuItem
        '  
        Me.IniciarStrInformesAplicaciónParaDefiniciónDeInformesToolStripMenuItem.Name = "IniciarStrInformesAplicaciónParaDefiniciónDeInformesToolStripMenuItem"
        Me.IniciarStrInformesAplicaciónParaDefiniciónDeInformesToolStripMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.IniciarStrInformesAplicaciónParaDefiniciónDeInformesToolStripMenuItem.Text = "StrInformes - Aplicación para definición de informes"
        '  
        'StrInformesVariablesMenuItem
        '  
        Me.StrInformesVariablesMenuItem.Name = "StrInformesVariablesMenuItem"
        Me.StrInformesVariablesMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.StrInformesVariablesMenuItem.Text = "StrInformes - Información de variables"
        '  
        'ZalsaNiaMenuItem
        '  
        Me.ZalsaNiaMenuItem.Name = "ZalsaNiaMenuItem"
        Me.ZalsaNiaMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.ZalsaNiaMenuItem.Text = "ZalsaNia - Definición de tableros de control"
        '  
        'StrExceleratorMenuItem
        '  
        Me.StrExceleratorMenuItem.Name = "StrExceleratorMenuItem"
        Me.StrExceleratorMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.StrExceleratorMenuItem.Text = "StrExcelerator - Generación de archivos Excel"
        '  
        'StrMailMenuItem
        '  
        Me.StrMailMenuItem.Name = "StrMailMenuItem"
        Me.StrMailMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.StrMailMenuItem.Text = "StrMail - Envío automático de emails"
        '  
        'IniciarStrGeneradorArchivosMenu
        '  
        Me.IniciarStrGeneradorArchivosMenu.Name = "IniciarStrGeneradorArchivosMenu"
        Me.IniciarStrGeneradorArchivosMenu.Size = New System.Drawing.Size(468, 22)
        Me.IniciarStrGeneradorArchivosMenu.Text = "StrGeneradorArchivos - Aplicación para definición de formatos de archivos"
        '  
        'IniciarStrSincroMenu
        '  
        Me.IniciarStrSincroMenu.Name = "IniciarStrSincroMenu"
        Me.IniciarStrSincroMenu.Size = New System.Drawing.Size(468, 22)
        Me.IniciarStrSincroMenu.Text = "StrSincro - Aplicación para sincronizar bases de datos"
        '  
        'DefinicionMaestrosMenuItem
        '  
        Me.DefinicionMaestrosMenuItem.Name = "DefinicionMaestrosMenuItem"
        Me.DefinicionMaestrosMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.DefinicionMaestrosMenuItem.Text = "Definición de maestros"
        '  
        'UtilidadesPropControlMenuItem
        '  
        Me.UtilidadesPropControlMenuItem.Name = "UtilidadesPropControlMenuItem"
        Me.UtilidadesPropControlMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.UtilidadesPropControlMenuItem.Text = "Propiedades de controles"
        '  
        'EventosMenuItem
        '  
        Me.EventosMenuItem.Name = "EventosMenuItem"
        Me.EventosMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.EventosMenuItem.Text = "Eventos"
        '  
        'AdministradorFichasMenuItem
        '  
        Me.AdministradorFichasMenuItem.Name = "AdministradorFichasMenuItem"
        Me.AdministradorFichasMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.AdministradorFichasMenuItem.Text = "Fichas"
        '  
        'IniciarPelveDorMenuItem
        '  
        Me.IniciarPelveDorMenuItem.Name = "IniciarPelveDorMenuItem"
        Me.IniciarPelveDorMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.IniciarPelveDorMenuItem.Text = "PelveDor"
        '  
        'ToolStripSeparator75
        '  
        Me.ToolStripSeparator75.Name = "ToolStripSeparator75"
        Me.ToolStripSeparator75.Size = New System.Drawing.Size(465, 6)
        '  
        'ListadosMenuItem
        '  
        Me.ListadosMenuItem.Name = "ListadosMenuItem"
        Me.ListadosMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.ListadosMenuItem.Text = "Definición de listados"
        '  
        'StrMenuDesignMenuItem
        '  
        Me.StrMenuDesignMenuItem.Name = "StrMenuDesignMenuItem"
        Me.StrMenuDesignMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.StrMenuDesignMenuItem.Text = "StrMenuDesign - Diseño de menús personalizados"
        '  
        'ToolStripSeparator34
        '  
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(465, 6)
        '  
        'AdministradorA3MenuItem
        '  
        Me.AdministradorA3MenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenerarApuntesDeCarteraToolStripMenuItem, Me.GenerarAsientosToolStripMenuItem, Me.NexusActualizarRiesgoClientesMenuItem, Me.EquivalenciasDeCamposDeNexusToolStripMenuItem})
        Me.AdministradorA3MenuItem.Name = "AdministradorA3MenuItem"
        Me.AdministradorA3MenuItem.Size = New System.Drawing.Size(468, 22)
        Me.AdministradorA3MenuItem.Text = "A3erp"
        '  
        'GenerarApuntesDeCarteraToolStripMenuItem
        '  
        Me.GenerarApuntesDeCarteraToolStripMenuItem.Name = "GenerarApuntesDeCarteraToolStripMenuItem"
        Me.GenerarApuntesDeCarteraToolStripMenuItem.Size = New System.Drawing.Size(272, 22)
        Me.GenerarApuntesDeCarteraToolStripMenuItem.Text = "Generar apuntes de cartera"
        '  
        'GenerarAsientosToolStripMenuItem
        '  
        Me.GenerarAsientosToolStripMenuItem.Name = "GenerarAsientosToolStripMenuItem"
        Me.GenerarAsientosToolStripMenuItem.Size = New System.Drawing.Size(272, 22)
        Me.GenerarAsientosToolStripMenuItem.Text = "Generar asientos"
        '  
        'NexusActualizarRiesgoClientesMenuItem
        '  
        Me.NexusActualizarRiesgoClientesMenuItem.Name = "NexusActualizarRiesgoClientesMenuItem"
        Me.NexusActualizarRiesgoClientesMenuItem.Size = New System.Drawing.Size(272, 22)
        Me.NexusActualizarRiesgoClientesMenuItem.Text = "Actualizar riesgo de clientes de Nexus"
        '  
        'EquivalenciasDeCamposDeNexusToolStripMenuItem
        '  
        Me.EquivalenciasDeCamposDeNexusToolStripMenuItem.Name = "EquivalenciasDeCamposDeNexusToolStripMenuItem"
        Me.EquivalenciasDeCamposDeNexusToolStripMenuItem.Size = New System.Drawing.Size(272, 22)
        Me.EquivalenciasDeCamposDeNexusToolStripMenuItem.Text = "Equivalencias de campos de Nexus"
        '  
        'ToolStripSeparator14
        '  
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(465, 6)
        '  
        'InsertarRegistrosPegandoDesdeExcelToolStripMenuItem
        '  
        Me.InsertarRegistrosPegandoDesdeExcelToolStripMenuItem.Name = "InsertarRegistrosPegandoDesdeExcelToolStripMenuItem"
        Me.InsertarRegistrosPegandoDesdeExcelToolStripMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.InsertarRegistrosPegandoDesdeExcelToolStripMenuItem.Text = "Insertar registros pegando desde Excel"
        '  
        'DefinicionDeTraspasosToolStripMenuItem
        '  
        Me.DefinicionDeTraspasosToolStripMenuItem.Name = "DefinicionDeTraspasosToolStripMenuItem"
        Me.DefinicionDeTraspasosToolStripMenuItem.Size = New System.Drawing.Size(468, 22)
        Me.DefinicionDeTraspasosToolStripMenuItem.Text = "Definición de traspasos"
        '  
        'DefinicionExportacionArchivosTextoMenu
        '  
        Me.DefinicionExportacionArchivosTextoMenu.Name = "DefinicionExportacionArchivosTextoMenu"
        Me.DefinicionExportacionArchivosTextoMenu.Size = New System.Drawing.Size(468, 22)
        Me.DefinicionExportacionArchivosTextoMenu.Text = "Definición de exportación a archivos de texto"
        '  
        'AdministradorBBDDMenuItem
        '  
        Me.AdministradorBBDDMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EjecutarSqlMenuItem, Me.ToolStripSeparator105, Me.DiccionarioMenuItem, Me.ToolStripSeparator106, Me.DalteTixMenuItem, Me.StrDbSchemaMenuItem})
        Me.AdministradorBBDDMenuItem.Name = "AdministradorBBDDMenuItem"
        Me.AdministradorBBDDMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.AdministradorBBDDMenuItem.Text = "Bases de datos"
        '  
        'EjecutarSqlMenuItem
        '  
        Me.EjecutarSqlMenuItem.Name = "EjecutarSqlMenuItem"
        Me.EjecutarSqlMenuItem.Size = New System.Drawing.Size(382, 22)
        Me.EjecutarSqlMenuItem.Text = "Ejecutar SQL"
        '  
        'ToolStripSeparator105
        '  
        Me.ToolStripSeparator105.Name = "ToolStripSeparator105"
        Me.ToolStripSeparator105.Size = New System.Drawing.Size(379, 6)
        '  
        'DiccionarioMenuItem
        '  
        Me.DiccionarioMenuItem.Name = "DiccionarioMenuItem"
        Me.DiccionarioMenuItem.Size = New System.Drawing.Size(382, 22)
        Me.DiccionarioMenuItem.Text = "Diccionario de datos - Creación de campos personalizados"
        '  
        'ToolStripSeparator106
        '  
        Me.ToolStripSeparator106.Name = "ToolStripSeparator106"
        Me.ToolStripSeparator106.Size = New System.Drawing.Size(379, 6)
        '  
        'DalteTixMenuItem
        '  
        Me.DalteTixMenuItem.Name = "DalteTixMenuItem"
        Me.DalteTixMenuItem.Size = New System.Drawing.Size(382, 22)
        Me.DalteTixMenuItem.Text = "DalteTix"
        '  
        'StrDbSchemaMenuItem
        '  
        Me.StrDbSchemaMenuItem.Name = "StrDbSchemaMenuItem"
        Me.StrDbSchemaMenuItem.Size = New System.Drawing.Size(382, 22)
        Me.StrDbSchemaMenuItem.Text = "StrDbSchema"
        '  
        'GridsMenuItem
        '  
        Me.GridsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReglasFormatoGridsMenuItem})
        Me.GridsMenuItem.Name = "GridsMenuItem"
        Me.GridsMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.GridsMenuItem.Text = "Grids"
        '  
        'ReglasFormatoGridsMenuItem
        '  
        Me.ReglasFormatoGridsMenuItem.Name = "ReglasFormatoGridsMenuItem"
        Me.ReglasFormatoGridsMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ReglasFormatoGridsMenuItem.Text = "Reglas de formato de grids"
        '  
        'ToolStripSeparator11
        '  
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(219, 6)
        '  
        'ActualizarProgramaToolStripMenuItem
        '  
        Me.ActualizarProgramaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprobarBaseDeDatosToolStripMenuItem, Me.ToolStripMenuItem5, Me.ExportaciónDeDatosAArchivosDeTextoToolStripMenuItem, Me.SqlPredefinidasMenuItem})
        Me.ActualizarProgramaToolStripMenuItem.Name = "ActualizarProgramaToolStripMenuItem"
        Me.ActualizarProgramaToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ActualizarProgramaToolStripMenuItem.Text = "Obsoleto"
        '  
        'ComprobarBaseDeDatosToolStripMenuItem
        '  
        Me.ComprobarBaseDeDatosToolStripMenuItem.Name = "ComprobarBaseDeDatosToolStripMenuItem"
        Me.ComprobarBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(408, 22)
        Me.ComprobarBaseDeDatosToolStripMenuItem.Text = "Comprobar base de datos comparándola con el servidor de Contoso"
        Me.ComprobarBaseDeDatosToolStripMenuItem.Visible = False
        '  
        'ToolStripMenuItem5
        '  
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(408, 22)
        Me.ToolStripMenuItem5.Text = "StrReports V5"
        '  
        'ExportaciónDeDatosAArchivosDeTextoToolStripMenuItem
        '  
        Me.ExportaciónDeDatosAArchivosDeTextoToolStripMenuItem.Name = "ExportaciónDeDatosAArchivosDeTextoToolStripMenuItem"
        Me.ExportaciónDeDatosAArchivosDeTextoToolStripMenuItem.Size = New System.Drawing.Size(408, 22)
        Me.ExportaciónDeDatosAArchivosDeTextoToolStripMenuItem.Text = "Exportación de datos a archivos de texto"
        '  
        'SqlPredefinidasMenuItem
        '  
        Me.SqlPredefinidasMenuItem.Name = "SqlPredefinidasMenuItem"
        Me.SqlPredefinidasMenuItem.Size = New System.Drawing.Size(408, 22)
        Me.SqlPredefinidasMenuItem.Text = "Sql predefinidas"
        '  
        'MatanzaMenuItem
        '  
        Me.MatanzaMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MatanzaVacunoMenuItem, Me.MatanzaPorcinoMenuItem, Me.ToolStripSeparator94, Me.GeneradorDeLiquidacionesMenuItem})
        Me.MatanzaMenuItem.Name = "MatanzaMenuItem"
        Me.MatanzaMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.MatanzaMenuItem.Text = "Matanza"
        '  
        'MatanzaVacunoMenuItem
        '  
        Me.MatanzaVacunoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MatVPartidasMenuItem, Me.MatVRomaneosMenuItem, Me.MatVCuerosMenuItem, Me.MatVPCalidadMenuItem, Me.MatVInfoGanaderosMenuItem, Me.ToolStripSeparator47, Me.MatVDatosBasicosMenuItem, Me.MatVOperacionesMenuItem})
        Me.MatanzaVacunoMenuItem.Name = "MatanzaVacunoMenuItem"
        Me.MatanzaVacunoMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.MatanzaVacunoMenuItem.Text = "Vacuno"
        '  
        'MatVPartidasMenuItem
        '  
        Me.MatVPartidasMenuItem.Name = "MatVPartidasMenuItem"
        Me.MatVPartidasMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatVPartidasMenuItem.Text = "Partidas de matanza"
        '  
        'MatVRomaneosMenuItem
        '  
        Me.MatVRomaneosMenuItem.Name = "MatVRomaneosMenuItem"
        Me.MatVRomaneosMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatVRomaneosMenuItem.Text = "Romaneos"
        '  
        'MatVCuerosMenuItem
        '  
        Me.MatVCuerosMenuItem.Name = "MatVCuerosMenuItem"
        Me.MatVCuerosMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatVCuerosMenuItem.Text = "Resumen de cueros"
        '  
        'MatVPCalidadMenuItem
        '  
        Me.MatVPCalidadMenuItem.Name = "MatVPCalidadMenuItem"
        Me.MatVPCalidadMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatVPCalidadMenuItem.Text = "Programa de calidad"
        '  
        'MatVInfoGanaderosMenuItem
        '  
        Me.MatVInfoGanaderosMenuItem.Name = "MatVInfoGanaderosMenuItem"
        Me.MatVInfoGanaderosMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatVInfoGanaderosMenuItem.Text = "Información a ganaderos"
        '  
        'ToolStripSeparator47
        '  
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(203, 6)
        '  
        'MatVDatosBasicosMenuItem
        '  
        Me.MatVDatosBasicosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MatVRazasMenuItem, Me.MatVSexosMenuItem, Me.ToolStripSeparator61, Me.MatVEstadosMenuItem, Me.MatVInspeccionMenuItem, Me.MatVTRitosMenuItem, Me.ToolStripSeparator93, Me.MatVIncidenciasMenuItem, Me.MatVClasificacionMenuItem, Me.MatVLiquidacionesMenuItem})
        Me.MatVDatosBasicosMenuItem.Name = "MatVDatosBasicosMenuItem"
        Me.MatVDatosBasicosMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MatVDatosBasicosMenuItem.Text = "Datos básicos"
        '  
        'MatVRazasMenuItem
        '  
        Me.MatVRazasMenuItem.Name = "MatVRazasMenuItem"
        Me.MatVRazasMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.MatVRazasMenuItem.Text = "Razas"
        '  
        'MatVSexosMenuItem
        '  
        Me.MatVSexosMenuItem.Name = "MatVSexosMenuItem"
        Me.MatVSexosMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.MatVSexosMenuItem.Text = "Sexos"
        '  
        'ToolStripSeparator61
        '  
        Me.ToolStripSeparator61.Name = "ToolStripSeparator61"
        Me.ToolStripSeparator61.Size = New System.Drawing.Size(144, 6)
        '  
        'MatVEstadosMenuItem
        '  
        Me.MatVEstadosMenuItem.Name = "MatVEstadosMenuItem"
        Me.MatVEstadosMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.MatVEstadosMenuItem.Text = "Estados"
        '  
        'MatVInspeccionMenuItem
        '  
        Me.MatVInspeccionMenuItem.Name = "MatVInspeccionMenuItem"
        Me.MatVInspeccionMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.MatVInspeccionMenuItem.Text = "Inspección"
        '  
        'MatVTRitosMenuItem
        '  
        Me.MatVTRitosMenuItem.Name = "MatVTRitosMenuItem"
        Me.MatVTRitosMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.MatVTRitosMenuItem.Text = "Ritos"
        '  
        'ToolStripSeparator93
        '  
        Me.ToolStripSeparator93.Name = "ToolStripSeparator93"
    End Sub

#End Region

End Class
End Namespace
