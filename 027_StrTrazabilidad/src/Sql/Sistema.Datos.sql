-- Sistema.Datos.sql: the rows a first start needs in the system database, and nothing more.
-- Sign-in: user ADMIN, password admin (stored as typed: the identification compares
-- S_Usuarios.Password with what is typed, no hashing).
-- No FechaLimite and no T_Modulos activation code are shipped: those checks stay in force.
-- Plain T-SQL; one statement per ';' at a line end.

INSERT INTO S_Departamentos (Departamento, Nombre, FechaCrea) VALUES ('ADM', 'Administración', GETDATE());

-- Profile ADMIN with every permission column of S_Perfiles set.
INSERT INTO S_Perfiles (Perfil, Descripcion,
    Acceso_Datos_Basicos, Acceso_Matanza, Acceso_Compras, Acceso_Transformacion, Acceso_Ventas,
    Acceso_Admin, Acceso_Terceros, Acceso_Articulos, Acceso_Tarifas, Acceso_Pesaje, Acceso_TPV,
    Acceso_Productividad, Acceso_Recepcion, Acceso_Expediciones, Acceso_Almacen, Alm_Ubicacion,
    Desp_ET, Desp_PZ, Desp_PT, CYE_ET, CYE_Barquetas, CYE_Encajado, Adm_Acceso_Usuarios,
    Adm_Acceso_Empresa, Acceso_Matanza_Vacuno, Matanza_V_Admin, Matanza_V_Liq, Matanza_V_Analisis,
    Matanza_V_Partidas, Matanza_V_Romaneos, Matanza_V_Op_Orden, Matanza_V_Op_Clasificacion,
    Acceso_Matanza_Porcino, Matanza_P_Planificacion, Matanza_P_Registro, Matanza_P_Clasificacion,
    Matanza_P_Liquidaciones, Etiquetas, Articulos_Nuevo, Articulos_Editar, Articulos_Borrar,
    Articulos_Despiece, Terceros_Nuevo, Terceros_Editar, Terceros_Borrar, Tarifas_Nuevo,
    Tarifas_Editar, Tarifas_Borrar, OfeC_Lista, OfeC_Nuevo, OfeC_Editar, OfeC_Borrar, OfeV_Lista,
    OfeV_Nuevo, OfeV_Editar, OfeV_Borrar, PedC_Lista, PedC_Nuevo, PedC_Editar, PedC_Borrar,
    PedV_Lista, PedV_Nuevo, PedV_Editar, PedV_Borrar, AlbC_Lista, AlbC_Nuevo, AlbC_Editar,
    AlbC_Borrar, AlbV_Lista, AlbV_Nuevo, AlbV_Editar, AlbV_Borrar, FraC_Lista, FraC_Nueva,
    FraC_Editar, FraC_Borrar, FraC_Exportar, FraV_Lista, FraV_Nueva, FraV_Editar, FraV_Borrar,
    FraV_Exportar, Acceso_Nexus, Nexus_Cartera_C, Nexus_Cartera_V, Nexus_FraC, Nexus_FraV,
    Acceso_Deposito, Deposito_Consultas, Deposito_Entradas, Deposito_Salidas, Deposito_Facturacion)
VALUES ('ADMIN', 'Administrador',
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1,
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1,
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);

INSERT INTO S_Usuarios (Usuario, Password, Perfil, Descripcion, Nombre, Mostrar, EmpresaDefecto, AccesoSeguridad,
    Administrador, Departamento, FechaCrea)
VALUES ('ADMIN', 'admin', 'ADMIN', 'Administrador', 'Administrador', 1, 'EMP1', 1, 1, 'ADM', GETDATE());

INSERT INTO S_Acceso (Usuario, Empresa, Perfil) VALUES ('ADMIN', 'EMP1', 'ADMIN');

-- The workstation of the machine that runs this script (the program looks its own machine name up
-- in S_Puestos.Equipo). No fixed user: the start asks who signs in.
INSERT INTO S_Puestos (Puesto, Nombre, Equipo, FechaCrea) VALUES ('001', 'Puesto 1', HOST_NAME(), GETDATE());

-- The company; its Conexion opens the company database (file Empresa1.db in the data folder).
INSERT INTO T_Empresas (Empresa, Nombre, Orden, Conexion, DelegacionDefecto, MonedaDefecto, FechaCrea)
VALUES ('EMP1', 'Empresa 1', 1, 'server=(local);database=Empresa1', '01', 'EUR', GETDATE());

INSERT INTO T_Monedas (Moneda, Nombre, Abreviatura, CodigoIso, CodigoIsoAlfa, FormatoImportes, FormatoPrecios,
    CambioPts, CambioEur, Genero, ParteEnteraSingular, ParteEnteraPlural, ParteDecimalSingular,
    ParteDecimalPlural, FechaCrea)
