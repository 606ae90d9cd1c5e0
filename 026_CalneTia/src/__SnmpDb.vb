' Opens a password-protected SQLite file that stores companies, branches, networks, devices with
' their interfaces, applications, SNMP entries and databases, plus panels, controls and
' properties. It hands out one collection object per table. The constructor sets the file name and
' calls Conectar, and only if that succeeds does it wrap the connection in a NorsaNia.__Conexion
' and build every collection with a back reference to this object. Conectar asks for the password,
' opens the file, and calls ComprobarEstructura when the file is new or when the version stamp in
' UT_Version differs from the running build. ComprobarEstructura describes every table, applies
' that description to the file, rewrites the stamp and shows its log in a modal dialog.
Imports System.Data.SqlClient
Imports System.IO

Public Class __SnmpDb

    ''' <summary>
    ''' Path of the SQLite file; Conectar reads it through the fileName property, so the constructor
    ''' must assign it before connecting.
    ''' </summary>
    Private _fileName As String
    ''' <summary>
    ''' Connection object replaced on each call to Conectar and always created with the SQLite
    ''' connection type; Version, CambiarPassword and ComprobarEstructura all work through it.
    ''' </summary>
    Private _db As SW.__DB
    ''' <summary>
    ''' Built by Conectar with the prompted password already in place of the placeholder; emptied by
    ''' Desconectar.
    ''' </summary>
    Private _connectionString As String
    ''' <summary>
    ''' Cleared at the start of Conectar and by Desconectar; set only once _db.Conectar has
    ''' succeeded.
    ''' </summary>
    Private _ultimaConexionCorrecta As Boolean
    ''' <summary>
    ''' Wrapper over _db, created by the constructor only after a successful first connection, so it
    ''' stays Nothing when that connection fails.
    ''' </summary>
    Private _dbCnn As NorsaNia.__Conexion
    Private _listados As NorsaNia.__Listados

    ''' <summary>
    ''' The collections below are created together in the constructor, each given this object, and
    ''' stay Nothing when the first Conectar fails.
    ''' </summary>
    Private _tiposDispositivos As __TiposDispositivos
    Private _tiposAplicaciones As __TiposAplicaciones
    Private _tiposControles As __TiposControles
    Private _empresas As __Empresas
    Private _delegaciones As __Delegaciones
    Private _zonas As __Zonas
    Private _redes As __Redes
    Private _proveedores As __Proveedores
    Private _dispositivos As __Dispositivos
    Private _interfaces As __Interfaces
    Private _aplicaciones As __Aplicaciones
    Private _snmps As __Snmps
    Private _bbdd As __BBDD
    Private _relojes As __Relojes
    Private _paneles As __Paneles
    Private _controles As __Controles
    Private _propiedades As __Propiedades

    ''' <summary>
    ''' Each collection property returns the object created in the constructor, or Nothing if the
    ''' first connection failed.
    ''' </summary>
    Public ReadOnly Property TiposDispositivos As __TiposDispositivos
        Get
            Return _tiposDispositivos
        End Get
    End Property
    Public ReadOnly Property TiposAplicaciones As __TiposAplicaciones
        Get
            Return _tiposAplicaciones
        End Get
    End Property
    Public ReadOnly Property TiposControles As __TiposControles
        Get
            Return _tiposControles
        End Get
    End Property
    Public ReadOnly Property Empresas As __Empresas
        Get
            Return _empresas
        End Get
    End Property
    Public ReadOnly Property Delegaciones As __Delegaciones
        Get
            Return _delegaciones
        End Get
    End Property
    Public ReadOnly Property Proveedores As __Proveedores
        Get
            Return _proveedores
        End Get
    End Property
    Public ReadOnly Property Zonas As __Zonas
        Get
            Return _zonas
        End Get
    End Property
    Public ReadOnly Property Redes As __Redes
        Get
            Return _redes
        End Get
    End Property
    Public ReadOnly Property Dispositivos As __Dispositivos
        Get
            Return _dispositivos
        End Get
    End Property
    Public ReadOnly Property Interfaces As __Interfaces
        Get
            Return _interfaces
        End Get
    End Property
    Public ReadOnly Property Aplicaciones As __Aplicaciones
        Get
            Return _aplicaciones
        End Get
    End Property
    Public ReadOnly Property Snmps As __Snmps
        Get
            Return _snmps
        End Get
    End Property
    Public ReadOnly Property BBDD As __BBDD
        Get
            Return _bbdd
        End Get
    End Property
    Public ReadOnly Property Relojes As __Relojes
        Get
            Return _relojes
        End Get
    End Property
    Public ReadOnly Property Paneles As __Paneles
        Get
            Return _paneles
        End Get
    End Property
    Public ReadOnly Property Controles As __Controles
        Get
            Return _controles
        End Get
    End Property
    Public ReadOnly Property Propiedades As __Propiedades
        Get
            Return _propiedades
        End Get
    End Property
    ''' <summary>
    ''' Returns the wrapper built after the first successful connection, Nothing otherwise.
    ''' </summary>
    Public ReadOnly Property DbCnx As NorsaNia.__Conexion
        Get
            Return _dbCnn
        End Get
    End Property


    ''' <summary>
    ''' Reads through _dbCnn rather than _db, so it needs the constructor to have connected; a later
    ''' Conectar replaces _db but does not rebuild _dbCnn.
    ''' </summary>
    Public ReadOnly Property db As SW.__DB
        Get
            Return _dbCnn.Db
        End Get
    End Property
    ''' <summary>
    ''' Holds the full string built in Conectar, with the Password pair included.
    ''' </summary>
    Public ReadOnly Property ConnectionString As String
        Get
            Return _connectionString
        End Get
    End Property
    Public ReadOnly Property fileName As String
        Get
            Return _fileName
        End Get
    End Property


    ''' <summary>
    ''' Connects first and builds everything else only on success; the constructor does not report a
    ''' failed open by any other means, so callers see it only as Nothing collections.
    ''' </summary>
    Public Sub New(ByVal fileName_ As String)

        _fileName = fileName_

        ' Conectar may already have run ComprobarEstructura, including its log dialog, before any
        ' collection exists.
        If Conectar() Then
            ' Usar conexion "ubicada" en dbCnn.Db
            Dim est As NorsaNia.__Maestro.EstructuraDatosMaestros
            ' The column names passed here must match the UT_Listados definition in
            ' ComprobarEstructura: IdListado as key, Listado, Nombre, the creation, cancellation
            ' and modification user and date pairs, and Observaciones.
            est = NorsaNia.__Listados.__EstructuraDefecto("UT_Listados", "UTL", "IdListado", "Listado", "Nombre",
                                                                        "UsuarioCrea", "FechaCrea", "UsuarioAnulacion", "FechaAnulacion",
                                                                        "UsuarioModifica", "FechaModifica", "Observaciones")
            ' This wrapper shares _db with this object and carries the UT_Listados layout. The
            ' temporary wrapper in ComprobarEstructura instead gets Nothing in that slot.
            _dbCnn = New NorsaNia.__Conexion(_db, Nothing, Nothing, Nothing, "", est, "")

            ' All collections are created after _dbCnn is set, so the db property already works
            ' while they are being constructed.
            _tiposDispositivos = New __TiposDispositivos(Me)
            _tiposAplicaciones = New __TiposAplicaciones(Me)
            _tiposControles = New __TiposControles(Me)
            _empresas = New __Empresas(Me)
            _delegaciones = New __Delegaciones(Me)
            _zonas = New __Zonas(Me)
            _redes = New __Redes(Me)
            _dispositivos = New __Dispositivos(Me)
            _interfaces = New __Interfaces(Me)
            _aplicaciones = New __Aplicaciones(Me)
            _proveedores = New __Proveedores(Me)
            _snmps = New __Snmps(Me)
            _bbdd = New __BBDD(Me)
            _relojes = New __Relojes(Me)
            _paneles = New __Paneles(Me)
            _controles = New __Controles(Me)
            _propiedades = New __Propiedades(Me)


        End If


    End Sub

    ''' <summary>
    ''' Changes the encryption password of the file through the SQLite connection held by _db,
    ''' opening and closing that connection around the call. Returns False and shows the error if
    ''' opening or changing fails.
    ''' </summary>
    Public Function CambiarPassword(ByVal password As String) As Boolean

        Dim cnn As System.Data.SQLite.SQLiteConnection = Nothing
        Try
            cnn = _db.Conexion

            cnn.Open()
            ' The word NULL in any letter case means no password: "null" or "Null" becomes an
            ' empty string, while "abc" passes unchanged. In VB, Nothing also compares equal to
            ' "", so the short-circuit stops before ToUpper for both empty and Nothing.
            If password <> "" AndAlso password.ToUpper = "NULL" Then password = ""
            cnn.ChangePassword(password)
            cnn.Close()
            Return True
        Catch ex As Exception
            ' Closes the connection on failure; cnn is still Nothing only if reading _db.Conexion
            ' itself threw.
            If cnn IsNot Nothing Then cnn.Close()
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Opens the file named by fileName and returns True when the connection succeeds, even if the
    ''' structure check that follows fails. Each call prompts for the password again and replaces
    ''' _db with a new connection object.
    ''' </summary>
    Public Function Conectar() As Boolean
        Dim nuevo As Boolean

        ' Reset first so that every early return leaves the flag False.
        _ultimaConexionCorrecta = False

        ' Si no existe la base de datos, la crea
        If System.IO.File.Exists(fileName) Then
            nuevo = False
        Else
            nuevo = True
        End If

        ' Diccionario de datos
        Dim dic As SW.__Diccionario = Nothing
        ' The data dictionary is optional. Without the file, dic stays Nothing and
        ' ComprobarEstructura skips the dictionary update.
        If System.IO.File.Exists(ArchivoDiccionario) Then
            dic = New SW.__Diccionario
            dic.Leer(ArchivoDiccionario)
        End If

        Dim fileName_ As String = fileName
        ' InStr returns 0 when there is no space, so only paths containing spaces are wrapped:
        ' C:\Mis datos\red.db becomes "C:\Mis datos\red.db", with the quotes as part of the value.
        If InStr(fileName_, " ") > 0 Then fileName_ = """" & fileName_ & """"

        _connectionString = "Data Source=" + fileName_ + ";Pooling=true;FailIfMissing=false;Password={Password};foreign keys=true;"

        'busco la clave, no la almacenamos en el ini por motivos de seguridad simplemente con leerlo no controlo ahora mismo quien 
        Dim _Pass As String
        _Pass = ""
        ' The prompt takes no empty answer, so cancelling it is how a file without a password is
        ' opened; a new file is not created without one.
        If (SW.Util.StrInputBox("Password:", _Pass, False, False, "", False, False, True, True) = True) Then
        ElseIf nuevo Then
            ' Returns before _db is replaced, so a new file is never created when the prompt is
            ' cancelled, and the constructor then builds no collections.
            Return False
        End If
        'al realizar esto si el programa decide cambiar la contraseña, solo la modificariamos en una unica carpeta
        'así facilitariamos el realizar dicha actualización
        Dim sbPass As New System.Text.StringBuilder
        ' AppendKeyValuePair writes the pair with connection string quoting, so a password
        ' containing ';' is quoted rather than split into extra keys. For abc the result is
        ' Password=abc.
        System.Data.Common.DbConnectionStringBuilder.AppendKeyValuePair(sbPass, "Password", _Pass)
        ' Replace looks for the exact placeholder text written above, so both spots must change
        ' together.
        _connectionString = _connectionString.Replace("Password={Password}", sbPass.ToString)


        ' Every connection this class makes uses the SQLite type, so the SqlServer branch for dbo
        ' in ComprobarEstructura is never taken from here.
        _db = New SW.__DB(SL.__DB.TiposConexion.SQLite, ConnectionString, "", dic, "", "", 45, "")

        ' Only a successful connect sets the flag and goes on to touch the file's structure.
        If _db.Conectar() Then
            _ultimaConexionCorrecta = True

            Try
                ' A failure here is shown but does not stop the open, because the connection is
                ' already established.
                _db.EjecutarSql("PRAGMA foreign_keys = ON;", False)
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try

            ' A new file gets the full structure at once; an existing file gets it only when its
            ' stored version differs.
            If nuevo Then
                ComprobarEstructura()
            Else
                Dim ver As String
                Dim fechaVersion As Date
                ' Version fills fechaVersion through ByRef, but only the returned string is
                ' compared.
                ver = Version(fechaVersion)
                If ver <> My.Application.Info.Version.ToString Then
                    ComprobarEstructura()
                End If
            End If
            ' Returns True without looking at ComprobarEstructura's result; a failed check shows
            ' only in the log dialog.
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Expects the dictionary file in the program's own folder, so the path is the same for every
    ''' instance.
    ''' </summary>
    Shared ReadOnly Property sh_ArchivoDiccionario As String
        Get
            Return My.Application.Info.DirectoryPath & "\Snmp.XmlDiccionario"
        End Get
    End Property

    ''' <summary>
    ''' Instance access to the shared path, used by Conectar.
    ''' </summary>
    ReadOnly Property ArchivoDiccionario As String
        Get
            Return sh_ArchivoDiccionario
        End Get
    End Property


    ''' <summary>
    ''' Drops only the connection object, the connection string and the success flag. _dbCnn and the
    ''' collections are left as they were, and this method does not call any close.
    ''' </summary>
    Public Function Desconectar() As Boolean

        _db = Nothing
        _connectionString = ""
        _ultimaConexionCorrecta = False

        Return True
    End Function


    ''' <summary>
    ''' Reads the stamp that ComprobarEstructura writes: column 0 holds the version text and column
    ''' 1 the date. With no row it returns an empty string and leaves FileDate as it was passed. A
    ''' date that IsDate rejects also leaves FileDate untouched, while the version is still
    ''' returned.
    ''' </summary>
    Public Function Version(Optional ByRef FileDate As Date = #12:00:00 AM#) As String
        Dim sql As String
        Dim dr As DataRow

        sql = "SELECT FileVersion,Date FROM UT_Version"
        ' UT_Version holds a single row after ComprobarEstructura, which deletes before inserting,
        ' so the first row returned is that stamp.
        dr = _db.DimeDataRow(sql)

        If Not dr Is Nothing Then
            ' CDate runs only after IsDate accepts the value, so a malformed date cannot throw
            ' here.
            If IsDate(dr.Item(1)) Then FileDate = CDate(dr.Item(1))
            ' A NULL FileVersion comes back as an empty string through DBNull.ToString.
            Return dr.Item(0).ToString
        Else
            Return ""
        End If

    End Function




    ''' <summary>
    ''' Describes every table of the file in an SL.__Estructura and applies it through
    ''' est.ComprobarEstructura. On success it stamps UT_Version and runs the structure checks of
    ''' the NorsaNia wrapper, the log, print control and the dictionary. Returns True only if the
    ''' table check passed and nothing threw. A message dialog is shown modally on every path, so
    ''' callers wait until the user closes it.
    ''' </summary>
    Public Function ComprobarEstructura() As Boolean

        ' Collects timestamped progress and error lines for the dialog shown in the Finally block.
        Dim datos As New SW.FListaMensajes
        Dim arrayText() As String

        Try
            datos.NuevaLinea(Format(Now, "G") + " Iniciando")

            ' Connects again through the same _db; a False result is logged as a connection error
            ' and the method returns False.
            If _db.Conectar() Then

                datos.NuevaLinea(Format(Now, "G") + " Conectado")

                Dim est As New SL.__Estructura
                ' Both counters start at zero before any table definition is added.
                est.NumeroTablas = 0
                est.NumeroVistas = 0

                ' Base de datos
                Dim dbo As String = ""
                ' dbo is filled only for SqlServer, so it stays empty for the SQLite connections
                ' this class creates.
                If _db.TipoConexion = SL.__DB.TiposConexion.SqlServer Then dbo = "dbo"

                Dim db As String = _db.Info.Database
                Dim tc As SL.__DB.TiposConexion = _db.TipoConexion

                ' ***************************************************************************
                ' ASIGNACION ESTRUCTURAS


                With est.IncrementarTablas(db, dbo, "C_TiposDispositivos", "TipoDispositivo")
                    ' Each block opens with IncrementarTablas, which takes the table name and its
                    ' key columns as a comma list, then adds fields in order with connection type,
                    ' name, SQL type and optional length. Every column named in the key list gets
                    ' True in the seventh argument, so the key list and those flags must be
                    ' changed together.
                    .IncrementarCampos(tc, "TipoDispositivo", "VARCHAR", 15, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)

                    ' The seven audit fields from UsuarioCrea to Observaciones close every table
                    ' below except UT_Version, always with the same types and lengths.
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "C_TiposAplicaciones", "TipoApp")
                    .IncrementarCampos(tc, "TipoApp", "VARCHAR", 15, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)

                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "C_TiposControles", "TipoControl")
                    ' This key is 70 characters, wider than the 15 used by the other type tables,
                    ' and T_Controles.TipoControl refers to it with the same length.
                    .IncrementarCampos(tc, "TipoControl", "VARCHAR", 70, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Contenedor", "BIT")
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)

                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "T_Relojes", "Reloj")
                    .IncrementarCampos(tc, "Reloj", "VARCHAR", 25, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Segundos", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)

                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "T_Empresas", "Empresa")
                    .IncrementarCampos(tc, "Empresa", "VARCHAR", 10, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Alias", "VARCHAR", 25)
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)

                    .IncrementarCampos(tc, "Nif", "VARCHAR", 20)

                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "T_Delegaciones", "Empresa,Delegacion")
                    ' A branch is identified by company plus branch code. The trailing three
                    ' strings name a lookup table, its key column and its display column: here
                    ' T_Empresas by Empresa, showing Nombre. Every Empresa column below uses the
                    ' same lookup.
                    .IncrementarCampos(tc, "Empresa", "VARCHAR", 10, 0, 0, True, , False, False, False, "T_Empresas", "Empresa", "Nombre")
                    .IncrementarCampos(tc, "Delegacion", "VARCHAR", 10, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Alias", "VARCHAR", 25)
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With


                With est.IncrementarTablas(db, dbo, "T_Proveedores", "Proveedor")
                    .IncrementarCampos(tc, "Proveedor", "VARCHAR", 20, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)

                    .IncrementarCampos(tc, "Contacto", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Contacto_admin", "VARCHAR", 70)

                    .IncrementarCampos(tc, "Telefono", "VARCHAR", 20)
                    .IncrementarCampos(tc, "Telefono_admin", "VARCHAR", 20)
                    .IncrementarCampos(tc, "Movil", "VARCHAR", 20)

                    .IncrementarCampos(tc, "Direccion", "VARCHAR", 70)
                    .IncrementarCampos(tc, "CodPostal", "VARCHAR", 10)
                    .IncrementarCampos(tc, "Poblacion", "VARCHAR", 70)

                    .IncrementarCampos(tc, "Web", "VARCHAR", 100)
                    .IncrementarCampos(tc, "EMail", "VARCHAR", 100)
                    .IncrementarCampos(tc, "EMail_admin", "VARCHAR", 100)

                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "T_Redes", "Empresa,Delegacion,Red")
                    .IncrementarCampos(tc, "Empresa", "VARCHAR", 10, 0, 0, True, , False, False, False, "T_Empresas", "Empresa", "Nombre")
                    ' Delegacion is part of the key here but carries no lookup arguments, unlike
                    ' Empresa.
                    .IncrementarCampos(tc, "Delegacion", "VARCHAR", 10, 0, 0, True)
                    .IncrementarCampos(tc, "Red", "VARCHAR", 15, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Rango", "VARCHAR", 25)
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "T_Zonas", "Empresa,Delegacion,Zona")
                    .IncrementarCampos(tc, "Empresa", "VARCHAR", 10, 0, 0, True, , False, False, False, "T_Empresas", "Empresa", "Nombre")
                    .IncrementarCampos(tc, "Delegacion", "VARCHAR", 10, 0, 0, True)
                    .IncrementarCampos(tc, "Zona", "VARCHAR", 25, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                ' A device code is unique only within a company. Its branch, zone and network are
                ' plain fields further down, outside the key.
                With est.IncrementarTablas(db, dbo, "T_Dispositivos", "Empresa,Dispositivo")
                    .IncrementarCampos(tc, "Empresa", "VARCHAR", 10, 0, 0, True, , False, False, False, "T_Empresas", "Empresa", "Nombre")
                    .IncrementarCampos(tc, "Dispositivo", "VARCHAR", 20, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Descripcion", "VARCHAR", 70)

                    ' Arguments left blank keep their defaults, so only the lookup to
                    ' C_TiposDispositivos is given. The length of 15 matches that table's key.
                    .IncrementarCampos(tc, "TipoDispositivo", "VARCHAR", 15, 0, 0, , , , , , "C_TiposDispositivos", "TipoDispositivo", "Nombre")
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)

                    ' Lugar fisico
                    .IncrementarCampos(tc, "Delegacion", "VARCHAR", 10)
                    .IncrementarCampos(tc, "Zona", "VARCHAR", 25)
                    .IncrementarCampos(tc, "Red", "VARCHAR", 15)

                    ' SNMP
                    .IncrementarCampos(tc, "SnmpHost", "VARCHAR", 15)
                    .IncrementarCampos(tc, "SnmpComunidad", "VARCHAR", 15)

                    ' Datos tecnicos
                    .IncrementarCampos(tc, "Marca", "VARCHAR", 25)
                    .IncrementarCampos(tc, "Modelo", "VARCHAR", 25)
                    .IncrementarCampos(tc, "NumeroSerie", "VARCHAR", 25)
                    .IncrementarCampos(tc, "SistemaOperativo", "VARCHAR", 30)
                    .IncrementarCampos(tc, "Usuarios", "TEXT")

                    ' Datos de compra
                    .IncrementarCampos(tc, "Proveedor", "VARCHAR", 20, , , , , , , , "T_Proveedores", "Proveedor", "Nombre")
                    .IncrementarCampos(tc, "FechaCompra", "DATETIME")
                    ' The length is skipped and 12 and 2 fill the next two slots, matching a
                    ' DECIMAL(12,2) column that holds values up to 9999999999.99.
                    .IncrementarCampos(tc, "PrecioEur", "DECIMAL", , 12, 2)

                    ' Datos de asistencia
                    .IncrementarCampos(tc, "TelAsistencia", "VARCHAR", 25)
                    .IncrementarCampos(tc, "WebAsistencia", "VARCHAR", 25)
                    .IncrementarCampos(tc, "WebUsuario", "VARCHAR", 25)
                    .IncrementarCampos(tc, "WebPassword", "VARCHAR", 25)

                    ' Control estandar
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")

                    ' Documentacion tecnica y planos
                    .IncrementarCampos(tc, "CarTecnicas", "TEXT")
                End With

                ' Interfaces, applications, SNMP entries and databases all hang off a device
                ' through the Empresa,Dispositivo prefix of their keys, with Dispositivo at the
                ' same length of 20 as in T_Dispositivos.
                With est.IncrementarTablas(db, dbo, "T_Interfaces", "Empresa,Dispositivo,Interface")
                    .IncrementarCampos(tc, "Empresa", "VARCHAR", 10, 0, 0, True, , False, False, False, "T_Empresas", "Empresa", "Nombre")
                    .IncrementarCampos(tc, "Dispositivo", "VARCHAR", 20, 0, 0, True)
                    .IncrementarCampos(tc, "Interface", "VARCHAR", 20, 0, 0, True)

                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)

                    .IncrementarCampos(tc, "IPv4", "VARCHAR", 20)
                    .IncrementarCampos(tc, "IPv6", "VARCHAR", 20)
                    .IncrementarCampos(tc, "MAC", "VARCHAR", 20)

                    .IncrementarCampos(tc, "RespondePing", "BIT")
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)

                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "T_Aplicaciones", "Empresa,Dispositivo,Aplicacion")
                    .IncrementarCampos(tc, "Empresa", "VARCHAR", 10, 0, 0, True, , False, False, False, "T_Empresas", "Empresa", "Nombre")
                    .IncrementarCampos(tc, "Dispositivo", "VARCHAR", 20, 0, 0, True)
                    .IncrementarCampos(tc, "Aplicacion", "VARCHAR", 20, 0, 0, True)

                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)


                    .IncrementarCampos(tc, "Ruta", "VARCHAR", 255)
                    .IncrementarCampos(tc, "Usuario", "VARCHAR", 30)
                    .IncrementarCampos(tc, "Pass", "VARCHAR", 30)

                    .IncrementarCampos(tc, "TipoApp", "VARCHAR", 15, , , , , , , , "C_TiposAplicaciones", "TipoApp", "Nombre")

                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)

                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "T_SNMP", "Empresa,Dispositivo,Snmp")
                    .IncrementarCampos(tc, "Empresa", "VARCHAR", 10, 0, 0, True, , False, False, False, "T_Empresas", "Empresa", "Nombre")
                    .IncrementarCampos(tc, "Dispositivo", "VARCHAR", 20, 0, 0, True)
                    .IncrementarCampos(tc, "Snmp", "VARCHAR", 25, 0, 0, True)

                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "Version", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "OID", "VARCHAR", 50)

                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "T_BBDD", "Empresa,Dispositivo,DB")
                    .IncrementarCampos(tc, "Empresa", "VARCHAR", 10, 0, 0, True, , False, False, False, "T_Empresas", "Empresa", "Nombre")
                    .IncrementarCampos(tc, "Dispositivo", "VARCHAR", 20, 0, 0, True)
                    .IncrementarCampos(tc, "DB", "VARCHAR", 25, 0, 0, True)


                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "TipoConexion", "VARCHAR", 15)
                    .IncrementarCampos(tc, "Servidor", "VARCHAR", 50)
                    .IncrementarCampos(tc, "BaseDatos", "VARCHAR", 50)
                    .IncrementarCampos(tc, "Usuario", "VARCHAR", 50)
                    .IncrementarCampos(tc, "Pass", "VARCHAR", 50)
                    .IncrementarCampos(tc, "CadenaConexion", "VARCHAR", 250)

                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                With est.IncrementarTablas(db, dbo, "T_Paneles", "Panel")
                    .IncrementarCampos(tc, "Panel", "VARCHAR", 25, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    ' Length 25 matches the T_Relojes key, which this lookup targets.
                    .IncrementarCampos(tc, "Reloj", "VARCHAR", 25, , , , , , , , "T_Relojes", "Reloj", "Nombre")
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                ' Control codes are keyed within a panel. ControlPadre is a plain field of the
                ' same length as Control and carries no lookup arguments.
                With est.IncrementarTablas(db, dbo, "T_Controles", "Panel,Control")
                    .IncrementarCampos(tc, "Panel", "VARCHAR", 25, 0, 0, True)
                    .IncrementarCampos(tc, "Control", "VARCHAR", 50, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 70)
                    .IncrementarCampos(tc, "TipoControl", "VARCHAR", 70, , , , , , , , "C_TiposControles", "TipoControl", "Nombre")
                    .IncrementarCampos(tc, "ControlPadre", "VARCHAR", 50)

                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "Propiedades", "TEXT")

                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                ' Properties are keyed by panel, control and property. Empresa has a company
                ' lookup, but Dispositivo here has none.
                With est.IncrementarTablas(db, dbo, "T_Propiedades", "Panel,Control,Propiedad")
                    .IncrementarCampos(tc, "Panel", "VARCHAR", 25, 0, 0, True)
                    .IncrementarCampos(tc, "Control", "VARCHAR", 50, 0, 0, True)
                    .IncrementarCampos(tc, "Propiedad", "VARCHAR", 50, 0, 0, True)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 100)
                    .IncrementarCampos(tc, "Empresa", "VARCHAR", 10, , , , , , , , "T_Empresas", "Empresa", "Nombre")
                    .IncrementarCampos(tc, "Dispositivo", "VARCHAR", 20)
                    .IncrementarCampos(tc, "TipoSensor", "VARCHAR", 20)
                    .IncrementarCampos(tc, "Sensor", "VARCHAR", 20)
                    ' Valor is the only field that fills the argument after the lookup slots,
                    ' giving a descriptive text while leaving the lookup itself empty.
                    .IncrementarCampos(tc, "Valor", "TEXT", , , , , , , , , , "Expresión SQL SELECT")
                    .IncrementarCampos(tc, "ValorError", "VARCHAR", 250)
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "Ultimo_Ok", "DATETIME")
                    .IncrementarCampos(tc, "Ultimo_Ko", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With


                With est.IncrementarTablas(db, dbo, "UT_Listados", "IdListado")
                    ' IdListado is an INT key with an extra True two slots after the key flag, a
                    ' setting no other field in this method uses.
                    .IncrementarCampos(tc, "IdListado", "INT", 0, 0, 0, True, , False, True)
                    .IncrementarCampos(tc, "Listado", "VARCHAR", 20)
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 50)
                    .IncrementarCampos(tc, "Tipo", "VARCHAR", 20)
                    .IncrementarCampos(tc, "Usuario", "VARCHAR", 20)
                    .IncrementarCampos(tc, "Perfil", "VARCHAR", 20)
                    .IncrementarCampos(tc, "NuevaPantalla", "BIT")
                    .IncrementarCampos(tc, "TablaDinamica", "BIT")

                    .IncrementarCampos(tc, "ISql", "TEXT")
                    .IncrementarCampos(tc, "Formatos", "TEXT")

                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0)
                    .IncrementarCampos(tc, "UsuarioCrea", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaCrea", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioModifica", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaModifica", "DATETIME")
                    .IncrementarCampos(tc, "UsuarioAnulacion", "VARCHAR", 20)
                    .IncrementarCampos(tc, "FechaAnulacion", "DATETIME")
                    .IncrementarCampos(tc, "Observaciones", "TEXT")
                End With

                ' UT_Version is keyed by FileVersion, holds the stamp that Conectar compares, and
                ' has none of the audit fields.
                With est.IncrementarTablas(db, dbo, "UT_Version", "FileVersion")
                    .IncrementarCampos(tc, "FileVersion", "VARCHAR", 25, 0, 0, True)
                    .IncrementarCampos(tc, "Date", "DATETIME")
                End With

                ' Starts with one empty entry. The same array goes to the table check and then to
                ' the dictionary check before its lines reach the dialog.
                arrayText = New String() {""}
                ' When this check fails, no stamp is written, so the next Conectar on an existing
                ' file runs the check again.
                If est.ComprobarEstructura(_db, arrayText) Then

                    ' Deleting before inserting keeps a single row, so Version reads the current
                    ' stamp. The date is formatted through _db.SQL.A_Fecha for this connection.
                    _db.EjecutarSql("DELETE FROM UT_Version", False)
                    _db.EjecutarSql("INSERT INTO UT_Version (FileVersion,Date) VALUES ('" + My.Application.Info.Version.ToString + "'," + _db.SQL.A_Fecha(Now, True) + ")", False)

                    ' *******************************************************************************
                    ' Actualizacion del SW
                    Dim dbCnn As New NorsaNia.__Conexion(_db, Nothing, Nothing, Nothing, "", Nothing, "")

                    dbCnn.ComprobarEstructura(Nothing)

                    ' The log structure is checked on the database that the wrapper returns for
                    ' BasesDeDatos.Logs.
                    Dim log As New DorraLor.__Log(dbCnn.Db(NorsaNia.__Conexion.BasesDeDatos.Logs))
                    log.ComprobarEstructura()

                    ' The print control check appends its messages directly to the dialog's list.
                    DrameZa.ControlImpresion.ComprobarEstructura(_db, datos.Lista)


                    ' *******************************************************************************
                    ' Actualizacion del Diccionario
                    If Not _db.Diccionario Is Nothing Then
                        ' Runs only when Conectar found the dictionary file; its messages are
                        ' added to arrayText as well.
                        _db.Diccionario.ComprobarEstructura(_db, arrayText)
                    End If

                    ' datos is created at the top of the method, so the arrayText lines always
                    ' reach the dialog here.
                    If Not datos Is Nothing Then datos.NuevoArray(arrayText)

                    Return True
                Else
                    Return False
                End If
            Else
                datos.NuevaLinea(Format(Now, "G") + " Error conectando")
                Return False
            End If

        Catch ex As Exception
            ' Any exception ends the check with False, and the full exception text goes into the
            ' dialog.
            datos.NuevaLinea(ex.ToString)
            Return False
        Finally
            ' Runs after each Return above, so the dialog appears on success, failure and
            ' exception alike.
            datos.ShowDialog()
        End Try



    End Function


End Class
