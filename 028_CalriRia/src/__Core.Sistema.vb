Imports NorsaNia
Imports StrExtensiones

Partial Public Class __Core
	Partial Public Class __Sistema
		Public ReadOnly Property TiposIva As __TiposIva
			Get
				' This is created on first read and reused for the life of this __Sistema, so
				' every caller shares one instance.
				If _tiposIva Is Nothing Then _tiposIva = New __TiposIva(_core.Conexion)
				Return _tiposIva
			End Get
		End Property

		Public ReadOnly Property TiposOperacion As __TiposOperacion
			Get
				If _tiposOperacion Is Nothing Then _tiposOperacion = New __TiposOperacion(_core)
				Return _tiposOperacion
			End Get
		End Property

		Public ReadOnly Property Usuarios As __Usuarios
			Get
				If _usuarios Is Nothing Then _usuarios = New __Usuarios(_core)
				Return _usuarios
			End Get
		End Property

		Public ReadOnly Property Version As __Version
			Get
				If _version Is Nothing Then _version = New __Version(_core.dbComunes)
				Return _version
			End Get
		End Property

		Public Sub New(core_ As __Core)
			_core = core_
		End Sub

		''' <summary>
		''' Ventana de nuevo registro
		''' </summary>
		Public Function W_PantallaNuevoRegistro(SSQL As String, Optional Titulo As String = "") As Boolean
			Dim Modulo As New SW.FEdRegistro
			Return Modulo.NuevoRegistro(_core.dbComunes, SSQL, Titulo, Nothing)
		End Function

		''' <summary>
		''' Comprobación de acceso al usuario administrador
		''' </summary>
		Public Function EsAdministrador(Optional OmitirMensaje As Boolean = False, Optional MensajeAdicional As String = "") As Boolean
			If _core.Identificacion.Usuario.Administrador Then
				Return True
			Else
				If OmitirMensaje = True Then Return False
				SW.Util.MostrarError(New Exception("Sólo el 'Administrador' puede realizar esta acción"), MensajeAdicional)
				Return False
			End If
		End Function

		''' <summary>
		''' Clase que implementa la funcionalidad de la tabla de irpfTipos
		''' </summary>
		Public Class __IrpfTipos
			Inherits __Maestro
			Private Const _LongitudCampoCodigo As Integer = 3
#Region "Constructor"
			Public Sub New(cnx As __Conexion)
				MyBase.New(cnx, "TiposIrpf", __Maestro.Crear_DD("D_IrpfTipos", "S_IRPF", "", "TipoIrpf", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, _LongitudCampoCodigo), "Tipos de irpf")
			End Sub
#End Region
		End Class

		''' <summary>
		''' Clase que implementa la funcionalidad de la tabla de irpfClaves
		''' </summary>
		Public Class __IrpfClaves
			Inherits __Maestro
			Private Const _LongitudCampoCodigo As Integer = 1
#Region "Constructor"
			Public Sub New(cnx As __Conexion)
				MyBase.New(cnx, "ClavesIrpf", __Maestro.Crear_DD("D_IrpfClaves", "S_CIRPF", "Id", "Codigo", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, _LongitudCampoCodigo), "Claves de irpf")
			End Sub
