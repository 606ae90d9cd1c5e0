-- WS_STR stand-in (stubs/WsStr): the salesmen's database behind the web service, on the SQL Server
-- stand-in (the connection string of 027's Pocket PC link names database str): the salesmen,
-- the orders they take on their Pocket PCs, which 027 downloads and marks sent (FECHA_ENVIO), and
-- the families, articles, customer types, customers, rates and rate lines that 027 sends them.
-- Made with bash 027_StrTrazabilidad/src/Sql/CrearDatos.sh <program folder> str=stubs/WsStr/str.sql
CREATE TABLE PocketTUsuarios (
    Empresa varchar(10) NOT NULL,
    Usuario varchar(20) NOT NULL,
    Password varchar(20),
    PRIMARY KEY (Empresa, Usuario)
);

CREATE TABLE PocketTPedidos (
    EMPRESA varchar(10) NOT NULL,
    CODIGO varchar(15) NOT NULL,
    TIPO_CLIENTE varchar(20),
    CLIENTE varchar(20),
    CENTRO varchar(20),
    FECHA_PEDIDO datetime,
    FECHA_ENTREGA datetime,
    OBSERVACION varchar(255),
    FECHA_ENVIO datetime,
    PRIMARY KEY (EMPRESA, CODIGO)
);

CREATE TABLE PocketTPedidosLin (
    EMPRESA varchar(10) NOT NULL,
    CODIGO varchar(15) NOT NULL,
    LINEA int NOT NULL,
    UDS decimal(18,4),
    KGS decimal(18,4),
    COD_ART varchar(20),
    CONCEPTO varchar(100),
    OBSERVACION varchar(255),
    PRECIO decimal(18,4),
    TIPO_PRECIO int,
    FIJAR_PRECIO bit,
    ESTADO varchar(20),
    PRIMARY KEY (EMPRESA, CODIGO, LINEA)
);

CREATE TABLE PocketTFamilias (
    EMPRESA varchar(10) NOT NULL,
    CODIGO varchar(15) NOT NULL,
    NOMBRE varchar(100),
    PRIMARY KEY (EMPRESA, CODIGO)
);

CREATE TABLE PocketTArticulos (
    EMPRESA varchar(10) NOT NULL,
    CODIGO varchar(20) NOT NULL,
    NOMBRE varchar(100),
    FAMILIA varchar(15),
    TIPO_PRECIO int,
    PRIMARY KEY (EMPRESA, CODIGO)
);

CREATE TABLE PocketTClientesTipos (
    EMPRESA varchar(10) NOT NULL,
    CODIGO varchar(20) NOT NULL,
    NOMBRE varchar(100),
    PRIMARY KEY (EMPRESA, CODIGO)
);

CREATE TABLE PocketTClientes (
    EMPRESA varchar(10) NOT NULL,
    CODIGO varchar(20) NOT NULL,
    NOMBRE varchar(100),
    NOMBRE_CENTRO varchar(100),
    CENTRO varchar(20) NOT NULL,
    TIPO_CLIENTE varchar(20) NOT NULL,
    AGENTE varchar(20),
    DIRECCION varchar(100),
    POBLACION varchar(50),
    PROVINCIA varchar(50),
    CDPOSTAL varchar(10),
    TELEFONO varchar(20),
    FAX varchar(20),
    CONTACTO varchar(100),
    CIF varchar(20),
    TARIFA varchar(20),
    RUTA varchar(20),
    EMAIL varchar(100),
    ORDEN int,
    RIESGO decimal(18,4),
    IMP_ASEGURADO decimal(18,4),
    PRIMARY KEY (EMPRESA, CODIGO, TIPO_CLIENTE, CENTRO)
);

CREATE TABLE PocketTTarifas (
    EMPRESA varchar(10) NOT NULL,
    CODIGO varchar(20) NOT NULL,
    NOMBRE varchar(100),
    PRIMARY KEY (EMPRESA, CODIGO)
);

CREATE TABLE PocketTTarifasLin (
    EMPRESA varchar(10) NOT NULL,
    TARIFA varchar(20) NOT NULL,
    ARTICULO varchar(20) NOT NULL,
    PESO decimal(18,4),
    PRECIO decimal(18,4),
    ESTADO varchar(20)
);