VALUES ('EUR', 'Euro', 'EUR', '978', 'EUR', '#,###,##0.00', '#,###,##0.00', 166.386, 1, 'M',
    'euro', 'euros', 'céntimo', 'céntimos', GETDATE());
INSERT INTO T_Monedas (Moneda, Nombre, Abreviatura, CodigoIso, CodigoIsoAlfa, FormatoImportes, FormatoPrecios,
    CambioPts, CambioEur, Genero, ParteEnteraSingular, ParteEnteraPlural, ParteDecimalSingular,
    ParteDecimalPlural, FechaCrea)
VALUES ('PTS', 'Peseta', 'PTS', '724', 'ESP', '#,###,###,##0', '#,###,###,##0', 1, 0.00601012, 'F',
    'peseta', 'pesetas', '', '', GETDATE());

-- The version of StrTrazabilidad.exe these tables belong to (AssemblyVersion, 1.0.0.0 unless the
-- project sets another): a lower one makes the start offer the structure check.
INSERT INTO T_Version (Version, Fecha) VALUES ('1.0.0.0', GETDATE());

-- StrAuth: environment, applications (Aplicacion = the assembly that signs in), profile ADMIN of
-- user ADMIN in each, one role, one tree with one branch the role grants.
INSERT INTO S_Entornos (Entorno, Nombre, FechaCrea) VALUES ('PRO', 'Producción', GETDATE());

INSERT INTO S_Aplicaciones (Aplicacion, Nombre, AssemblyName, AccesoEmpleado, Orden, FechaCrea) VALUES ('StrAuth', 'StrAuth', 'StrAuth', 0, 1, GETDATE());
INSERT INTO S_Aplicaciones (Aplicacion, Nombre, AssemblyName, AccesoEmpleado, Orden, FechaCrea) VALUES ('ValroLio', 'ValroLio', 'ValroLio', 0, 2, GETDATE());
INSERT INTO S_Aplicaciones (Aplicacion, Nombre, AssemblyName, AccesoEmpleado, Orden, FechaCrea) VALUES ('CalriRia', 'StrTrazabilidad', 'StrTrazabilidad', 0, 3, GETDATE());

INSERT INTO S_PerfilesAplicacion (IdAplicacion, Perfil, Nombre, FechaCrea) VALUES ((SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'StrAuth'), 'ADMIN', 'Administrador', GETDATE());
INSERT INTO S_PerfilesUsuario (IdUsuario, IdEntorno, IdAplicacion, IdPerfilAplicacion, FechaCrea)
VALUES ((SELECT IdUsuario FROM S_Usuarios WHERE Usuario = 'ADMIN'), (SELECT IdEntorno FROM S_Entornos WHERE Entorno = 'PRO'),
    (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'StrAuth'), (SELECT IdPerfilAplicacion FROM S_PerfilesAplicacion WHERE Perfil = 'ADMIN' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'StrAuth')), GETDATE());
INSERT INTO S_Roles (IdAplicacion, Rol, Nombre, FechaCrea) VALUES ((SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'StrAuth'), 'GENERAL', 'General', GETDATE());
INSERT INTO S_RolesPerfil (IdPerfilAplicacion, IdRol, FechaCrea) VALUES ((SELECT IdPerfilAplicacion FROM S_PerfilesAplicacion WHERE Perfil = 'ADMIN' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'StrAuth')), (SELECT IdRol FROM S_Roles WHERE Rol = 'GENERAL' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'StrAuth')), GETDATE());
INSERT INTO S_Arboles (IdAplicacion, Nombre, Orden, FechaCrea) VALUES ((SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'StrAuth'), 'Principal', 1, GETDATE());
INSERT INTO S_Ramas (IdArbol, IdRamaPadre, Nombre, TipoAccion, Accion, Orden, FechaCrea)
VALUES ((SELECT IdArbol FROM S_Arboles WHERE Nombre = 'Principal' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'StrAuth')), 0, 'Usuarios', 'SQL', 'SELECT Usuario, Nombre, Perfil FROM S_Usuarios', 1, GETDATE());
INSERT INTO S_RamasRol (IdRol, IdRama, FechaCrea)
VALUES ((SELECT IdRol FROM S_Roles WHERE Rol = 'GENERAL' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'StrAuth')), (SELECT IdRama FROM S_Ramas WHERE IdArbol = (SELECT IdArbol FROM S_Arboles WHERE Nombre = 'Principal' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'StrAuth')) AND Nombre = 'Usuarios'), GETDATE());