#End Region
		End Class

		''' <summary>
		''' Clase que implementa la funcionalidad de la tabla de irpfSubClaves
		''' </summary>
		Public Class __IrpfSubClaves
			Inherits __Maestro
			Private Const _LongitudCampoCodigo As Integer = 2
#Region "Constructor"
			Public Sub New(cnx As __Conexion)
				MyBase.New(cnx, "SubclavesIrpf", __Maestro.Crear_DD("D_IrpfSubClaves", "S_SIRPF", "Id", "Codigo", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, _LongitudCampoCodigo), "Subclaves de irpf")
			End Sub
#End Region
		End Class

		Public Class __Perfiles
			Inherits __Maestro
			Public Sub New(cnx As __Conexion)
				MyBase.New(cnx, "Perfiles", __Maestro.Crear_DD("S_Perfiles", "P", "", "Perfil", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 20), "Perfiles", 0, NorsaNia.__Conexion.BasesDeDatos.Sistema)
			End Sub

			''' <summary>
			''' Only profiles without FechaAnulacion are counted. A query error also returns 0 after
			''' showing the message, so 0 does not prove the table is empty.
			''' </summary>
			Public Function NumeroPerfiles() As Integer
				Try
					Dim SQL As String
					SQL = "SELECT COUNT(Perfil) FROM " & Tabla & " WHERE FechaAnulacion IS NULL"
					Dim Dat() As Object = _DB.DimeValorCampos(SQL)
					If Dat Is Nothing = False Then
						Return _DB.A_Integer(Dat(0))
					Else
						Return 0
					End If
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return 0
				End Try
			End Function
		End Class

		Public Class __Puestos
			Inherits __Maestro
			Public Sub New(cnx As __Conexion)
				MyBase.New(cnx, "Puestos", Crear_DD("S_Puestos", "P", "", "Puesto", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 3), "Puestos", 0, NorsaNia.__Conexion.BasesDeDatos.Sistema)
			End Sub

			''' <summary>
			''' Only workstations without FechaAnulacion are counted. Errors also return 0 after the
			''' message is shown.
			''' </summary>
			Public Function NumeroPuestos() As Integer
				Try
					Dim SQL As String
					SQL = "SELECT COUNT(Puesto) FROM " & Tabla & " WHERE FechaAnulacion IS NULL"
					Dim Dat() As Object = _DB.DimeValorCampos(SQL)
					If Dat Is Nothing = False Then
						Return _DB.A_Integer(Dat(0))
					Else
						Return 0
					End If
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return 0
				End Try
			End Function
		End Class

		''' <summary>
		''' Clase que implementa la funcionalidad de la tabla de tiposFactura
		''' </summary>
		Public Class __TiposFactura
			Inherits __Maestro
#Region "Constructor"
			Public Sub New(Cnx As __Conexion)
				MyBase.New(Cnx, "TiposFactura", __Maestro.Crear_DD("D_Tipos_Factura", "TFRA", "", "TipoFra", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 1), "Tipos de factura")
				' This is set after MyBase.New, so the base constructor runs without this ordering
				' column.
				CampoOrden = "Orden"
			End Sub
#End Region
#Region "WinRellena"
			''' <summary>
			''' Rellena el searchLookUp
			''' </summary>
			''' <param name="StrLookup">Controlador</param>
			Public Function WinRellenaCombo(EsCompra As Boolean, ByRef StrLookup As DorraLor.StrSearchLookupEdit) As Boolean
				Try
					Dim SSQL As String
					SSQL = "SELECT TipoFra,Descripcion FROM D_Tipos_Factura"

					SSQL &= " WHERE"
					' Purchase and sale invoice types are kept apart by these flags, so a type
					' with neither flag set never appears in the list.
					If EsCompra Then SSQL &= " Compra=1" Else SSQL &= " Venta=1"
					' TipoFra breaks ties between types that share the same Orden.
					SSQL &= " ORDER BY Orden,TipoFra"
					Return StrLookup.CargarFuncionesSeleccion("", "TipoFra", "Descripcion", _DB, SSQL, "", True, "##MantenerValor##", -1, True)
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return False
				End Try
			End Function
