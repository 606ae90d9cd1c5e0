-- Sistema.sql: tables of the system database (the one named by SqlInstancia/SqlBBDD in the
-- program's settings): users, profiles, workstations, companies, currencies, version, sessions,
-- the StrAuth menu and permission tables, and UT_Mail (StrMail's jobs).
-- The other tables of this database that SL.__Estructura declares (LorvaRaConfiguracion
-- __ComprobarEstructura: L_*, D_* ...) are created by the program's own structure check.
-- Plain T-SQL; one statement per ';' at a line end.

CREATE TABLE D_Diccionarios (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Empresa varchar(20),
    Diccionario varchar(255),
    Orden int
);

-- Also the log of the masters' and documents' changes (__Conexion's log table: one row a change).
CREATE TABLE G_Maestros (
    -- The audit log's entry number (DorraLor.__Log writes FECHA ... OBSERVACION, its window lists newest first).
    CODIGO int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Maestro varchar(30),
    Sistema bit,
    Crear int,
    Anular int,
    Activar int,
    Borrar int,
    Actualizar int,
    Total int,
    Frecuencia float,
    Ultimo datetime,
    FECHA datetime,
    ELEMENTO varchar(50),
    ID varchar(50),
    ACCION varchar(50),
    USUARIO_WIN varchar(50),
    USUARIO varchar(20),
    MAQUINA varchar(50),
    OBSERVACION text
);

-- The audit log's settings (DorraLor.__Log: one row, CODIGO '1').
CREATE TABLE G_LOG_CFG (
    CODIGO varchar(1) NOT NULL PRIMARY KEY,
    DIAS int,
    NUM_REGISTROS int
);

CREATE TABLE S_Acceso (
    Usuario varchar(20) NOT NULL,
    Empresa varchar(20) NOT NULL,
    Perfil varchar(20),
    Observacion text,
    PRIMARY KEY (Usuario, Empresa)
);

CREATE TABLE S_Aplicaciones (
    IdAplicacion int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Aplicacion varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    AssemblyName varchar(50),
    Imagen varchar(50),
    AccesoEmpleado bit,
    Orden int
);

CREATE TABLE S_Arboles (
    IdArbol int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdAplicacion int,
    Imagen varchar(50),
    Orden int
);

CREATE TABLE S_AuditoriaRamas (
    IdAuditoriaRama int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdRama int,
    Fecha datetime,
    IdFormulario int,
    IdArbol int,
    IdUsuario int,
    Usuario varchar(20),
    IdAplicacion int,
    Aplicacion varchar(50),
    IdPerfilAplicacion int,
    Perfil varchar(20),
    IdEntorno int,
    Entorno varchar(20),
    Ruta varchar(500)
);

CREATE TABLE S_Departamentos (
    Departamento varchar(20) NOT NULL,
    Nombre varchar(50),
    Responsable varchar(20),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    Observacion text,
    PRIMARY KEY (Departamento)
);

CREATE TABLE S_Entornos (
    IdEntorno int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Entorno varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE S_Formularios (
    IdFormulario int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Assembly varchar(50),
    Clase varchar(50),
    Metodo varchar(50),
    IdAplicacion int
);

CREATE TABLE S_Parametros (
    IdParametro int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdAplicacion int NOT NULL,
    IdUsuario int NOT NULL,
    IdPerfilAplicacion int NOT NULL,
    Parametro varchar(50) NOT NULL,
    Descripcion varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Valor text
);

CREATE TABLE S_ParametrosFormulario (
    IdParamFormulario int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdFormulario int,
    Valor text,
    NoUsar varchar(50),
    Assembly varchar(50),
    Tipo varchar(20),
    Opcional varchar(50),
    Orden int,
    IdPadre int
);

CREATE TABLE S_ParametrosRama (
    IdParamRama int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    Valor text,
    NoUsar varchar(50),
    IdRama int,
    Assembly varchar(250),
    Tipo varchar(250),
    Opcional varchar(50),
    Orden int,
    IdPadre int
);

DROP TABLE IF EXISTS S_Perfiles;
CREATE TABLE S_Perfiles (
    Perfil varchar(20) NOT NULL,
    Descripcion varchar(50),
    Observacion text,
    Acceso_Datos_Basicos bit,
    Acceso_Matanza bit,
    Acceso_Compras bit,
    Acceso_Transformacion bit,
    Acceso_Ventas bit,
    Acceso_Admin bit,
    Acceso_Terceros bit,
    Acceso_Articulos bit,
    Acceso_Tarifas bit,
    Acceso_Pesaje bit,
    Acceso_TPV bit,
    Acceso_Productividad bit,
    Acceso_Recepcion bit,
    Acceso_Expediciones bit,
    Acceso_Almacen bit,
    Alm_Ubicacion bit,
    Desp_ET bit,
    Desp_PZ bit,
    Desp_PT bit,
    CYE_ET bit,
    CYE_Barquetas bit,
    CYE_Encajado bit,
    Adm_Acceso_Usuarios bit,
    Adm_Acceso_Empresa bit,
    Acceso_Matanza_Vacuno bit,
    Matanza_V_Admin bit,
    Matanza_V_Liq bit,
    Matanza_V_Analisis bit,
    Matanza_V_Partidas bit,
    Matanza_V_Romaneos bit,
    Matanza_V_Op_Orden bit,
    Matanza_V_Op_Clasificacion bit,
    Acceso_Matanza_Porcino bit,
    Matanza_P_Planificacion bit,
    Matanza_P_Registro bit,
    Matanza_P_Clasificacion bit,
    Matanza_P_Liquidaciones bit,
    Etiquetas bit,
    Articulos_Nuevo bit,
    Articulos_Editar bit,
    Articulos_Borrar bit,
    Articulos_Despiece bit,
    Terceros_Nuevo bit,
    Terceros_Editar bit,
    Terceros_Borrar bit,
    Tarifas_Nuevo bit,
    Tarifas_Editar bit,
    Tarifas_Borrar bit,
    OfeC_Lista bit,
    OfeC_Nuevo bit,
    OfeC_Editar bit,
    OfeC_Borrar bit,
    OfeV_Lista bit,
    OfeV_Nuevo bit,
    OfeV_Editar bit,
    OfeV_Borrar bit,
    PedC_Lista bit,
    PedC_Nuevo bit,
    PedC_Editar bit,
    PedC_Borrar bit,
    PedV_Lista bit,
    PedV_Nuevo bit,
    PedV_Editar bit,
    PedV_Borrar bit,
    AlbC_Lista bit,
    AlbC_Nuevo bit,
    AlbC_Editar bit,
    AlbC_Borrar bit,
    AlbV_Lista bit,
    AlbV_Nuevo bit,
    AlbV_Editar bit,
    AlbV_Borrar bit,
    FraC_Lista bit,
    FraC_Nueva bit,
    FraC_Editar bit,
    FraC_Borrar bit,
    FraC_Exportar bit,
    FraV_Lista bit,
    FraV_Nueva bit,
    FraV_Editar bit,
    FraV_Borrar bit,
    FraV_Exportar bit,
    Acceso_Nexus bit,
    Nexus_Cartera_C bit,
    Nexus_Cartera_V bit,
    Nexus_FraC bit,
    Nexus_FraV bit,
    Acceso_Deposito bit,
    Deposito_Consultas bit,
    Deposito_Entradas bit,
    Deposito_Salidas bit,
    Deposito_Facturacion bit,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    PRIMARY KEY (Perfil)
);

CREATE TABLE S_PerfilesAplicacion (
    IdPerfilAplicacion int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdAplicacion int NOT NULL,
    Perfil varchar(20) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE S_PerfilesEntorno (
    IdPerfilEntorno int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdAplicacion int NOT NULL,
    IdEntorno int NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdPerfilAplicacion int
);

CREATE TABLE S_PerfilesUsuario (
    IdUsuarioPerfil int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdUsuario int NOT NULL,
    IdEntorno int NOT NULL,
    IdAplicacion int NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdPerfilAplicacion int,
    Orden int
);

CREATE TABLE S_PIN (
    IdFirma int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Documento varchar(20),
    Codigo varchar(50),
    Usuario varchar(25),
    Fecha datetime,
    Huella varchar(64)
);

CREATE TABLE S_Puestos (
    Puesto varchar(3) NOT NULL,
    Nombre varchar(50),
    Descripcion varchar(50),
    Usuario varchar(20),
    Equipo varchar(50),
    IP varchar(20),
    UsuarioWindows varchar(30),
    SistemaOperativo varchar(30),
    Marca varchar(30),
    Modelo varchar(30),
    NumeroSerie varchar(30),
    FechaCompra datetime,
    PrecioCompra float,
    Observacion text,
    UbicacionesAdmitidas varchar(30),
    Proceso varchar(15),
    VncPassword varchar(15),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    PRIMARY KEY (Puesto)
);

-- The network points (Mantenimiento de usuarios).
CREATE TABLE S_PuntosRed (
    Codigo varchar(12) NOT NULL PRIMARY KEY,
    Descripcion varchar(50),
    Regleta varchar(12),
    Usuario varchar(20),
    Puesto varchar(3),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime
);

CREATE TABLE S_Ramas (
    IdRama int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    IdArbol int,
    IdFormulario int,
    IdRamaPadre int,
    TipoAccion varchar(20),
    Accion varchar(50),
    Orden int,
    Imagen varchar(50),
    MDI bit
);

CREATE TABLE S_RamasRol (
    IdRol int NOT NULL,
    IdRama int NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (IdRol, IdRama)
);

CREATE TABLE S_Roles (
    IdRol int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdAplicacion int NOT NULL,
    Rol varchar(50) NOT NULL,
    Nombre varchar(100),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE S_RolesPerfil (
    IdRolPerfil int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdPerfilAplicacion int NOT NULL,
    IdRol int NOT NULL,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text
);

CREATE TABLE S_Sesiones (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Usuario varchar(20),
    Empresa varchar(20),
    Perfil varchar(20),
    Equipo varchar(50),
    Puesto varchar(3),
    Desde datetime,
    Hasta datetime,
    Duracion_s int,
    Desde_SQL datetime
);

CREATE TABLE S_Usuarios (
    Usuario varchar(20) NOT NULL,
    Password varchar(20),
    Perfil varchar(20),
    Descripcion varchar(50),
    Mostrar bit,
    EmpresaDefecto varchar(20),
    AccesoSeguridad bit,
    UltimoEstado text,
    Pin varchar(8),
    Departamento varchar(20),
    UsuarioWindows varchar(50),
    EMail varchar(80),
    EMailSmtpServidor varchar(50),
    EMailSmtpPuerto int,
    EMailSmtpSSL bit,
    EMailSmtpUsuario varchar(80),
    EMailSmtpPassword varchar(30),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    Observacion text,
    IdUsuario int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    Administrador bit,
    UNIQUE (Usuario)
);

CREATE TABLE T_Empresas (
    Empresa varchar(20) NOT NULL,
    Nombre varchar(50),
    Orden int,
    Conexion varchar(250),
    Servidor varchar(20),
    BaseDatos varchar(20),
    Usuario varchar(20),
    Password varchar(20),
    NoComprobarEstructura bit,
    Alias varchar(50),
    Siglas varchar(20),
    RazonSocial varchar(100),
    SiglaF varchar(2),
    DireccionF varchar(100),
    Direccion2F varchar(100),
    CodPostalF varchar(15),
    PoblacionF varchar(100),
    CodProvinciaF varchar(4),
    CodPaisF varchar(4),
    Nif varchar(20),
    ContactoF varchar(50),
    TelefonoF varchar(20),
    FaxF varchar(20),
    EmailF varchar(100),
    wwwF varchar(100),
    TelF varchar(100),
    MovilF varchar(50),
    RegMercantilF varchar(120),
    Ean varchar(20),
    RegSanitario varchar(20),
    DelegacionDefecto varchar(3),
    MonedaDefecto varchar(5),
    FormatoPeso varchar(20),
    BaseDatosBak varchar(20),
    TipoProDefecto varchar(2),
    TipoCliDefecto varchar(2),
    BaseDatosNexus varchar(20),
    EmpresaNexus varchar(50),
    ConexionNexus varchar(250),
    TipoContableNexus varchar(3),
    CampoTipoContableCliNexus varchar(25),
    CampoTipoContableProNexus varchar(25),
    Observacion text,
    ColorFondo int,
    ImagenFondo varchar(255),
    ImagenLogo varchar(255),
    ImagenSello varchar(255),
    TarifaCompra varchar(12),
    TarifaVenta varchar(12),
    TarifaCFecha varchar(3),
    TarifaVFecha varchar(3),
    FormaPagoCompra varchar(12),
    FormaPagoVenta varchar(12),
    TipoIvaCompra varchar(8),
    TipoIvaVenta varchar(8),
    RegIvaCompra varchar(8),
    RegIvaVenta varchar(8),
    FechaMaxima datetime,
    FechaMinima datetime,
    DiasFechaMaxima int,
    DiasFechaMinima int,
    Traspasos bit,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observaciones text,
    PRIMARY KEY (Empresa)
);

CREATE TABLE L_Paises (
    Pais varchar(4) NOT NULL,
    Nombre varchar(50),
    Moneda varchar(5),
    CodIsoAlfa varchar(5),
    CodIsoNum varchar(5),
    CodAduana varchar(6),
    Prefijo varchar(10),
    PrefijoNif varchar(10),
    PaisOrigen bit,
    PaisCrianza bit,
    PaisMatanza bit,
    PaisDespiece bit,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Pais)
);

CREATE TABLE L_Provincias (
    Pais varchar(4) NOT NULL,
    Provincia varchar(4) NOT NULL,
    Nombre varchar(50),
    Nombre2 varchar(50),
    Comunidad varchar(8),
    CodAlfa varchar(2),
    CodPostal varchar(2),
    Prefijo varchar(3),
    Zona varchar(2),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    Observacion text,
    PRIMARY KEY (Pais, Provincia)
);

CREATE TABLE TB_LINKS (
    NOMBRE nvarchar(100) NOT NULL,
    GRUPO nvarchar(50) NOT NULL,
    RUTA nvarchar(500) NOT NULL,
    ORDEN int,
    PRIMARY KEY (NOMBRE)
);

CREATE TABLE L_Localidades (
    Localidad varchar(15) NOT NULL,
    Poblacion varchar(50),
    CodPostal varchar(15),
    Pais varchar(4),
    Provincia varchar(4),
    km decimal(9,4),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    Observacion text,
    PRIMARY KEY (Localidad)
);

CREATE TABLE L_Siglas (
    Sigla varchar(4) NOT NULL,
    Nombre varchar(50),
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    PRIMARY KEY (Sigla)
);

CREATE TABLE T_Modulos (
    IdModulo int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Modulo varchar(25) NOT NULL,
    Nombre varchar(60),
    CodigoActivacion int,
    Activado bit,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    Observacion text
);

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

CREATE TABLE T_Version (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Version varchar(30),
    Fecha datetime,
    Equipo varchar(100)
);

-- Change management of StrAuth's applications (NorsaNia __Conexion.GestionCambios, filtered by IdApp).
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

CREATE TABLE UT_Mail (
    IdMail int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Mail varchar(15) NOT NULL,
    Descripcion varchar(50),
    SelectSql text,
    RutaDocumento varchar(250),
    BorrarSiExiste bit,
    BorrarTrasEnvio bit,
    Informe varchar(15),
    Condicion text,
    UpdateSql_OK text,
    UpdateSql_KO text,
    EjecutarTrasEnvio varchar(250),
    ArchivoLog varchar(250),
    Mail_De varchar(200),
    Mail_Para text,
    Mail_CC text,
    Mail_CCO text,
    Mail_Asunto varchar(250),
    Mail_Cuerpo text,
    Html bit,
    UnCorreoPorDestinatario bit,
    IdSmtp int,
    SMTP_Servidor varchar(200),
    SMTP_Puerto int,
    SMTP_SSL bit,
    SMTP_Anonimo bit,
    SMTP_Usuario varchar(200),
    SMTP_Password varchar(200),
    PROG_Desde datetime,
    PROG_Hasta datetime,
    PROG_MinutosIntervalo int,
    PROG_Ultima datetime,
    PROG_UltimaOK datetime,
    PROG_Siguiente datetime,
    Enviados int,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    Observaciones text
);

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

CREATE TABLE S_PermisosEntidades (
    IdPermiso int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEntorno int,
    IdAplicacion int,
    Maestro varchar(100),
    Accion varchar(100),
    IdElemento int,
    Elemento varchar(100),
    TipoEntidad varchar(1),
    IdEntidad int,
    Entidad varchar(50),
    Denegado bit,
    UsuarioCrea varchar(25),
    FechaCrea datetime,
    UsuarioModifica varchar(25),
    FechaModifica datetime,
    UsuarioAnulacion varchar(25),
    FechaAnulacion datetime,
    Observaciones text
);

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

-- The saved filters of the lists (027: the "Filtro" combo of the articles, third parties and
-- delivery notes lists; columns of its structure check).
CREATE TABLE D_Filtros (
    Id int IDENTITY(1,1) NOT NULL,
    Nombre varchar(50),
    Tabla varchar(30),
    Filtro text,
    Orden int,
    PRIMARY KEY (Id)
);
