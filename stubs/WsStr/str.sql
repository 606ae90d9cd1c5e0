-- WS_STR stand-in (stubs/WsStr): the salesmen's database behind the web service, on the SQL Server
-- stand-in (the connection string of 027's Pocket PC link names database str): the salesmen,
-- and the orders they take on their Pocket PCs, which 027 downloads and marks sent (FECHA_ENVIO).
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