#End Region
		End Class

		''' <summary>
		''' Clase que implementa la funcionalidad de la tabla de bancos
		''' </summary>
		Public Class __Bancos
			Inherits __Maestro
#Region "Constructor"
			Public Sub New(cnx As __Conexion)
				MyBase.New(cnx, "Bancos", __Maestro.Crear_DD("D_Bancos", "BAN", "", "Codigo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 4), "")
			End Sub
#End Region
		End Class

		''' <summary>
		''' Clase que implementa la funcionalidad de la tabla de comunidades
		''' </summary>
		Public Class __Comunidades
			Inherits __Maestro
			''' <summary>
			''' Constructor de la clase para la gestión de comunidades
			''' </summary>
			Public Sub New(cnx As __Conexion)
				MyBase.New(cnx, "Comunidades", __Maestro.Crear_DD("L_Comunidades", "L_COM", "", "Comunidad", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 9), "")
			End Sub
		End Class

		''' <summary>
		''' Clase que implementa la funcionalidad de la empresa.
		''' </summary>
		Public Class __Empresa
			Private _core As __Core
			Public Sub New(core_ As __Core)
				_core = core_
			End Sub
#Region "Accesos"
			''' <summary>
			''' Administrators get their session profile and skip S_Acceso. Every other user is
			''' checked through the overload for the logged-in user.
			''' </summary>
			Public Function TieneAcceso(empresa As String, Optional ByRef respPerfil As String = "") As Boolean
				Try
					' The silent form is used so a non-administrator sees no message here.
					If _core.Sistema.EsAdministrador(True) Then
						respPerfil = _core.Identificacion.Perfil
						Return True
					End If

					If _core.Identificacion.Usuario.Administrador = True Then
						respPerfil = _core.Identificacion.Perfil
						Return True
					End If

					Return TieneAcceso(empresa, _core.Identificacion.Usuario.Codigo, respPerfil)
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return False
				End Try
			End Function

			''' <summary>
			''' Comprueba los accesos
			''' </summary>
			''' <param name="usuario">Usuario a comprobar</param>
			''' <param name="empresa">Empresa a la que accede</param>
			''' <returns>True si puede o False en caso contrario. Si puede respPerfil llevará el perfil</returns>
			Public Function TieneAcceso(empresa As String, usuario As String, Optional ByRef respPerfil As String = "") As Boolean
				' The overload for a given user. It returns True when that user has a non-empty
				' profile for the company, and respPerfil then carries it.
				Try
					usuario = usuario.ToUpper
					' These two users get access without a lookup, and respPerfil keeps whatever
					' value the caller passed in.
					If usuario = "STR" OrElse usuario = "SYSTEM" Then Return True
					'acceso normal
					Dim PerfDefecto As String = _core.Sistema.Usuarios.PerfilDefecto(usuario)

					Dim SQL As String

					SQL = "SELECT Perfil FROM S_Acceso"
					SQL &= " WHERE Usuario=" & _core.dbComunes.SQL.PonComillas(usuario)
					SQL &= " AND Empresa=" & _core.dbComunes.SQL.PonComillas(empresa)
					Dim Dat As DataRow = _core.dbComunes.DimeDataRow(SQL)
					' An explicit S_Acceso row always wins. A row with an empty Perfil denies
					' access even when the user has a default profile, which is only used when no
					' row exists.
					If Dat Is Nothing Then
						respPerfil = PerfDefecto
					Else
						respPerfil = Dat.Item(0).ToString
					End If

					If respPerfil <> "" Then Return True

					Return False
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return False
				End Try
			End Function
