-- A3ERP stand-in (stubs/A3ERP): A3's system database on the SQL Server stand-in. The link
-- (a3ERPActiveX.Enlace) lists these companies; each one's documents live in DATABASENAME
-- (tables of A3ERP.Empresa.sql).
CREATE TABLE EMPRESAS (
    CODEMP varchar(10) NOT NULL PRIMARY KEY,
    DESCRIPCION varchar(100) NOT NULL,
    DATABASENAME varchar(100) NOT NULL,
    VERSION varchar(20) NULL
)
GO
