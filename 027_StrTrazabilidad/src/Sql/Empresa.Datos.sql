-- Empresa.Datos.sql: the rows a first start needs in the company database, and nothing more.
-- TB_VIEWS and TB_CONFIG stay empty: with no row the start keeps the base table names and every
-- configuration parameter reads as empty (FechaLimite included, so that check stays in force).
-- Plain T-SQL; one statement per ';' at a line end.

-- The delegation that T_Empresas.DelegacionDefecto names.
INSERT INTO TB_DELEGACIONES (Empresa, Delegacion, Nombre_Delega, FechaCrea) VALUES ('EMP1', '01', 'Delegación 1', GETDATE());

-- The currency of the company's documents.
INSERT INTO T_Monedas (Moneda, Nombre, Abreviatura, CodigoIso, CodigoIsoAlfa, FormatoImportes, FormatoPrecios,
    CambioPts, CambioEur, Genero, ParteEnteraSingular, ParteEnteraPlural, ParteDecimalSingular,
    ParteDecimalPlural, FechaCrea)
VALUES ('EUR', 'Euro', 'EUR', '978', 'EUR', '#,###,##0.00', '#,###,##0.00', 166.386, 1, 'M',
    'euro', 'euros', 'céntimo', 'céntimos', GETDATE());

-- The operation types the documents take by default: national sales (VNAC) and purchases.
INSERT INTO D_Tipos_Operacion (TipOp, Descripcion, R_S, LLEVA_IVA, LLEVA_RE) VALUES ('VNAC', 'Ventas nacionales', 'R', 1, 0);
INSERT INTO D_Tipos_Operacion (TipOp, Descripcion, R_S, LLEVA_IVA, LLEVA_RE) VALUES ('CNAC', 'Compras nacionales', 'S', 1, 0);

-- Workstation 001's devices on this machine: a TCP scale (stubs/BasculaTcp, port 5031), a Dibal
-- display (stubs/DibalScale, port 1024) and a TCP label printer (stubs/EtiquetadoraTcp, port 9100).
INSERT INTO TB_BASCULAS_TIPOS (Tipo_Bascula, Descripcion, CadenaSolicitud, CaracteresAnular, SegundosEsperaPesoEstable) VALUES ('TCP', 'Báscula TCP', '', '', 3);
INSERT INTO TB_BASCULAS_TIPOS (Tipo_Bascula, Descripcion, CadenaSolicitud, SegundosEsperaPesoEstable) VALUES ('DIBAL', 'Visor Dibal', 'PROTCOM', 0);
INSERT INTO TB_BASCULAS (Puesto, Bascula, Nombre, TIPO_BASCULA, Puerto, Configuracion) VALUES ('001', '1', 'Báscula TCP', 'TCP', 5031, '127.0.0.1');
INSERT INTO TB_BASCULAS (Puesto, Bascula, Nombre, TIPO_BASCULA, Puerto, Configuracion) VALUES ('001', '2', 'Visor Dibal', 'DIBAL', 1024, '127.0.0.1');
INSERT INTO TB_ETIQ_PUESTOS (Puesto, Numero, Descripcion, TIPO, Serie_Puerto, SERIE_CONF, CONEXION_SPA) VALUES ('001', 1, 'Etiquetadora TCP', 'ZEBRA', '9100', '127.0.0.1', 'T');