#End Region
#Region "Leer datos"
			''' <summary>
			''' Averigua cual es la delegacion por defecto. Primero en la empresa, después puede estar en el Str.ini y si no está en el Str.ini, se consulta al usuario
			''' </summary>
			Public Function DimeDelegacionDefecto(Empresa As String) As String
				' The delegation is resolved in order: the company field, then the "Delegacion"
				' parameter of the configuration file, then the only delegation if exactly one
				' exists. Otherwise (none or several) the user is asked to pick one.
				Try
					If Empresa = "" Then Empresa = _core.Sistema.Empresa.Codigo

					Dim StrResp As String

					' This reads the field of the company held by _core.Sistema.Empresa. The
					' Empresa argument is only used for the delegation count and the
					' first-delegation lookup.
					StrResp = _core.Sistema.Empresa.DimeValorCampo("DelegacionDefecto")
					If StrResp <> "" Then Return StrResp

					StrResp = SL.Sistema.Archivo.Configuracion.LeerParametro("Delegacion")
					If StrResp <> "" Then Return StrResp

					If _core.Empresa.Delegaciones.NumeroRegistros("Empresa=" & _core.dbComunes.SQL.PonComillas(Empresa)) = 1 Then
						Return _core.Empresa.Delegaciones.DimePrimeraDelegacion(Empresa)
					End If

					Return _core.Empresa.Delegaciones.Seleccionar(True, Nothing, False)
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return ""
				End Try
			End Function
			''' <summary>
			''' Devuelve si es la empresa MELVAVEL o no
			''' </summary>
			Public ReadOnly Property EsMELVAVEL As Boolean
				Get
					Dim s = Codigo
					If s.Length >= 3 AndAlso s.Substring(0, 3).ToUpper = "MELVAVEL" Then Return True
					Return False
				End Get
			End Property
			''' <summary>
			''' The company is ECM when its code starts with ECM (its first three characters, as
			''' the SGI warehouse import compares them).
			''' </summary>
			Public ReadOnly Property EsECM As Boolean
				Get
					Dim s As String = Codigo
					Return s IsNot Nothing AndAlso s.Length >= 3 AndAlso s.Substring(0, 3).ToUpper = "ECM"
				End Get
			End Property
			''' <summary>
			''' Código de la empresa/dataArea
			''' </summary>
			Public Property Codigo As String
				Get
					Return _Codigo
				End Get
				Set(value As String)
					_Codigo = value
				End Set
			End Property
			Private _Codigo As String
			''' <summary>
			''' Delegación en la que se trabaja habitualmente
			''' </summary>
			Public Property Delegacion As String
				Get
					Return _Delegacion
				End Get
				Set(value As String)
					_Delegacion = value
				End Set
			End Property
			Private _Delegacion As String
			Private _empresa As String, _imagenFondo As String
			''' <summary>
			''' Devuelve la imagen de fondo de la empresa. Si no existe, pondrá una por defecto
			''' </summary>
			Public Function ImagenFondo() As String
				Try
					If _empresa = _core.Sistema.Empresa.Codigo Then Return _imagenFondo

					Dim SSQL As String = DimeValorCampo(_core.Sistema.Empresa.Codigo, "ImagenFondo")
					If SSQL = "" Then
						SSQL = _core.ParametroConfiguracion("ImagenFondo")
						If SSQL = "" Then SSQL = My.Application.Info.DirectoryPath & "\FondoEscritorio.bmp"
					End If

					' The cache key is set only after a successful lookup, so a failed read is
					' retried on the next call.
					_empresa = _core.Sistema.Empresa.Codigo
					_imagenFondo = SSQL
					Return SSQL
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return ""
				End Try
			End Function
			Private _empresaLogo As String, _imagenLogo As String
			''' <summary>
			''' Devuelve la imagen de logo de la empresa
			''' </summary>
			Public Function ImagenLogo() As String
				Try
					If _empresaLogo = _core.Sistema.Empresa.Codigo Then Return _imagenLogo

					Dim SSQL As String = _core.Sistema.Empresa.DimeValorCampo(_core.Sistema.Empresa.Codigo, "ImagenLogo")
					If SSQL = "" Then SSQL = _core.ParametroConfiguracion("Logo")

					_empresaLogo = _core.Sistema.Empresa.Codigo
					_imagenLogo = SSQL
					Return SSQL
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return ""
				End Try
			End Function
			Private _empresaSello As String, _imagenSello As String
			''' <summary>
			''' Devuelve la imagen del sello de la empresa
			''' </summary>
			Public Function ImagenSello() As String
				Try
					If _empresaSello = _core.Sistema.Empresa.Codigo Then Return _imagenSello

					Dim SSQL As String = _core.Sistema.Empresa.DimeValorCampo(_core.Sistema.Empresa.Codigo, "ImagenSello")
					If SSQL = "" Then SSQL = _core.ParametroConfiguracion("Sello")

					_empresaSello = _core.Sistema.Empresa.Codigo
					_imagenSello = SSQL
					Return SSQL
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return ""
				End Try
			End Function
			''' <summary>
			''' Devuelve la moneda con la que trabaja la empresa. Lo averigua de la tabla de empresas, que debe tener el campo MonedaDefecto de tipo char(3)
			''' </summary>
			''' <returns>Moneda</returns>
			Public Function Moneda() As String
				Dim Resp As String = DimeValorCampo("MonedaDefecto")
				' A company without MonedaDefecto is treated as working in euros.
				If Resp = "" Then Resp = "EUR"
				Return Resp
			End Function
			Public Function DimeValorCampo(Campo As String) As String
				Return DimeValorCampo(Codigo, Campo)
			End Function

			Private _empresaLeida As String
			Private _empresaDataRow As DataRow
			''' <summary>
			''' Only one T_Empresas row is cached. Alternating between two companies re-queries
			''' every time, and edits to the row are not seen until reiniciarCache is passed or the
			''' company changes.
			''' </summary>
			Public Function DimeValorCampo(Empresa As String, Campo As String, Optional reiniciarCache As Boolean = False) As String
				Try
					' In VB an unset string equals "", so an empty Empresa matches the never-read
					' cache and returns "" without querying.
					If _empresaLeida <> Empresa OrElse reiniciarCache Then
						Dim SSQL As String = "SELECT * FROM T_Empresas "
						SSQL &= " WHERE Empresa=" & _core.dbComunes.SQL.PonComillas(Empresa)
						_empresaDataRow = _core.dbComunes.DimeDataRow(SSQL)
						_empresaLeida = Empresa
					End If
					If _empresaDataRow Is Nothing Then Return ""
					' DBNull columns come back as "". A column name missing from T_Empresas
					' throws, shows the error and returns "".
					Return _empresaDataRow(Campo).ToString
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return ""
				End Try
			End Function
#Region "Campos directos"
			''' <summary>
			''' Si la empresa trabaja con reg. sanitario, devolverá el registro sanitario de la empresa. En caso contrario devolverá ""
			''' </summary>
			Public Function RegSanitario() As String
				Return DimeValorCampo("RegSanitario")
			End Function
			''' <summary>
			''' Devuelve el reg. de IVA por defecto de la compra/venta
			''' </summary>
			''' <param name="esCompra">Si es compra, true; en caso contrario, false</param>
			Public Function RegIva(esCompra As Boolean) As String
				If esCompra Then Return RegIvaCompra()
				Return RegIvaVenta()
			End Function
			''' <summary>
			''' Devuelve el reg. de IVA por defecto de la compra
			''' </summary>
			Public Function RegIvaCompra() As String
				Dim rst As String = DimeValorCampo("RegIvaCompra")
				If rst = "" Then rst = _core.ParametroConfiguracion("RegIvaCompraDefecto")
				If rst = "" Then rst = "CNAC"
				Return rst
			End Function
			''' <summary>
			''' Devuelve el regimen de IVA por defecto de la venta
			''' </summary>
			Public Function RegIvaVenta() As String
				Dim rst As String = DimeValorCampo("RegIvaVenta")
				If rst = "" Then rst = _core.ParametroConfiguracion("RegIvaVentaDefecto")
				If rst = "" Then rst = "VNAC"
				Return rst
			End Function
			Public Function RegSanitario(Empresa As String) As String
				Return DimeValorCampo(Empresa, "RegSanitario")
			End Function
			Public Function Nombre() As String
				Return DimeValorCampo("Nombre")
			End Function
			Public Function Nombre(Empresa As String) As String
				Return DimeValorCampo(Empresa, "Nombre")
			End Function
			''' <summary>
			''' Devuelve la fecha de revalidación de la tarifa
			''' </summary>
			''' <param name="EsCompra">Si es compra, true; en caso contrario, false</param>
			Public Function TarifaFecha(EsCompra As Boolean) As String
				Return TarifaFecha(EsCompra, _core.Sistema.Empresa.Codigo)
			End Function
			Private _TarifaCFecha As String
			Private _TarifaVFecha As String
			Private _empresaD As String, _empresaDV As String

			''' <summary>
			''' Devuelve la fecha de revalidación de la tarifa. Los dos campos pueden estar en T_Empresas
			'''     Si no está en T_Empresas, lo buscará en el archivo de configuración
			''' </summary>
			Public Function TarifaFecha(EsCompra As Boolean, Empresa As String) As String
				' A value for the company comes from T_Empresas first, and from the configuration
				' parameter of the same name when empty.
				Try
					Dim SSQL As String
					Dim StrCampo As String
					If EsCompra Then StrCampo = "TarifaCFecha" Else StrCampo = "TarifaVFecha"
					If If(EsCompra, _empresaD, _empresaDV) = Empresa Then
						If EsCompra Then Return _TarifaCFecha Else Return _TarifaVFecha
					End If

					SSQL = _core.Sistema.Empresa.DimeValorCampo(Empresa, StrCampo)
					If SSQL = "" Then SSQL = _core.ParametroConfiguracion(StrCampo)
					If EsCompra Then _empresaD = Empresa Else _empresaDV = Empresa
					If EsCompra Then _TarifaCFecha = SSQL Else _TarifaVFecha = SSQL
					Return SSQL
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return ""
				End Try
			End Function
			''' <summary>
			''' Devuelve el tipo de IVA por defecto para compras
			''' </summary>
			Public Function TipoIvaCompraDefecto() As String
				Return DimeValorCampo(Codigo, "TipoIvaCompra")
			End Function

			''' <summary>
			''' Devuelve el tipo de IVA por defecto para ventas
			''' </summary>
			Public Function TipoIvaVentaDefecto() As String
				Return DimeValorCampo(Codigo, "TipoIvaVenta")
			End Function
			Private _tarifaCompraDefecto As String, _empresaTC As String
			''' <summary>
			''' Devuelve la tarifa que se usa por defecto en compras
			''' </summary>
			Public Function TarifaCompraDefecto() As String
				Try
					If _empresaTC = _core.Sistema.Empresa.Codigo Then Return _tarifaCompraDefecto

					Dim SSQL As String = _core.Sistema.Empresa.DimeValorCampo(_core.Sistema.Empresa.Codigo, "TarifaCompra")
					If SSQL = "" Then SSQL = _core.ParametroConfiguracion("TarifaCompraDefecto")

					_empresaTC = _core.Sistema.Empresa.Codigo
					_tarifaCompraDefecto = SSQL
					Return SSQL
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return ""
				End Try
			End Function
			Private _tarifaVentaDefecto As String, _empresaTV As String
			''' <summary>
			''' Devuelve la tarifa que se usa por defecto en ventas
			''' </summary>
			Public Function TarifaVentaDefecto() As String
				Try
					If _empresaTV = _core.Sistema.Empresa.Codigo Then Return _tarifaVentaDefecto

					Dim SSQL As String = _core.Sistema.Empresa.DimeValorCampo(_core.Sistema.Empresa.Codigo, "TarifaVenta")
					If SSQL = "" Then SSQL = _core.ParametroConfiguracion("TarifaVentaDefecto")

					_empresaTV = _core.Sistema.Empresa.Codigo
					_tarifaVentaDefecto = SSQL
					Return SSQL
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return ""
				End Try
			End Function
			Private _bd As String, _empresaBd As String
			''' <summary>
			''' Devuelve la base de datos de copia indicada en la empresa. Si no está, devuelve ""
			''' </summary>
			Public Function BaseDatosBak() As String
				If _empresaBd <> Codigo Then
					_empresaBd = Codigo
					_bd = DimeValorCampo(Codigo, "BaseDatosBak")
				End If
				Return _bd
			End Function
			''' <summary>
			''' Conexión a la que pertenece la empresa.
			''' </summary>
			Public Function Conexion() As String
				Return Conexion(Codigo)
			End Function
			''' <summary>
			''' Conexión a la que pertenece la empresa.
			''' </summary>
			Public Function Conexion(Empresa As String) As String
				Return DimeValorCampo(Empresa, "Conexion")
			End Function
			Private _empresaDuFecha As String
			Private _empresaDuFechaDT As Date
			Public Function FechaMaxima() As Date
				Return FechaMaxima(Codigo)
			End Function
			''' <summary>
			''' FechaMaxima is cached per company together with the Now it was computed from, so a
			''' day-based limit stays fixed at its first computation until another company is asked
			''' for. Example: DiasFechaMaxima = 30 at 10:00 on day X gives X+30 days 10:00 for the
			''' rest of the session.
			''' </summary>
			Public Function FechaMaxima(Empresa As String) As Date
				Try
					If _empresaDuFecha = Empresa Then Return _empresaDuFechaDT
					Dim Mi_Du As Date
					Dim Dias As Integer
					' Math.Abs makes -30 and 30 give the same limit. Only 0, empty or unreadable
					' values fall through to the fixed FechaMaxima field.
					Dias = Math.Abs(DimeValorCampo(Empresa, "DiasFechaMaxima").A_Integer)
					If Dias = 0 Then
						Dim SSQL As String = DimeValorCampo(Empresa, "FechaMaxima")
						If IsDate(SSQL) Then
							Mi_Du = SSQL
						Else
							' With no day count and no valid date, 1/1/2200 serves as an open
							' upper bound. Day and month are both 1, so the culture's date order
							' cannot change its meaning.
							Mi_Du = CDate("1/1/2200")
						End If
					Else
						Mi_Du = DateAdd("d", Dias, Now)
					End If
					_empresaDuFecha = Empresa
					_empresaDuFechaDT = Mi_Du
					Return Mi_Du
				Catch ex As Exception
					' Errors return the open bound without setting the cache key, so the next call
					' reads again.
					SW.Util.MostrarError(ex)
					Return CDate("1/1/2200")
				End Try
			End Function
			Private _empresaMiFecha As String
			Private _empresaMiFechaDT As Date
			Public Function FechaMinima() As Date
				Return FechaMinima(Codigo)
			End Function
			''' <summary>
			''' This mirrors FechaMaxima but goes backwards. Example: DiasFechaMinima = 15 on day X
			''' gives X-15 days, and with no valid setting the open lower bound is 1/1/1900.
			''' </summary>
			Public Function FechaMinima(Empresa As String) As Date
				Try
					If _empresaMiFecha = Empresa Then Return _empresaMiFechaDT
					Dim Mi_Du As Date
					Dim Dias As Integer
					Dias = Math.Abs(DimeValorCampo(Empresa, "DiasFechaMinima").A_Integer)
					If Dias = 0 Then
						Dim SSQL As String = DimeValorCampo(Empresa, "FechaMinima")
						If IsDate(SSQL) Then
							Mi_Du = SSQL
						Else
							Mi_Du = CDate("1/1/1900")
						End If
					Else
						Mi_Du = DateAdd("d", -Dias, Now)
					End If
					_empresaMiFecha = Empresa
					_empresaMiFechaDT = Mi_Du
					Return Mi_Du
				Catch ex As Exception
					SW.Util.MostrarError(ex)
					Return CDate("1/1/1900")
				End Try
			End Function
#End Region
#End Region
		End Class

		Partial Public Class __Monedas
			Inherits __Maestro
			Private _core As __Core
			Public Sub New(core_ As __Core)
				MyBase.New(core_.Conexion, "Monedas", __Maestro.Crear_DD("T_Monedas", "MON", "", "Moneda", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 5), "Monedas", 300, NorsaNia.__Conexion.BasesDeDatos.Sistema)
				_core = core_
			End Sub
		End Class

	End Class
End Class
