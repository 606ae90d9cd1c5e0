-- KJ stand-in (stubs/KJ): the database of the KJ automated warehouse's host on the SQL Server
-- stand-in. 027 reads the weighings the warehouse's lines export (t_Host_ExportProductionStatistics,
-- timer tasks KJ_ET / KJ_PT) and marks each one taken (SortGroup 'I'). Its parameter
-- KJ_CadenaConexion is server=localhost;database=KJ. The host's stored procedures (stock, orders)
-- are the KJ control program's own and are not rebuilt. Made with
-- bash 027_StrTrazabilidad/src/Sql/CrearDatos.sh <program folder> KJ=stubs/KJ/KJ.sql
CREATE TABLE t_Host_ExportProductionStatistics (
    ID int NOT NULL PRIMARY KEY,
    Resource varchar(10),
    ProductID varchar(10),
    ProductName varchar(50),
    BatchName varchar(20),
    Amount float,
    ProductionDate datetime,
    SortGroup varchar(1)
);
