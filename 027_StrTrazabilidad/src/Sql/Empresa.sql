-- Empresa.sql: tables of a company database (the one that T_Empresas.Conexion opens).
-- Columns and types follow what the code reads and writes. The tables that SL.__Estructura
-- declares for a company (MV_*, DocOfe*, ZS_*, FORM_*, UT_Sql*, WF_*,
-- CFG_Deposito ...) are created by the program's own structure check and are not repeated here.
-- Plain T-SQL; one statement per ';' at a line end.

CREATE TABLE AL_Almacenes (
    Almacen varchar(15) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE AL_Inventarios (
    Inventario int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Almacen varchar(50),
    Fecha datetime
);

CREATE TABLE AL_InventariosLin (
    CodArticulo varchar(20),
    Inventario int,
    Unidades decimal(18,4),
    kg decimal(18,4),
    Importe decimal(18,4)
);

CREATE TABLE AL_Movim (
    Fecha datetime,
    Almacen varchar(50),
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CodArticulo varchar(20),
    SaldoUnidades decimal(18,4),
    SaldoKg decimal(18,4),
    SaldoImporte decimal(18,4),
    TipoMov varchar(20),
    documento varchar(50),
    cliente varchar(50),
    Proveedor varchar(50),
    Signo varchar(50),
    Unidades decimal(18,4),
    kg decimal(18,4),
    Cantidad decimal(18,4),
    Precio decimal(18,4),
    Importe decimal(18,4),
    UsuarioCrea varchar(50),
    FechaCrea datetime,
    FechaActualiza datetime,
    UsuarioActualiza varchar(50)
);

CREATE TABLE AL_TiposAlmacen (
    Tipo varchar(15) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE ARTICULOS (
    Cod_Articulo varchar(7) NOT NULL,
    RecDesglosar bit,
    FAMILIA varchar(50),
    Nombre varchar(100),
    Usuario_Crea varchar(20),
    Fecha_Crea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    COD_EAN varchar(20),
    FECHA_BLOQUEO datetime,
    ETI_EAN_PRE_IMPORTE decimal(18,4),
    TipoIvaVenta varchar(20),
    TIPO_ARTICULO varchar(20),
    PESO_MAX decimal(18,4),
    PESO_MIN decimal(18,4),
    PRECIO_PVP decimal(18,4),
    KJ_ProductId varchar(50),
    CODIGO_ADUANA varchar(20),
    VALOR_SEGURO decimal(18,4),
    Estado varchar(20),
    FECHA_ALTA datetime,
    PRECIO_COMPRA decimal(18,4),
    PRECIO_REF decimal(18,4),
    CH_RECEPCION bit,
    TIPO_TERCERO varchar(20),
    VOZ varchar(50),
    DESCRIPCION varchar(100),
    CAJAS_PALET int,
    IDIOMA_7 varchar(50),
    TARA decimal(18,4),
    CH_POCKET_PC bit,
    SERIE_PR varchar(50),
    USUARIO_ALTA varchar(50),
    COSTE_ESTANDAR decimal(18,4),
    PRECIO_COSTE_TRANSF decimal(18,4),
    PRECIO_MIN_VENTA decimal(18,4),
    CLASIF_MATANZA varchar(50),
    CH_ALM_MECALUX bit,
    CH_PRODUCTO_TERMINADO bit,
    CH_DEPOSITO bit,
    UDS_CAJA int,
    ETI_PLU varchar(50),
    CUENTA_COMPRAS varchar(50),
    CUENTA_COMPRAS_AB varchar(50),
    CUENTA_VENTAS varchar(50),
    CUENTA_VENTAS_AB varchar(50),
    KJ_Location varchar(50),
    COD_EST1 varchar(20),
    COD_EST2 varchar(20),
    COD_EST3 varchar(20),
    COD_EST4 varchar(20),
    CODIGO_REMOTO varchar(20),
    EsEnvase bit,
    ETI_TEXTO_20 varchar(100),
    PESO_MEDIO decimal(18,4),
    EXP_PESO_MAX decimal(18,4),
    TIPO_PRECIO int DEFAULT 0,
    TipoIvaCompra varchar(20),
    TIPO_ALMACEN varchar(20),
    UD_FACT varchar(12),
    TIPO_MP varchar(20),
    COD_CORTO varchar(20),
    LINEA_PR int,
    CCoste_C1 varchar(100),
    TIPO_CAJA varchar(20),
    UTIL_LIMPIEZA varchar(50),
    ORDEN_LINEA int,
    FORZAR_ORI_PESAJE varchar(50),
    FORZAR_ORI_ALMACEN varchar(50),
    Clase varchar(50),
    STOCK_MIN decimal(18,4),
    CH_PIEZAS_COMO_PESO bit,
    CH_PIEZAS_COMO_UD bit,
    CH_ETI_CONTINUO bit,
    CH_VENTAS bit,
    ArtGen varchar(50),
    PVP_MIN decimal(18,4),
    DiasRetirada int,
    TipoAux varchar(20),
    STOCK_MAX decimal(18,4),
    C_Cantidad_pedido_min decimal(18,4),
    C_Cantidad_Lote decimal(18,4),
    UD_COMPRA varchar(12),
    -- A unit code (TB_Unidades.Ud: FArticulosEditar TUdExpedicion, Doc.Edi compares it with "KG").
    UD_EXPED varchar(12),
    MRP_PorcRoturas decimal(18,4),
    MRP_DiasConsumoStockSeg decimal(18,4),
    MRP_Rec_L varchar(50),
    MRP_Rec_M varchar(50),
    MRP_Rec_X varchar(50),
    MRP_Rec_J varchar(50),
    MRP_Rec_V varchar(50),
    MRP_Rec_S varchar(50),
    MRP_Rec_D varchar(50),
    Tara_Bqta decimal(18,4),
    TIPO_PALET varchar(20),
    ENVASE varchar(50),
    FactorCalculoUd decimal(18,4),
    DIAS_CADUCIDAD_FRESCO int,
    StockPorSaldos decimal(18,4),
    CYE_GenerarLotes varchar(30),
    CH_PIEZAS bit,
    UBICA_DEFECTO varchar(50),
    CodArticuloPalet varchar(20),
    EAN_FABRICANTE2 varchar(50),
    ETI_EAN_PRE_PESO decimal(18,4),
    ALBC_FICHA_CALIDAD varchar(50),
    N_ETI_RECEPCION int,
    ETIQUETA varchar(50),
    RANGO varchar(50),
    PRECIO_VENTA decimal(18,4),
    UD_PROD varchar(12),
    CYE_CriterioCambioLote decimal(18,4),
    N_ETI_EXPE int,
    ART_FACTURACION varchar(50),
    AlbVLineaPorCadaUd decimal(18,4),
    DIAS_PREF int,
    PORC_TASA decimal(18,4),
    MESES_CADUCIDAD_CONG int,
    CH_PESO_FIJO bit,
    PESO_FIJO decimal(18,4),
    TIPOS_CAJA varchar(100),
    -- Columns of the article card (FArticulosEditar: each field's Tag names its column).
    TIPO_UD varchar(5),
    ART_MAQUILA varchar(100),
    AlbV_Multipl_UdCaja bit,
    PORC_ERR_EXP_DOWN decimal(18,4),
    PORC_ERR_EXP decimal(18,4),
    CH_CONTROLAR_DIAS_EXP bit,
    DIAS_EXP decimal(18,4),
    CH_EAN128_CALC_CAJAS bit,
    ALBV_OBS varchar(100),
    FAM_CLIENTE varchar(100),
    DIAS_ENTREGA decimal(18,4),
    V_CANTIDAD_PEDIDO_MIN decimal(18,4),
    PREFIJO_TICKET varchar(100),
    COD_CENTRAL varchar(100),
    ARTIC_TASA varchar(100),
    CCoste_V3 varchar(100),
    CCoste_V1 varchar(100),
    CCoste_V2 varchar(100),
    CCoste_C3 varchar(100),
    CCoste_C2 varchar(100),
    CLASEPESO varchar(100),
    BIZ_GL4E varchar(100),
    BIZ_GL4D varchar(100),
    BIZ_GL4C varchar(100),
    BIZ_GL4B varchar(100),
    BIZ_GL4A varchar(100),
    PVP_FIJO decimal(18,4),
    CH_PVP_FIJO bit,
    ETI_EAN_TIPO varchar(100),
    ETI_COD_CLIENTE varchar(100),
    ETI_PARAMETRO varchar(100),
    COD_ETIQUETADO varchar(100),
    ETI_TEXTO_19 varchar(100),
    ETI_TEXTO_18 varchar(100),
    ETI_TEXTO_17 varchar(100),
    ETI_TEXTO_16 varchar(100),
    ETI_TEXTO_15 varchar(100),
    ETI_TEXTO_14 varchar(100),
    ETI_TEXTO_13 varchar(100),
    ETI_TEXTO_12 varchar(100),
    ETI_TEXTO_11 varchar(100),
    ETI_TEXTO_1 varchar(100),
    ETI_TEXTO_10 varchar(100),
    ETI_TEXTO_2 varchar(100),
    ETI_TEXTO_9 varchar(100),
    ETI_TEXTO_3 varchar(100),
    ETI_TEXTO_8 varchar(100),
    ETI_TEXTO_4 varchar(100),
    ETI_TEXTO_7 varchar(100),
    ETI_TEXTO_5 varchar(100),
    ETI_TEXTO_6 varchar(100),
    IDIOMA_9 varchar(100),
    IDIOMA_8 varchar(100),
    IDIOMA_6 varchar(100),
    IDIOMA_5 varchar(100),
    IDIOMA_4 varchar(100),
    IDIOMA_3 varchar(100),
    IDIOMA_2 varchar(100),
    EMP varchar(100),
    P_CAD_MINIMA decimal(18,4),
    DIAS_SUMINISTRO decimal(18,4),
    ORIGEN varchar(100),
    PORCENTAJE_MERMA_RECEPCION decimal(18,4),
    DESTINO varchar(100),
    FECHA_MECALUX datetime,
    CH_PORCIONADO bit,
    CH_MAQUILA bit,
    UTIL_CORTE decimal(18,4),
    CH_PROD_STOCK bit,
    PorcProdAdicional decimal(18,4),
    kg_Minuto decimal(18,4),
    LINEAS_PR varchar(100),
    FACTOR_UD_PROD decimal(18,4),
    MP_Marca varchar(100),
    MP_CodArticulo varchar(100),
    ArtDefecto bit,
    Halal bit,
    TipoAnimal varchar(100),
    PESO_CLASE_B decimal(18,4),
    PESO_CLASE_C decimal(18,4),
    PESO_CLASE_E decimal(18,4),
    PESO_CLASE_D decimal(18,4),
    LOTE_ETI_CONT varchar(100),
    EtiquetaPale varchar(100),
    COD_EAN3 varchar(100),
    COD_EAN2 varchar(100),
    TipoEscPT varchar(100),
    TipoEscMP varchar(100),
    TERCERO_INTERNO varchar(100),
    CONS_TEMP_MAX decimal(18,4),
    CONS_TEMP_MIN decimal(18,4),
    CONSERVACION varchar(100),
    UDS_ENVASE decimal(18,4),
    PESO_ENVASE decimal(18,4),
    ArtEqCong varchar(100),
    ArtEqFresco varchar(100),
    EsMaquila bit,
    Interno bit,
    Intermedio bit,
    EsInversion bit,
    EntradaCuarteo bit,
    SalidaCuarteo bit,
    CH_MP_ET_CONT bit,
    MAT_DTO_KG decimal(18,4),
    MAT_DTO_UD decimal(18,4),
    FECHA_EXPORT datetime,
    -- What an invoice line reads of its article (Doc.Fra.NuevaLinea).
    OmitirIrpf bit,
    TipoLiq varchar(20),
    PRIMARY KEY (Cod_Articulo)
);

CREATE TABLE ContratosCab (
    IdContrato int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Contrato varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    CodTercero varchar(20),
    Estado varchar(20),
    EsCompra bit,
    VigenteHasta datetime,
    VigenteDesde datetime,
    DocumentoGenerar varchar(50),
    Tarifa varchar(50),
    Moneda varchar(5),
    IdTipo int,
    TipoTercero varchar(20),
    CodCentro varchar(20),
    NumLineas int,
    CambioEur decimal(18,4),
    ImporteEur decimal(18,4),
    NumAlbaranes int,
    ImporteAlb decimal(18,4),
    Porcentaje decimal(18,4)
);

CREATE TABLE ContratosLin (
    IdContrato int NOT NULL,
    Linea int NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PrecioMon decimal(18,4),
    PrecioEur decimal(18,4),
    PDto1 decimal(18,4),
    PDto2 decimal(18,4),
    PDto3 decimal(18,4),
    OriPrecio varchar(20),
    CodArticulo varchar(20),
    Orden int,
    Concepto varchar(100),
    Descripcion varchar(100),
    CantidadEstimada decimal(18,4),
    UdPrecio varchar(20),
    PrecioNetoMon decimal(18,4),
    PrecioNetoEur decimal(18,4),
    ImporteMon decimal(18,4),
    ImporteEur decimal(18,4),
    IdRen int,
    Periodo varchar(50),
    TipoPrecio varchar(20),
    CantidadDoc decimal(18,4),
    MinimoDoc decimal(18,4),
    MaximoDoc decimal(18,4),
    MinimoPeriodo decimal(18,4),
    MaximoPeriodo decimal(18,4),
    MinimoTotal decimal(18,4),
    MaximoTotal decimal(18,4),
    PRIMARY KEY (IdContrato, Linea)
);

CREATE TABLE ContratosRenova (
    IdRen int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdContrato int,
    VigenteHasta datetime,
    VigenteDesde datetime
);

CREATE TABLE ContratosTarifa (
    Contrato varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Contrato)
);

CREATE TABLE ContratosTipos (
    IdTipo int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Tipo varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Compras bit,
    Ventas bit
);

CREATE TABLE DocLineasCalc (
    CodLineaCalc varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (CodLineaCalc)
);

-- Banks (028 __Sistema.__Bancos, read on the company's connection).
CREATE TABLE D_Bancos (
    Codigo varchar(4) NOT NULL PRIMARY KEY,
    Nombre varchar(50),
    Swift varchar(11),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text
);

CREATE TABLE D_NEXUS_CAMPOS_EXP (
    TABLA varchar(50),
    CAMPO_STR varchar(50)
);

CREATE TABLE EDI_Casacion (
    IdCasacion int IDENTITY(1001,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Fecha datetime,
    Tipo varchar(1)
);

CREATE TABLE EDI_CasacionSGI (
    IdCasacion int,
    CO_PACKLIST_ID int
);

CREATE TABLE EDI_RecAdvCab (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdCasacion int DEFAULT 0,
    IdCabecera varchar(10),
    FechaRec datetime,
    NumAlbaran varchar(35),
    NumPedido varchar(35),
    NumConfirmacion varchar(35),
    Original bit,
    FechaDoc datetime,
    NumAviso varchar(35),
    Origen varchar(35),
    Destino varchar(35),
    Cliente varchar(35),
    Departamento varchar(35),
    Proveedor varchar(35),
    Receptor varchar(35),
    Muelle varchar(35),
    Entrega varchar(35),
    Expedidor varchar(35),
    Contacto varchar(35),
    Telefono varchar(35),
    Fax varchar(35),
    Email varchar(35),
    TipoTte varchar(35),
    MedioTte varchar(35),
    EanTte varchar(35),
    Matricula varchar(35),
    FechaValoracion datetime,
    FechaCarga datetime,
    EanAQSFactura varchar(35),
    FechaPedido datetime,
    FechaAlbaran datetime
);

CREATE TABLE EDI_RecAdvCan (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdCabecera int,
    IdEmbalaje varchar(35),
    IdLinea varchar(35),
    Calif varchar(35),
    Cantidad decimal(18,4),
    DiscRep varchar(35),
    Razon varchar(35),
    UmCant varchar(35)
);

CREATE TABLE EDI_RecAdvEmb (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdCabecera int,
    IdEmbalaje varchar(35),
    Cps varchar(35),
    CpsPadre varchar(35),
    CantEmb decimal(18,4)
);

CREATE TABLE EDI_RecAdvLin (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdCabecera int,
    CANTACEPTADA decimal(18,4),
    RefCliente varchar(50),
    Ean varchar(20),
    IdEmbalaje varchar(35),
    IdLinea varchar(35),
    VPromocional varchar(35),
    RefProveedor varchar(35),
    Familia varchar(35),
    Barra varchar(35),
    Talla varchar(35),
    Lote varchar(35),
    Serie varchar(35),
    NumExp varchar(35),
    Descripcion varchar(70),
    TipoArticulo varchar(35),
    FechaRecepcion datetime,
    NumAviso varchar(35),
    NumAlbaran varchar(35),
    NumPedido varchar(35),
    Marcas1 varchar(35),
    Marcas2 varchar(35),
    Marcas3 varchar(35),
    Marcas4 varchar(35),
    Marcas5 varchar(35),
    SSCC1 varchar(70),
    SSCC2 varchar(70),
    SSCC3 varchar(70),
    SSCC4 varchar(70),
    SSCC5 varchar(70),
    LOTE1 varchar(35),
    LOTE2 varchar(35),
    LOTE3 varchar(35),
    LOTE4 varchar(35),
    LOTE5 varchar(35),
    CantPedida decimal(18,4),
    UdPed varchar(35),
    CantEnviada decimal(18,4),
    UdEnv varchar(35),
    CantEntregada decimal(18,4),
    UdEnt varchar(35),
    UdAcep varchar(35),
    CantDevuelta decimal(18,4),
    MotivoDevolucion varchar(35),
    CantDestruida decimal(18,4),
    MotivoDestruccion varchar(35),
    CantDiferencia decimal(18,4),
    MotivoDiferencia varchar(35),
    CantRecibida decimal(18,4),
    UdRec varchar(35),
    CantUdExp decimal(18,4),
    UdExp varchar(35),
    CantUdBase decimal(18,4),
    UdBase varchar(35)
);

CREATE TABLE EDI_RecAdvObs (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdCabecera int,
    IdObs varchar(35),
    Texto1 varchar(70),
    Texto2 varchar(70),
    Texto3 varchar(70),
    Texto4 varchar(70),
    Texto5 varchar(70)
);

CREATE TABLE ELEM_PROC (
    ID varchar(20) NOT NULL,
    PRIMARY KEY (ID)
);

CREATE TABLE ELEM_RECEPCION (
    ID varchar(20) NOT NULL,
    CH_Dividida bit,
    SERIE_PR varchar(20),
    Fecha_Div datetime,
    Cod_Acabado varchar(20),
    FichaDAC varchar(50),
    Lote2Destino varchar(50),
    Partida varchar(50),
    PartidaT varchar(50),
    TotalContador int,
    Destino varchar(50),
    COD_ARTICULO varchar(20),
    COD_PEDIDO_VENTA varchar(20),
    COD_PALET varchar(20),
    PrecioVenta decimal(18,4),
    LinPedidoCompra int,
    Origen varchar(50),
    CODCAJA varchar(20),
    LIN_PEDIDO int,
    IdMotivo int,
    Cantidad decimal(18,4),
    PRECIO_COMPRA decimal(18,4),
    COD_UBICACION varchar(20),
    CodPedidoCompra varchar(22),
    TARA decimal(18,4),
    Fecha datetime,
    NUM_BULTOS int,
    Lote2Origen varchar(30),
    Marca varchar(50),
    PESO_BRUTO decimal(18,4),
    Estado varchar(20),
    FechaVenta datetime,
    FECHA_PROD datetime,
    FECHA_ENTRADA datetime,
    IdContainer int,
    Contador int,
    despiece varchar(50),
    OrigenDetalle varchar(50),
    FECHA_UBICA datetime,
    COD_CORTO varchar(20),
    Orden int,
    Crotal varchar(20),
    FECHA_MATANZA datetime,
    Lote varchar(30),
    PAIS_ORIGEN varchar(50),
    PAIS_CRIANZA varchar(50),
    NRS_MATADERO varchar(50),
    COD_CLIENTE varchar(20),
    Provisional bit,
    CantidadCalculo decimal(18,4),
    ID_INICIAL varchar(20),
    CODIGO_REMOTO varchar(20),
    CH_FINALIZADO bit,
    TipoRegistro varchar(20),
    FechaEnvasado datetime,
    ParteOrigen varchar(50),
    LOTE2 varchar(30),
    NumPalets int,
    FECHA_CAD datetime,
    FechaBloqueo datetime,
    UsuBloqueo varchar(50),
    LoteOrigen varchar(30),
    PROVEEDOR varchar(50),
    PRECIO_ALMACEN decimal(18,4),
    LoteDestino varchar(30),
    Fecha_Escaner datetime,
    Crotal_Propio varchar(50),
    Tipo_Or varchar(20),
    CantidadDestino decimal(18,4),
    Ud varchar(50),
    FECHAREC datetime,
    ParteDestino varchar(50),
    -- The work order the element went into (Elementos.EntradaEnTransformacion).
    PARTE varchar(50),
    COD_PEDIDO varchar(20),
    CONT_ET int,
    DestinoDetalle varchar(50),
    NumUnidades int,
    SERIEPRORIGEN varchar(50),
    DestinoClasificador varchar(50),
    NumCajas int,
    TERCERO_INTERNO varchar(50),
    COD_TRAZAB varchar(20),
    PAIS_SACRIFICIO varchar(50),
    TipoPalet varchar(20),
    CLASIFICACION varchar(50),
    PAIS_DESPIECE varchar(50),
    NRS_DESPIECE varchar(50),
    SEXO varchar(50),
    FECHACREA datetime,
    CantidadOrigen decimal(18,4),
    FechaOrigen datetime,
    MatVId varchar(50),
    NetoOrigen decimal(18,4),
    PesoReal decimal(18,4),
    FechaDestino datetime,
    MatVLinea varchar(50),
    NetoDestino decimal(18,4),
    TIPO_PR varchar(20),
    IdCaja int,
    IdTorre int,
    NetoTorre decimal(18,4),
    TaraPalets decimal(18,4),
    TipoCaja varchar(20),
    TaraCajas decimal(18,4),
    TaraUnidades decimal(18,4),
    COD_PERSONAL varchar(20),
    COSTE_DESH_KG decimal(18,4),
    CodArticuloCaja varchar(20),
    CodArticuloPalet varchar(20),
    FAMILIA varchar(50),
    FechaCong datetime,
    Fecha_Nacimiento datetime,
    Fecha_PREF datetime,
    OpDestino varchar(20),
    OpOrigen varchar(20),
    OtDestino varchar(20),
    OtOrigen varchar(20),
    SeriePrDestino varchar(20),
    TaraOrigen decimal(18,4),
    FechaCadCong datetime,
    UsuCrea varchar(20),
    ProcesoOri varchar(20),
    TaraDestino decimal(18,4),
    TipoTrOri varchar(20),
    CentroCosteDes varchar(20),
    CentroCosteOri varchar(20),
    Formato varchar(50),
    Grasa decimal(18,4),
    LineaParteDestino int,
    LineaParteOrigen int,
    PUESTO_REV varchar(3),
    ProcesoDes varchar(20),
    TipoTrDes varchar(20),
    USUARIO_REV varchar(20),
    -- The sublots an entry into transformation records (ProduccionElementos.EntradaEnTransformacion).
    SubloteIni int,
    SubloteFin int,
    LineaProduccion varchar(50),
    PRIMARY KEY (ID)
);

-- The element lists by stage (FElementosLista's table choice), as the program's structure check defines them.
CREATE VIEW ElemRec AS SELECT * FROM ELEM_RECEPCION WHERE Origen='Recepcion';
CREATE VIEW ElemMp AS SELECT * FROM ELEM_RECEPCION WHERE Destino='Transformacion';
CREATE VIEW ElemPt AS SELECT * FROM ELEM_RECEPCION WHERE Origen='Transformacion';
CREATE VIEW ElemExpe AS SELECT * FROM ELEM_RECEPCION WHERE Destino='Expedicion';
CREATE VIEW ElemAlm AS SELECT * FROM ELEM_RECEPCION WHERE Destino='Almacen';
CREATE VIEW ElemAlmMp AS SELECT * FROM ELEM_RECEPCION WHERE Origen='Recepcion' AND Destino='Almacen';
CREATE VIEW ElemAlmPt AS SELECT * FROM ELEM_RECEPCION WHERE Origen='Transformacion' AND Destino='Almacen';

CREATE TABLE ELEM_PIEZAS (
    ID varchar(20) NOT NULL,
    Destino varchar(50),
    COD_ARTICULO varchar(20),
    COD_PEDIDO_VENTA varchar(20),
    COD_PALET varchar(20),
    PrecioVenta decimal(18,4),
    LinPedidoCompra int,
    Origen varchar(50),
    CODCAJA varchar(20),
    LIN_PEDIDO int,
    Cantidad decimal(18,4),
    PRECIO_COMPRA decimal(18,4),
    COD_UBICACION varchar(20),
    CodPedidoCompra varchar(22),
    TARA decimal(18,4),
    Fecha datetime,
    NUM_BULTOS int,
    Lote2Origen varchar(30),
    Marca varchar(50),
    PESO_BRUTO decimal(18,4),
    Estado varchar(20),
    FechaVenta datetime,
    FECHA_PROD datetime,
    FECHA_ENTRADA datetime,
    IdContainer int,
    Contador int,
    despiece varchar(50),
    OrigenDetalle varchar(50),
    FECHA_UBICA datetime,
    COD_CORTO varchar(20),
    Orden int,
    Crotal varchar(20),
    FECHA_MATANZA datetime,
    Lote varchar(30),
    PAIS_ORIGEN varchar(50),
    PAIS_CRIANZA varchar(50),
    NRS_MATADERO varchar(50),
    COD_CLIENTE varchar(20),
    Provisional bit,
    CantidadCalculo decimal(18,4),
    ID_INICIAL varchar(20),
    CODIGO_REMOTO varchar(20),
    CH_FINALIZADO bit,
    TipoRegistro varchar(20),
    FechaEnvasado datetime,
    ParteOrigen varchar(50),
    LOTE2 varchar(30),
    NumPalets int,
    FECHA_CAD datetime,
    FechaBloqueo datetime,
    UsuBloqueo varchar(50),
    LoteOrigen varchar(30),
    PROVEEDOR varchar(50),
    PRECIO_ALMACEN decimal(18,4),
    LoteDestino varchar(30),
    Fecha_Escaner datetime,
    Crotal_Propio varchar(50),
    Tipo_Or varchar(20),
    CantidadDestino decimal(18,4),
    Ud varchar(50),
    FECHAREC datetime,
    ParteDestino varchar(50),
    COD_PEDIDO varchar(20),
    CONT_ET int,
    DestinoDetalle varchar(50),
    NumUnidades int,
    SERIEPRORIGEN varchar(50),
    DestinoClasificador varchar(50),
    NumCajas int,
    TERCERO_INTERNO varchar(50),
    COD_TRAZAB varchar(20),
    PAIS_SACRIFICIO varchar(50),
    TipoPalet varchar(20),
    CLASIFICACION varchar(50),
    PAIS_DESPIECE varchar(50),
    NRS_DESPIECE varchar(50),
    SEXO varchar(50),
    FECHACREA datetime,
    CantidadOrigen decimal(18,4),
    FechaOrigen datetime,
    MatVId varchar(50),
    NetoOrigen decimal(18,4),
    PesoReal decimal(18,4),
    FechaDestino datetime,
    MatVLinea varchar(50),
    NetoDestino decimal(18,4),
    TIPO_PR varchar(20),
    IdCaja int,
    IdTorre int,
    NetoTorre decimal(18,4),
    TaraPalets decimal(18,4),
    TipoCaja varchar(20),
    TaraCajas decimal(18,4),
    TaraUnidades decimal(18,4),
    COD_PERSONAL varchar(20),
    COSTE_DESH_KG decimal(18,4),
    CodArticuloCaja varchar(20),
    CodArticuloPalet varchar(20),
    FAMILIA varchar(50),
    FechaCong datetime,
    Fecha_Nacimiento datetime,
    Fecha_PREF datetime,
    OpDestino varchar(20),
    OpOrigen varchar(20),
    OtDestino varchar(20),
    OtOrigen varchar(20),
    SeriePrDestino varchar(20),
    TaraOrigen decimal(18,4),
    FechaCadCong datetime,
    UsuCrea varchar(20),
    Lote2Destino varchar(50),
    ProcesoOri varchar(20),
    TaraDestino decimal(18,4),
    TipoTrOri varchar(20),
    CentroCosteDes varchar(20),
    CentroCosteOri varchar(20),
    Formato varchar(50),
    Grasa decimal(18,4),
    LineaParteDestino int,
    LineaParteOrigen int,
    PUESTO_REV varchar(3),
    PartidaT varchar(20),
    ProcesoDes varchar(20),
    TipoTrDes varchar(20),
    TotalContador int,
    USUARIO_REV varchar(20),
    PRIMARY KEY (ID)
);

CREATE TABLE Expedientes (
    Expediente varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    CtaInversionEnCurso varchar(50),
    PRIMARY KEY (Expediente)
);

CREATE TABLE ExpedientesTipos (
    TipoExp varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (TipoExp)
);

CREATE TABLE LiqCab (
    CodigoLiq varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Serie varchar(10),
    TipoLiq varchar(20),
    PRIMARY KEY (CodigoLiq)
);

CREATE TABLE LiqLin (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    -- The lines of settlement CodigoLiq in Orden (FGenerarLiquidaciones): the query of the
    -- articles with their units and kg, the article's remapping, the tariff quantities, the
    -- description, concept and price templates, the price type and the marking of what was settled.
    CodigoLiq varchar(20),
    Orden int,
    Descripcion varchar(100),
    SqlArticuloUdKg text,
    SqlArticulo text,
    SqlUdTarifa text,
    SqlKgTarifa text,
    Concepto varchar(255),
    Precio varchar(255),
    TipoPrecio int,
    SqlMarcaLiquidados text
);

CREATE TABLE LiqTipos (
    TipoLiq varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    TipoDoc varchar(20),
    EsCompra bit,
    SqlTerceros text,
    PRIMARY KEY (TipoLiq)
);

CREATE TABLE Mat_Tipos (
    Tipo varchar(20) NOT NULL,
    Nombre varchar(100),
    Tabla varchar(50),
    Articulos varchar(255),
    PrefijoId varchar(20),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    TextoCheck1 varchar(50),
    TextoCheck2 varchar(50),
    TextoCheck3 varchar(50),
    TextoCheck4 varchar(50),
    TextoCheck5 varchar(50),
    TextoCheck6 varchar(50),
    TextoCheck7 varchar(50),
    TextoCheck8 varchar(50),
    TextoCheck9 varchar(50),
    PRIMARY KEY (Tipo)
);

CREATE TABLE MRP_Cab (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Fecha datetime,
    Desde datetime,
    Hasta datetime,
    FechaCalculo datetime,
    Estado varchar(20)
);

CREATE TABLE MRP_ConversionUds (
    FactorConversion decimal(18,4),
    CodArticulo varchar(20),
    UdInicial varchar(50),
    UdFinal varchar(50)
);

CREATE TABLE MRP_Formulas (
    TipoFormula varchar(20) NOT NULL,
    Formula varchar(50) NOT NULL,
    Version varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Desde datetime,
    Hasta datetime,
    Cantidad decimal(18,4),
    Ud varchar(50),
    Estado varchar(20),
    PRIMARY KEY (TipoFormula, Formula, Version)
);

CREATE TABLE MRP_FormulasLin (
    TipoFormula varchar(20) NOT NULL,
    Formula varchar(50) NOT NULL,
    Version varchar(50) NOT NULL,
    Linea int NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    TipoLinea varchar(20),
    CodArticulo varchar(20),
    Orden int,
    DiasMadMin int,
    DiasMadMax int,
    DiasVacioMin int,
    DiasVacioMax int,
    Prioridad varchar(50),
    PlantillaLotes varchar(30),
    PorcReparto decimal(18,4),
    Cantidad_IN decimal(18,4),
    Ud_IN decimal(18,4),
    Cantidad_OUT decimal(18,4),
    Ud_OUT decimal(18,4),
    Objetivo_OUT decimal(18,4),
    PRIMARY KEY (TipoFormula, Formula, Version, Linea)
);

CREATE TABLE MRP_FormulasTipos (
    TipoFormula varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (TipoFormula)
);

CREATE TABLE MRP_Lin (
    Id int NOT NULL,
    CodArticulo varchar(20) NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    STOCKMIN decimal(18,4),
    Orden int,
    StockInicial decimal(18,4),
    Ud varchar(50),
    PRIMARY KEY (Id, CodArticulo)
);

CREATE TABLE MRP_Mov (
    Id int NOT NULL,
    CodArticulo varchar(20) NOT NULL,
    Movimiento int NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    TipoMov varchar(20),
    Saldo decimal(18,4),
    Cantidad decimal(18,4),
    Ud varchar(50),
    CantidadFalta decimal(18,4),
    CantidadComprar decimal(18,4),
    Fecha datetime,
    Orden int,
    Documento varchar(50),
    CodTercero varchar(20),
    DiasRetrasoSug int,
    PRIMARY KEY (Id, CodArticulo, Movimiento)
);

CREATE TABLE MRP_Produccion (
    Fecha datetime,
    TipoFormula varchar(20),
    Formula varchar(50),
    Version varchar(50),
    Cantidad decimal(18,4),
    Ud varchar(50)
);

CREATE TABLE MRP_Stock (
    CodArticulo varchar(20),
    Cantidad decimal(18,4),
    Ud varchar(50)
);

CREATE TABLE MV_Partidas (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Empresa varchar(4),
    Delegacion varchar(2),
    Ejercicio varchar(4),
    Serie varchar(2),
    Numero int,
    Fecha datetime,
    Explotacion varchar(15),
    Guia varchar(30),
    TipoTercero varchar(2),
    CodTercero varchar(12),
    CodCentro varchar(8),
    Estado varchar(1),
    FechaCierre datetime,
    FechaExportacion datetime,
    UsuarioExportacion varchar(10),
    FechaAnulacion datetime,
    UsuarioAnulacion varchar(10),
    MotivoAnulacion varchar(50),
    N_Animales int,
    FechaCrea datetime,
    UsuarioCrea varchar(10),
    Observacion text,
    TipoLiquidacion varchar(15),
    FechaLiquidacion datetime,
    UsuarioLiquidacion varchar(10),
    EmpresaMatadero varchar(4),
    FraVMatanza varchar(25),
    FraCCueros varchar(25),
    FraCSubproductos varchar(25),
    EsMaquila bit,
    RealizarCompra bit,
    TipoLiquidacionC varchar(15),
    FechaLiquidacionC datetime,
    UsuarioLiquidacionC varchar(10),
    EntradorTipo varchar(2),
    EntradorCodigo varchar(12),
    EntradorCentro varchar(8),
    EmpresaCompra varchar(4),
    FraCCanales varchar(25),
    FraVCanales varchar(25),
    FraCMatanza varchar(25),
    FraVCueros varchar(25),
    FraVSubproductos varchar(25),
    PesoNeto_SD float,
    NetoDecomisado float,
    PesoNeto float,
    PesoNetoConOreo float,
    TteTipo varchar(2),
    TteCodigo varchar(12),
    TteCentro varchar(8),
    TteConductor varchar(50),
    TteConductorNif varchar(15),
    TteMatricula varchar(15),
    TtePrecintoRemolque varchar(15),
    TteMatriculaRemolque varchar(15),
    TteObservacion text,
    CodigoAutorizacion varchar(15),
    Comercial varchar(5),
    TteUnidades int,
    TtePrecio float,
    TteImporte float,
    IdMatOrigen int,
    Matadero varchar(20),
    -- The lot marked settled when its expected settlement is printed (Doc.MatV.Partidas.ImprimirLiqPrevistaDX).
    Liquidado bit,
    -- The party invoiced for the lot instead of its third party, read by the settlement (Doc.MatV.Partidas.GenerarLiquidacion).
    CodTerceroFact varchar(12),
    EmailUsuario varchar(20),
    EmailFecha datetime,
    UsuarioModifica varchar(10),
    FechaModifica datetime
);

CREATE TABLE MV_PartidasLin (
    Id int NOT NULL,
    Linea int NOT NULL,
    Crotal varchar(15),
    Crotal2 varchar(15),
    CodArticulo varchar(7),
    FechaNacimiento datetime,
    Sexo varchar(2),
    Raza varchar(4),
    CrotalMadre varchar(15),
    PaisOri varchar(3),
    ExplotacionNacimiento varchar(15),
    CodTerceroNacimiento varchar(12),
    UltimaExplotacion varchar(15),
    CodTerceroUltimaExpl varchar(12),
    PaisCri varchar(3),
    FechaCrea datetime,
    UsuarioCrea varchar(10),
    Observacion text,
    FechaMatanza datetime,
    OrdenMatanza int,
    Precinto1 int,
    Precinto2 int,
    Precinto3 int,
    FechaClasificacion datetime,
    FechaClasificacion_SH datetime,
    UsuarioClasificacion varchar(10),
    TipoClasificacion varchar(15),
    Clasificacion varchar(10),
    ClasifColor varchar(5),
    EdadDias int,
    EdadMeses float,
    ClasifEdad varchar(5),
    LinClasifEdad int,
    Tara float,
    PesoBruto float,
    PesoNeto_SD float,
    NetoDecomisado float,
    PesoNeto float,
    PorcOreo float,
    PesoNetoConOreo float,
    IdElem varchar(13),
    Seguro varchar(3),
    FechaApartado datetime,
    PrecioCompra float,
    Especial bit,
    HigadoNoApto bit,
    ResultadoAnalisis varchar(1),
    ClasifInterna varchar(5),
    ClasifInternaT varchar(5),
    DocDib bit,
    DocHoja bit,
    DocDeclaracion bit,
    DocGuia bit,
    DocConduce bit,
    DocAutorizacion bit,
    MarcaPelo varchar(10),
    NumeroPelo varchar(10),
    Estado varchar(10),
    CodPaisOrigen varchar(3),
    CodProvincia varchar(2),
    EsPrecioAlzado bit,
    ImporteCompra float,
    EstadoVet varchar(3),
    BajaAnteMortem bit,
    Check1 bit,
    Check2 bit,
    Check3 bit,
    Check4 bit,
    Check5 bit,
    Check6 bit,
    Check7 bit,
    Check8 bit,
    Check9 bit,
    Check10 bit,
    V_FechaCalculo datetime,
    V_PartesVendidas varchar(20),
    V_PesoVentaPack float,
    V_ImpVentaPack float,
    V_PrVentaPack float,
    V_PesoVenta float,
    V_ImpVenta float,
    V_PrVenta float,
    V_Merma float,
    V_Obs varchar(20),
    V_DesvPeso float,
    Intervenida bit,
    Rito varchar(12),
    ProgramaCalidad varchar(20),
    FechaIntervencion datetime,
    FechaLiberacion datetime,
    Guia varchar(50),
    ObsHigado varchar(255),
    Dec_Higado bit,
    Dec_Pulmon bit,
    Dec_Rinon bit,
    Dec_Corazon bit,
    Dec_Digestivo bit,
    Dec_Cabeza bit,
    Dec_Piel bit,
    MotivoIntervencion varchar(100),
    UsuarioIntervencion varchar(20),
    UsuarioLiberacion varchar(20),
    EsMaquila bit,
    CodArtCompra varchar(20),
    Tara1 float,
    Tara2 float,
    Bruto1 float,
    Bruto2 float,
    -- The audit columns the lines master (MatV.Partidas.Lineas, Maestro de líneas de partidas) reads.
    UsuarioModifica varchar(10),
    FechaModifica datetime,
    UsuarioAnulacion varchar(10),
    FechaAnulacion datetime,
    PRIMARY KEY (Id, Linea)
);

CREATE TABLE MV_ClasifEdad (
    Tipo varchar(15) NOT NULL,
    Linea int NOT NULL,
    Codigo varchar(5),
    Nombre varchar(50),
    Sexo varchar(2),
    Pais varchar(3),
    MesesHasta int,
    DiasHasta int,
    Observacion text,
    CodArticulo varchar(7),
    X_Sexo varchar(2),
    PRIMARY KEY (Tipo, Linea)
);

CREATE TABLE MV_Sexos (
    Sexo varchar(2) NOT NULL,
    Descripcion varchar(50),
    Simogan varchar(2),
    PRIMARY KEY (Sexo)
);

CREATE TABLE MV_Razas (
    Raza varchar(4) NOT NULL,
    Descripcion varchar(50),
    Simogan varchar(4),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Raza)
);

CREATE TABLE MV_Estados (
    Estado varchar(10) NOT NULL,
    Nombre varchar(50),
    Orden int,
    PRIMARY KEY (Estado)
);

CREATE TABLE MV_EstadoVet (
    Estado varchar(3) NOT NULL,
    Nombre varchar(50),
    Orden int,
    PRIMARY KEY (Estado)
);

CREATE TABLE MV_TiposLiquidacion (
    Tipo varchar(15) NOT NULL,
    Nombre varchar(50),
    Observacion text,
    EmpresaMatadero varchar(4),
    EsMaquila bit,
    EmpresaCompra varchar(4),
    AgruparLiquidaciones bit,
    Documento varchar(10),
    PRIMARY KEY (Tipo)
);

CREATE TABLE MV_LiquidacionLinea (
    Tipo varchar(15) NOT NULL,
    Codigo varchar(7) NOT NULL,
    Nombre varchar(50),
    Orden int,
    Observacion text,
    Precio float,
    PesoDesde float,
    PesoHasta float,
    FormulaCantidad varchar(255),
    FormulaPeso varchar(255),
    TipoPrecio int,
    TipoFra varchar(2),
    CondicionLinea varchar(255),
    TipoAgrupacion varchar(15),
    Tarifa varchar(15),
    PRIMARY KEY (Tipo, Codigo)
);

CREATE TABLE MV_TiposClasificacion (
    Tipo varchar(15) NOT NULL,
    Nombre varchar(50),
    Observacion text,
    PRIMARY KEY (Tipo)
);

CREATE TABLE MV_Clasificacion (
    Tipo varchar(15) NOT NULL,
    Codigo varchar(5) NOT NULL,
    Nombre varchar(50),
    Orden int,
    Observacion text,
    PRIMARY KEY (Tipo, Codigo)
);

CREATE TABLE MV_ClasificacionInterna (
    Tipo varchar(15) NOT NULL,
    Codigo varchar(5) NOT NULL,
    Nombre varchar(50),
    Orden int,
    Observacion text,
    PRIMARY KEY (Tipo, Codigo)
);

CREATE TABLE MV_Precios (
    Tipo varchar(15) NOT NULL,
    Clasificacion varchar(10) NOT NULL,
    Especial bit NOT NULL,
    PesoHasta float NOT NULL,
    Precio float,
    ClasifInterna varchar(5),
    PRIMARY KEY (Tipo, Clasificacion, Especial, PesoHasta)
);

CREATE TABLE MV_ClasifGrasa (
    Tipo varchar(15) NOT NULL,
    Codigo varchar(5) NOT NULL,
    Nombre varchar(50),
    Orden int,
    Observacion text,
    PRIMARY KEY (Tipo, Codigo)
);

CREATE TABLE MV_ClasifColor (
    Tipo varchar(15) NOT NULL,
    Codigo varchar(5) NOT NULL,
    Nombre varchar(50),
    Orden int,
    Observacion text,
    PRIMARY KEY (Tipo, Codigo)
);

CREATE TABLE MV_IncidenciasEvdebex (
    Incidencia varchar(15) NOT NULL,
    Descripcion varchar(50),
    Observacion text,
    Proceso varchar(15),
    PRIMARY KEY (Incidencia)
);

CREATE TABLE MV_Incidencias (
    Id int NOT NULL,
    Linea int NOT NULL,
    Incidencia varchar(15) NOT NULL,
    Descripcion varchar(50),
    Observacion text,
    NetoDecomisado float,
    PRIMARY KEY (Id, Linea, Incidencia)
);

CREATE TABLE MV_Calidad (
    Crotal varchar(20),
    FechaMatanza datetime
);

CREATE TABLE MV_Ritos (
    Rito varchar(12) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Rito)
);

CREATE TABLE MV_Tarifas (
    IdTarifa int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Tarifa varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE MV_TarifasParametros (
    Parametro varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Valor text,
    PRIMARY KEY (Parametro)
);

CREATE TABLE MV_TarifasParametrosH (
    IdParametro int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Parametro varchar(15),
    Valor decimal(18,4),
    Fecha datetime,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime
);

CREATE TABLE MV_TarifasPrecios (
    IdPrecio int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    ValidoHasta datetime,
    ValidoDesde datetime,
    PrecioEur decimal(18,4),
    -- The tariff of the price and the formula (parameters #[...]) and format it is recalculated from.
    IdTarifa int,
    Formula varchar(255),
    Formato varchar(20)
);

CREATE TABLE MV_TarifasTipos (
    IdTipoTarifa int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TipoTarifa varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime
);

CREATE TABLE MV_TiposClasifColor (
    Tipo varchar(20),
    CODIGO varchar(20)
);

CREATE TABLE MV_TiposClasifEdad (
    Tipo varchar(20),
    CODIGO varchar(20)
);

CREATE TABLE MV_TiposClasifGrasa (
    Tipo varchar(20),
    CODIGO varchar(20)
);

CREATE TABLE PERSONAL (
    Cod_Pesonal varchar(5),
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    COD_PERSONAL varchar(20) NOT NULL,
    APELLIDOS varchar(50),
    CH_OPERARIO bit,
    CH_DESHUESADOR bit,
    CH_AGENTE bit,
    CH_REPARTIDOR bit,
    VEHICULO varchar(50),
    TIPO_ARTICULO varchar(20),
    TELEFONO1 varchar(20),
    PRIMARY KEY (COD_PERSONAL)
);

CREATE TABLE PR_Clasificadores (
    Clasificador varchar(10) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Clasificador)
);

CREATE TABLE PR_Productividad (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    FechaSql datetime,
    Fecha datetime,
    Usuario varchar(20),
    Equipo varchar(50),
    CodArticulo varchar(20),
    Familia varchar(50),
    Ud varchar(50),
    Peso decimal(18,4),
    IdElemento varchar(20),
    IdSesion varchar(50),
    Perfil varchar(20),
    Puesto varchar(3),
    Proceso varchar(20)
);

CREATE TABLE P_InventarioCajas (
    IdCaja int NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    IdTorre int,
    PosTorre int,
    IdElemento varchar(20),
    DestinoFinal varchar(50),
    FechaAsignacion datetime,
    CajasTorre int,
    TipoCaja varchar(20),
    Usos int,
    PRIMARY KEY (IdCaja)
);

CREATE TABLE P_LineasProduccion (
    LineaProduccion varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (LineaProduccion)
);

CREATE TABLE P_Lotes (
    IdLote int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Lote varchar(15) NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text
);

CREATE TABLE P_LotesBloqueados (
    IdLoteBloqueado int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Lote varchar(30) NOT NULL,
    CodArticulo varchar(20) NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    FechaBloqueo datetime,
    UsuarioBloqueo varchar(50),
    IdMotivo int,
    FechaLiberacion datetime
);

CREATE TABLE P_LotesCriterios (
    IdCriterio int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Criterio varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    CondicionMantenerLote text,
    CondicionCambiarLote text,
    CamposIguales text
);

CREATE TABLE P_LotesEncolados (
    IdEncolado int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Encolado varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    FechaEnvio datetime
);

CREATE TABLE P_LotesTipos (
    TipoLote varchar(10) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (TipoLote)
);

CREATE TABLE P_Maquinas (
    Maquina varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    IP varchar(50),
    LineaProduccion varchar(50),
    ArchivoDatos varchar(100),
    PRIMARY KEY (Maquina)
);

CREATE TABLE P_MotivosBloqueoLotes (
    IdMotivo int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Motivo varchar(50) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE P_Ordenacion (
    TipoCliente varchar(20),
    cliente varchar(50),
    Centro varchar(50),
    CodArticulo varchar(20),
    Orden int
);

CREATE TABLE P_OrdenProd (
    OrdenProd varchar(50),
    Nombre varchar(100),
    Fecha datetime,
    LoteDespiece varchar(30),
    PaisOrigen varchar(50),
    PaisCrianza varchar(50),
    FechaSacrificio datetime,
    PaisSacrificio varchar(50),
    NrsSacrificio varchar(50),
    TipoAnimal varchar(20),
    LoteSacrificio varchar(30),
    PaisDespiece varchar(50),
    NrsDespiece varchar(50)
);

CREATE TABLE P_OrdenProdPt (
    OrdenProd varchar(50) NOT NULL,
    Plantilla varchar(50) NOT NULL,
    Fase varchar(50) NOT NULL,
    Linea int NOT NULL,
    Detalle varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    CodArticulo varchar(20),
    OrdenTrabajo varchar(50),
    Unidades decimal(18,4),
    FechaEntrega datetime,
    Orden int,
    FechaGeneracionPalets datetime,
    TipoCliente varchar(20),
    Cliente varchar(50),
    Centro varchar(50),
    CodPedido varchar(20),
    LineaPedido varchar(50),
    LineaProduccion varchar(50),
    Estado varchar(20),
    Pales int,
    Cajas int,
    Peso_kg decimal(18,4),
    Linea_OT int,
    Recursos varchar(50),
    Personas varchar(50),
    kg_Minuto decimal(18,4),
    PalesPedido int,
    PalesPrevision int,
    CajasPedido int,
    CajasPrevision int,
    UdPedido varchar(50),
    UdPrevision varchar(50),
    kgPedido decimal(18,4),
    kgPrevision decimal(18,4),
    Origen varchar(50),
    Destino varchar(50),
    UnidadesProd varchar(50),
    CajasProd int,
    PalesProd int,
    kgProd decimal(18,4),
    PRIMARY KEY (OrdenProd, Plantilla, Fase, Linea, Detalle)
);

CREATE TABLE P_OrdenTrabajo (
    OrdenTrabajo varchar(50),
    Estado varchar(20),
    LineaProduccion varchar(50),
    CodArticulo varchar(20)
);

CREATE TABLE P_PaletsAut (
    IdPalet int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SSCC varchar(18) NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    CodPedido varchar(20),
    LineaProduccionPlan varchar(50),
    Estado varchar(20),
    NumCajasFinales int,
    FechaEntrega datetime,
    LineaProduccion varchar(50),
    OrdenProd varchar(50),
    Orden int,
    NumCajasPrevistas int,
    CajasVacias int,
    Id int,
    IdGeneracion int,
    OrdenTrabajo varchar(50),
    FechaProd datetime,
    LineaPedido varchar(50),
    TipoCliente varchar(20),
    Cliente varchar(50),
    Centro varchar(50),
    Plataforma varchar(50),
    CodArticulo varchar(20),
    CajasFaltan int,
    UdCaja int,
    Picos int
);

CREATE TABLE P_PaletsAutLin (
    IdLinea int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text
);

CREATE TABLE P_Procesos (
    Proceso varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    TipoTr varchar(20),
    TipoRegUnidad varchar(20),
    TipoRegProducto varchar(20),
    TipoEntrada varchar(20),
    TipoSalida varchar(20),
    PRIMARY KEY (Proceso)
);

CREATE TABLE P_ProcesosPantallas (
    TipoPantalla varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (TipoPantalla)
);

CREATE TABLE P_PuntosDecision (
    CodPunto varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    DestinoPlcDefecto varchar(50),
    PRIMARY KEY (CodPunto)
);

CREATE TABLE P_PuntosDecisionLin (
    CodPunto varchar(20) NOT NULL,
    DestinoFinal varchar(50) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    DestinoPlc varchar(50),
    PRIMARY KEY (CodPunto, DestinoFinal)
);

CREATE TABLE P_Restricciones (
    IdRestriccion int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Restriccion varchar(50) NOT NULL,
    Nombre varchar(100),
    TipoRestriccion varchar(20),
    Puesto varchar(20),
    Equipo varchar(50),
    Usuario varchar(20),
    Perfil varchar(20),
    CondicionSql text,
    Accion varchar(50),
    MensajeError varchar(255),
    TipoMensajeError varchar(20),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE P_RestriccionesTipos (
    TipoRestriccion varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (TipoRestriccion)
);

CREATE TABLE P_TiposAnimal (
    TipoAnimal varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (TipoAnimal)
);

CREATE TABLE P_TiposMaquinas (
    TipoMaquina varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (TipoMaquina)
);

CREATE TABLE P_TiposRegistros (
    TipoRegistro varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (TipoRegistro)
);

CREATE TABLE P_TiposTransformacion (
    TipoTr varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (TipoTr)
);

CREATE TABLE P_TurnosProduccion (
    TurnoProd varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (TurnoProd)
);

CREATE TABLE P_ZonasProduccion (
    ZonaProd varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (ZonaProd)
);

CREATE TABLE RH_AccesosDet (
    IdAcceso int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Productor varchar(50),
    Fecha datetime,
    Hora datetime,
    Origen varchar(50),
    Estado varchar(20),
    IdJornada int,
    FechaJornada datetime
);

CREATE TABLE RH_ERRORES (
    IdError int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE RH_Estructuras (
    Estructura varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    Padre varchar(50),
    Orden int,
    PRIMARY KEY (Estructura)
);

CREATE TABLE RH_Inspecciones (
    IdInspeccion int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Productor varchar(50),
    Fecha datetime,
    Hora datetime,
    Origen varchar(50)
);

CREATE TABLE RH_JORNADAS (
    IdJornada int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Empleado varchar(50),
    Fecha datetime,
    NombreCompleto varchar(100),
    Mando varchar(50),
    Estructura varchar(50),
    Plaza varchar(50),
    Calendario varchar(50),
    CalendarioDesde datetime,
    CalendarioHasta datetime,
    CalendarioJornada varchar(50),
    Estado varchar(20),
    TipoJornada varchar(20),
    CalendarioTipo varchar(50),
    Motivo varchar(50),
    TipoMotivo varchar(20),
    errores varchar(50),
    AccesoEntrada datetime,
    AccesoSalida datetime,
    TEMPERATURA decimal(18,4),
    NumTramos int,
    MarcajeEntrada datetime,
    MarcajeSalida datetime,
    HorasJornada decimal(18,4),
    HorasDescanso decimal(18,4),
    NumDescansos int,
    Origen varchar(50),
    EmpleadoManipula varchar(50),
    FechaManipula datetime,
    MotivoManipula varchar(50),
    HorasBolsa decimal(18,4)
);

CREATE TABLE RH_JornadasAccesos (
    IdJornAcc int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE RH_JornadasIncidencias (
    IdJornInc int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE RH_JornadasMarcajes (
    IdJornMarc int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE RH_JornadasSolicitudes (
    IdJornSol int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE RH_MarcajesDet (
    IdMarcaje int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Productor varchar(50),
    Fecha datetime,
    Hora datetime,
    Origen varchar(50),
    Estado varchar(20)
);

CREATE TABLE RH_TarjetasPrestamo (
    IdPrestamo int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    EmpleadoPrestamo varchar(50),
    Empleado varchar(50),
    FechaPrestamo datetime,
    FechaDevolucion datetime
);

CREATE TABLE RH_TERMINALES (
    Terminal int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Estructura varchar(50)
);

CREATE TABLE TbAlbVObs (
    CodPedido varchar(20),
    Observacion text
);

CREATE TABLE TbArtClasificacion (
    CODIGO varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TbArtGrupos (
    Grupo varchar(50),
    DESCRIPCION varchar(100)
);

CREATE TABLE TbArtGruposElem (
    COD_ARTICULO varchar(20),
    Grupo varchar(50),
    Nombre varchar(100)
);

CREATE TABLE TbControlTiempos (
    FechaFin datetime,
    ID bigint,
    FechaInicio datetime,
    CreadoPuesto varchar(50),
    Horas decimal(18,4),
    FechaAnulacion datetime,
    Grupo varchar(50),
    Operario varchar(50),
    OPERACION varchar(50),
    Observacion text,
    CreadoPor varchar(50),
    CreadoFecha datetime,
    AnuladoPor varchar(50)
);

CREATE TABLE TbControlTiemposOperaciones (
    tarea varchar(50),
    DESCRIPCION varchar(100),
    Orden int
);

CREATE TABLE TbDesgloseObs (
    ObsDesglose varchar(50),
    DESCRIPCION varchar(100),
    Orden int
);

CREATE TABLE TbEtapas (
    DESCRIPCION varchar(100),
    DuracionDias decimal(18,4),
    Orden int,
    DuracionHoras decimal(18,4),
    Etapa varchar(50),
    ControlPesoEntrada bit,
    ControlPesoSalida bit,
    ControlTiempos bit,
    FmtEtiEntrada varchar(50),
    FmtEtiSalida varchar(50)
);

CREATE TABLE TbPartidas (
    CODIGO varchar(20),
    DESCRIPCION varchar(100),
    FechaCierre datetime,
    FechaFin datetime,
    FechaAnulacion datetime
);

CREATE TABLE TbProcesos (
    CODIGO varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TbProcesosEtapas (
    Etapa varchar(50),
    Proceso varchar(50)
);

CREATE TABLE TbSqlActualizacion (
    CODIGO varchar(20),
    FechaEjecucion datetime,
    DESCRIPCION varchar(100),
    InstruccionSql text
);

CREATE TABLE TbTareas (
    ID int,
    Estado varchar(20),
    AnuladoPor varchar(50),
    FechaAnulacion datetime,
    FECHA datetime,
    TAREA varchar(50),
    DESCRIPCION varchar(100),
    DE varchar(50),
    PARA varchar(50),
    FECHAPREVINI datetime,
    FECHAPREVFIN datetime,
    FECHAREALINI datetime,
    FECHAREALFIN datetime,
    OBSERVACION text
);

CREATE TABLE TbTemporizadorTareas (
    tarea varchar(50),
    DESCRIPCION varchar(100),
    Ciclos int
);

CREATE TABLE TB_ACABADOS (
    COD_ACABADO varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_ALBC_CAB (
    COD_PEDIDO varchar(22) NOT NULL,
    FECHA_PEDIDO datetime,
    PreciosOK bit,
    Base decimal(18,4),
    Iva decimal(18,4),
    Irpf decimal(18,4),
    Total decimal(18,4),
    FIRMAS_VALIDAS text,
    FIRMAS_PTES_FRA text,
    TRANSPORTE varchar(50),
    DEL_ENTR varchar(50),
    ATT varchar(100),
    NOMBRE_ENTR varchar(100),
    SIGLA_ENTR varchar(50),
    DIR_ENTR varchar(100),
    COD_ENTR varchar(10),
    POBL_ENTR varchar(100),
    PROV_ENTR varchar(100),
    PAIS_ORIGEN varchar(50),
    PAIS_CRIANZA varchar(50),
    PAIS_SACRIFICIO varchar(50),
    NRS_MATADERO varchar(50),
    PAIS_DES varchar(50),
    NRS_DES varchar(50),
    ESTADOM varchar(1),
    CH_DESPIECE bit,
    DESPIECE_TIPO varchar(20),
    DESPIECE_ETI varchar(50),
    CH_ORDEN_DESPIECE bit,
    DESPIECE_PARTE varchar(20),
    TERCERO_INTERNO varchar(50),
    DEP_ORIGEN varchar(20),
    FORMA_PAGO varchar(20),
    DIA_PAGO int,
    CH_AUTOMATICO bit,
    NOMBRE_TERCERO varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    Modificado_Por varchar(20),
    Fecha_Ult_Mod datetime,
    Anulado_Por varchar(20),
    Fecha_Anulacion datetime,
    Observaciones text,
    COD_TERCERO varchar(20),
    FECHA_CIERRE datetime,
    COD_PEDIDO_ORI varchar(22),
    REF_TERCERO varchar(50),
    EJERCICIO varchar(4),
    FECHA_ENTREGA datetime,
    IdContrato int,
    NUMERO int,
    Estado varchar(20),
    Serie varchar(10),
    RegIva varchar(50),
    DIVISA varchar(5),
    Nombre varchar(100),
    COD_FRA varchar(50),
    Fecha_Conform datetime,
    CONFORMADO_POR varchar(50),
    Empresa varchar(20),
    DELEGACION varchar(10),
    CAMBIO_PTS decimal(18,4),
    CAMBIO_EUR decimal(18,4),
    TIPO_IRPF varchar(20),
    P_DESC decimal(18,4),
    BASE_DIV decimal(18,4),
    IVA_DIV decimal(18,4),
    COD_CENTRO varchar(20),
    TIPO_TERCERO varchar(20),
    KGS decimal(18,4),
    BASE_EUR decimal(18,4),
    Almacen varchar(50),
    DEPARTAMENTO varchar(50),
    FIRMAS_PTES_APR text,
    G_NIF varchar(50),
    G_RAZON_SOCIAL varchar(50),
    EmailUsuario varchar(100),
    EmailFecha datetime,
    Expediente varchar(50),
    Tarifa varchar(50),
    TIPO varchar(20),
    G_CONTACTO varchar(50),
    G_DIRECCION varchar(50),
    G_POBLACION varchar(50),
    G_CDPOSTAL varchar(50),
    G_COD_PROVINCIA varchar(50),
    G_PROVINCIA varchar(50),
    G_TELEFONO varchar(50),
    G_EMAIL varchar(50),
    BRUTO_DIV decimal(18,4),
    REF_ORIGEN varchar(50),
    DESCL_DIV decimal(18,4),
    PROV_ORIGEN varchar(50),
    DESCC_DIV decimal(18,4),
    PEDIDO_POR varchar(50),
    CENTRO_COSTE varchar(20),
    IRPF_DIV decimal(18,4),
    CENTRO_COSTE2 varchar(20),
    TOTAL_DIV decimal(18,4),
    BRUTO_PTS decimal(18,4),
    CENTRO_COSTE3 varchar(20),
    CH_EXPORTADO bit,
    DESCL_PTS decimal(18,4),
    CONDICIONES text,
    DESCC_PTS decimal(18,4),
    BASE_PTS decimal(18,4),
    FECHA_DES datetime,
    FECHA_CAD datetime,
    IVA_PTS decimal(18,4),
    IRPF_PTS decimal(18,4),
    LOTE_DES varchar(30),
    LOTE_ORIGEN varchar(30),
    TOTAL_PTS decimal(18,4),
    BRUTO_EUR decimal(18,4),
    PARTIDAT varchar(50),
    CH_CL_TEMP bit,
    DESCL_EUR decimal(18,4),
    CL_TEMP_TEXTO varchar(100),
    DESCC_EUR decimal(18,4),
    CL_TEMP_NO_APTO decimal(18,4),
    IVA_EUR decimal(18,4),
    CH_CL_PH bit,
    IRPF_EUR decimal(18,4),
    CL_PH_TEXTO varchar(100),
    TOTAL_EUR decimal(18,4),
    CL_PH_NO_APTO varchar(50),
    UDS decimal(18,4),
    FechaSincroRoss datetime,
    FechaSincroSGI datetime,
    REF_SGI varchar(50),
    CL_TEMP_CAMION decimal(18,4),
    CL_CONFORMACION varchar(50),
    CL_COLOR varchar(50),
    CL_HOMOGENEIDAD varchar(50),
    CL_GRASA varchar(50),
    CL_ASPECTO varchar(50),
    CL_TEXTURA varchar(50),
    CL_ETIQUETADO varchar(50),
    CL_EMBALAJE varchar(50),
    CL_INTEGRIDAD varchar(50),
    CL_CADUCIDAD varchar(50),
    PRIMARY KEY (COD_PEDIDO)
);

CREATE TABLE TB_ALBC_DET (
    CodPedido varchar(20),
    Tipo varchar(20),
    elemento varchar(50)
);

CREATE TABLE TB_ALBC_LIN (
    COD_PEDIDO varchar(22) NOT NULL,
    Base decimal(18,4),
    Iva decimal(18,4),
    Irpf decimal(18,4),
    Total decimal(18,4),
    Ud varchar(20),
    Precio decimal(18,4),
    Envase varchar(20),
    NUM_LINEA int NOT NULL,
    UD_REAL decimal(18,4),
    KG_REAL decimal(18,4),
    COD_ARTICULO varchar(20),
    PRECIO_DIV decimal(18,4),
    UDS decimal(18,4),
    KGS decimal(18,4),
    CONCEPTO varchar(100),
    TIPO_PRECIO varchar(20),
    TIPO_IVA decimal(18,4),
    CENTRO_COSTE varchar(20),
    CodIva varchar(20),
    PRECIO_PTS decimal(18,4),
    PRECIO_EUR decimal(18,4),
    UD_INI decimal(18,4),
    KG_INI decimal(18,4),
    P_DESC1 decimal(18,4),
    P_DESC2 decimal(18,4),
    P_DESC3 decimal(18,4),
    BASE_DIV decimal(18,4),
    IVA_DIV decimal(18,4),
    DESCRIPCION varchar(100),
    BASE_EUR decimal(18,4),
    TIPO_IRPF varchar(20),
    BRUTO_DIV decimal(18,4),
    DESCL_DIV decimal(18,4),
    DESCC_DIV decimal(18,4),
    DIVISA varchar(5),
    RegIva varchar(50),
    IRPF_DIV decimal(18,4),
    TOTAL_DIV decimal(18,4),
    BRUTO_PTS decimal(18,4),
    DESCL_PTS decimal(18,4),
    DESCC_PTS decimal(18,4),
    BASE_PTS decimal(18,4),
    IVA_PTS decimal(18,4),
    IRPF_PTS decimal(18,4),
    TOTAL_PTS decimal(18,4),
    BRUTO_EUR decimal(18,4),
    DESCL_EUR decimal(18,4),
    DESCC_EUR decimal(18,4),
    IVA_EUR decimal(18,4),
    IRPF_EUR decimal(18,4),
    TOTAL_EUR decimal(18,4),
    PRIMARY KEY (COD_PEDIDO, NUM_LINEA)
);

CREATE TABLE TB_ALBC_RES (
    COD_PEDIDO varchar(22),
    LINEA int,
    RegIva varchar(50),
    CodIva varchar(20),
    TIPO_IVA varchar(20),
    TIPO_IRPF varchar(20),
    DIVISA varchar(5),
    BRUTO_DIV decimal(18,4),
    DESCL_DIV decimal(18,4),
    DESCC_DIV decimal(18,4),
    BASE_DIV decimal(18,4),
    IVA_DIV decimal(18,4),
    IRPF_DIV decimal(18,4),
    TOTAL_DIV decimal(18,4),
    BRUTO_PTS decimal(18,4),
    DESCL_PTS decimal(18,4),
    DESCC_PTS decimal(18,4),
    BASE_PTS decimal(18,4),
    IVA_PTS decimal(18,4),
    IRPF_PTS decimal(18,4),
    TOTAL_PTS decimal(18,4),
    BRUTO_EUR decimal(18,4),
    DESCL_EUR decimal(18,4),
    DESCC_EUR decimal(18,4),
    BASE_EUR decimal(18,4),
    IVA_EUR decimal(18,4),
    IRPF_EUR decimal(18,4),
    TOTAL_EUR decimal(18,4),
    UDS decimal(18,4),
    KGS decimal(18,4)
);

CREATE TABLE TB_ALBV_CAB_BUZON (
    Observaciones text,
    COD_PEDIDO varchar(20),
    FECHA_PEDIDO datetime,
    FECHA_ENTREGA datetime,
    REF_PEDIDO varchar(50),
    DIVISA varchar(5),
    COD_TERCERO varchar(20),
    COD_CENTRO varchar(20),
    TIPO_TERCERO varchar(20),
    PORC_DTO1 decimal(18,4),
    DELEGACION varchar(10)
);

CREATE TABLE TB_ALBV_LIN_BUZON (
    LINEA int,
    COD_PEDIDO varchar(20),
    COD_ARTICULO varchar(20),
    CONCEPTO varchar(100),
    DESCRIPCION varchar(100),
    UD varchar(50),
    KG decimal(18,4),
    PRECIO decimal(18,4),
    PORC_DTO_LIN decimal(18,4)
);

CREATE TABLE TB_ALBV_PALETP_CAB (
    palet varchar(50),
    COD_PEDIDO varchar(20),
    Grupo varchar(50),
    ENVASE varchar(50)
);

CREATE TABLE TB_ALBV_PALETP_LIN (
    COD_PEDIDO varchar(20),
    palet varchar(50),
    COD_ARTICULO varchar(20),
    CONCEPTO varchar(100),
    ENVASE varchar(50),
    LINEA_ALB int,
    UDS decimal(18,4),
    uds_pedido decimal(18,4)
);

CREATE TABLE TB_ALBV_RES (
    COD_PEDIDO varchar(20),
    LINEA int,
    RegIva varchar(50),
    CodIva varchar(20),
    TIPO_IVA varchar(20),
    TIPO_RE varchar(20),
    BRUTO decimal(18,4),
    TIPO_DESC1 varchar(20),
    DESC1 decimal(18,4),
    DESC2 decimal(18,4),
    DESCUENTO decimal(18,4),
    DTO_CAB decimal(18,4),
    DTO_LIN decimal(18,4),
    base decimal(18,4),
    iva decimal(18,4),
    re decimal(18,4),
    Importe decimal(18,4),
    IVASD decimal(18,4),
    RESD decimal(18,4),
    UDS decimal(18,4),
    KGS decimal(18,4),
    BRUTO_PTS decimal(18,4),
    DESC_PTS decimal(18,4),
    BASE_PTS decimal(18,4),
    IVA_PTS decimal(18,4),
    RE_PTS decimal(18,4),
    TOTAL_PTS decimal(18,4),
    BRUTO_EUR decimal(18,4),
    DESC_EUR decimal(18,4),
    BASE_EUR decimal(18,4),
    IVA_EUR decimal(18,4),
    RE_EUR decimal(18,4),
    TOTAL_EUR decimal(18,4),
    KG_SERV decimal(18,4)
);

CREATE TABLE TB_ALBV_TIPOS_CHECK (
    TIPO_CHECK varchar(20),
    FMT_ALBV varchar(50)
);

CREATE TABLE TB_ALB_MODIFICACION (
    DESCRIPCION varchar(100),
    CODIGO varchar(20)
);

CREATE TABLE TB_ALMACEN_MOV (
    elemento varchar(50),
    Fecha datetime,
    Origen varchar(50),
    Destino varchar(50),
    Puesto varchar(3),
    CodPedidoDepo varchar(20),
    Usuario varchar(20),
    CodArticulo varchar(20),
    Uds decimal(18,4),
    PesoNeto decimal(18,4),
    Tara decimal(18,4)
);

CREATE TABLE TB_ALM_MOV (
    ID varchar(20),
    COD_ARTICULO varchar(20),
    Destino varchar(50),
    TARA decimal(18,4),
    NETO decimal(18,4),
    piezas int,
    Lote varchar(30),
    FECHA datetime,
    ORIGEN varchar(50),
    PEDIDO varchar(50),
    FECHA_CREA datetime,
    USUARIO varchar(20),
    ALBARAN varchar(50),
    TERCERO varchar(50),
    TIPO_MOV varchar(20)
);

CREATE TABLE TB_ALM_SALDOS (
    UBICACION varchar(50),
    COD_ARTICULO varchar(20),
    KG_NETO decimal(18,4),
    PIEZAS int
);

CREATE TABLE TB_ARCHIVOS_EXP (
    CODIGO varchar(20),
    ARCHIVO_DESTINO varchar(100),
    Nombre varchar(100),
    Tipo varchar(20),
    CAMPOS1 text,
    tablas text,
    RELACION text,
    Orden varchar(255),
    CAMPOS_INDICE text,
    LONGITUDES varchar(50),
    ALINEACIONES varchar(50),
    SEP_CAMPOS varchar(50),
    SEP_DECIMAL varchar(50),
    Formatos varchar(50),
    ACCION_OK varchar(50),
    SUBSECCION varchar(50),
    Condicion text,
    CAMPOS2 text,
    CAMPOS3 text
);

CREATE TABLE TB_ART_CLASES (
    Clase varchar(10) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Clase)
);

-- An article's variants, each valid between VigenteDesde and VigenteHasta (labelling asks for one).
CREATE TABLE TB_ART_VARIANTES (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CodArticulo varchar(20),
    Nombre varchar(100),
    VigenteDesde datetime,
    VigenteHasta datetime,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE TB_ART_CODESTAD (
    COD_ARTICULO varchar(20),
    COD_EST1 varchar(20),
    COD_EST2 varchar(20),
    COD_EST3 varchar(20),
    COD_EST4 varchar(20),
    Estado varchar(20)
);

CREATE TABLE TB_ART_CUARTEO (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ArticuloPadre varchar(50) NOT NULL,
    ArticuloHijo1 varchar(50) NOT NULL,
    ArticuloHijo2 varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE TB_ART_RANGOS (
    RANGO varchar(50),
    Nombre varchar(100),
    Orden int
);

CREATE TABLE TB_ART_RANGOS_LIN (
    CODIGO varchar(20),
    Nombre varchar(100),
    ARTICULO varchar(50),
    RANGO varchar(50),
    PESO_HASTA decimal(18,4)
);

CREATE TABLE TB_ART_SUSTITUTIVOS (
    COD_ARTICULO varchar(20) NOT NULL,
    COD_SUSTITUTIVO varchar(20) NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (COD_ARTICULO, COD_SUSTITUTIVO)
);

CREATE TABLE TB_ART_TIPICOS (
    COD_TERCERO varchar(20),
    COD_CENTRO varchar(20),
    TIPO_TERCERO varchar(20),
    COD_ARTICULO varchar(20),
    CONCEPTO varchar(100)
);

CREATE TABLE TB_ART_TIPOS (
    Tipo varchar(10) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Tipo)
);

CREATE TABLE TB_ART_TIPOS_AUX (
    TipoAux varchar(10) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (TipoAux)
);

CREATE TABLE TB_ART_TIPOS_ESCANDALLO (
    TipoEsc varchar(10) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (TipoEsc)
);

CREATE TABLE TB_BANCOS (
    SALDO_MAXIMO decimal(18,4),
    COD_BANCO varchar(20)
);

CREATE TABLE TB_BASCULAS (
    Puesto varchar(3) NOT NULL,
    Bascula varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    TIPO_BASCULA varchar(20),
    Puerto int,
    Configuracion varchar(50),
    Milisegundos int,
    TipoRegistro varchar(20),
    PRIMARY KEY (Puesto, Bascula)
);

CREATE TABLE TB_BASCULAS_TIPOS (
    Tipo_Bascula varchar(15) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    CadenaSolicitud varchar(50),
    CaracteresAnular varchar(50),
    CaracterInestable varchar(50),
    SegundosEsperaPesoEstable int,
    PRIMARY KEY (Tipo_Bascula)
);

CREATE TABLE TB_BIZERBA_EQUIV (
    COD_ARTICULO varchar(20),
    COD_BIZERBA varchar(20)
);

CREATE TABLE TB_CABFACT (
    COD_FACTURA varchar(50),
    COD_TERCERO varchar(20),
    TOTAL_DIV decimal(18,4),
    TIPO_TERCERO varchar(20),
    FORMA_COBRO_PREV varchar(50),
    P_DESC1 decimal(18,4),
    DESCUENTO decimal(18,4),
    DEL_TERCERO varchar(50),
    BASE_DIV decimal(18,4),
    RAZON_SOCIAL varchar(100),
    IMPORTE_PENDIENTE decimal(18,4),
    CH_COBROS_PENDIENTES bit,
    TIPO_DOC varchar(20),
    NUMEROD int,
    Fecha datetime,
    Estado varchar(20),
    REF_PEDIDO varchar(50),
    REF_ALBARAN varchar(50),
    DIVISA varchar(5),
    VENCIMIENTO_PREV datetime,
    P_DESC2 decimal(18,4),
    EDI_FECHA datetime,
    ALBARAN_ORI varchar(50),
    Serie varchar(10),
    Observacion text,
    COD_PEDIDO_ORI varchar(20),
    NC_TERCERO varchar(50),
    NC_SECCION varchar(50),
    BRUTO_DIV decimal(18,4),
    IVA_DIV decimal(18,4),
    RE_DIV decimal(18,4),
    P_ENTREGADO decimal(18,4),
    P_CAMBIO decimal(18,4),
    NUMERO int,
    IMP_P_VERDE decimal(18,4),
    MEDIO_COBRO_PREV varchar(50),
    VENCIMIENTO_REAL datetime,
    IMP_P_VERDE_DIV decimal(18,4),
    FACTURADO_HASTA datetime,
    INTRA_CODENTA varchar(50),
    COD_CENTRO varchar(20),
    Base_Eur decimal(18,4),
    Total_Eur decimal(18,4),
    IdContrato int,
    FECHAANULACION datetime,
    FECHA_ANULACION datetime,
    FECHA_CIERRE datetime,
    -- What the invoice code reads and writes (header, lines, VAT summary).
    AGENCIA varchar(100),
    AGENTE varchar(100),
    BloquearCartera bit,
    CAMBIO_EUR decimal(18,4),
    CAMBIO_PTS decimal(18,4),
    CH_RECTIFICATIVA bit,
    COD_POSTAL varchar(100),
    DELEGACION varchar(100),
    DIRECCION varchar(100),
    EJERCICIO varchar(100),
    EMPRESA varchar(100),
    FECHA_CREA datetime,
    FECHA_EXP datetime,
    FECHA_TERCERO datetime,
    LOCALIDAD varchar(100),
    NC_CENTRO varchar(100),
    NIF varchar(100),
    NOMBRE_CENTRO varchar(100),
    ORIGEN varchar(100),
    PAIS varchar(100),
    PERIODO varchar(100),
    PROVINCIA varchar(100),
    P_IRPF decimal(18,4),
    RECTIFICA_A varchar(100),
    REF_TERCERO varchar(100),
    RegIva varchar(100),
    SIGLA varchar(100),
    SIMPLIFICADA bit,
    TIPO_FRA varchar(100),
    TRAMO_HORA varchar(100),
    USU_CREA varchar(100),
    USU_EXP varchar(100),
    -- What the invoice code reads and writes (totals, lines, VAT summary, prints).
    CH_EXPORTADO bit,
    -- What the invoice code reads and writes (totals, lines, VAT summary, prints).
    DESC_CAB decimal(18,4),
    DESC_LIN decimal(18,4),
    DESC_DIV decimal(18,4),
    IRPF_DIV decimal(18,4),
    BRUTO_PTS decimal(18,4),
    DESC_PTS decimal(18,4),
    BASE_PTS decimal(18,4),
    IVA_PTS decimal(18,4),
    RE_PTS decimal(18,4),
    IRPF_PTS decimal(18,4),
    TOTAL_PTS decimal(18,4),
    BRUTO_EUR decimal(18,4),
    DESC_EUR decimal(18,4),
    IVA_EUR decimal(18,4),
    RE_EUR decimal(18,4),
    IRPF_EUR decimal(18,4),
    BASE_IRPF_DIV decimal(18,4),
    -- What the invoice code reads and writes (totals, lines, VAT summary, prints).
    N_IMPRESA int,
    -- What the invoice screen saves and its header editor shows (FFra, Doc.Fra.EditarCamposCabecera).
    REF_FACTURA varchar(50),
    OBS_CAB text,
    OBS_PIE text,
    OBS_CONSIGNATARIO text,
    -- The accounts Doc.Fra.ColocarCuentas puts on the invoice and the posted mark that
    -- Doc.Fra.Contabilidad.Exportar writes (FFrasLista's Contabilizar/Descontabilizar).
    CUENTA_CONT varchar(20),
    CUENTA_ART varchar(20),
    CH_CONTA bit,
    FECHA_CONTA datetime,
    USUARIO_CONTA varchar(20),
    -- Who sent the invoice by e-mail and when (Doc.Fra.EnviarPorEmail, FFrasLista's Enviar por email).
    EmailUsuario varchar(100),
    EmailFecha datetime
);

CREATE TABLE TB_CABFACTC (
    P_DESC1 decimal(18,4),
    COD_FACTURA varchar(50),
    FORMA_COBRO_PREV varchar(50),
    COD_TERCERO varchar(20),
    -- What the invoice code reads and writes (header, lines, VAT summary).
    AGENCIA varchar(100),
    AGENTE varchar(100),
    BASE_DIV decimal(18,4),
    BASE_EUR decimal(18,4),
    BRUTO_DIV decimal(18,4),
    BloquearCartera bit,
    CAMBIO_EUR decimal(18,4),
    CAMBIO_PTS decimal(18,4),
    CH_COBROS_PENDIENTES bit,
    CH_RECTIFICATIVA bit,
    COD_POSTAL varchar(100),
    DELEGACION varchar(100),
    DEL_TERCERO varchar(100),
    DESCUENTO decimal(18,4),
    DIRECCION varchar(100),
    DIVISA varchar(100),
    EJERCICIO varchar(100),
    EMPRESA varchar(100),
    ESTADO varchar(100),
    FACTURADO_HASTA datetime,
    FECHA datetime,
    FECHA_CREA datetime,
    FECHA_EXP datetime,
    FECHA_TERCERO datetime,
    IMPORTE_PENDIENTE decimal(18,4),
    IMP_P_VERDE decimal(18,4),
    IMP_P_VERDE_DIV decimal(18,4),
    INTRA_CODENTA varchar(100),
    IVA_DIV decimal(18,4),
    LOCALIDAD varchar(100),
    MEDIO_COBRO_PREV varchar(100),
    NC_CENTRO varchar(100),
    NC_SECCION varchar(100),
    NC_TERCERO varchar(100),
    NIF varchar(100),
    NOMBRE_CENTRO varchar(100),
    NUMERO int,
    NUMEROD int,
    OBSERVACION varchar(100),
    ORIGEN varchar(100),
    PAIS varchar(100),
    PERIODO varchar(100),
    PROVINCIA varchar(100),
    P_DESC2 decimal(18,4),
    P_IRPF decimal(18,4),
    RAZON_SOCIAL varchar(100),
    RECTIFICA_A varchar(100),
    REF_TERCERO varchar(100),
    RE_DIV decimal(18,4),
    RegIva varchar(100),
    SERIE varchar(100),
    SIGLA varchar(100),
    SIMPLIFICADA bit,
    TIPO_DOC varchar(100),
    TIPO_FRA varchar(100),
    TIPO_TERCERO varchar(100),
    TOTAL_DIV decimal(18,4),
    TRAMO_HORA varchar(100),
    USU_CREA varchar(100),
    USU_EXP varchar(100),
    VENCIMIENTO_PREV datetime,
    VENCIMIENTO_REAL datetime,
    -- What the invoice code reads and writes (totals, lines, VAT summary, prints).
    ALBARAN_ORI varchar(100),
    CH_EXPORTADO bit,
    COD_CENTRO varchar(100),
    COD_PEDIDO_ORI varchar(100),
    REF_ALBARAN varchar(100),
    REF_PEDIDO varchar(100),
    -- What the invoice code reads and writes (totals, lines, VAT summary, prints).
    DESC_CAB decimal(18,4),
    DESC_LIN decimal(18,4),
    DESC_DIV decimal(18,4),
    IRPF_DIV decimal(18,4),
    BRUTO_PTS decimal(18,4),
    DESC_PTS decimal(18,4),
    BASE_PTS decimal(18,4),
    IVA_PTS decimal(18,4),
    RE_PTS decimal(18,4),
    IRPF_PTS decimal(18,4),
    TOTAL_PTS decimal(18,4),
    BRUTO_EUR decimal(18,4),
    DESC_EUR decimal(18,4),
    IVA_EUR decimal(18,4),
    RE_EUR decimal(18,4),
    IRPF_EUR decimal(18,4),
    TOTAL_EUR decimal(18,4),
    BASE_IRPF_DIV decimal(18,4),
    -- What the invoice code reads and writes (totals, lines, VAT summary, prints).
    N_IMPRESA int,
    -- What the invoice screen saves and its header editor shows (FFra, Doc.Fra.EditarCamposCabecera).
    REF_FACTURA varchar(50),
    OBS_CAB text,
    OBS_PIE text,
    OBS_CONSIGNATARIO text,
    -- The accounts Doc.Fra.ColocarCuentas puts on the invoice and the posted mark that
    -- Doc.Fra.Contabilidad.Exportar writes (FFrasLista's Contabilizar/Descontabilizar).
    CUENTA_CONT varchar(20),
    CUENTA_ART varchar(20),
    CH_CONTA bit,
    FECHA_CONTA datetime,
    USUARIO_CONTA varchar(20),
    -- Who sent the invoice by e-mail and when (Doc.Fra.EnviarPorEmail, FFrasLista's Enviar por email).
    EmailUsuario varchar(100),
    EmailFecha datetime,
    -- The purchase contract the invoice follows and its annulment (the contract's Seguimiento tab).
    IdContrato int,
    FechaAnulacion datetime
);

CREATE TABLE TB_CABLIQ (
    COD_LIQ varchar(20),
    COD_TERCERO varchar(20),
    PARTIDA varchar(50),
    FECHA_COMPRA datetime,
    FECHA_MATANZA datetime,
    IMPORTE_BASE decimal(18,4),
    PORC_RETENCION decimal(18,4),
    RETENCION decimal(18,4),
    PORC_IVA decimal(18,4),
    CUOTA_IVA decimal(18,4),
    ID_PAGO int,
    CH_EXPORTADO bit,
    TipoMat varchar(20),
    DIVISA varchar(5),
    CAMBIO_PTS decimal(18,4),
    CAMBIO_EUR decimal(18,4),
    P_DTO decimal(18,4),
    IMPORTE_BRUTO decimal(18,4),
    IMPORTE_DTO decimal(18,4),
    BASE_PTS decimal(18,4),
    BASE_EUR decimal(18,4),
    RET_PTS decimal(18,4),
    RET_EUR decimal(18,4),
    IVA_PTS decimal(18,4),
    IVA_EUR decimal(18,4),
    PTE_PAGO decimal(18,4),
    TTE_ALBC varchar(50),
    BASE decimal(18,4),
    RET decimal(18,4),
    IVA decimal(18,4),
    KG_VIVO decimal(18,4),
    KG_CANAL decimal(18,4),
    COMPRA_VIVO varchar(50),
    BASE_ decimal(18,4),
    RET_ varchar(50),
    TTE_BASE_EUR decimal(18,4),
    ID_PAGO3 int
);

CREATE TABLE TB_CAJAS (
    COD_CAJA varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_CALIDAD (
    CODIGO varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_CALIDAD_ALBC (
    COD_PEDIDO varchar(22),
    NUM_LINEA int,
    APTO bit,
    CONCEPTO varchar(100),
    COD_ARTICULO varchar(20),
    Valor text,
    UDS decimal(18,4),
    KGS decimal(18,4),
    Observacion text
);

CREATE TABLE TB_CALIDAD_CONC (
    CONCEPTO varchar(100),
    DESCRIPCION varchar(100),
    TIPO_DATOS varchar(20),
    VAL_VALIDO varchar(50),
    VAL_NO_VALIDO varchar(50),
    SOLO_INDICADOS bit,
    VAL_DEFECTO varchar(50)
);

CREATE TABLE TB_CALIDAD_LIN (
    CODIGO varchar(20),
    CONCEPTO varchar(100),
    OBLIGATORIO varchar(50),
    ORDEN int
);

CREATE TABLE TB_CanalesEnvioDoc (
    IdCanal int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Canal varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE TB_CENTROS (
    COD_TERCERO varchar(20),
    COD_CENTRO varchar(20),
    COD_TIPO varchar(20),
    Nombre varchar(100),
    CDPOSTAL varchar(10),
    ORDEN_RUTA int,
    Ruta varchar(100),
    PROVINCIA varchar(50),
    DIRECCION varchar(100),
    POBLACION varchar(100),
    email varchar(100),
    TARIFA varchar(50),
    DIVISA varchar(5),
    SIGLA varchar(50),
    COD_PAIS varchar(20),
    NUMERO int,
    N_REG_SANITARIO varchar(30),
    RESPONSABLE_EXPLO varchar(50),
    DNI_EXPLO varchar(50),
    Plataforma varchar(50),
    FORMA_PAGO varchar(50),
    AGENTE varchar(50),
    WWW varchar(100),
    COD_VERDE varchar(20),
    ESTADO_PREDET varchar(50),
    CH_APLICAR_TASAS bit,
    DIA_PAGO int,
    REC_PAIS_ORIGEN varchar(50),
    REC_PAIS_CRIANZA varchar(50),
    REC_PAIS_SACRIFICIO varchar(50),
    AGENTE2 varchar(50),
    AGENTE3 varchar(50),
    COMERCIAL_INT varchar(50),
    C_IBAN varchar(50),
    SIMPLIFICADA varchar(50),
    EAN varchar(20),
    FORM_FRAV varchar(50),
    PORC_DESCUENTO decimal(18,4),
    PORC_DTO_PP decimal(18,4),
    TELEFONO1 varchar(20),
    ESCALERA varchar(50),
    PISO varchar(50),
    LETRA varchar(50),
    Pais varchar(4),
    FechaAnulacion datetime,
    CH_CONTROL_ENVASES bit,
    COD_CADENA varchar(50),
    COD_CANAL varchar(50),
    COD_TIPFAC varchar(50),
    COD_TIPO_DEFECTO varchar(50),
    NC_CENTRO varchar(50),
    NC_SECCION varchar(50),
    NUESTRO_CODIGO varchar(50),
    PORC_RAPPEL decimal(18,4),
    SERIE_ALBV varchar(50),
    -- Columns of the centre card (FTercerosCentro: each field's Tag names its column).
    TipoFamilia varchar(100),
    Alias varchar(100),
    CENTRO_COSTE varchar(100),
    CentroLogistico varchar(100),
    Idioma varchar(100),
    Localidad varchar(100),
    TFNO_MOVIL varchar(100),
    APDO_CORREOS varchar(100),
    FAX varchar(100),
    TELEFONO2 varchar(100),
    COD_PROVINCIA varchar(100),
    ZONA_NIELSEN varchar(100),
    COD_ZONA varchar(100),
    POL_INDUSTRIAL varchar(100),
    ADMON_EMAIL varchar(100),
    ADMON_FAX varchar(100),
    ADMON_MOVIL varchar(100),
    ADMON_TEL varchar(100),
    ADMON_CONTACTO_CARGO varchar(100),
    ADMON_CONTACTO varchar(100),
    CONTACTO_EMAIL varchar(100),
    CONTACTO_FAX varchar(100),
    CONTACTO_MOVIL varchar(100),
    TFNO_CONTACTO varchar(100),
    CONTACTO_CARGO varchar(100),
    CONTACTO varchar(100),
    PedVDeposito bit,
    FORM_TARIFA varchar(100),
    FORM_ALBV_II varchar(100),
    FORM_ALBV varchar(100),
    EDI_EmisorPago_EAN varchar(100),
    EDI_RecMerc_Nif varchar(100),
    EDI_EanReceptorMercancia varchar(100),
    EDI_Compr_Nif varchar(100),
    EDI_Compr_CdPostal varchar(100),
    EDI_Compr_Ciudad varchar(100),
    EDI_Compr_Direccion varchar(100),
    EDI_Compr_RegMercantil varchar(100),
    EDI_Compr_RazonSocial varchar(100),
    EDI_EanComprador varchar(100),
    EDI_EmisorPago_Nif varchar(100),
    EDI_EanReceptorFra varchar(100),
    EDI_EanEmisorFra varchar(100),
    EXPLOTACION varchar(100),
    REMOTO_UBICACION varchar(100),
    REMOTO_CENTRO varchar(100),
    REMOTO_TIPO varchar(100),
    SWIFT varchar(100),
    C_BANCO_NOMBRE varchar(100),
    COD_LISTA varchar(100),
    N_REG_SANITARIO3 varchar(100),
    N_REG_SANITARIO2 varchar(100),
    NUM_CUENTA varchar(100),
    CENTRO_COSTE_PRO varchar(100),
    CENTRO_COSTE_PRO3 varchar(100),
    CENTRO_COSTE_PRO2 varchar(100),
    MAQ_ART_EL varchar(100),
    MAQ_ART_UD varchar(100),
    MAQ_ART_KG varchar(100),
    TARIFA_LISTA varchar(100),
    PORC_RETENCION decimal(18,4),
    CH_SOLO_ART_TARIFA bit,
    CH_LISTA_ART_TARIFA bit,
    HomologacionArtFecha bit,
    HomologacionArtCentro bit,
    FechaCadHomologacion datetime,
    TecnicoHomologacion varchar(100),
    FechaHomologacion datetime,
    HomologacionEnProceso bit,
    SERIE_FRAC varchar(100),
    RegIvaCompra varchar(100),
    DIAS_ENTREGA varchar(100),
    CH_FABRICANTE bit,
    TarifaPVP varchar(100),
    HoraCarga varchar(100),
    SERIE_FRAV varchar(100),
    RegIvaVenta varchar(100),
    MODO_EXPEDICION varchar(100),
    CH_PED_BARQUETAS bit,
    AGENCIA varchar(100),
    CENTRO_COSTE3 varchar(100),
    CENTRO_COSTE2 varchar(100),
    OBS_PEDV text,
    OBSERVACIONES text,
    ObsPrepPedV text,
    OBS_ALBV text,
    OBS_FRA1 text,
    OBS_FRA2 text,
    USUARIOModifica varchar(100),
    FechaModifica datetime,
    USUARIOcrea varchar(100),
    FECHAcREA datetime
);

CREATE TABLE TB_CENTROS_COSTE (
    Centro_Coste varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Centro_Coste)
);

CREATE TABLE TB_CLASES_PESO (
    ClasePeso varchar(20),
    Descripcion varchar(100)
);

CREATE TABLE TB_CLASIFICACION (
    CODIGO varchar(20),
    TIPO varchar(20),
    ORDEN int
);

CREATE TABLE TB_COBROS (
    COD_FACTURA varchar(50),
    ID_COBRO varchar(20),
    Empresa varchar(20),
    DELEGACION varchar(10),
    Fecha datetime,
    Importe decimal(18,4),
    DIVISA varchar(5),
    VENCIMIENTO datetime,
    COD_CAJA varchar(20),
    MEDIO_COBRO varchar(50),
    COD_TERCERO varchar(20),
    tercero varchar(50),
    TIPO_TERCERO varchar(20),
    CREADO_POR varchar(50),
    CH_EXPORTADO bit
);

CREATE TABLE TB_COMPRAS_DEP (
    DEPOSITO varchar(50),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_COMPRAS_OBS_LISTA (
    CODIGO varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_CONDICIONES (
    CODIGO varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_CONFIG (
    Parametro varchar(50),
    Tipo varchar(20),
    Valor text,
    DESCRIPCION varchar(100),
    Perfil varchar(20),
    Usuario varchar(20),
    Puesto varchar(3)
);

CREATE TABLE TB_CONTADORES (
    NUMERO int,
    DESCRIPCION varchar(100),
    Serie varchar(10),
    MAXIMO int,
    MINIMO int,
    Tipo varchar(20),
    Empresa varchar(20),
    DELEGACION varchar(10),
    EJERCICIO varchar(4)
);

CREATE TABLE TB_CONTADOR_ALFA (
    bloqueo varchar(50),
    ID int,
    EJERCICIO varchar(4)
);

CREATE TABLE TB_CREDITOS (
    COD_TERCERO varchar(20),
    Empresa varchar(20),
    PTE_RECIBIR decimal(18,4),
    TOTAL_RIESGO decimal(18,4),
    seguro decimal(18,4),
    IMP_CONCEDIDO decimal(18,4),
    DIAS_PMC int,
    IMPAGADO decimal(18,4),
    TARIFA varchar(50),
    IMP_ASEGURADO decimal(18,4),
    NOMBRE varchar(100),
    COD_CENTRO varchar(20),
    COD_TIPO varchar(20),
    DIRECCION varchar(100),
    POBLACION varchar(100),
    PROVINCIA varchar(50),
    CDPOSTAL varchar(10),
    TELEFONO1 varchar(20),
    FAX varchar(50),
    CONTACTO varchar(50),
    RUTA varchar(100),
    EMAIL varchar(100),
    ORDEN_RUTA int,
    CARTERA varchar(50),
    NEGOCIADO varchar(50)
);

CREATE TABLE TB_DELEGACIONES (
    Empresa varchar(20) NOT NULL,
    Delegacion varchar(10) NOT NULL,
    Nombre_Delega varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    EAN varchar(20),
    RAZON_SOCIAL varchar(100),
    SIGLA varchar(50),
    DIRECCION varchar(100),
    COD_POSTAL varchar(20),
    Localidad varchar(50),
    NIF varchar(20),
    REG_MERCANTIL varchar(50),
    EAN2 varchar(50),
    N_REG_SANITARIO varchar(30),
    PROVINCIA varchar(50),
    Almacen varchar(15),
    PRIMARY KEY (Empresa, Delegacion)
);

CREATE TABLE TB_DEPO_CAB (
    COD_DEPO varchar(22) NOT NULL,
    Usuario varchar(20),
    Fecha_Crea datetime,
    Observacion text,
    TIPO_DOC varchar(20),
    Estado varchar(20),
    COD_TERCERO varchar(20),
    Serie varchar(10),
    COD_CENTRO varchar(20),
    TIPO_TERCERO varchar(20),
    Fecha datetime,
    DIVISA varchar(5),
    TIPO_DEPO varchar(20),
    TIPO_MOV varchar(20),
    Empresa varchar(20),
    NUMERO int,
    FECHA_FIN datetime,
    DELEGACION varchar(10),
    EJERCICIO varchar(4),
    REF_TERCERO varchar(50),
    TRANSPORTISTA varchar(50),
    Conductor varchar(50),
    NIF_CONDUCTOR varchar(50),
    Matricula varchar(50),
    TEMP_RECEPCION decimal(18,4),
    TEMP_CONSERVACION decimal(18,4),
    ENVASE_RECEPCION varchar(50),
    ENVASE_CONSERVACION varchar(50),
    UBICACION varchar(50),
    DUA varchar(50),
    COD_PAIS_EXP varchar(20),
    PAIS_EXP varchar(50),
    CIUDAD_EXP varchar(50),
    COD_PAIS_ORI varchar(20),
    PAIS_ORI varchar(50),
    CIUDAD_ORI varchar(50),
    COD_PAIS_DES varchar(20),
    PAIS_DES varchar(50),
    CIUDAD_DES varchar(50),
    DOCUMENTACION varchar(50),
    COD_CONDICIONES varchar(20),
    Condiciones text,
    BULTOS_DUA int,
    BRUTO_DUA decimal(18,4),
    NETO_DUA decimal(18,4),
    VALOR_DUA_DIV decimal(18,4),
    DIVISA_DUA varchar(50),
    CAMBIO_DUA_EUR decimal(18,4),
    VALOR_DUA_EUR decimal(18,4),
    VALOR_SEGURO_DIV decimal(18,4),
    DIVISA_SEGURO varchar(50),
    CAMBIO_SEGURO_EUR decimal(18,4),
    VALOR_SEGURO_EUR decimal(18,4),
    VALOR_FLETE_DIV decimal(18,4),
    DIVISA_FLETE varchar(50),
    CAMBIO_FLETE_EUR decimal(18,4),
    TipoPropietario varchar(20),
    CodPropietario varchar(20),
    CentroPropietario varchar(50),
    TIPO_DOC_ADUANA varchar(20),
    TIPO_DESTINAT varchar(20),
    DESTINATARIO varchar(50),
    NOMBRE_DESTINAT varchar(100),
    CENTRO_DESTINAT varchar(50),
    NOMBRE_CLIENTE varchar(100),
    VALOR_FLETE_EUR decimal(18,4),
    VALOR_KG_EUR decimal(18,4),
    VALOR_KG_DUA_EUR decimal(18,4),
    TIPO_EXPEDIDOR varchar(20),
    EXPEDIDOR varchar(50),
    NOMBRE_EXPEDIDOR varchar(100),
    CENTRO_EXPEDIDOR varchar(50),
    PRIMARY KEY (COD_DEPO)
);

CREATE TABLE TB_DEPO_CONC (
    COD_DEPO varchar(22),
    CODIGO varchar(20),
    FACTURADO_HASTA datetime,
    CONCEPTO varchar(100),
    PERIOCIDAD varchar(50),
    PRECIO_KG decimal(18,4),
    PRECIO_PALET decimal(18,4),
    PORC_VALOR decimal(18,4),
    DIVISA varchar(5),
    CodIva varchar(20),
    Usuario varchar(20),
    FECHA_CREA datetime,
    Observacion text,
    FECHA_ANTERIOR datetime
);

CREATE TABLE TB_DEPO_CONC_EVDEBEX (
    CODIGO varchar(20),
    CONCEPTO varchar(100),
    PERIOCIDAD varchar(50),
    PRECIO_KG decimal(18,4),
    PRECIO_PALET decimal(18,4),
    PORC_VALOR decimal(18,4),
    DIVISA varchar(5),
    Observacion text,
    CodIva varchar(20),
    CH_POR_DEFECTO bit
);

CREATE TABLE TB_DEPO_ELEM (
    ID varchar(20) NOT NULL,
    COD_DEPO_E varchar(22),
    COD_DEPO_S varchar(22),
    MARCADO bit,
    FECHA_SALIDA datetime,
    LINEA_E int,
    LINEA_S int,
    TARA decimal(18,4),
    N_BULTOS int,
    TARA_S decimal(18,4),
    BRUTO_S decimal(18,4),
    UBICACION varchar(50),
    CODIGO_ADUANA varchar(20),
    FECHA_ENTRADA datetime,
    COD_ARTICULO varchar(20),
    BRUTO decimal(18,4),
    POSICION varchar(50),
    Lote varchar(30),
    LOTE2 varchar(30),
    COD_ALMACEN varchar(20),
    ENVASE varchar(50),
    Observacion text,
    Usuario varchar(20),
    FECHA_CREA datetime,
    KG_POR_BULTO decimal(18,4),
    FAMILIA varchar(50),
    TARA_PALET decimal(18,4),
    NUM_PALET int,
    DUA varchar(50),
    PASILLO varchar(50),
    ESTANTERIA varchar(50),
    PRIMARY KEY (ID)
);

CREATE TABLE TB_DEPO_ELEM_PROC (
    ID varchar(20),
    Proceso varchar(50),
    Fecha datetime,
    BRUTO_S decimal(18,4),
    TARA_S decimal(18,4),
    MERMA decimal(18,4),
    PorcMerma decimal(18,4),
    N_BULTOS int,
    UBICACION varchar(50),
    Observaciones text,
    FechaHora datetime,
    FechaRegistro datetime,
    Usuario varchar(20),
    IdReg int
);

CREATE TABLE TB_DEPO_LIN (
    COD_DEPO varchar(22),
    NUM_LINEA int,
    UDS decimal(18,4),
    KGS decimal(18,4),
    BRUTO_LIN decimal(18,4),
    TARA_LIN decimal(18,4),
    COD_ARTICULO varchar(20),
    CONCEPTO varchar(100),
    DESCRIPCION varchar(100),
    ENVASE varchar(50),
    NUM_BULTOS int,
    Precio decimal(18,4),
    TIPO_PRECIO varchar(20),
    DIVISA varchar(5),
    VALOR_DIV decimal(18,4),
    VALOR_PTS decimal(18,4),
    VALOR_EUR decimal(18,4),
    UBICACION varchar(50),
    Estado varchar(20),
    Observacion text,
    Usuario varchar(20),
    FECHA_CREA datetime,
    CODIGO_ADUANA varchar(20),
    DUA varchar(50)
);

CREATE TABLE TB_DEPO_PROCESOS (
    Proceso varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    ProcesoPrevio varchar(50),
    Ubicacion varchar(50),
    PosiblesMermas varchar(50),
    PRIMARY KEY (Proceso)
);

CREATE TABLE TB_DEPO_TARIFA (
    CODIGO varchar(20),
    TIPO_TERCERO varchar(20),
    COD_TERCERO varchar(20),
    COD_CENTRO varchar(20),
    Usuario varchar(20),
    PRECIO_KG decimal(18,4),
    PRECIO_PALET decimal(18,4),
    PORC_VALOR decimal(18,4),
    DIVISA varchar(5),
    FECHA_CREA datetime
);

CREATE TABLE TB_DEPO_TIPO (
    CODIGO_DEPOSITO varchar(20),
    TIPO_DEPO varchar(20)
);

CREATE TABLE TB_DEPO_TIPOS_MOV (
    TIPO varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_DESCRIP_ARTICULOS (
    COD_TERCERO varchar(20),
    COD_ARTICULO varchar(20),
    COD_ART_TERCERO varchar(20),
    EAN varchar(20),
    ORDEN_AGRUPACION int,
    COD_CENTRO varchar(20),
    NOMBRE varchar(100),
    PESO_MEDIO decimal(18,4),
    DCF varchar(50),
    OBSERVACION text,
    UDS_CAJA int,
    MCC varchar(50),
    DCP varchar(50),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    AlbVLineaPorCadaUd bit
);

CREATE TABLE TB_DESCRIP_ARTICULOS2 (
    COD_TERCERO varchar(20),
    COD_CENTRO varchar(20),
    COD_ARTICULO varchar(20),
    COD_ART_TERCERO varchar(20),
    EAN varchar(20),
    CAJAS_PALET int,
    UDS_CAJA int,
    TipoPalet varchar(20),
    TARA_BQTA decimal(18,4),
    TipoCaja varchar(20),
    NOMBRE varchar(100),
    OBSERVACION text,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime
);

CREATE TABLE TB_DESPIECES (
    Cod_Despiece varchar(20) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    etiqueta varchar(50),
    ETIQUETA_EXT varchar(50),
    UBICACION varchar(50),
    ETIQUETA_CAJA varchar(50),
    ETIQUETA_TOTAL varchar(20),
    CH_TOTAL_POR_ARTICULO bit,
    PRIMARY KEY (Cod_Despiece)
);

CREATE TABLE TB_DESPIECE_ELEM (
    COD_ARTICULO varchar(20),
    COD_ELEMENTO varchar(20),
    COD_DESPIECE varchar(20),
    UDS_SALIDA_T decimal(18,4),
    Nombre varchar(100),
    ORDEN int,
    PORC_TEORICO decimal(18,4),
    CH_CORTE_PRINCIPAL bit,
    SUBDESPIECE varchar(50)
);

CREATE TABLE TB_DIFERENCIAS_PRECIOS_PRIMERA (
    COD_ARTICULO varchar(20),
    DIFERENCIA_PRECIO decimal(18,4)
);

CREATE TABLE TB_Domiciliaciones (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE TB_DOMIC_PAGO (
    ID int,
    COD_TERCERO varchar(20),
    COD_CENTRO varchar(20)
);

CREATE TABLE TB_ELEM_PEDIDO (
    COD_PEDIDO varchar(20),
    SIGES_NMLINEA int,
    COD_ARTICULO varchar(20),
    UD_REAL decimal(18,4),
    KG_REAL decimal(18,4),
    CONCEPTO varchar(100),
    ID_PT int,
    UDS decimal(18,4),
    Peso decimal(18,4),
    TIPO_PRECIO varchar(20),
    Precio decimal(18,4),
    DESCRIPCION varchar(100),
    TIPO_ALMACEN varchar(20),
    Estado varchar(20),
    Orden int,
    ETI_PREP varchar(50),
    Lote varchar(30),
    UD_SERV decimal(18,4),
    KG_SERV decimal(18,4),
    PRECIO_IVA_INCLUIDO decimal(18,4),
    TOTAL_PIEZAS int,
    Importe decimal(18,4),
    CUOTA_IVA decimal(18,4),
    CUOTA_RECARGO decimal(18,4),
    PRECIO_EUR decimal(18,4),
    TIPO_MP varchar(20),
    UdSonCalculadas decimal(18,4),
    kgSonCalculados decimal(18,4),
    DESC1 decimal(18,4),
    CodIva varchar(20),
    PORC_IVA decimal(18,4),
    PORC_RECARGO decimal(18,4),
    PRECIO_REF decimal(18,4),
    PRECIO_PTS decimal(18,4),
    FECHA_ORDEN datetime,
    COD_TERCERO varchar(20),
    COD_CENTRO varchar(20),
    NOMBRE_TERCERO varchar(100),
    NOMBRE_CENTRO varchar(100),
    CODIGO_DIA varchar(20),
    N_ETI_PREP int,
    BASE_EUR decimal(18,4),
    MARCA_LIN varchar(50),
    UD_EDI decimal(18,4),
    KG_EDI decimal(18,4),
    UD_INI decimal(18,4),
    KG_INI decimal(18,4),
    IMP_DESC decimal(18,4),
    IMP_NETO decimal(18,4),
    PRECIO_NETO decimal(18,4),
    IVASD decimal(18,4),
    RECSD decimal(18,4),
    UD_REC_CLI decimal(18,4),
    DESC2 decimal(18,4),
    DESC3 decimal(18,4),
    DESC4 decimal(18,4),
    DESC5 decimal(18,4),
    OP_Codigo varchar(50),
    OP_Linea varchar(50),
    TIP_DESCAB varchar(5),
    DESCAB varchar(50),
    TIP_DESC1 varchar(50),
    TIP_DESC2 varchar(50),
    TIP_DESC3 varchar(50),
    TIP_DESC4 varchar(50),
    TIP_DESC5 varchar(50),
    UD_FACT varchar(50),
    IMP_DESC_LINEAS decimal(18,4),
    BASE_PTS decimal(18,4),
    IMP_DESC_CAB decimal(18,4),
    IMP_TRAS_DL decimal(18,4),
    CANTIDAD decimal(18,4),
    PRIMARY KEY (COD_PEDIDO, SIGES_NMLINEA)
);

CREATE TABLE TB_ENVASES (
    Cod_Envase varchar(12) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    CH_DESECHABLE bit,
    CONTR_P_VERDE decimal(18,4),
    DIVISA varchar(5),
    PRIMARY KEY (Cod_Envase)
);

CREATE TABLE TB_EQUIVALENCIAS_CAB (
    EQUIVALENCIA varchar(50)
);

CREATE TABLE TB_EQUIVALENCIAS_LIN (
    EQUIVALENCIA varchar(50),
    CODIGO_INI varchar(20),
    CODIGO_FIN varchar(20)
);

CREATE TABLE TB_EQUIV_ART_PESO (
    ART_INI varchar(50),
    ART_FIN varchar(50),
    Mensaje varchar(100),
    PESO_HASTA decimal(18,4)
);

CREATE TABLE TB_ESTR_CODIGO (
    Estructura varchar(50),
    COD_PROVEEDOR varchar(20),
    N_CODIGOS int,
    DESCRIPCION varchar(100),
    CH_RECEPCION bit,
    CH_EXPEDICION bit
);

CREATE TABLE TB_ESTR_CODIGO_CAMPO (
    CODIGO varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_ESTR_CODIGO_LIN (
    LINEA int,
    Estructura varchar(50),
    CARACTER_INI varchar(50),
    CARACTER_FIN varchar(50),
    CAMPO varchar(50),
    EQUIVALENCIA varchar(50),
    FORMATO varchar(50),
    COEFICIENTE varchar(50),
    N_CODIGO int
);

CREATE TABLE TB_ETIQUETAS (
    COD_ETIQUETA varchar(20) NOT NULL,
    DESCRIPCION varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    archivo varchar(100),
    Contenido text,
    UltimoUso datetime,
    TipoEtiquetadora varchar(20),
    CH_PRINCIPAL bit,
    CH_MATANZA bit,
    CH_PIEZAS bit,
    CH_PICKING bit,
    CH_TERCEROS bit,
    CH_RECEPCION bit,
    CH_PROD_TERMINADO bit,
    CH_DIRECCION bit,
    CH_ARTICULOS bit,
    CH_DEPOSITO bit,
    CH_AGRUP_CAJA bit,
    CH_TICKETS bit,
    CH_DESPIECE bit,
    CH_PALETS bit,
    CH_CAJAE2 bit,
    PRIMARY KEY (COD_ETIQUETA)
);

CREATE TABLE TB_ETIQUETAS_PRED (
    etiqueta varchar(50),
    OPERACION varchar(50),
    PUESTO varchar(3)
);

CREATE TABLE TB_ETIQ_PUESTOS (
    Puesto varchar(3) NOT NULL,
    Numero int NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    TIPO varchar(20),
    Serie_Puerto varchar(50),
    SERIE_CONF varchar(50),
    SERIE_PAUSA varchar(50),
    MilisegundosFinal int,
    CONEXION_SPA varchar(50),
    ARCHIVO_DESTINO varchar(100),
    ARCHIVO_PROGRAMA varchar(100),
    PRIMARY KEY (Puesto, Numero)
);

CREATE TABLE TB_ETIQ_TIPOS (
    Codigo varchar(15) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (Codigo)
);

CREATE TABLE TB_EXPEDIENTES (
    NUMERO int,
    Expediente varchar(50),
    Nombre varchar(100)
);

CREATE TABLE TB_EXPVAQUERO (
    Detalle varchar(50),
    COD_PEDIDO varchar(20),
    LINEA int,
    COD_TERCERO varchar(20),
    COD_ARTICULO varchar(20),
    CONCEPTO varchar(100),
    ID_MATANZA int,
    NETO_MATANZA decimal(18,4),
    N_ANIMAL int,
    FECHA_MAT datetime,
    NETO_VENTA decimal(18,4),
    FECHA_EXP datetime,
    REPARTIDOR varchar(50),
    Ruta varchar(100),
    AGENTE varchar(50),
    FECHA_ENTREGA datetime
);

CREATE TABLE TB_FAMILIAS (
    Codigo varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    TipoFamilia varchar(20),
    CUENTA_COMPRAS varchar(50),
    TASA_INTERPORC decimal(18,4),
    ALBC_FICHA_CALIDAD varchar(50),
    ARTICULO_CM varchar(50),
    PRIMARY KEY (Codigo)
);

CREATE TABLE TB_FAMILIAS2 (
    COD_SUBF varchar(20),
    Nombre varchar(100),
    FAMILIA varchar(50)
);

CREATE TABLE TB_FAMILIAS_TIPOS (
    TipoFamilia varchar(15) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (TipoFamilia)
);

CREATE TABLE TB_FPAGO (
    FORMA_PAGO varchar(50),
    DESCRIPCION varchar(100),
    CODIGO_EDI varchar(20)
);

CREATE TABLE TB_FPAGO_LIN (
    FORMA_PAGO varchar(50),
    MEDIO_PAGO varchar(50),
    DIAS_VTO int,
    LINEA int
);

CREATE TABLE TB_GASTOS_COMPRAS (
    COD_PEDIDO varchar(22)
);

CREATE TABLE TB_IMPORTACION_EXCEL (
    Tabla varchar(50),
    campos text,
    CODIGO varchar(20)
);

CREATE TABLE TB_INCIDEN (
    ID varchar(20),
    Tipo varchar(20),
    LINEA int,
    CODIGO varchar(20),
    Incidencia varchar(50),
    Valor text,
    Fecha datetime,
    Observacion text
);

CREATE TABLE TB_INCIDENCIAS (
    COD_PEDIDO varchar(20),
    LINEA int,
    COD_INCIDENCIA varchar(20),
    Incidencia varchar(50),
    NUM_INCIDENCIA int
);

CREATE TABLE TB_INCIDENCIAS_EVDEBEX (
    Cod_Incidencia varchar(4) NOT NULL,
    Incidencia varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    CH_PESADA_RECEPCION bit,
    KG_DTO decimal(18,4),
    PRECIO_DTO decimal(18,4),
    CH_OBLIGATORIO bit,
    CH_ALB_RECEPCION bit,
    CH_PRODUCCION bit,
    PRIMARY KEY (Cod_Incidencia)
);

CREATE TABLE TB_KJ_DESTINOS (
    LocationId int
);

CREATE TABLE TB_KJ_DESTINOS_GRUPOS (
    Grupo varchar(50),
    DESCRIPCION varchar(100),
    Resources varchar(50)
);

CREATE TABLE TB_LINFACT (
    COD_FACTURA varchar(50),
    ALBARAN varchar(50),
    NUM_LINEA int,
    -- What the invoice code reads and writes (header, lines, VAT summary).
    BASE_EUR decimal(18,4),
    CENTRO_COSTE varchar(100),
    CENTRO_COSTE2 varchar(100),
    CENTRO_COSTE3 varchar(100),
    CODIGO varchar(100),
    COD_IVA varchar(100),
    CONCEPTO varchar(100),
    CUENTA_CONT varchar(100),
    CodIva varchar(100),
    DEL_TERCERO varchar(100),
    DENOM_UD varchar(100),
    DESDE datetime,
    DIVISA varchar(100),
    ESTADO_PR varchar(100),
    ES_IVA_INCL bit,
    HASTA datetime,
    KG decimal(18,4),
    OBSERVACION varchar(100),
    OmitirIrpf bit,
    PRECIO_DIVISA decimal(18,4),
    PRECIO_DIV_II decimal(18,4),
    P_DESC1 decimal(18,4),
    P_DESC2 decimal(18,4),
    P_DESC3 decimal(18,4),
    P_DESC_CAB decimal(18,4),
    P_IRPF decimal(18,4),
    P_IVA decimal(18,4),
    P_RECARGO decimal(18,4),
    REF_ALBARAN varchar(100),
    REF_PEDIDO varchar(100),
    TIPO_PR decimal(18,4),
    TipoLiq varchar(100),
    UD decimal(18,4),
    -- What the invoice code reads and writes (totals, lines, VAT summary, prints).
    BASE_PTS decimal(18,4),
    COD_EST2 varchar(100),
    COD_EST3 varchar(100),
    COD_EST4 varchar(100),
    CUOTA_IVA decimal(18,4),
    CUOTA_RECARGO decimal(18,4),
    DESC_CAB decimal(18,4),
    DESC_LIN decimal(18,4),
    IMPORTE_BASE decimal(18,4),
    IMPORTE_BRUTO decimal(18,4),
    IMPORTE_DD decimal(18,4),
    IMPORTE_DIV_II decimal(18,4),
    IMPORTE_EUR_II decimal(18,4),
    IMPORTE_PTS_II decimal(18,4),
    IRPF varchar(100),
    LIQUIDO varchar(100),
    PRECIO_EUR decimal(18,4),
    PRECIO_EUR_II decimal(18,4),
    PRECIO_PTS decimal(18,4),
    PRECIO_PTS_II decimal(18,4),
    COD_EST1 varchar(100),
    -- What the invoice code reads and writes (totals, lines, VAT summary, prints).
    P_DESC4 decimal(18,4),
    P_DESC5 decimal(18,4)
);

CREATE TABLE TB_LINFACTC (
    NUM_LINEA int,
    COD_FACTURA varchar(50),
    -- What the invoice code reads and writes (header, lines, VAT summary).
    ALBARAN varchar(100),
    BASE_EUR decimal(18,4),
    CENTRO_COSTE varchar(100),
    CENTRO_COSTE2 varchar(100),
    CENTRO_COSTE3 varchar(100),
    CODIGO varchar(100),
    COD_IVA varchar(100),
    CONCEPTO varchar(100),
    CUENTA_CONT varchar(100),
    CodIva varchar(100),
    DEL_TERCERO varchar(100),
    DENOM_UD varchar(100),
    DESDE datetime,
    DIVISA varchar(100),
    ESTADO_PR varchar(100),
    ES_IVA_INCL bit,
    HASTA datetime,
    KG decimal(18,4),
    OBSERVACION varchar(100),
    OmitirIrpf bit,
    PRECIO_DIVISA decimal(18,4),
    PRECIO_DIV_II decimal(18,4),
    P_DESC1 decimal(18,4),
    P_DESC2 decimal(18,4),
    P_DESC3 decimal(18,4),
    P_DESC_CAB decimal(18,4),
    P_IRPF decimal(18,4),
    P_IVA decimal(18,4),
    P_RECARGO decimal(18,4),
    REF_ALBARAN varchar(100),
    REF_PEDIDO varchar(100),
    TIPO_PR decimal(18,4),
    TipoLiq varchar(100),
    UD decimal(18,4),
    -- What the invoice code reads and writes (totals, lines, VAT summary, prints).
    BASE_PTS decimal(18,4),
    COD_EST2 varchar(100),
    COD_EST3 varchar(100),
    COD_EST4 varchar(100),
    CUOTA_IVA decimal(18,4),
    CUOTA_RECARGO decimal(18,4),
    DESC_CAB decimal(18,4),
    DESC_LIN decimal(18,4),
    IMPORTE_BASE decimal(18,4),
    IMPORTE_BRUTO decimal(18,4),
    IMPORTE_DD decimal(18,4),
    IMPORTE_DIV_II decimal(18,4),
    IMPORTE_EUR_II decimal(18,4),
    IMPORTE_PTS_II decimal(18,4),
    IRPF decimal(18,4),
    LIQUIDO decimal(18,4),
    PRECIO_EUR decimal(18,4),
    PRECIO_EUR_II decimal(18,4),
    PRECIO_PTS decimal(18,4),
    PRECIO_PTS_II decimal(18,4),
    COD_EST1 varchar(100),
    -- What the invoice code reads and writes (totals, lines, VAT summary, prints).
    P_DESC4 decimal(18,4),
    P_DESC5 decimal(18,4)
);

CREATE TABLE TB_LINLIQ (
    COD_LIQ varchar(20),
    NMLINEA int,
    UDS decimal(18,4),
    KILOS decimal(18,4),
    COD_ARTICULO varchar(20),
    CONCEPTO varchar(100),
    Precio decimal(18,4),
    Importe decimal(18,4),
    PRECIO_PTS decimal(18,4),
    PRECIO_EUR decimal(18,4),
    IMPORTE_PTS decimal(18,4),
    IMPORTE_EUR decimal(18,4),
    TIPO_PRECIO varchar(20)
);

CREATE TABLE TB_LISTADOS_PRED (
    CODIGO varchar(20),
    Tipo varchar(20),
    TITULO varchar(100),
    SQL1 text,
    SQL2 text,
    SQL3 text,
    GRUPO varchar(50),
    ORDEN int,
    FORMATO2 varchar(50),
    FORMATO1 varchar(50)
);

CREATE TABLE TB_LISTA_IMPRESION (
    ID int,
    Puesto varchar(3),
    COD_IMPRESION varchar(20),
    VAR1 varchar(50),
    VAR3 varchar(50)
);

CREATE TABLE TB_MAQUILA (
    ID varchar(20),
    COD_ARTICULO varchar(20),
    COD_TERCERO varchar(20),
    PARTIDA varchar(20),
    FECHA datetime,
    N_ANIMAL int,
    TARA decimal(18,4),
    BRUTO decimal(18,4),
    PRECIO_KG decimal(18,4),
    PRECIO_UD decimal(18,4),
    TIPO_PRECIO int,
    DESTINO varchar(20),
    ID_COMPRA varchar(20),
    COD_LIQ varchar(20),
    NETO_MODIF decimal(18,4),
    NETO_VENTA decimal(18,4),
    FECHA_TRANSF datetime,
    TipoMat varchar(20),
    Guia varchar(50),
    Explotacion varchar(50),
    CH_ES_MAQUILA bit,
    CLASE varchar(20),
    COD_RANGO varchar(20),
    RANGO varchar(20),
    P_CARNE decimal(18,4),
    P_GRASA decimal(18,4),
    P_MAGRO decimal(18,4),
    LoteMatanza varchar(50),
    PESO_DECOMISO decimal(18,4),
    OBS_DECOMISO varchar(255),
    COD_PEDIDO varchar(20),
    CHECK1 bit,
    CHECK2 bit,
    CHECK3 bit,
    CHECK4 bit,
    CHECK5 bit,
    CHECK6 bit,
    CHECK7 bit,
    CHECK8 bit,
    CHECK9 bit
);

CREATE TABLE TB_MAQ_INCIDENCIAS (
    COD_TERCERO varchar(20),
    partida varchar(50),
    CH_DESCONTAR bit,
    NUM_INCIDENCIA int,
    COD_CENTRO varchar(20),
    INCIDENCIA varchar(50),
    DESCRIPCION varchar(100),
    TIPO_TERCERO varchar(20),
    GRANJA varchar(50),
    UDS decimal(18,4),
    KGS decimal(18,4),
    PRECIO decimal(18,4),
    IMPORTE decimal(18,4),
    NUM_CANAL int
);

CREATE TABLE TB_MAQ_PARTIDAS (
    COD_TERCERO varchar(20),
    partida varchar(50),
    COD_LIQ varchar(20),
    COD_CENTRO varchar(20),
    COD_FRA varchar(50),
    N_COCHINOS int,
    TIPO_TERCERO varchar(20),
    granja varchar(50),
    NRS_GRANJA varchar(50),
    NOMBRE varchar(100),
    PROPIETARIO varchar(50),
    POBLACION varchar(100),
    PROVINCIA varchar(50),
    CDPOSTAL varchar(10),
    FECHA datetime,
    USUARIO varchar(20),
    FECHA_CREA datetime,
    N_GUIA int,
    RESPONSABLE_EXPLO varchar(50),
    DNI_EXPLO varchar(50)
);

CREATE TABLE TB_MARCAS (
    Marca varchar(10) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Marca)
);

CREATE TABLE TB_MATANZA_CAMBIO_EVDEBEX (
    TIPO_CAMBIO_ART varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_MATANZA_CAMBIO_LIN (
    -- The net weight band (kg) of the line, as ClMatanzaPorcino.ActualizaCodigoArticulos reads it.
    Desde decimal(18,4),
    Hasta decimal(18,4),
    ART_ORIGEN varchar(50),
    ART_MACHO varchar(50),
    ART_HEMBRA varchar(50),
    TIPO_CAMBIO_ART varchar(20),
    LINEA int
);

CREATE TABLE TB_MATANZA_DTOS (
    COD_ARTICULO varchar(20),
    COD_DTO varchar(20),
    F_DESCUENTO varchar(255),
    F_DESCUENTO_UD varchar(255)
);

CREATE TABLE TB_MATANZA_DTOS_EVDEBEX (
    COD_DTO varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_MATANZA_GENERICOS (
    Fecha datetime,
    NUMERO int,
    COD_ARTICULO varchar(20),
    PESO_UD decimal(18,4)
);

CREATE TABLE TB_MATANZA_PLANIF (
    LINEA int,
    EsCompra bit,
    Proveedor varchar(50),
    partida varchar(50),
    N_UDS_EVDEBEX int,
    EXPLOTACION varchar(50),
    Multiguia varchar(50),
    Guia varchar(50),
    FECHA datetime,
    FECHA_FIN datetime,
    TipoMat varchar(20),
    N_UDS int,
    CH_TRANSPORTE bit,
    COD_TRANSPORT varchar(20),
    TTE_BASE_EUR decimal(18,4),
    TIPO_COMPRA varchar(20),
    PRECIO_VIVO decimal(18,4),
    PRECIO_CANAL decimal(18,4),
    P_DTO decimal(18,4),
    EsMaquila bit,
    CodPedidoCompra varchar(22),
    CodPedidoMaquila varchar(20)
);

CREATE TABLE TB_MATANZA_PLANIFL (
    Detalle varchar(50),
    Proveedor varchar(50),
    Fecha datetime,
    LINEA int,
    tercero varchar(50),
    Centro varchar(50),
    Guia varchar(50),
    Remo varchar(50),
    UDS_PREV decimal(18,4),
    UDS_REAL decimal(18,4)
);

CREATE TABLE TB_MATANZA_PRE (
    COD_ARTICULO varchar(20),
    COD_TIPO varchar(20),
    F_PRECIO varchar(255),
    F_PRECIO_UD varchar(255)
);

CREATE TABLE TB_MATANZA_PRE_EVDEBEX (
    COD_TIPO varchar(20),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_MEDIOS_PAGO (
    COD_M_PAGO varchar(20),
    Nombre varchar(100),
    CH_TARJETA bit,
    CH_EFECTIVO bit
);

CREATE TABLE TB_MotivosDevolucion (
    IdMotivo int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Motivo varchar(15) NOT NULL,
    Nombre varchar(100),
    COMPRAS bit,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE TB_MOVIMIENTOS_CAJA (
    Saldo decimal(18,4),
    Fecha datetime,
    Importe decimal(18,4),
    CONCEPTO varchar(100),
    Referencia varchar(50),
    ID_COBRO varchar(20),
    Usuario varchar(20),
    COD_CAJA varchar(20)
);

CREATE TABLE TB_OBSERVACIONES (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    DOCUMENTO varchar(50),
    DESCRIPCION varchar(100),
    OBSERVACION text
);

CREATE TABLE TB_PAGOS (
    ID_PAGO int
);

CREATE TABLE TB_PALET_EAN (
    COD_PEDIDO varchar(20),
    SSCC varchar(20),
    FechaCrea datetime,
    UsuarioCrea varchar(50),
    PESO_BRUTO decimal(18,4),
    PESO_NETO decimal(18,4),
    TARA_PALET decimal(18,4),
    N_CAJAS int,
    TARA_PIEZAS decimal(18,4),
    TARA_CAJA decimal(18,4),
    TARA_CAJAS decimal(18,4),
    TipoCaja varchar(20),
    TipoPalet varchar(20)
);

CREATE TABLE TB_PALET_EAN_LIN (
    COD_PEDIDO varchar(20),
    SSCC varchar(20),
    LINEA int
);

CREATE TABLE TB_PARTES (
    PARTE varchar(8) NOT NULL,
    NOMBRE varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    CLONABLE bit,
    Fecha datetime,
    FECHA_SACRIFICIO datetime,
    FECHA_DESPIECE datetime,
    FECHA_FILETEADO datetime,
    FECHA_CADUCIDAD datetime,
    Tipo varchar(20),
    LOTE2 varchar(30),
    NRS_MATADERO varchar(50),
    PAIS_ORIGEN varchar(50),
    PAIS_CRIANZA varchar(50),
    PAIS_MATANZA varchar(50),
    PAIS_DESPIECE varchar(50),
    Lote varchar(30),
    partida varchar(50),
    NUMERO_ACTA int,
    Serie varchar(10),
    FAMILIA varchar(50),
    NRS_SALA varchar(50),
    FECHA_RECEPCION datetime,
    COD_PROVEEDOR varchar(20),
    COD_CLIENTE varchar(20),
    -- The customer's centre of the order (FOpPesaje's CambiarParte reads it).
    COD_CENTRO_CLI varchar(20),
    COD_GANADERO varchar(20),
    COD_PEDIDO varchar(22),
    COD_PEDIDO_COMPRA varchar(22),
    CH_AGRUPAR_CAJAS bit,
    PRIMARY KEY (PARTE)
);

CREATE TABLE TB_PARTES_MP (
    PARTE varchar(50) NOT NULL,
    LINEA int NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    UDS decimal(18,4),
    CODIGO varchar(20),
    ARTICULO varchar(50),
    PESO_NETO decimal(18,4),
    PRIMARY KEY (PARTE, LINEA)
);

CREATE TABLE TB_PARTES_PT (
    PARTE varchar(50) NOT NULL,
    LINEA int NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    COD_CAJAS varchar(20),
    COD_PIEZAS varchar(20),
    TARA_CAJA decimal(18,4),
    ETI_CAJA varchar(50),
    Destino varchar(50),
    ARTICULO varchar(50),
    ETI_PIEZA varchar(50),
    Estado varchar(20),
    FECHA_SACRIFICIO datetime,
    FECHA_DESPIECE datetime,
    LOTE2 varchar(30),
    N_CAJAS int,
    PIEZAS_CAJA int,
    TIPO_CAJA varchar(20),
    ENVASE varchar(50),
    Maquina varchar(50),
    CH_SOLO_PIEZAS bit,
    PRECIO_PVP decimal(18,4),
    FECHA_FILETEADO datetime,
    FECHA_CADUCIDAD datetime,
    NRS_MATADERO varchar(50),
    NRS_SALA varchar(50),
    PAIS_ORIGEN varchar(50),
    PAIS_CRIANZA varchar(50),
    PAIS_MATANZA varchar(50),
    PAIS_DESPIECE varchar(50),
    COD_ARTICULO varchar(20),
    Nombre varchar(100),
    PUESTO varchar(3),
    UDS_CAJA float, TARA_BQTA float, ETI_PLU varchar(20), CADF_DIAS int, ETI_EAN_TIPO varchar(10),
    ETI_EAN_PRE_IMPORTE varchar(20), ETI_EAN_PRE_PESO varchar(20), EAN_FABRICANTE varchar(20), PESO_FIJO float,
    ETI_PARAMETRO varchar(50), ETI_HIJA varchar(20), N_ETI_HIJA int, LOTE varchar(50), COD_CLIENTE varchar(20), CLASEPESO varchar(10),
    ETI_TEXTO_1 varchar(100),
    ETI_TEXTO_2 varchar(100),
    ETI_TEXTO_3 varchar(100),
    ETI_TEXTO_4 varchar(100),
    ETI_TEXTO_5 varchar(100),
    ETI_TEXTO_6 varchar(100),
    ETI_TEXTO_7 varchar(100),
    ETI_TEXTO_8 varchar(100),
    ETI_TEXTO_9 varchar(100),
    ETI_TEXTO_10 varchar(100),
    ETI_TEXTO_11 varchar(100),
    ETI_TEXTO_12 varchar(100),
    ETI_TEXTO_13 varchar(100),
    ETI_TEXTO_14 varchar(100),
    ETI_TEXTO_15 varchar(100),
    ETI_TEXTO_16 varchar(100),
    ETI_TEXTO_17 varchar(100),
    ETI_TEXTO_18 varchar(100),
    ETI_TEXTO_19 varchar(100),
    ETI_TEXTO_20 varchar(100),
    LINEA_PR int,
    PZ_OMITIR_ETI bit,
    MARCA varchar(50),
    PRIMARY KEY (PARTE, LINEA)
);

CREATE TABLE TB_PEDIDOS (
    COD_PEDIDO varchar(20),
    COD_CENTRO varchar(20),
    SIGES_CDNUMERO varchar(50),
    SIGES_CDSERIE varchar(50),
    COD_TERCERO varchar(20),
    TIPO_TERCERO varchar(20),
    SIGES_CDDELEGA varchar(50),
    FechaSincroSGI datetime,
    FechaSincroROSS datetime,
    REF_PED_CLIENTE varchar(50),
    COD_FACTURA varchar(50),
    ANULADO_POR varchar(50),
    SIGES_CDEJERCI varchar(50),
    FECHA_ENTREGA datetime,
    FECHA_CIERRE datetime,
    REPARTIDOR varchar(50),
    AGENTE varchar(50),
    FECHA_ANULACION datetime,
    EDI_ORDER varchar(50),
    Observaciones text,
    DIVISA varchar(5),
    CH_IVA_INCLUIDO bit,
    IdCasacion int,
    ORDEN_RUTA int,
    CH_CONFORMADO bit,
    FE_CONFORMACION datetime,
    RegIva varchar(50),
    CENTRO_COSTE varchar(20),
    CENTRO_COSTE2 varchar(20),
    CENTRO_COSTE3 varchar(20),
    Expediente varchar(50),
    COD_RUTA varchar(20),
    TIPO_PEDIDO varchar(20),
    TIPO_CHECK varchar(20),
    FECHA_PEDIDO datetime,
    CAMBIO_PTS decimal(18,4),
    CAMBIO_EUR decimal(18,4),
    TIP_DESC varchar(50),
    DESCUENTO decimal(18,4),
    Agrupado varchar(50),
    IMPORTE_BASE decimal(18,4),
    CUOTA_IVA decimal(18,4),
    NOMBRE_TERCERO varchar(100),
    BASE_EUR decimal(18,4),
    IVA_EUR decimal(18,4),
    RE_EUR decimal(18,4),
    IdDocControlTte int,
    N_ETI_PREP int,
    VEHICULO varchar(50),
    FORMA_PAGO varchar(50),
    FECHA_EXP datetime,
    USU_EXP varchar(50),
    TOTAL_UDS decimal(18,4),
    EDI_DESADV varchar(50),
    FRA_EVDEBEX varchar(50),
    COD_PEDIDO_ORI varchar(20),
    TOTAL_KGS decimal(18,4),
    FECHA_EXPEDICION datetime,
    CODIGO_DIA varchar(20),
    TIPO_ACCION varchar(20),
    HORA_REPARTO varchar(50),
    N_CAJAS int,
    Tipo varchar(20),
    Empresa varchar(20),
    Usuario varchar(20),
    FECHA_CREA datetime,
    REF_ARREGLO varchar(50),
    PDTO_COMERCIAL decimal(18,4),
    PDTO_PROMOCION decimal(18,4),
    PDTO_ESPECIAL decimal(18,4),
    PDTO_PP decimal(18,4),
    COND_CODIGO varchar(50),
    COND_DESCR varchar(50),
    documentos varchar(50),
    CH_RESTITUCION bit,
    RESTITUCION decimal(18,4),
    TERCERO_INTERNO varchar(50),
    DESTINO_NOMBRE varchar(100),
    DESTINO_DIRECCION varchar(100),
    DESTINO_POBLACION varchar(100),
    DESTINO_PROVINCIA varchar(100),
    TOTAL_BULTOS int,
    TEMP_EXP decimal(18,4),
    TEMP_CAMION decimal(18,4),
    HIGIENE_CAMION varchar(50),
    IMPRESO_POR varchar(50),
    OBS_EXPEDICION text,
    COD_MODIFICACION varchar(20),
    IMP_P_VERDE decimal(18,4),
    Nombre_Centro varchar(100),
    NumAlbaran int,
    ADUANA varchar(50),
    AGENTE2 varchar(50),
    AGENTE3 varchar(50),
    ALMACEN varchar(50),
    BRUTO_EUR decimal(18,4),
    CDPOSTAL varchar(50),
    CH_RECTIFICATIVO bit,
    CIERREPREV datetime,
    COMERCIAL_INT varchar(50),
    CONFORMADO_POR varchar(50),
    CUOTA_RECARGO decimal(18,4),
    DESC_EUR decimal(18,4),
    DIRECCION varchar(50),
    DTO_CAB decimal(18,4),
    DTO_LIN decimal(18,4),
    ENVASES bit,
    EXPORTADO bit,
    FECHA_MODIF datetime,
    IDACCESO int,
    IMPORTE_DESC decimal(18,4),
    IMPORTE_NETO decimal(18,4),
    MODIFICADO_POR varchar(50),
    OBS_INTERNAS text,
    PACK varchar(50),
    POBLACION varchar(50),
    PREPARACIONPREV datetime,
    PROVINCIA varchar(50),
    RECTIFICA_A varchar(50),
    SIGLA varchar(50),
    TARIFA varchar(50),
    TOTAL_EUR decimal(18,4),
    TRANSPORTISTA varchar(50),
    NOFACTURABLE bit,
    PAIS varchar(50),
    TELEFONO varchar(50),
    NC_PROVEEDOR varchar(50),
    NC_CENTRO varchar(50),
    NC_SECCION varchar(50),
    COD_CANAL varchar(50),
    COD_CADENA varchar(50),
    TIPFAC varchar(50),
    DESTINO_PAIS varchar(50),
    ORIGEN varchar(50),
    IVASD decimal(18,4),
    RECSD decimal(18,4),
    N_BULTOS decimal(18,4),
    BRUTO_PTS decimal(18,4),
    DESC_PTS decimal(18,4),
    BASE_PTS decimal(18,4),
    IVA_PTS decimal(18,4),
    RE_PTS decimal(18,4),
    TOTAL_PTS decimal(18,4),
    TOTAL_KG_SERV decimal(18,4),
    -- The customer's risk check sums the closed notes not yet passed to the fiscal books by this flag (AlbVCampoRiesgo's default).
    CH_EXP_SIGES bit,
    -- The sales contract the order follows (the contract's documents and Seguimiento tab).
    IdContrato int
);

CREATE TABLE TB_PED_ENVASES (
    COD_PEDIDO varchar(20),
    LINEA int,
    DESCRIPCION varchar(100),
    COD_ENVASE varchar(20),
    UDS_ENTREGADAS decimal(18,4),
    UDS_DEVUELTAS decimal(18,4),
    Saldo decimal(18,4),
    CONTR_P_VERDE decimal(18,4),
    IMP_P_VERDE decimal(18,4),
    DIVISA varchar(5),
    SALDO_PROV decimal(18,4),
    FECHA_DEV datetime
);

CREATE TABLE TB_PES_COD_PROVE (
    ID varchar(20),
    ESTRUCTURA varchar(50),
    BARRAS_PROV1 varchar(50),
    BARRAS_PROV2 varchar(50),
    BARRAS_PROV3 varchar(50)
);

CREATE TABLE TB_POSICIONES (
    UBICACION varchar(50),
    POSICION varchar(50),
    X1 decimal(18,4),
    Y1 decimal(18,4),
    X2 decimal(18,4),
    Y2 decimal(18,4)
);

CREATE TABLE TB_PRECIOS_CLIENTE (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE TB_PRECIOS_PRIMERA (
    COD_LIQ varchar(20),
    Precio_primera decimal(18,4),
    DIVISA varchar(5),
    Importe_base decimal(18,4),
    KG_Canales decimal(18,4),
    COD_ARTIC_REFERENCIA varchar(20),
    Precio_testigo decimal(18,4),
    -- The figures the price was worked out from (ClMatanzaPorcino.CalcularPrecioPrimera).
    KG_ARTIC_REFERENCIA decimal(18,4),
    SUMATORIO_KG_X_DIF decimal(18,4),
    PORTES decimal(18,4),
    OTROS_GASTOS decimal(18,4)
);

CREATE TABLE TB_PRECIOS_TESTIGO (
    Fecha datetime,
    ARTICULO_REF varchar(50),
    PRECIO_TESTIGO decimal(18,4),
    DIVISA varchar(5),
    PRECIO_LONJA_VIVO decimal(18,4),
    PRECIO_LONJA_CANAL decimal(18,4)
);

CREATE TABLE TB_PROCESOS (
    Proceso varchar(50),
    UBICACION varchar(50)
);

CREATE TABLE TB_PROCESO_SEG (
    ID varchar(20),
    Orden int,
    PROCESO varchar(50),
    UBICACION varchar(50),
    USUARIO varchar(20),
    EQUIPO varchar(50),
    OBSERVACION text,
    FECHA datetime,
    TARA decimal(18,4),
    BRUTO decimal(18,4)
);

CREATE TABLE TB_PRODUCTO_T (
    ID varchar(20) NOT NULL,
    COD_ARTICULO varchar(20),
    PRECIO_ALMACEN decimal(18,4),
    PrecioVenta decimal(18,4),
    FECHA_VENTA datetime,
    COD_PALET varchar(20),
    COD_PEDIDO varchar(20),
    Fecha datetime,
    TARA decimal(18,4),
    Cont_ET int,
    PESO_BRUTO decimal(18,4),
    Lote varchar(30),
    COD_UBICACION varchar(20),
    COD_VENTA varchar(20),
    FECHA_MATANZA datetime,
    N_ANIMAL int,
    Crotal varchar(20),
    PAIS_ORIGEN varchar(50),
    PAIS_CRIANZA varchar(50),
    NRS_MATADERO varchar(50),
    ETI_EAN13 varchar(50),
    FECHA_SH datetime,
    semana int,
    DIA_SEMANA int,
    DIA_SEMANA_N int,
    N_ELEM int,
    COD_TRAZAB varchar(20),
    Marca varchar(50),
    TIPO_TERCERO varchar(20),
    tercero varchar(50),
    Centro varchar(50),
    LOTE2 varchar(30),
    SERIE_PR varchar(50),
    Operario varchar(50),
    TIPO_ARTICULO varchar(20),
    COD_CORTO varchar(20),
    FAMILIA varchar(50),
    PARTE varchar(50),
    ID_ORIGEN varchar(20),
    Usuario varchar(20),
    FECHA_CREA datetime,
    TARA_UD decimal(18,4),
    TARA_PALET decimal(18,4),
    PAIS_DESPIECE varchar(50),
    NRS_SALA varchar(50),
    PAIS_MATANZA varchar(50),
    COD_TICKET varchar(20),
    -- Pallets, boxes and units of the element (the stock list's finished goods).
    NumPalets int,
    NumCajas int,
    NumUnidades int,
    Clasificacion varchar(50),
    Provisional bit,
    LIN_PEDIDO int,
    ArticuloExp varchar(20),
    -- Expiry and preferred-consumption dates, which saving a finished product writes.
    FECHA_CAD datetime,
    FECHA_PREF datetime,
    PRIMARY KEY (ID)
);

CREATE TABLE TB_PROGRAMAS (
    ORDEN int,
    CODIGO varchar(20)
);

CREATE TABLE TB_P_VERDE (
    Cod_Verde varchar(4) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Cod_Verde)
);

CREATE TABLE TB_P_VERDE_LIN (
    COD_VERDE varchar(20),
    COD_ARTICULO varchar(20),
    COD_ENVASE varchar(20),
    PESO_MEDIO decimal(18,4),
    N_UNIDADES int
);

CREATE TABLE TB_RESFACT (
    COD_FACTURA varchar(50),
    -- What the invoice code reads and writes (header, lines, VAT summary).
    BASE_DIV decimal(18,4),
    BASE_EUR decimal(18,4),
    BASE_IRPF_DIV decimal(18,4),
    BASE_PTS decimal(18,4),
    BRUTO_DIV decimal(18,4),
    BRUTO_EUR decimal(18,4),
    BRUTO_PTS decimal(18,4),
    COD_IVA varchar(100),
    CodIva varchar(100),
    DESC_CAB decimal(18,4),
    DESC_DIV decimal(18,4),
    DESC_EUR decimal(18,4),
    DESC_LIN decimal(18,4),
    DESC_PTS decimal(18,4),
    DIVISA varchar(100),
    IRPF_DIV decimal(18,4),
    IRPF_EUR decimal(18,4),
    IRPF_PTS decimal(18,4),
    IVA_DIV decimal(18,4),
    IVA_EUR decimal(18,4),
    IVA_PTS decimal(18,4),
    LINEA varchar(100),
    OmitirIrpf bit,
    RE_DIV decimal(18,4),
    RE_EUR decimal(18,4),
    RE_PTS decimal(18,4),
    TIPO_IRPF decimal(18,4),
    TIPO_IVA decimal(18,4),
    TIPO_RE decimal(18,4),
    TOTAL_DIV decimal(18,4),
    TOTAL_EUR decimal(18,4),
    TOTAL_PTS decimal(18,4),
    TipoLiq varchar(100)
);

CREATE TABLE TB_RESFACTC (
    BASE_DIV decimal(18,4),
    BASE_EUR decimal(18,4),
    BASE_IRPF_DIV decimal(18,4),
    BASE_PTS decimal(18,4),
    BRUTO_DIV decimal(18,4),
    BRUTO_EUR decimal(18,4),
    BRUTO_PTS decimal(18,4),
    COD_FACTURA varchar(100),
    COD_IVA varchar(100),
    CodIva varchar(100),
    DESC_CAB decimal(18,4),
    DESC_DIV decimal(18,4),
    DESC_EUR decimal(18,4),
    DESC_LIN decimal(18,4),
    DESC_PTS decimal(18,4),
    DIVISA varchar(100),
    IRPF_DIV decimal(18,4),
    IRPF_EUR decimal(18,4),
    IRPF_PTS decimal(18,4),
    IVA_DIV decimal(18,4),
    IVA_EUR decimal(18,4),
    IVA_PTS decimal(18,4),
    LINEA varchar(100),
    OmitirIrpf bit,
    RE_DIV decimal(18,4),
    RE_EUR decimal(18,4),
    RE_PTS decimal(18,4),
    TIPO_IRPF decimal(18,4),
    TIPO_IVA decimal(18,4),
    TIPO_RE decimal(18,4),
    TOTAL_DIV decimal(18,4),
    TOTAL_EUR decimal(18,4),
    TOTAL_PTS decimal(18,4),
    TipoLiq varchar(100)
);

-- The details of an invoice line (Doc.Fra.GrabarDetallesLinea), sales and purchases.
CREATE TABLE TB_FACT_OBS (
    COD_FACTURA varchar(50),
    NUM_LINEA int,
    LINEA int,
    CODIGO varchar(20),
    DESCRIPCION varchar(100),
    UDS decimal(18,4),
    KGS decimal(18,4),
    TIPO_PRECIO int,
    PRECIO decimal(18,4),
    IMPORTE decimal(18,4)
);

CREATE TABLE TB_FACTC_OBS (
    COD_FACTURA varchar(50),
    NUM_LINEA int,
    LINEA int,
    CODIGO varchar(20),
    DESCRIPCION varchar(100),
    UDS decimal(18,4),
    KGS decimal(18,4),
    TIPO_PRECIO int,
    PRECIO decimal(18,4),
    IMPORTE decimal(18,4)
);

-- The due dates (instalments) of the sales and purchase invoices (Doc.Fra: Vencimientos, Calcular,
-- ActualizarCobrosPtes; FFraVencimiento).
CREATE TABLE TB_FRAV_VENC (
    COD_FACTURA varchar(50),
    LINEA int,
    VENCIMIENTO datetime,
    FECHA datetime,
    DESCRIPCION varchar(100),
    IMPORTE decimal(18,4),
    DIVISA varchar(10),
    IMPORTE_EUR decimal(18,4),
    PAGADO bit,
    ID_PAGO varchar(50)
);

CREATE TABLE TB_FRAC_VENC (
    COD_FACTURA varchar(50),
    LINEA int,
    VENCIMIENTO datetime,
    FECHA datetime,
    DESCRIPCION varchar(100),
    IMPORTE decimal(18,4),
    DIVISA varchar(10),
    IMPORTE_EUR decimal(18,4),
    PAGADO bit,
    ID_PAGO varchar(50)
);

CREATE TABLE TB_RUTAS (
    Cod_Ruta varchar(10) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    COD_PERSONAL varchar(20),
    PRIMARY KEY (Cod_Ruta)
);

CREATE TABLE TB_SERIES_PR (
    Serie varchar(3) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Serie)
);

CREATE TABLE TB_TABLAS (
    Tabla varchar(50),
    Tipo varchar(20),
    EJERCICIO varchar(4),
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_TARIFAS (
    Empresa varchar(20) NOT NULL,
    Tarifa varchar(50) NOT NULL,
    Descripcion varchar(100),
    Usuario varchar(20),
    Fecha_Crea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    DIVISA varchar(5),
    CH_ACTIVA bit,
    CH_BUSCAR_PRECIO bit,
    TARIFA_BASE varchar(50),
    PORC_DTO_BASE decimal(18,4),
    CH_MAQUILA bit,
    TIPO_TARIFA varchar(20),
    -- The tariff card's "Requiere contrato" (FTarifa: ChContrato).
    CH_Contrato bit,
    PRIMARY KEY (Empresa, Tarifa)
);

-- The price lines' back-up (StrT.Datos.Tarifas.Borrar empties it, VerHistorico reads it), as TB_TARIFA_LIN.
CREATE TABLE TB_TARIFA_BAK (
    FECHA_BAJA datetime,
    PESO_MAYOR_A decimal(18,4),
    Empresa varchar(20),
    ARTICULO varchar(50),
    Orden int,
    UDS_MAYOR_A decimal(18,4),
    TARIFA varchar(50),
    FECHA_ALTA datetime,
    DIVISA varchar(5),
    OPERACION varchar(50),
    Estado varchar(20),
    Precio decimal(18,4),
    Marca varchar(50),
    Usuario varchar(20),
    FECHA_CREA datetime,
    CH_OFERTA bit,
    PRECIO_ANT decimal(18,4),
    incremento decimal(18,4),
    ORDEN_IMPR int,
    P_MARCA decimal(18,4),
    contrato varchar(50),
    OBS_LINEA text
);

CREATE TABLE TB_TARIFA_LIN (
    FECHA_BAJA datetime,
    PESO_MAYOR_A decimal(18,4),
    Empresa varchar(20),
    ARTICULO varchar(50),
    Orden int,
    UDS_MAYOR_A decimal(18,4),
    TARIFA varchar(50),
    FECHA_ALTA datetime,
    DIVISA varchar(5),
    OPERACION varchar(50),
    Estado varchar(20),
    Precio decimal(18,4),
    Marca varchar(50),
    Usuario varchar(20),
    FECHA_CREA datetime,
    CH_OFERTA bit,
    PRECIO_ANT decimal(18,4),
    incremento decimal(18,4),
    ORDEN_IMPR int,
    P_MARCA decimal(18,4),
    contrato varchar(50),
    OBS_LINEA text
);

CREATE TABLE TB_TERCEROS (
    COD_TERCERO varchar(12) NOT NULL,
    EMPRESA varchar(20),
    NOMBRE varchar(100),
    Usuario_Alta varchar(20),
    Fecha_Alta datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    COD_TIPO_DEFECTO varchar(20),
    SITUACION varchar(50),
    CDPOSTAL varchar(10),
    IMP_ASEGURADO decimal(18,4),
    TOTAL_RIESGO decimal(18,4),
    POBLACION varchar(100),
    ORDEN_RUTA int,
    N_REG_SANITARIO varchar(30),
    PROVINCIA varchar(50),
    Ruta varchar(100),
    COD_TIPO_P varchar(20),
    SIGLA varchar(50),
    DIRECCION varchar(100),
    COD_PAIS varchar(20),
    RAZON_SOCIAL varchar(100),
    NUMERO int,
    FECHA_BLOQUEO datetime,
    CC_IMP_CONCEDIDO varchar(50),
    RIESGOCON decimal(18,4),
    REMOTO_TERCERO varchar(50),
    CONTACTO varchar(50),
    CALIF_ZONA varchar(50),
    CALIF_TERCERO varchar(50),
    EAN varchar(20),
    NIF varchar(20),
    DIAS_VTO int,
    OTRO_NOMBRE varchar(50),
    DIVISA varchar(5),
    TARIFA varchar(50),
    FORM_FRAV varchar(50),
    SOLO_SUS_ARTICULOS bit,
    PORC_DESCUENTO decimal(18,4),
    PORC_DTO_PP decimal(18,4),
    P_DTO_PROMO decimal(18,4),
    P_DTO_ESPECIAL decimal(18,4),
    Pais varchar(4),
    TELEFONO1 varchar(20),
    ESCALERA varchar(50),
    PISO varchar(50),
    LETRA varchar(50),
    MOTIVO_BLOQUEO varchar(50),
    Cod_Cadena varchar(20),
    INTRA_CODENTA varchar(50),
    CH_MATADERO bit,
    TARIFA_PRO varchar(50),
    CH_CONTROL_ENVASES bit,
    COD_VERDE varchar(20),
    FORMA_PAGO_PRO varchar(50),
    FORMA_PAGO varchar(50),
    DIA_PAGO_PRO int,
    DIA_PAGO int,
    ALAR_ALBV_EXPE varchar(50),
    MV_IdTarifa varchar(50),
    MV_Plus varchar(50),
    EMAIL varchar(100),
    WWW varchar(100),
    -- Columns of the third party card (FTercero: each field's Tag names its column).
    ADMON_CONTACTO varchar(100),
    ADMON_CONTACTO_CARGO varchar(100),
    ADMON_EMAIL varchar(100),
    ADMON_FAX varchar(100),
    ADMON_MOVIL varchar(100),
    ADMON_TEL varchar(100),
    AGENCIA varchar(100),
    ALAR_ALBARAN varchar(100),
    ALAR_FRA varchar(100),
    ALAR_FRA_EVDEBEX varchar(100),
    ALAR_PEDIDO_FIN varchar(100),
    ALAR_PEDIDO_INI varchar(100),
    ALBCCONTRATO bit,
    ALBC_FICHA_CALIDAD varchar(100),
    ALBVCONTRATO bit,
    APDO_CORREOS varchar(100),
    CALIF_EQUIPAMIENTO varchar(100),
    CCLI_ABONOS varchar(100),
    CCLI_ANTICIPOS varchar(100),
    CCLI_EFECTOS_CARTERA varchar(100),
    CCLI_EFECTOS_DTO varchar(100),
    CCLI_IRPF varchar(100),
    CCLI_IRPF_ALQUILER varchar(100),
    CCLI_PAGOS_CUENTA varchar(100),
    CCLI_PROVISION varchar(100),
    CC_COBERTURA varchar(100),
    CC_CODIGO varchar(100),
    CC_FECHA_ALTA varchar(100),
    CC_FECHA_BAJA varchar(100),
    CC_FECHA_SOLICIT varchar(100),
    CC_IMP_ALARMA varchar(100),
    CC_IMP_SOLICITADO varchar(100),
    CC_SEGURO varchar(100),
    CENTRO_COSTE varchar(100),
    CENTRO_COSTE2 varchar(100),
    CENTRO_COSTE3 varchar(100),
    CENTRO_COSTE_PRO varchar(100),
    CENTRO_COSTE_PRO2 varchar(100),
    CENTRO_COSTE_PRO3 varchar(100),
    CENTRO_DEFECTO varchar(100),
    CENTRO_ENTREGA_DEFECTO varchar(100),
    CENTRO_PAGOS varchar(100),
    CERTIFICACION_SAE varchar(100),
    CH_APLICAR_TASAS bit,
    CH_APLICAR_TASAS_INTERPORC bit,
    CH_CASACION bit,
    CH_CLIENTE_MAQUILA bit,
    CH_COOPERATIVA bit,
    CH_ENTRADOR bit,
    CH_GANADERO bit,
    CH_LISTA_ART_TARIFA bit,
    CH_REQ_CONTRATO_ALIM bit,
    CH_SOLO_ART_TARIFA bit,
    CH_TIENE_CONTRATO_ALIM bit,
    CH_TRANSPORTISTA bit,
    CH_TRATANTE bit,
    CLIGENERICO bit,
    CLI_FACTURA varchar(100),
    COD_PROVINCIA varchar(100),
    COD_ZONA varchar(100),
    CONTACTO_CARGO varchar(100),
    CONTACTO_EMAIL varchar(100),
    CONTACTO_FAX varchar(100),
    CONTACTO_MOVIL varchar(100),
    COSTE_UD_TTE varchar(100),
    CPRO_ABONOS varchar(100),
    CPRO_ANTICIPOS varchar(100),
    CPRO_EFECTOS_PAGAR varchar(100),
    CPRO_IRPF varchar(100),
    CPRO_IRPF_ALQUILER varchar(100),
    CUENTA_CLIENTE varchar(100),
    CUENTA_COMPRAS varchar(100),
    CUENTA_PROVEEDOR varchar(100),
    CUENTA_VENTAS varchar(100),
    DIR2_CDPOSTAL varchar(100),
    DIR2_COD_PAIS varchar(100),
    DIR2_COD_PROVINCIA varchar(100),
    DIR2_FAX varchar(100),
    DIR2_L1 varchar(100),
    DIR2_L2 varchar(100),
    DIR2_NOMBRE varchar(100),
    DIR2_PAIS varchar(100),
    DIR2_POBLACION varchar(100),
    DIR2_PROVINCIA varchar(100),
    DIR2_SIGLA varchar(100),
    DIR2_TELEFONO varchar(100),
    EDI_COMPR_CDPOSTAL varchar(100),
    EDI_COMPR_CIUDAD varchar(100),
    EDI_COMPR_DIRECCION varchar(100),
    EDI_COMPR_NIF varchar(100),
    EDI_COMPR_RAZONSOCIAL varchar(100),
    EDI_COMPR_REGMERCANTIL varchar(100),
    EDI_EANCOMPRADOR varchar(100),
    EDI_EANCOMPRADORDPTO varchar(100),
    EDI_EANEMISORFRA varchar(100),
    EDI_EANRECEPTORFRA varchar(100),
    EDI_EANRECEPTORMERCANCIA varchar(100),
    EDI_EMISORPAGO_EAN varchar(100),
    EDI_EMISORPAGO_NIF varchar(100),
    EDI_RECMERC_NIF varchar(100),
    EDI_RUTAEXPORT varchar(100),
    EDI_RUTAIMPORT varchar(100),
    EDI_SISTEMA varchar(100),
    EDI_TERCERODESGLOSE varchar(100),
    ENCARGADO varchar(100),
    EXPLOTACION varchar(100),
    FACTURACION varchar(100),
    FAX varchar(100),
    FORM_ALBV varchar(100),
    FORM_ALBV_II varchar(100),
    FORM_TARIFA varchar(100),
    IDCANAL varchar(100),
    IDCLAVEIRPF varchar(100),
    IDIOMA varchar(100),
    IDSUBCLAVEIRPF varchar(100),
    MARCAPELO varchar(100),
    MAT_TIPO_LIQ varchar(100),
    MAT_TIPO_LIQC varchar(100),
    MERCADO varchar(100),
    MV_BON01 varchar(100),
    MV_BON02 varchar(100),
    NIF_PAIS varchar(100),
    NUM_CUENTA varchar(100),
    N_ANIMALES_EXPL varchar(100),
    N_EMPLEADOS varchar(100),
    N_LOCALES_ALQ varchar(100),
    N_LOCALES_PROP varchar(100),
    OBSPREPPEDV text,
    OBS_ALBV text,
    OBS_FRA1 text,
    OBS_FRA2 text,
    OBS_PEDV text,
    ORDEN_PDA varchar(100),
    POL_INDUSTRIAL varchar(100),
    PORC_RETENCION varchar(100),
    PORC_RETENCION_CLI varchar(100),
    REC_PAIS_ORIGEN varchar(50),
    REC_PAIS_CRIANZA varchar(50),
    REC_PAIS_SACRIFICIO varchar(50),
    PROGENERICO bit,
    PROPIETARIO varchar(100),
    PRO_FACTURA varchar(100),
    REFERENCIAS varchar(100),
    REF_CONTRATO_ALIM varchar(100),
    REGIVACOMPRA varchar(100),
    REGIVAVENTA varchar(100),
    REMOTO_CENTRO varchar(100),
    REMOTO_INTERNO varchar(100),
    REMOTO_TIPOCLI varchar(100),
    REMOTO_TIPOPRO varchar(100),
    REMOTO_UBICACION varchar(100),
    SECTOR varchar(100),
    SERIE_FRAC varchar(100),
    SERIE_FRAV varchar(100),
    SIMPLIFICADA bit,
    SUSTITUYE_A varchar(100),
    TARIFAPVP varchar(100),
    TARIFA_LISTA varchar(100),
    TELEFONO2 varchar(100),
    TFNO_CONTACTO varchar(100),
    TFNO_MOVIL varchar(100),
    TIPOFAMILIA varchar(100),
    TIPOIRPF varchar(100),
    TIPO_EXPLOTACION varchar(100),
    YYYY_INICIO varchar(100),
    ZONA_NIELSEN varchar(100),
    C_BANCO varchar(100),
    C_DIGITO varchar(100),
    C_IBAN varchar(100),
    C_NUMERO varchar(100),
    C_OFICINA varchar(100),
    INTRA_CODENTB varchar(100),
    INTRA_CODNATA varchar(100),
    INTRA_CODNATB varchar(100),
    INTRA_CODREGEST varchar(100),
    INTRA_PUERTO varchar(100),
    INTRA_TIPTRA varchar(100),
    AGENTE varchar(50),
    AGENTE2 varchar(50),
    AGENTE3 varchar(50),
    COD_CANAL varchar(50),
    COD_TIPFAC varchar(50),
    COMERCIAL_INT varchar(50),
    NC_CENTRO varchar(50),
    NC_SECCION varchar(50),
    NUESTRO_CODIGO varchar(50),
    PORC_RAPPEL decimal(18,4),
    SERIE_ALBV varchar(50),
    -- The VAT series and default state that a new invoice reads from its third party (ModFunciones.DimeDatosTercero).
    SERIE_IVA varchar(50),
    SERIE_IVA_P varchar(50),
    ESTADO_PREDET varchar(50),
    PRIMARY KEY (COD_TERCERO)
);

CREATE TABLE TB_TERCEROS_CEA (
    COD_TERCERO varchar(20),
    NIF varchar(20),
    CEA varchar(50)
);

-- The zones, Nielsen zones, sectors and markets of FMain's Localización menu, that the third
-- party's and centre's "..." pick (their code is the third party's column of the same name).
CREATE TABLE TB_ZONAS (
    COD_ZONA varchar(20) NOT NULL,
    NOMBRE varchar(100),
    PRIMARY KEY (COD_ZONA)
);

CREATE TABLE TB_ZONAS_NIELSEN (
    ZONA_NIELSEN varchar(20) NOT NULL,
    NOMBRE varchar(100),
    PRIMARY KEY (ZONA_NIELSEN)
);

CREATE TABLE TB_SECTORES (
    SECTOR varchar(20) NOT NULL,
    NOMBRE varchar(100),
    PRIMARY KEY (SECTOR)
);

CREATE TABLE TB_MERCADOS (
    MERCADO varchar(20) NOT NULL,
    NOMBRE varchar(100),
    PRIMARY KEY (MERCADO)
);

CREATE TABLE TB_TERC_CONTACTOS (
    TERCERO varchar(50) NOT NULL,
    CENTRO varchar(50) NOT NULL,
    TIPO_TER varchar(20) NOT NULL,
    CODIGO varchar(20) NOT NULL,
    NOMBRE varchar(100),
    PRIMARY KEY (TERCERO, CENTRO, TIPO_TER, CODIGO)
);

CREATE TABLE TB_TERC_DTO (
    COD_TERCERO varchar(20),
    PORC_DTO_LINEA decimal(18,4),
    PORC_DTO2 decimal(18,4),
    PORC_DTO3 decimal(18,4),
    PORC_DTO4 decimal(18,4),
    PORC_DTO5 decimal(18,4),
    COD_CENTRO varchar(20),
    TIPO_TERCERO varchar(20),
    COD_ARTICULO varchar(20),
    FAMILIA varchar(50)
);

CREATE TABLE TB_TERC_MATANZA (
    COD_TERCERO varchar(20),
    TIPO_CAMBIO_ART varchar(20),
    TIPO_COMPRA varchar(20),
    TIPO_DTO varchar(20),
    TIPO_PRECIOS_CANAL varchar(20),
    CH_DTO_PP bit,
    DTO_PP decimal(18,4),
    CH_APLICAR_DESCUENTOS bit,
    PORC_RENDIMIENTO decimal(18,4),
    INCR_VIVO varchar(50),
    INCR_CANAL varchar(50)
);

CREATE TABLE TB_TERC_PROMOCION (
    COD_TERCERO varchar(20),
    DESCUENTO decimal(18,4),
    TIPO_TERCERO varchar(20),
    COD_CENTRO varchar(20),
    FECHA_ALTA datetime,
    FECHA_INICIO datetime,
    FECHA_FINAL datetime,
    DESCRIPCION varchar(100)
);

CREATE TABLE TB_TIPOS_CAJA (
    Codigo varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    NumColPalet int,
    AlturasPalet int,
    CODIGOEDI varchar(20),
    TARA decimal(18,4),
    NumCajasTorre int,
    -- The lid's tare and the straps of a box of the type (ProduccionTiposCaja.TaraCaja).
    TaraTapa decimal(18,4),
    Flejes int,
    -- The box picker's note and order (FrmSeleccionarCaja), the boxes a pallet labels itself at
    -- (EnfardadoSacarEtiquetaManual), the box and pallet articles booked on a sales note (__Core.16).
    Observacion varchar(255),
    Orden int,
    MinCajasEtiquetaAuto int,
    CalcularEnAlbVenta bit,
    CodArticuloCaja varchar(20),
    CodArticuloPalet varchar(20),
    PRIMARY KEY (Codigo)
);

CREATE TABLE TB_TIPOS_FACT (
    CODIGO varchar(20),
    DESCRIPCION varchar(100),
    TIPO_FRA varchar(20),
    DIRECCION_FRA varchar(100)
);

CREATE TABLE TB_TIPOS_IVA (
    COD_IVA varchar(8),
    COD_NEXUS varchar(20)
);

CREATE TABLE TB_TIPOS_PALET (
    Codigo varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    TARA decimal(18,4),
    TaraEditable decimal(18,4),
    -- 1 for the types that are pallets (the regrouping's pallet picker lists those).
    Palet bit,
    -- The pallet article booked on a sales note (__Core.16).
    CalcularEnAlbVenta bit,
    CodArticulo varchar(20),
    PRIMARY KEY (Codigo)
);

CREATE TABLE TB_TIPOS_TERCERO (
    COD_TIPO_TERCERO varchar(3) NOT NULL,
    DS_TIPO varchar(100),
    CLASIFICACION varchar(20),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    Tipo varchar(20),
    SERIE_ALBARAN varchar(50),
    SERIE_FRA varchar(50),
    EXP_DIAS_CADUCIDAD varchar(50),
    EXP_PORC_VIDA_CONG decimal(18,4),
    TERCERO_INTERNO varchar(50),
    CH_ALBV_REPART_PREG bit,
    PLANTILLA_COD varchar(20),
    TIPO_FRA varchar(20),
    EMPRESA_NEXUS varchar(50),
    CENTRO_COSTE varchar(20),
    ControlLineasExp bit,
    CUENTA_CLIENTE varchar(20), CUENTA_VENTAS varchar(20), CCLI_ABONOS varchar(20), CCLI_EFECTOS_CARTERA varchar(20), CCLI_EFECTOS_DTO varchar(20),
    CCLI_ANTICIPOS varchar(20), CCLI_PROVISION varchar(20), CCLI_PAGOS_CUENTA varchar(20), CCLI_IRPF varchar(20), CCLI_IRPF_ALQUILER varchar(20),
    PREFIJO_CONT varchar(20), CUENTA_PROVEEDOR varchar(20), CUENTA_COMPRAS varchar(20), CPRO_ABONOS varchar(20), CPRO_EFECTOS_PAGAR varchar(20),
    CPRO_ANTICIPOS varchar(20), CPRO_IRPF varchar(20), CPRO_IRPF_ALQUILER varchar(20),
    DiasPreparacionPrev int,
    DiasCierrePrev int,
    EXP_CONTROLAR_CADUCIDAD bit,
    V_FacturarAlConformar bit,
    PRIMARY KEY (COD_TIPO_TERCERO)
);

CREATE TABLE TB_TIPO_MP (
    COD_ALMACEN varchar(20),
    DESCRIPCION varchar(100),
    TIPO_MP varchar(20),
    PESO_MEDIO decimal(18,4)
);

CREATE TABLE TB_TPV_CONFIG (
    CH_TICKET_MOSTRADOR bit,
    CH_LLEVA_IMPORTE bit,
    CodIva varchar(20),
    CH_LIBRE_SERVICIO bit,
    CH_ARTICULO bit,
    ART_REFERENCIA varchar(50),
    CH_CALCULAR_PESO bit,
    PREFIJO_EAN varchar(50)
);

CREATE TABLE TB_TRASPASOS (
    CODIGO varchar(20),
    VARIABLE1 varchar(50),
    VARIABLE2 varchar(50),
    VARIABLE3 varchar(50),
    VARIABLE4 varchar(50),
    VARIABLE5 varchar(50),
    BASE_ORIGEN varchar(250),
    BASE_DESTINO varchar(250),
    CH_ACTUALIZAR bit,
    ACCION1_OK varchar(50),
    ACCION2_OK varchar(50),
    ACCION3_OK varchar(50),
    ACCION1_FALLO varchar(50),
    ACCION2_FALLO varchar(50)
);

CREATE TABLE TB_TRASPASO_LIN (
    CODIGO varchar(20),
    LINEA int,
    SQL1 text,
    SQL2 text,
    SQL3 text,
    CAMPO_ORIGEN varchar(50),
    TABLA_DESTINO varchar(50),
    CAMPO_DESTINO varchar(50),
    SUSTITUCION varchar(255),
    FORMATO varchar(50)
);

CREATE TABLE TB_UD_TERCERO (
    UD_REC varchar(12),
    COD_TERCERO varchar(20),
    COD_CENTRO varchar(20),
    TIPO_TERCERO varchar(20),
    COD_ARTICULO varchar(20)
);

CREATE TABLE TB_Unidades (
    Ud varchar(12) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    TECLA varchar(50),
    -- The units picker (ModSeleccionarDatos.SeleccionarUd) lists them by ORDEN, then UD.
    ORDEN int,
    PRIMARY KEY (Ud)
);

CREATE TABLE TB_UnidadesEquiv (
    UdIni decimal(18,4) NOT NULL,
    UdFin decimal(18,4) NOT NULL,
    CodArticulo varchar(20) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    PRIMARY KEY (UdIni, UdFin, CodArticulo)
);

CREATE TABLE TB_VEHICULOS (
    Matricula varchar(15) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Matricula)
);

CREATE TABLE TB_VIEWS (
    NOMBRE_TABLA varchar(100),
    NOMBRE_VIEW varchar(100)
);

-- The pig planning's links (FMatanzaPorcinoPlanificacion's __Vinculos), as UT_Vinculos.
CREATE TABLE TB_VINCULOS (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Documento varchar(25),
    Numero varchar(30),
    Ruta text,
    Tipo varchar(20),
    Nombre varchar(50),
    FechaCaducidad datetime,
    FechaAnulacion datetime,
    Orden int
);

CREATE TABLE UBICACION (
    Cod_Ubicacion varchar(10) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    CH_Por_Posiciones bit,
    CONF_RS232 varchar(50),
    CH_DEPOSITO bit,
    CH_RECEPCION bit,
    CH_PRODUCTO bit,
    PRIMARY KEY (Cod_Ubicacion)
);

CREATE TABLE UT_CodigosAlternativos (
    IdCodigo int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Maestro varchar(100),
    Tipo varchar(50),
    CodigoOrigen varchar(100),
    CodigoAlternativo varchar(100),
    UsuarioCrea varchar(25),
    FechaCrea datetime,
    UsuarioModifica varchar(25),
    FechaModifica datetime,
    UsuarioAnulacion varchar(25),
    FechaAnulacion datetime,
    Observaciones text
);

-- The Excel exports (004 __Excelerator on the company's connection); Sistema.sql has it too.
DROP TABLE IF EXISTS UT_Excelerator;
CREATE TABLE UT_Excelerator (
    Excelerator varchar(15) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    Tipo varchar(20),
    ISql text,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text
);

-- The framework masters of the company's connection (004 __EstructuraFramework): events run
-- on a master's actions, change requests, task queues, group types and control properties.
CREATE TABLE UT_Eventos (
    IdEvento int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Tipo varchar(50),
    Desencadenador varchar(50),
    Nombre varchar(100),
    Accion text,
    Condicion text,
    Orden int,
    UsuarioCrea varchar(25),
    FechaCrea datetime,
    UsuarioModifica varchar(25),
    FechaModifica datetime,
    UsuarioAnulacion varchar(25),
    FechaAnulacion datetime,
    Observaciones text
);

-- UT_GestionCambios stands in Sistema.sql too (StrAuth's applications), see UT_ReglasGrid.
DROP TABLE IF EXISTS UT_GestionCambios;
CREATE TABLE UT_GestionCambios (
    IdCambio int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Maestro varchar(100),
    Registro varchar(100),
    Asunto varchar(200),
    Descripcion text,
    Estado varchar(20),
    IdApp int,
    UsuarioCrea varchar(25),
    FechaCrea datetime,
    UsuarioModifica varchar(25),
    FechaModifica datetime,
    UsuarioAnulacion varchar(25),
    FechaAnulacion datetime,
    Observaciones text
);

CREATE TABLE UT_GruposTipos (
    TipoGrupo varchar(20) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    Maestro varchar(100),
    UsuarioCrea varchar(25),
    FechaCrea datetime,
    UsuarioModifica varchar(25),
    FechaModifica datetime,
    UsuarioAnulacion varchar(25),
    FechaAnulacion datetime,
    Observaciones text
);

CREATE TABLE UT_PropiedadesControl (
    Formulario varchar(100) NOT NULL,
    Control varchar(100) NOT NULL,
    Propiedad varchar(100) NOT NULL,
    Usuario varchar(100) NOT NULL,
    Perfil varchar(100) NOT NULL,
    Valor varchar(250),
    Nombre varchar(100),
    UsuarioCrea varchar(25),
    UsuarioModifica varchar(25),
    UsuarioAnulacion varchar(25),
    FechaCrea datetime,
    FechaModifica datetime,
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (Formulario, Control, Propiedad, Usuario, Perfil)
);

CREATE TABLE UT_Tareas (
    IdTarea int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Maestro varchar(100),
    Codigo varchar(100),
    Nombre varchar(100),
    Activacion varchar(20),
    Accion text,
    FechaPrevista datetime,
    FechaEjecucion datetime,
    Resultado varchar(100),
    UsuarioCrea varchar(25),
    FechaCrea datetime,
    UsuarioModifica varchar(25),
    FechaModifica datetime,
    UsuarioAnulacion varchar(25),
    FechaAnulacion datetime,
    Observaciones text
);

CREATE TABLE UT_Fichas (
    Ficha varchar(20) NOT NULL,
    Nombre varchar(100),
    Tipo varchar(20),
    Tama_Ancho varchar(20),
    Tama_Alto varchar(20),
    Posicion_X varchar(20),
    Posicion_Y varchar(20),
    Anchor int,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (Ficha)
);

CREATE TABLE UT_FichasLin (
    Linea int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Ficha varchar(20),
    Grupo varchar(50),
    Orden int,
    Nombre varchar(50),
    Titulo varchar(100),
    Control varchar(20),
    Valor text,
    Enabled bit
);

CREATE TABLE UT_Grupos (
    Grupo varchar(50),
    Nombre varchar(100),
    Orden int,
    TipoGrupo varchar(20),
    FechaAnulacion datetime
);

CREATE TABLE UT_GruposLin (
    CODIGO varchar(20),
    TipoGrupo varchar(20),
    Grupo varchar(50),
    Orden int
);

CREATE TABLE UT_ProcesoArchivos (
    Proceso varchar(20) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Accion text,
    RutaOk varchar(100),
    RutaKo varchar(100),
    Ruta varchar(100),
    Filtro varchar(50),
    SegundosComprobacion int,
    PRIMARY KEY (Proceso)
);

CREATE TABLE UT_ProcesoArchivosVar (
    Proceso varchar(50) NOT NULL,
    Variable varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Linea int,
    Posicion int,
    Longitud int,
    Recortar bit,
    PRIMARY KEY (Proceso, Variable)
);

-- UT_ReglasGrid and T_Monedas stand in Sistema.sql too: where one database takes both
-- scripts (024 ValroLio: Empresa.sql, then Sistema.sql), the later copy replaces the earlier.
DROP TABLE IF EXISTS UT_ReglasGrid;
CREATE TABLE UT_ReglasGrid (
    Regla varchar(50),
    columna varchar(50),
    Expresion varchar(50),
    ESTILO varchar(50),
    FilaCompleta bit,
    MostrarError bit,
    TipoLista varchar(20),
    CodLista varchar(20),
    Equipo varchar(50)
);

CREATE TABLE UT_Vinculos (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Documento varchar(25),
    Numero varchar(30),
    Ruta text,
    Tipo varchar(20),
    Nombre varchar(50),
    FechaCaducidad datetime,
    FechaAnulacion datetime,
    Orden int
);

CREATE TABLE ZA_COLUMNAS (
    Campo varchar(50),
    Nombre varchar(100),
    DESCRIPCION varchar(100),
    Tabla varchar(50)
);

CREATE TABLE ZD_Dashboards (
    IdDashboard int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Codigo varchar(25) NOT NULL,
    Nombre varchar(100),
    Ruta varchar(255),
    Permisos varchar(255),
    MsRefrescar int DEFAULT 0,
    UsuarioCrea varchar(25),
    FechaCrea datetime,
    UsuarioModifica varchar(25),
    FechaModifica datetime,
    UsuarioAnulacion varchar(25),
    FechaAnulacion datetime,
    Observaciones varchar(255)
);

CREATE TABLE ZE_EXPORT_CAB (
    CODIGO varchar(20) NOT NULL,
    Nombre varchar(100),
    ARCHIVO varchar(100),
    CONDICION text,
    EJECUTAR_SQL1_OK text,
    EJECUTAR_SQL2_OK text,
    EJECUTAR_SQL3_OK text,
    EJECUTAR_SQL1_KO text,
    EJECUTAR_SQL2_KO text,
    MENSAJE_OK varchar(100),
    MENSAJE_KO varchar(100),
    SEP_DECIMAL varchar(50),
    REEMPLAZAR varchar(50),
    ANEXAR varchar(50),
    CONEX_TIPO varchar(50),
    CONEX_CADENA varchar(50),
    CONEX_SQLTABLAS varchar(50),
    CONEX_FMT_FECHAS varchar(50),
    CONEX_FMT_F_HORAS varchar(50),
    CONEX_DELIM_FECHAS varchar(50),
    CONEX_COMODIN varchar(50),
    PREGUNTAR_ARCHIVO varchar(50),
    DESTINO_BBDD varchar(100),
    PREGUNTAR_BBDD varchar(50),
    DEST_ORIGEN varchar(50),
    DEST_TIPO varchar(50),
    DEST_CADENA varchar(50),
    DEST_SQLTABLAS varchar(50),
    DEST_FMT_FECHAS varchar(50),
    DEST_FMT_F_HORAS varchar(50),
    DEST_DELIM_FECHAS varchar(50),
    DEST_COMODIN varchar(50),
    ENVIAR_LPT varchar(50),
    PROGRAMA_OK varchar(50),
    PROGRAMA_KO varchar(50),
    ENVIAR_COM varchar(50),
    NUMERO_COM int,
    CONFIG_COM varchar(50),
    ENVIAR_EMAIL varchar(50),
    EMAIL_DESTINO varchar(100),
    EMAIL_ASUNTO varchar(100),
    EMAIL_SERVIDOR varchar(100),
    EMAIL_PREVISUALIZAR varchar(100),
    EMAIL_DE varchar(100),
    EMAIL_CC varchar(100),
    EMAIL_CCO varchar(100),
    EMAIL_ADJUNTO varchar(100),
    EMAIL_PUERTO varchar(100),
    EMAIL_SSL varchar(100),
    EMAIL_USUARIO varchar(100),
    EMAIL_PASSWORD varchar(100),
    CODIFICACION varchar(20),
    VISUALIZAR varchar(50),
    BORRAR_VACIO varchar(50),
    CAPITULO varchar(50),
    PRIMARY KEY (CODIGO)
);

CREATE TABLE ZE_EXPORT_OBJ (
    OBJETO int NOT NULL,
    CODIGO varchar(20) NOT NULL,
    SECCION int NOT NULL,
    Orden int,
    TIPO varchar(20),
    VALOR text,
    FORMATO varchar(50),
    ES_NUMERO varchar(50),
    OMITIR_CERO bit,
    FMT_POSITIVO varchar(50),
    FMT_NEGATIVO varchar(50),
    LONGITUD varchar(50),
    ALINEACION varchar(50),
    CARACTER_RELLENO varchar(50),
    CONDICION text,
    ES_FECHA bit,
    PRIMARY KEY (CODIGO, SECCION, OBJETO)
);

CREATE TABLE ZE_EXPORT_SECC (
    SECCION int NOT NULL,
    CODIGO varchar(20) NOT NULL,
    ORDEN int,
    NOMBRE varchar(100),
    TIPO varchar(20),
    CAMPOS1 text,
    CAMPOS2 text,
    CAMPOS3 text,
    TABLAS text,
    RELACION text,
    CONDICION text,
    AGRUPACION text,
    ORDENACION text,
    TIPO_DATOS varchar(20),
    SALTO_LINEA varchar(50),
    SEPARADOR_CAMPOS varchar(50),
    SEP_INICIAL varchar(50),
    SEP_FINAL varchar(50),
    SUBSECCION varchar(50),
    COND_SUBSECCION varchar(50),
    COND_ACT_SUBSECC varchar(50),
    CAMPO_UNICO varchar(50),
    MIN_LINEAS varchar(50),
    MAX_LINEAS varchar(50),
    ISQL text,
    PRIMARY KEY (CODIGO, SECCION)
);

-- The reports of 025 DrameZa (·Informes › Reports, the designer of Mantenimiento › Datos básicos ›
-- Definición de INFORMES), with the columns of DrameZa.ControlImpresion.ComprobarEstructura.
CREATE TABLE ZI_BUFFER (FECHA date NOT NULL, USUARIO varchar(10) NOT NULL, INFORME varchar(10),
    CONDICION varchar(255), OBSERVACION varchar(255), PRIMARY KEY (FECHA, USUARIO));

CREATE TABLE ZI_ESTILOS (ESTILO varchar(10) NOT NULL, INFORME varchar(10) NOT NULL, NOMBRE varchar(50),
    FUENTE varchar(100), TAMANO decimal(6,2), NEGRITA int, CURSIVA int, SUBRAYADA int, PRIMARY KEY (ESTILO, INFORME));

CREATE TABLE ZI_INFORMES (INFORME varchar(10) NOT NULL PRIMARY KEY, NOMBRE varchar(50), CAPITULO varchar(50),
    IMPRESORA varchar(50), N_COPIAS int, CONDICION varchar(255), CONEXION varchar(255), X_INI decimal(8,2),
    Y_INI decimal(8,2), COEF_X decimal(8,4), COEF_Y decimal(8,4), PAPEL varchar(50), ALTO_PAPEL decimal(8,4),
    ANCHO_PAPEL decimal(8,4), ORIENTACION int, CALIDAD int, ACCION_OK varchar(255), ACCION_KO varchar(255),
    IMPRESORA2 varchar(50), IMPRESORA3 varchar(50), IMPRESORA4 varchar(50), IMPRESORA5 varchar(50), MOTOR varchar(7));

CREATE TABLE ZI_OBJETOS (INFORME varchar(10) NOT NULL, SECCION int NOT NULL, OBJETO int NOT NULL, ORDEN int,
    TIPO varchar(1), VALOR ntext, FORMATO varchar(50), ESTILO varchar(10), [SQL] varchar(255), LONG_CM decimal(8,2),
    ALINEACION varchar(1), X1 decimal(8,2), Y1 decimal(8,2), X2 decimal(8,2), Y2 decimal(8,2), Y_MAX decimal(8,2),
    INC_Y_PANTALLA decimal(8,2), GROSOR int, OMITIR_CERO int, COLOR int, COLOR_NEG int, DESP_SUBSECCION bit,
    COND_IMPR varchar(255), AJUSTAR bit, COPIA varchar(10), MULTILINEA bit, NO_INCREMENTA_Y bit, SOLO_PRIMERA_LINEA bit,
    PRIMERA_LINEA_DE_LA_PAGINA bit, SOLO_ULTIMA_LINEA bit, GIRO float, VARIABLE varchar(10),
    PRIMARY KEY (INFORME, SECCION, OBJETO));

CREATE TABLE ZI_RECURSOS (INFORME varchar(10) NOT NULL, SECCION int NOT NULL, OBJETO int NOT NULL, RECURSO int NOT NULL,
    TIPO varchar(20), NOMBRE varchar(50), VALOR ntext, PRIMARY KEY (INFORME, SECCION, OBJETO, RECURSO));

CREATE TABLE ZI_SECCIONES (INFORME varchar(10) NOT NULL, SECCION int NOT NULL, NOMBRE varchar(50), ORDEN_SECCION int,
    PAGINAS varchar(1), LINEAS int, SALTO_LINEA decimal(8,4), INCR_X decimal(8,4), X_INI decimal(8,2), Y_INI decimal(8,2),
    INCR_Y_INI decimal(8,2), X_MAX decimal(8,2), Y_MAX decimal(8,2), CAMPOS text, TABLAS varchar(255), RELACION varchar(255),
    CONDICION varchar(255), AGRUPACION varchar(255), ORDEN varchar(255), SUBSECCION int, VARIABLES varchar(255),
    SUBSECCION2 int, VARIABLES2 varchar(255), SUBSECCION3 int, VARIABLES3 varchar(255), SUBSECCION4 int,
    VARIABLES4 varchar(255), SUBSECCION5 int, VARIABLES5 varchar(255), CH_DISTINCT int, LIN_SALTA_PAG int, SALTO_PAG int,
    CAMPO_UNICO varchar(50), PREGUNTAR_COLUMNA int, PREGUNTAR_LINEA int, TIPO_COORDENADAS varchar(1), SUBINFORME varchar(10),
    VAR_SUBINFORME varchar(255), ISQL text, SS1_OMITIR_CONDI bit, SS2_OMITIR_CONDI bit, SS3_OMITIR_CONDI bit,
    SS4_OMITIR_CONDI bit, SS5_OMITIR_CONDI bit, OMITIR_CONDICION bit, PRIMARY KEY (INFORME, SECCION));

CREATE TABLE ZI_TABLAS (INFORME varchar(10) NOT NULL, TABLA varchar(50) NOT NULL, ALIAS varchar(50), RELACION varchar(200),
    PRIMARY KEY (INFORME, TABLA));

CREATE TABLE ZI_VARIABLES (INFORME varchar(10) NOT NULL, ORDEN int NOT NULL, DESCRIPCION varchar(50), TIPO varchar(1),
    CH_REQUERIDO int, FORMATO varchar(15), VALOR_MINIMO varchar(25), VALOR_MAXIMO varchar(25), ORIGEN varchar(255),
    CH_MULTISELECCION int, VALORES_POSIBLES varchar(255), VALOR_DEFECTO varchar(30), PRIMARY KEY (INFORME, ORDEN));

CREATE TABLE ZX_Campos (
    Plantilla varchar(50) NOT NULL,
    Campo varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Accion text,
    Multilinea bit,
    Pagina varchar(50),
    Cache bit,
    Tipo varchar(20),
    X1_cm decimal(18,4),
    Y1_cm decimal(18,4),
    X2_cm decimal(18,4),
    Y2_cm decimal(18,4),
    RegEx varchar(255),
    CampoAlternativo varchar(50),
    PRIMARY KEY (Plantilla, Campo)
);

CREATE TABLE ZX_Documentos (
    IdDoc int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Ruta varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdSesion int,
    NumeroPaginas int,
    Plantilla varchar(50),
    FechaProcesado datetime,
    EquipoProcesado varchar(50),
    UsuarioProcesado varchar(50),
    Ok bit
);

CREATE TABLE ZX_Plantillas (
    Plantilla varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Accion text,
    AccionKo text,
    CadaPaginaIndependiente bit,
    PaginaDesde int,
    PaginaHasta int,
    Transaccion bit,
    Orden int,
    PRIMARY KEY (Plantilla)
);

CREATE TABLE ZX_Reglas (
    Plantilla varchar(50) NOT NULL,
    Regla varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Condicion text,
    Orden int,
    PRIMARY KEY (Plantilla, Regla)
);

CREATE TABLE ZX_Sesiones (
    IdSesion int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Equipo varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

-- Views the partner lists read: a partner with each of its types (its default type and the
-- types of its sites) and the kind of that type (TB_TIPOS_TERCERO.TIPO: C client, P supplier ...).
CREATE VIEW V_TERC_TIPO AS
SELECT T.COD_TERCERO, T.COD_TIPO_DEFECTO AS COD_TIPO_TERCERO, T.NOMBRE, TT.TIPO
FROM TB_TERCEROS T LEFT JOIN TB_TIPOS_TERCERO TT ON TT.COD_TIPO_TERCERO = T.COD_TIPO_DEFECTO;

CREATE VIEW V_CENTROS_TIPO AS
SELECT C.COD_TERCERO, C.COD_TIPO AS COD_TIPO_TERCERO, T.NOMBRE, TT.TIPO
FROM TB_CENTROS C JOIN TB_TERCEROS T ON T.COD_TERCERO = C.COD_TERCERO
LEFT JOIN TB_TIPOS_TERCERO TT ON TT.COD_TIPO_TERCERO = C.COD_TIPO;

CREATE VIEW V_TERCEROS_TIPO AS
SELECT COD_TERCERO, COD_TIPO_TERCERO, NOMBRE, TIPO FROM V_TERC_TIPO
UNION
SELECT COD_TERCERO, COD_TIPO_TERCERO, NOMBRE, TIPO FROM V_CENTROS_TIPO;

-- The suppliers and the customers as 028's third-party lookups read them (Terceros.DimeTercero):
-- a party with a type of that kind (its own or a centre's); EMPRESA NULL = shared by every company.
CREATE VIEW V_Proveedores AS
SELECT T.* FROM TB_TERCEROS T
WHERE T.COD_TIPO_P IS NOT NULL OR T.COD_TERCERO IN (SELECT COD_TERCERO FROM V_TERCEROS_TIPO WHERE TIPO = 'P');

CREATE VIEW V_Clientes AS
SELECT T.* FROM TB_TERCEROS T
WHERE T.COD_TERCERO IN (SELECT COD_TERCERO FROM V_TERCEROS_TIPO WHERE TIPO = 'C');

-- The suppliers' centres as 028's centre lookup reads them (Centros.DimeCentro, a centre typed in
-- a purchase document): centres of a supplier type; the columns TB_CENTROS lacks are empty.
CREATE VIEW TB_CENTROS_PRO AS
SELECT C.*, NULL AS SERIE_IVA, NULL AS P_DTO_PROMO, NULL AS P_DTO_ESPECIAL FROM TB_CENTROS C
WHERE C.COD_TIPO IN (SELECT COD_TIPO_TERCERO FROM TB_TIPOS_TERCERO WHERE TIPO = 'P');

-- and the customers' centres likewise (also the EDI orders' centre by its EAN, Doc.EdiDatosCentro).
CREATE VIEW TB_CENTROS_CLI AS
SELECT C.*, NULL AS SERIE_IVA, NULL AS P_DTO_PROMO, NULL AS P_DTO_ESPECIAL FROM TB_CENTROS C
WHERE C.COD_TIPO IN (SELECT COD_TIPO_TERCERO FROM TB_TIPOS_TERCERO WHERE TIPO = 'C');

-- The owner of each deposit document (the deposit's exit lists its elements by owner): the
-- owner it was handed to (CodPropietario) once there is one, else the document's party.
CREATE VIEW TB_DEPO_CAB_PROP AS
SELECT COD_DEPO,
       CASE WHEN COALESCE(CodPropietario,'')='' THEN TIPO_TERCERO ELSE TipoPropietario END AS TIPO_TERCERO,
       CASE WHEN COALESCE(CodPropietario,'')='' THEN COD_TERCERO ELSE CodPropietario END AS COD_TERCERO,
       CASE WHEN COALESCE(CodPropietario,'')='' THEN COD_CENTRO ELSE CentroPropietario END AS COD_CENTRO
FROM TB_DEPO_CAB;

-- The hides of the cattle lots (FMatVCueros): one hide an animal, those condemned apart (Dec_Piel);
-- per lot, and per lot with its supplier.
CREATE VIEW V_Cueros AS
SELECT P.Id, P.Serie, P.Numero, P.Fecha, COUNT(L.Linea) AS Cueros,
       SUM(CASE WHEN L.Dec_Piel = 1 THEN 1 ELSE 0 END) AS Decomisados, P.FraCCueros, P.FraVCueros
FROM MV_Partidas P JOIN MV_PartidasLin L ON L.Id = P.Id
WHERE P.FechaAnulacion IS NULL
GROUP BY P.Id, P.Serie, P.Numero, P.Fecha, P.FraCCueros, P.FraVCueros;

CREATE VIEW V_CuerosTercero AS
SELECT V.*, P.TipoTercero, P.CodTercero, T.NOMBRE AS Tercero
FROM V_Cueros V JOIN MV_Partidas P ON P.Id = V.Id LEFT JOIN TB_TERCEROS T ON T.COD_TERCERO = P.CodTercero;

-- The deposit's settings of each company and branch (027: series and formats of deposit notes,
-- read at start by Doc.Depo.DimeElementoConfiguracion; columns of its structure check).
CREATE TABLE CFG_Deposito (
    Empresa varchar(4) NOT NULL,
    Delegacion varchar(2) NOT NULL,
    AlbVEntradaSerie varchar(2),
    AlbVSalidaSerie varchar(2),
    AlbVEntradaFormato varchar(15),
    AlbVSalidaFormato varchar(15),
    TipoTerceroDefecto varchar(2),
    TipoDepositoDefecto varchar(2),
    FraVSerieDefecto varchar(2),
    AjustarPeriodosFechaFra bit,
    PRIMARY KEY (Empresa, Delegacion)
);

-- The currencies as the company reads them (028: __Sistema.__Monedas on the company database).
DROP TABLE IF EXISTS T_Monedas;
CREATE TABLE T_Monedas (
    Moneda varchar(5) NOT NULL,
    Nombre varchar(50),
    Abreviatura varchar(5),
    CodigoIso varchar(3),
    CodigoIsoAlfa varchar(3),
    FormatoImportes varchar(20),
    FormatoPrecios varchar(20),
    CambioPts float,
    CambioEur float,
    FechaCambio datetime,
    Genero varchar(1),
    ParteEnteraSingular varchar(20),
    ParteEnteraPlural varchar(20),
    ParteDecimalSingular varchar(20),
    ParteDecimalPlural varchar(20),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    Observacion text,
    PRIMARY KEY (Moneda)
);

-- The operation types (VAT regimes) and VAT types of the documents (028: __TiposOperacion,
-- __TiposIva and __CorrespondenciaIva on the company database).
-- Offers to/from third parties (FDoc, through StrT.Doc): header, lines, tax summary; the columns
-- that StrT.Doc's GrabarCabecera and GrabarLinea write, and those the offers list (FDocs) filters
-- on, shows and stamps (Anular, Imprimir) and the amounts Doc.Calcular works out (Recalcular);
-- DocOfeV* the same for offers to customers.
CREATE TABLE DocOfeCCab (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    EsCompra bit, Fecha datetime, TipoTercero varchar(2), CodTercero varchar(12), CodCentro varchar(8),
    NombreTercero varchar(50), NombreCentro varchar(50), Referencia varchar(30), Estado varchar(1),
    Moneda varchar(10), CambioEur float, UsuarioCreacion varchar(10), FechaCreacion datetime,
    UsuarioModificacion varchar(10), FechaModificacion datetime,
    Delegacion varchar(4), Ejercicio varchar(4), Serie varchar(4), Numero int, IdExpediente int, FechaConformacion datetime,
    FechaExportacion datetime, UsuarioAnulacion varchar(10), FechaAnulacion datetime, MotivoAnulacion varchar(100), NumImpresiones int,
    PDto1 float, PDto2 float, PDto3 float, PRappel float, PProntoPago float, PDtoCab float,
    ImpBrutoLinMon float, ImpBrutoLinEur float, ImpDescLinMon float, ImpDescLinEur float, ImpNetoLinMon float, ImpNetoLinEur float,
    ImpDescCabMon float, ImpDescCabEur float, ImpBaseMon float, ImpBaseEur float, ImpIvaMon float, ImpIvaEur float, ImpReMon float, ImpReEur float,
    ImpIrpfMon float, ImpIrpfEur float, ImpTotalMon float, ImpTotalEur float
);

CREATE TABLE DocOfeCLin (
    Id int NOT NULL, Linea int NOT NULL, Orden int, CodArticulo varchar(20), Concepto varchar(100),
    Unidades float, TipoUd varchar(10), Kg float, TipoPrecio int, Cantidad float, Ud varchar(10),
    PrecioMon float, CodIva varchar(2), TipoIva float, TipoRe float, Precio float, Importe float,
    PrecioEur float, PDto1 float, PDto2 float, PDto3 float, PDto4 float, PDto5 float, PDtoLin float, PDtoCab float, TipoIrpf float DEFAULT 0,
    ImpBrutoMon float, ImpDescLinMon float, ImpDescCabMon float, ImpNetoLinMon float, ImpDescMon float, ImpBaseMon float, PrecioNetoMon float,
    ImpIvaMon float, ImpReMon float, ImpIrpfMon float, ImpTotalMon float, PrecioIIMon float, ImpBrutoEur float, ImpDescLinEur float,
    ImpDescCabEur float, ImpNetoLinEur float, ImpDescEur float, ImpBaseEur float, PrecioNetoEur float, ImpIvaEur float, ImpReEur float,
    ImpIrpfEur float, ImpTotalEur float, PrecioIIEur float,
    PRIMARY KEY (Id, Linea)
);

CREATE TABLE DocOfeCRes (
    Id int NOT NULL, Linea int NOT NULL, CodIva varchar(20), TipoIva float, TipoRe float,
    TipoIrpf float, ImpBrutoLinMon float, ImpBrutoLinEur float, ImpDescLinMon float, ImpDescLinEur float, ImpNetoLinMon float, ImpNetoLinEur float,
    ImpDescCabMon float, ImpDescCabEur float, ImpBaseMon float, ImpBaseEur float, ImpIvaMon float, ImpIvaEur float, ImpReMon float, ImpReEur float,
    ImpIrpfMon float, ImpIrpfEur float, ImpTotalMon float, ImpTotalEur float,
    PRIMARY KEY (Id, Linea)
);

CREATE TABLE DocOfeVCab (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    EsCompra bit, Fecha datetime, TipoTercero varchar(2), CodTercero varchar(12), CodCentro varchar(8),
    NombreTercero varchar(50), NombreCentro varchar(50), Referencia varchar(30), Estado varchar(1),
    Moneda varchar(10), CambioEur float, UsuarioCreacion varchar(10), FechaCreacion datetime,
    UsuarioModificacion varchar(10), FechaModificacion datetime,
    Delegacion varchar(4), Ejercicio varchar(4), Serie varchar(4), Numero int, IdExpediente int, FechaConformacion datetime,
    FechaExportacion datetime, UsuarioAnulacion varchar(10), FechaAnulacion datetime, MotivoAnulacion varchar(100), NumImpresiones int,
    PDto1 float, PDto2 float, PDto3 float, PRappel float, PProntoPago float, PDtoCab float,
    ImpBrutoLinMon float, ImpBrutoLinEur float, ImpDescLinMon float, ImpDescLinEur float, ImpNetoLinMon float, ImpNetoLinEur float,
    ImpDescCabMon float, ImpDescCabEur float, ImpBaseMon float, ImpBaseEur float, ImpIvaMon float, ImpIvaEur float, ImpReMon float, ImpReEur float,
    ImpIrpfMon float, ImpIrpfEur float, ImpTotalMon float, ImpTotalEur float
);

CREATE TABLE DocOfeVLin (
    Id int NOT NULL, Linea int NOT NULL, Orden int, CodArticulo varchar(20), Concepto varchar(100),
    Unidades float, TipoUd varchar(10), Kg float, TipoPrecio int, Cantidad float, Ud varchar(10),
    PrecioMon float, CodIva varchar(2), TipoIva float, TipoRe float, Precio float, Importe float,
    PrecioEur float, PDto1 float, PDto2 float, PDto3 float, PDto4 float, PDto5 float, PDtoLin float, PDtoCab float, TipoIrpf float DEFAULT 0,
    ImpBrutoMon float, ImpDescLinMon float, ImpDescCabMon float, ImpNetoLinMon float, ImpDescMon float, ImpBaseMon float, PrecioNetoMon float,
    ImpIvaMon float, ImpReMon float, ImpIrpfMon float, ImpTotalMon float, PrecioIIMon float, ImpBrutoEur float, ImpDescLinEur float,
    ImpDescCabEur float, ImpNetoLinEur float, ImpDescEur float, ImpBaseEur float, PrecioNetoEur float, ImpIvaEur float, ImpReEur float,
    ImpIrpfEur float, ImpTotalEur float, PrecioIIEur float,
    PRIMARY KEY (Id, Linea)
);

CREATE TABLE DocOfeVRes (
    Id int NOT NULL, Linea int NOT NULL, CodIva varchar(20), TipoIva float, TipoRe float,
    TipoIrpf float, ImpBrutoLinMon float, ImpBrutoLinEur float, ImpDescLinMon float, ImpDescLinEur float, ImpNetoLinMon float, ImpNetoLinEur float,
    ImpDescCabMon float, ImpDescCabEur float, ImpBaseMon float, ImpBaseEur float, ImpIvaMon float, ImpIvaEur float, ImpReMon float, ImpReEur float,
    ImpIrpfMon float, ImpIrpfEur float, ImpTotalMon float, ImpTotalEur float,
    PRIMARY KEY (Id, Linea)
);

-- Transport control sheets (StrT.Doc.AlbV.ControlTte: FAlbVLista's "Generar documento de control
-- de transporte", FAlbVHojaControlTte/Lista): the columns that ControlTte.CargarEstructura declares.
CREATE TABLE DocControlTte (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TipoDoc varchar(4), SubTipo varchar(1), EsCompra bit, Fecha datetime, Referencia varchar(30), Estado varchar(1),
    UsuarioCreacion varchar(10), FechaCreacion datetime, EquipoCreacion varchar(30), FechaModificacion datetime,
    EquipoModificacion varchar(30), UsuarioImpresion varchar(10), FechaImpresion datetime, NumImpresiones int,
    UsuarioConformacion varchar(10), FechaConformacion datetime,
    RepartoPropio bit, Repartidor varchar(10), Ruta varchar(10), Vehiculo varchar(15),
    RepartoExterno bit, Transportista varchar(18), ImpTransporte float, DocTransporte int, Matricula varchar(15),
    Conductor varchar(50), DniConductor varchar(15),
    NumeroLineas int, KgNetoDoc float, KgBrutoDoc float, KgBrutoBascula float, Unidades float, Bultos float,
    Palets float, Cajas float, BandejasG float, BandejasP float, Contenedores float, Carros float, Perchas float,
    ObsExternas text, ObsInternas text, ObsTransporte text
);

-- Invoice types of purchases and sales (028 __Sistema.__TiposFactura: the invoice screen's list).
CREATE TABLE D_Tipos_Factura (
    TipoFra varchar(1) NOT NULL PRIMARY KEY,
    Descripcion varchar(50),
    Compra bit,
    Venta bit,
    Orden int,
    FechaCrea datetime,
    UsuarioCrea varchar(12),
    FechaAnulacion datetime,
    UsuarioAnulacion varchar(12),
    FechaModifica datetime,
    UsuarioModifica varchar(12),
    Observacion text
);

-- Regions (028 __Sistema.__Comunidades: a region's country of origin).
CREATE TABLE L_Comunidades (
    Comunidad varchar(8) NOT NULL PRIMARY KEY,
    Nombre varchar(50),
    Pais varchar(4),
    Simogan varchar(2),
    CodPaisOrigen varchar(3),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    Observacion text
);

CREATE TABLE D_Tipos_Operacion (
    TipOp varchar(10) NOT NULL,
    Descripcion varchar(100),
    R_S varchar(1),
    LLEVA_IVA bit,
    LLEVA_RE bit,
    -- The tax-return keys of the regime that the accounting file carries (Doc.Fra.Contabilidad.Exportar).
    CLAVE_347 varchar(10),
    CLAVE_349 varchar(10),
    CLAVE_340 varchar(10),
    PRIMARY KEY (TipOp)
);

CREATE TABLE D_Tipos_Iva (
    TipIva varchar(10) NOT NULL,
    Descripcion varchar(100),
    P_IVA decimal(18,4),
    P_RE decimal(18,4),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    -- The VAT and surcharge accounts of each shipped regime ("CTA_IVA_"/"CTA_RE_" & regime, Doc.Fra.Contabilidad.Exportar).
    CTA_IVA_VNAC varchar(20),
    CTA_IVA_CNAC varchar(20),
    CTA_RE_VNAC varchar(20),
    CTA_RE_CNAC varchar(20),
    PRIMARY KEY (TipIva)
);

CREATE TABLE D_Corresp_Iva (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TIPIVA_VIEJO varchar(10),
    TIPIVA_NUEVO varchar(10),
    FECHA_CAMBIO datetime
);

-- The listings of the lists' CoLista and Informes menus (NorsaNia.__Listados on the company
-- database; fields as LorvaRaConfiguracion creates D_Listados).
CREATE TABLE D_Listados (
    Codigo varchar(10) NOT NULL,
    Nombre varchar(50),
    Tipo varchar(25),
    Usuario varchar(20),
    Perfil varchar(20),
    NuevaPantalla bit,
    TablaDinamica bit,
    ISql text,
    Formatos text,
    Orden int,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (Codigo)
);