INSERT INTO S_PerfilesAplicacion (IdAplicacion, Perfil, Nombre, FechaCrea) VALUES ((SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'ValroLio'), 'ADMIN', 'Administrador', GETDATE());
INSERT INTO S_PerfilesUsuario (IdUsuario, IdEntorno, IdAplicacion, IdPerfilAplicacion, FechaCrea)
VALUES ((SELECT IdUsuario FROM S_Usuarios WHERE Usuario = 'ADMIN'), (SELECT IdEntorno FROM S_Entornos WHERE Entorno = 'PRO'),
    (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'ValroLio'), (SELECT IdPerfilAplicacion FROM S_PerfilesAplicacion WHERE Perfil = 'ADMIN' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'ValroLio')), GETDATE());
INSERT INTO S_Roles (IdAplicacion, Rol, Nombre, FechaCrea) VALUES ((SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'ValroLio'), 'GENERAL', 'General', GETDATE());
INSERT INTO S_RolesPerfil (IdPerfilAplicacion, IdRol, FechaCrea) VALUES ((SELECT IdPerfilAplicacion FROM S_PerfilesAplicacion WHERE Perfil = 'ADMIN' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'ValroLio')), (SELECT IdRol FROM S_Roles WHERE Rol = 'GENERAL' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'ValroLio')), GETDATE());
INSERT INTO S_Arboles (IdAplicacion, Nombre, Orden, FechaCrea) VALUES ((SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'ValroLio'), 'Principal', 1, GETDATE());
INSERT INTO S_Ramas (IdArbol, IdRamaPadre, Nombre, TipoAccion, Accion, Orden, FechaCrea)
VALUES ((SELECT IdArbol FROM S_Arboles WHERE Nombre = 'Principal' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'ValroLio')), 0, 'Jornadas', 'SQL', 'SELECT * FROM RH_JORNADAS', 1, GETDATE());
INSERT INTO S_RamasRol (IdRol, IdRama, FechaCrea)
VALUES ((SELECT IdRol FROM S_Roles WHERE Rol = 'GENERAL' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'ValroLio')), (SELECT IdRama FROM S_Ramas WHERE IdArbol = (SELECT IdArbol FROM S_Arboles WHERE Nombre = 'Principal' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'ValroLio')) AND Nombre = 'Jornadas'), GETDATE());

INSERT INTO S_PerfilesAplicacion (IdAplicacion, Perfil, Nombre, FechaCrea) VALUES ((SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'CalriRia'), 'ADMIN', 'Administrador', GETDATE());
INSERT INTO S_PerfilesUsuario (IdUsuario, IdEntorno, IdAplicacion, IdPerfilAplicacion, FechaCrea)
VALUES ((SELECT IdUsuario FROM S_Usuarios WHERE Usuario = 'ADMIN'), (SELECT IdEntorno FROM S_Entornos WHERE Entorno = 'PRO'),
    (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'CalriRia'), (SELECT IdPerfilAplicacion FROM S_PerfilesAplicacion WHERE Perfil = 'ADMIN' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'CalriRia')), GETDATE());
INSERT INTO S_Roles (IdAplicacion, Rol, Nombre, FechaCrea) VALUES ((SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'CalriRia'), 'GENERAL', 'General', GETDATE());
INSERT INTO S_RolesPerfil (IdPerfilAplicacion, IdRol, FechaCrea) VALUES ((SELECT IdPerfilAplicacion FROM S_PerfilesAplicacion WHERE Perfil = 'ADMIN' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'CalriRia')), (SELECT IdRol FROM S_Roles WHERE Rol = 'GENERAL' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'CalriRia')), GETDATE());
INSERT INTO S_Arboles (IdAplicacion, Nombre, Orden, FechaCrea) VALUES ((SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'CalriRia'), 'Principal', 1, GETDATE());
INSERT INTO S_Ramas (IdArbol, IdRamaPadre, Nombre, TipoAccion, Accion, Orden, FechaCrea)
VALUES ((SELECT IdArbol FROM S_Arboles WHERE Nombre = 'Principal' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'CalriRia')), 0, 'Articulos', 'SQL', 'SELECT COD_ARTICULO, NOMBRE FROM ARTICULOS', 1, GETDATE());
INSERT INTO S_RamasRol (IdRol, IdRama, FechaCrea)
VALUES ((SELECT IdRol FROM S_Roles WHERE Rol = 'GENERAL' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'CalriRia')), (SELECT IdRama FROM S_Ramas WHERE IdArbol = (SELECT IdArbol FROM S_Arboles WHERE Nombre = 'Principal' AND IdAplicacion = (SELECT IdAplicacion FROM S_Aplicaciones WHERE Aplicacion = 'CalriRia')) AND Nombre = 'Articulos'), GETDATE());
