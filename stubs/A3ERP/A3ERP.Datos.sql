-- A3ERP stand-in (stubs/A3ERP): the company a first start of 013 or 021 chooses, whose documents
-- live in database A3EMP1 (made from A3ERP.Empresa.sql).
INSERT INTO EMPRESAS (CODEMP, DESCRIPCION, DATABASENAME) VALUES ('1', 'Empresa uno', 'A3EMP1')
GO
