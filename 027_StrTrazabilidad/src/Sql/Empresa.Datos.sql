-- Empresa.Datos.sql: the rows a first start needs in the company database, and nothing more.
-- TB_VIEWS and TB_CONFIG stay empty: with no row the start keeps the base table names and every
-- configuration parameter reads as empty (FechaLimite included, so that check stays in force).
-- Plain T-SQL; one statement per ';' at a line end.

-- The delegation that T_Empresas.DelegacionDefecto names.
INSERT INTO TB_DELEGACIONES (Empresa, Delegacion, Nombre_Delega, FechaCrea) VALUES ('EMP1', '01', 'Delegación 1', GETDATE());
