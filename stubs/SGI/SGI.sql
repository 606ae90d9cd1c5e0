-- SGI stand-in (stubs/SGI): the SGI production/warehouse system's database on the SQL Server
-- stand-in, for 027's exports to it. The company's StrSincro template named by the parameter
-- AlbVSincroSGI (INICIAR:PEDV:SGI_ROSS) connects to it (DEST_CADENA server=localhost;database=SGI)
-- and writes each open order into PEDIDOS_STR. Made with
-- bash 027_StrTrazabilidad/src/Sql/CrearDatos.sh <program folder> SGI=stubs/SGI/SGI.sql
CREATE TABLE PEDIDOS_STR (
    COD_PEDIDO varchar(20) NOT NULL PRIMARY KEY,
    COD_TERCERO varchar(12),
    FECHA_ENTREGA datetime,
    REF_PED_CLIENTE varchar(50)
);
