Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Sistema
        Partial Public Class __Monedas
            Inherits NorsaNia.__Maestro

            ''' <summary>
            ''' Returns the amount format of a currency and, through the ByRef arguments, its price
            ''' format (falling back to the amount format when the currency has none) and the
            ''' decimal counts of both. Only the most recently requested currency is cached, so
            ''' alternating between two currencies recomputes on every call.
            ''' </summary>
            Public Function DimeFormatoMoneda(moneda As String, Optional ByRef nDecimales As Integer = 0, Optional ByRef formatoPrecios As String = "", Optional ByRef nDecimalesPrecio As Integer = 0) As String
                Try
                    ' These Static locals form a one-entry cache keyed by moneda_o, and they are
                    ' all written together after a full computation so that the key always matches
                    ' the stored values.
                    Static moneda_o As String
                    Static formatoMoneda_o As String
                    Static formatoPrecios_o As String
                    Static nDecimales_o As Integer
                    Static nDecimalesPrecios_o As Integer

                    If moneda = "" Then Return "" 'Si no nos pasan la moneda, no podemos continuar
                    ' On a cache hit the ByRef outputs are refilled from the stored values, so
                    ' callers get the same four results whether or not the table was read.
                    If moneda = moneda_o Then
                        'Podemos utilizar las variables static para ahorrarnos el cálculo
                        formatoPrecios = formatoPrecios_o
                        nDecimalesPrecio = nDecimalesPrecios_o
                        nDecimales = nDecimales_o
                        Return formatoMoneda_o
                    End If

                    'Primera vez que se llama para esta moneda, calculamos y almacenamos en variables static
                    formatoMoneda_o = ValorCampo_s(moneda, "FormatoImportes", False)

                    formatoPrecios = Format(ValorCampo(moneda, "FormatoPrecios", False), "")
                    If formatoPrecios = "" Then formatoPrecios = formatoMoneda_o 'cogemos la de la moneda

                    ' Decimal counts come from the format strings themselves, so a currency
                    ' without a price format gets the same count for prices as for amounts.
                    nDecimales = _core.Utilidades.erp.NumeroDecimales(formatoMoneda_o)
                    nDecimalesPrecio = _core.Utilidades.erp.NumeroDecimales(formatoPrecios)

                    'Actualizamos valores static
                    moneda_o = moneda
                    nDecimales_o = nDecimales
                    nDecimalesPrecios_o = nDecimalesPrecio
                    formatoPrecios_o = formatoPrecios

                    Return formatoMoneda_o
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            ''' <summary>
            ''' Converts an amount between two currencies by way of their CambioPts factors: value ×
            ''' origin factor ÷ destination factor. For example, with factors 2 and 4 an amount of
            ''' 10 becomes 5. Optionally it rounds the result by formatting with the destination's
            ''' amount or price format and parsing it back.
            ''' </summary>
            Public Function DimeCambio(DivOrigen As String, DivDestino As String, ValorOrigen As Double, Optional AplicarFormato As Boolean = False, Optional AplicarFormatoPrecio As Boolean = False) As Double
                Try
                    ' With either currency code empty the amount comes back untouched and is never
                    ' formatted.
                    If DivOrigen = "" Or DivDestino = "" Then Return ValorOrigen
                    ' Pasamos a euros
                    Dim ValAbs As Double
                    ValAbs = ValorOrigen
                    Dim strF As String
                    Dim strFPrec As String
                    strF = ""
                    strFPrec = ""

                    ' Same currency: no factors are read, but rounding to the currency's format
                    ' still applies when requested, with the price format falling back to the
                    ' amount format.
                    If DivOrigen = DivDestino Then
                        If AplicarFormato Then
                            If AplicarFormatoPrecio Then
                                strFPrec = ValorCampo_s(DivOrigen, "FormatoPrecios", False)
                                If strFPrec = "" Then strFPrec = ValorCampo_s(DivOrigen, "FormatoImportes", False)
                                ValAbs = Format(ValAbs, strFPrec).A_Double
                            Else
                                strF = ValorCampo_s(DivOrigen, "FormatoImportes", False)
                                ValAbs = Format(ValAbs, strF).A_Double
                            End If
                        End If
                        Return ValAbs
                    End If

                    Dim CamIni As Double, CamFin As Double
                    Dim cambioDiv As Double = 0
                    Dim FormaDiv = ""
                    Dim FormaPrecioDiv = ""

                    ' Only the destination call keeps its formats in strF and strFPrec, so any
                    ' rounding uses the destination currency's format. cambioDiv only receives the
                    ' euro factor, which this method does not use.
                    CamIni = DimeCambioPTS(DivOrigen, cambioDiv, FormaDiv, FormaPrecioDiv)
                    cambioDiv = 0
                    CamFin = DimeCambioPTS(DivDestino, cambioDiv, strF, strFPrec)
                    If CamFin <> 0 Then
                        ValAbs = ValorOrigen * CamIni / CamFin
                        If AplicarFormato Then
                            If AplicarFormatoPrecio Then
                                ValAbs = Format(ValAbs, strFPrec).A_Double
                            Else
                                ValAbs = Format(ValAbs, strF).A_Double
                            End If
                        End If
                    Else
                        ' With a zero destination factor, ValAbs still holds the original amount,
                        ' so after the message the unconverted value is returned.
                        MsgBox("Error evdebex. cambio divisa " & DivDestino)
                    End If

                    Return ValAbs
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return 0
                End Try
            End Function
            ''' <summary>
            ''' Reads a currency's CambioPts factor as the result and fills, through ByRef, its
            ''' CambioEur factor, amount format and price format (the price format falls back to the
            ''' amount format). Unlike its callers it rethrows errors wrapped with the currency
            ''' code, so DimeCambio's handler turns them into a 0 result.
            ''' </summary>
            Public Function DimeCambioPTS(ByRef CodDivisa As String, Optional ByRef CambioEUROS As Double = 0, Optional ByRef FormatoDiv As String = "", Optional ByRef FormatoPrecios As String = "") As Double
                Try
                    ' Because the code is ByRef, an empty code is replaced by EUR in the caller's
                    ' variable as well.
                    If CodDivisa = "" Then CodDivisa = "EUR"
                    FormatoDiv = ValorCampo_s(CodDivisa, "FormatoImportes", False)
                    FormatoPrecios = ValorCampo_s(CodDivisa, "FormatoPrecios", False)
                    If FormatoPrecios = "" Then FormatoPrecios = FormatoDiv

                    CambioEUROS = ValorCampo_s(CodDivisa, "CambioEur", False).A_Double
                    Return ValorCampo_s(CodDivisa, "CambioPts", False).A_Double
                Catch ex As Exception
                    Throw New Exception("Error calculando cambio moneda:" & CodDivisa, ex)
                End Try
            End Function
            ''' <summary>
            ''' Converts an amount in a currency into both its CambioPts value (the result) and its
            ''' euro value (ByRef). For example, amount 3 with CambioPts 2 and CambioEur 0.5 returns
            ''' 6 and sets ValorEUR to 1.5.
            ''' </summary>
            Public Function DimeValorPTS(Divisa As String, ValorDivisa As Double, Optional ByRef ValorEUR As Double = 0) As Double
                Try
                    Dim Cambio As Double
                    ' A zero amount short-circuits without a currency lookup, so even an unknown
                    ' or empty currency yields 0 in both outputs.
                    If (ValorDivisa = 0) Then
                        ValorEUR = 0
                        Return 0
                    End If
                    Cambio = DimeCambioPTS(Divisa, ValorEUR)
                    ' ValorEUR first receives the euro factor from DimeCambioPTS and is then
                    ' overwritten with the converted amount, so the order of these two lines
                    ' matters.
                    ValorEUR = ValorDivisa * ValorEUR
                    Return ValorDivisa * Cambio
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return 0
                End Try
            End Function
        End Class
        ''' <summary>
        ''' Master of VAT types. It owns a CorrespondenciaIva built on the same connection, through
        ''' which the dated DimeTipos remaps codes before reading rates.
        ''' </summary>
        Public Class __TiposIva
            Inherits NorsaNia.__Maestro
#Region "Propiedad privadas"
            Private Const _LongitudCampoCodigo As Integer = 9
#End Region
            Private _correspondenciaIva As __CorrespondenciaIva

            Public ReadOnly Property CorrespondenciaIva As __CorrespondenciaIva
                Get
                    Return _correspondenciaIva
                End Get
            End Property

            Public Sub New(cnx As NorsaNia.__Conexion)
                MyBase.New(cnx, "TiposIva", NorsaNia.__Maestro.Crear_DD("D_Tipos_Iva", "S_TI", "", "TipIva", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "", True, _LongitudCampoCodigo), "Tipos de iva", 300, NorsaNia.__Conexion.BasesDeDatos.Empresa)
                _correspondenciaIva = New __CorrespondenciaIva(cnx)
            End Sub
            ''' <summary>
            ''' Returns the VAT percentage (P_IVA) of a VAT code and its surcharge percentage (P_RE)
            ''' through RespTipoRe. If the second read fails, RespTipoRe may already hold the
            ''' surcharge while the result is 0.
            ''' </summary>
            Public Function DimeTipoIva(TipIva As String, Optional ByRef RespTipoRe As Double = 0) As Double
                Dim RespTipoIva As Double
                Try
                    RespTipoRe = SL.__DB.__A_Double(Me.ValorCampo(TipIva, "P_RE", False))
                    RespTipoIva = SL.__DB.__A_Double(Me.ValorCampo(TipIva, "P_IVA", False))
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return 0
                End Try
                Return RespTipoIva
            End Function
        End Class
        ''' <summary>
        ''' Master of VAT code replacements. Each row maps an old code (TIPIVA_VIEJO) to a new one
        ''' (TIPIVA_NUEVO) from a change date (FECHA_CAMBIO).
        ''' </summary>
        Public Class __CorrespondenciaIva
            Inherits NorsaNia.__Maestro
            Public Sub New(cnx As NorsaNia.__Conexion)
                MyBase.New(cnx, "CorrespIva", NorsaNia.__Maestro.Crear_DD("D_Corresp_Iva", "CI", "Id", "", "", "", "", "", "", "", "", "", True, 0), "Correspondencia de los tipos de iva", 300, NorsaNia.__Conexion.BasesDeDatos.Empresa)
            End Sub
            ''' <summary>
            ''' Returns the VAT code that applies on a date. For example, with one row changing A to
            ''' B on a given date, A on or after that date returns B, B before that date returns A,
            ''' and any other case returns the code unchanged. The whole table is loaded and
            ''' filtered in memory, and when several rows match, the first in table order wins,
            ''' since no sort is set.
            ''' </summary>
            Public Function Calcula(TipIva As String, Fecha As Date) As String
                Try
                    Dim dv As New DataView
                    dv.Table = Me.DT(False, "*", "", "")
                    ' DataView filter expressions take date literals between # in month/day/year
                    ' order, hence the fixed MM/dd/yyyy format.
                    dv.RowFilter = "(FECHA_CAMBIO<=#" & Format(Fecha, "MM/dd/yyyy") & "# AND TIPIVA_VIEJO=" & _DB.SQL.PonComillas(TipIva) & ")"

                    If dv.Count = 0 Then
                        dv = New DataView
                        dv.Table = Me.DT(False, "*", "", "")
                        ' No replacement has taken effect yet for this code; if the code is the
                        ' new side of a future change, the date predates that change and the old
                        ' code is the one that applies.
                        dv.RowFilter = "(FECHA_CAMBIO>#" & Format(Fecha, "MM/dd/yyyy") & "# AND TIPIVA_NUEVO=" & _DB.SQL.PonComillas(TipIva) & ")"

                        If dv.Count = 0 Then Return TipIva

                        Return dv(0)("TIPIVA_VIEJO").ToString
                    End If
                    Return dv(0)("TIPIVA_NUEVO").ToString
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return TipIva
                End Try
            End Function
        End Class
        ''' <summary>
        ''' Master of operation types. It decides from LLEVA_IVA, LLEVA_RE and R_S whether VAT and
        ''' surcharge apply and whether a type belongs to purchases, and it uses the core to reach
        ''' configuration and the VAT master.
        ''' </summary>
        Public Class __TiposOperacion
            Inherits NorsaNia.__Maestro
            Private _core As __Core

            Public Sub New(core_ As __Core)
                MyBase.New(core_.Conexion, "TiposOperacion", NorsaNia.__Maestro.Crear_DD("D_Tipos_Operacion", "RI", "", "TipOp", "Descripcion", "", "", "", "", "", "", "", True, 10), "", 300, NorsaNia.__Conexion.BasesDeDatos.Empresa)
                _core = core_
            End Sub
            ''' <summary>
            ''' Returns whether the operation type carries VAT and sets respLlevaRe to whether it
            ''' carries surcharge. An empty type throws instead of returning, and the callers'
            ''' handlers report it.
            ''' </summary>
            Public Function LlevaIva(tipoOperacion As String, Optional ByRef respLlevaRe As Boolean = False) As Boolean
                ' A one-entry cache of the last type found. A type that was not found is never
                ' stored, so it is looked up again on every call.
                Static _TipoOperacionEvdebex As String
                Static _LlevaIva As Boolean
                Static _LlevaRe As Boolean

                respLlevaRe = False
                If tipoOperacion = "" Then Throw New Exception("Cálculo de IVA: Tipo de operación no definido")

                ' Only a type different from the cached one reads the table, which is loaded whole
                ' and filtered in memory.
                If _TipoOperacionEvdebex <> tipoOperacion Then 'Si tenemos guardado el valor por defecto pues no vamos a la db
                    Dim tabla As DataTable
                    tabla = DT(False, "*", "", "")
                    Dim dv As New DataView(tabla)
                    dv.RowFilter = "TIPOP=" & _DB.SQL.PonComillas(tipoOperacion)
                    If dv.Count > 0 Then
                        _TipoOperacionEvdebex = tipoOperacion
                        _LlevaIva = _DB.A_Boolean(dv(0)("LLEVA_IVA"))
                        _LlevaRe = _DB.A_Boolean(dv(0)("LLEVA_RE"))

                        'El tipo de operacion puede anular las caracteristicas 
                        Select Case tipoOperacion
                            ' These three types never carry VAT whatever the table says, but their
                            ' surcharge flag is kept as read.
                            Case "CCEE", "CCEER", "SUJPAS"
                                _LlevaIva = False
                        End Select
                    Else
                        ' Not found returns False, and respLlevaRe stays False because it was
                        ' reset at the start, so callers see neither VAT nor surcharge.
                        MsgBox("TIPO DE OPERACION NO ENCONTRADO:" & tipoOperacion)
                        Return False
                    End If
                End If

                respLlevaRe = _LlevaRe

                Return _LlevaIva
            End Function
            ''' <summary>
            ''' True only when R_S is exactly S. Any other value, including a missing row, means
            ''' False.
            ''' </summary>
            Public Function EsCompra(TipoOperacion As String) As Boolean
                Dim rs As String
                rs = ValorCampo_s(TipoOperacion, "R_S", False)
                If rs = "S" Then Return True
                Return False
            End Function
            ''' <summary>
            ''' Resolves the VAT and surcharge percentages for an operation type and VAT code. It
            ''' returns True on every path but an exception, including an unknown type, which yields
            ''' zero rates.
            ''' </summary>
            Public Function DimeTipos(tipoOperacion As String, ByRef tipIva As String, ByRef respPorcIva As Double, ByRef respPorcRe As Double) As Boolean
                Try
                    'verficamos si el tipo de operacion lleva iva. Segun R_S o segun los datos de tipo de operacio
                    Dim leviva As Boolean
                    Dim levare As Boolean

                    ' The REGESP type ignores the VAT code passed in and uses the configured
                    ' DimeTipoIvaRegEsp code, or a fixed default code when that parameter is
                    ' empty. Because tipIva is ByRef, the caller sees the substituted code.
                    If tipoOperacion.ToUpper = "REGESP" Then
                        tipIva = _core.ParametroConfiguracion("DimeTipoIvaRegEsp")
                        If tipIva = "" Then tipIva = "GANPE105"
                    End If

                    leviva = LlevaIva(tipoOperacion, levare)
                    ' When neither VAT nor surcharge applies, the VAT table is not read at all, so
                    ' an empty or unknown VAT code does no harm here.
                    If leviva = False And levare = False Then
                        respPorcIva = 0
                        respPorcRe = 0
                        Return True
                    Else
                        Dim pIva As Double, pRe As Double
                        pIva = _core.Sistema.TiposIva.DimeTipoIva(tipIva, pRe)

                        ' Both percentages were read together, so the one that does not apply is
                        ' zeroed here. For example, a type with surcharge but no VAT keeps only
                        ' P_RE.
                        If leviva = False Then pIva = 0
                        If levare = False Then pRe = 0
                        respPorcIva = pIva
                        respPorcRe = pRe

                        Return True
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Dated variant: the VAT code is first remapped for the date and written back to the
            ''' caller through ByRef. The result then goes through the undated DimeTipos, where a
            ''' REGESP type still replaces it.
            ''' </summary>
            Public Function DimeTipos(fecha As Date, tipoOperacion As String, ByRef tipIva As String, ByRef respPorcIva As Double, ByRef respPorcRe As Double) As Boolean
                Try
                    'Correspondencia de iva segun fechas
                    tipIva = _core.Sistema.TiposIva.CorrespondenciaIva.Calcula(tipIva, fecha)

                    Return DimeTipos(tipoOperacion, tipIva, respPorcIva, respPorcRe)

                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Fills a combo with the non-cancelled operation types of one side, purchases (R_S =
            ''' S) or sales (R_S = R). Filtering and display rely on the base class placeholders.
            ''' </summary>
            Public Function WinRellenaCombo(coTipoOperacion As System.Windows.Forms.ComboBox, esCompra As Boolean, Optional filaEnBlanco As Boolean = False) As Boolean
                If esCompra Then
                    Return MyBase.WinRellenaCombo(coTipoOperacion, filaEnBlanco, "{OmitirAnulados} AND R_S='S'", "{CampoNombre}", False, False, "", True, "")

                Else
                    Return MyBase.WinRellenaCombo(coTipoOperacion, filaEnBlanco, "{OmitirAnulados} AND R_S='R'", "{CampoNombre}", False, False, "", True, "")
                End If
            End Function
            ''' <summary>
            ''' Fills a search lookup with the operation types of one side, using a SQL query sorted
            ''' by code and keeping the current value.
            ''' </summary>
            Public Function WinRellenaCombo(EsCompra As Boolean, ByRef StrLookup As DorraLor.StrSearchLookupEdit) As Boolean
                Try
                    Dim rs As String
                    If EsCompra Then
                        rs = "S"
                    Else
                        rs = "R"
                    End If
                    Dim sql As String
                    ' The R_S value is fixed to S or R above and still passes through PonComillas
                    ' before going into the SQL.
                    sql = "SELECT TIPOP,DESCRIPCION FROM D_TIPOS_OPERACION"
                    sql = sql & " WHERE R_S=" & _DB.SQL.PonComillas(rs)
                    sql = sql & " ORDER BY TIPOP"

                    Dim strSel As String = ""
                    If EsCompra Then
                        strSel = "CNAC"
                    Else
                        strSel = "VNAC"
                    End If
                    Return StrLookup.CargarFuncionesSeleccion("", "TIPOP", "DESCRIPCION", _DB, sql, "", True, "##MantenerValor##", -1, True)

                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try

            End Function
        End Class
        ''' <summary>
        ''' Master of users, used here only to read a user's default profile.
        ''' </summary>
        Public Class __Usuarios
            Inherits NorsaNia.__Maestro
            Private _core As __Core

            Public Sub New(core_ As __Core)
                MyBase.New(core_.Conexion, "Usuarios", NorsaNia.__Maestro.Crear_DD("S_Usuarios", "USU", "", "Usuario", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "", 300, NorsaNia.__Conexion.BasesDeDatos.Empresa)
                _core = core_
            End Sub
            ''' <summary>
            ''' Default profile of the user currently signed in on the core.
            ''' </summary>
            Public Function PerfilDefecto() As String
                Return PerfilDefecto(_core.Identificacion.Usuario.Codigo)
            End Function
            Public Function PerfilDefecto(usuario As String) As String
                Return ValorCampo_s(usuario, "Perfil", False)
            End Function
        End Class
        ''' <summary>
        ''' Compares the running assembly version with the most recent version recorded in T_Version
        ''' of the common database, and records new versions there.
        ''' </summary>
        Public Class __Version
            Private _dbComunes As SW.__DB

            Public Sub New(dbComunes_ As SW.__DB)
                _dbComunes = dbComunes_
            End Sub
            Public Function Actual() As String
                Return My.Application.Info.Version.ToString
            End Function
            ''' <summary>
            ''' Latest recorded version, read from the T_Version row with the highest Id.
            ''' </summary>
            Public Function UltimaVersion() As String
                Return DimeValorCampo("Version")
            End Function
            Public Function HayQueActualizar() As Boolean
                Dim versionActual As String, ultimaVersion As String
                Try
                    versionActual = Actual()
                    ultimaVersion = Me.UltimaVersion()

                    ' Identical strings skip the numeric comparison. Parts are otherwise compared
                    ' as numbers, so 2.10 counts as newer than 2.9.
                    If versionActual = ultimaVersion Then Return False

                    Dim s1() As String, s2() As String
                    s1 = versionActual.Split(".")
                    s2 = ultimaVersion.Split(".")

                    Dim i As Integer
                    ' The loop runs over the running version's parts, so a recorded version with
                    ' fewer parts, or any non-numeric part, raises an exception that the handler
                    ' turns into False.
                    For i = 0 To s1.GetUpperBound(0)
                        If CInt(s1(i)) = CInt(s2(i)) Then
                            Continue For
                        ElseIf CInt(s1(i)) < CInt(s2(i)) Then
                            MsgBox("Está ejecutando una versión incorrecta del programa. Debe actualizar al menos a la versión " & ultimaVersion)
                            Exit For
                        Else
                            ' Only a running version newer than the recorded one makes this method
                            ' return True. An older one only warns.
                            Return True
                        End If
                    Next
                    Return False
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Inserts a T_Version row with the running version, the current time and the machine
            ''' name. A non-zero result from EjecutarSql counts as success.
            ''' </summary>
            Public Function GrabarVersionActual() As Boolean
                Try
                    Dim strSQL As String
                    ' ColocarCampoINSERT fills the empty column and value lists of this skeleton
                    ' one field at a time.
                    strSQL = "INSERT INTO T_Version () VALUES ()"

                    strSQL = _dbComunes.SQL.ColocarCampoINSERT(strSQL, "Version", Actual, True)
                    strSQL = _dbComunes.SQL.ColocarCampoINSERT(strSQL, "Fecha", _dbComunes.SQL.A_Fecha(Now, True), False)
                    strSQL = _dbComunes.SQL.ColocarCampoINSERT(strSQL, "Equipo", My.Computer.Name, True)

                    If _dbComunes.EjecutarSql(strSQL, False) <> 0 Then Return True
                    MsgBox("Error actualizando versión")
                    Return False
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Reads one column from the latest T_Version row, or an empty string when the name is
            ''' empty, the query returns nothing or an error occurs.
            ''' </summary>
            Public Function DimeValorCampo(Campo As String) As String
                Try
                    If Campo = "" Then Return ""
                    ' The field name is concatenated into the SQL as a column name, so it must be
                    ' a single run of word characters. Anything else returns an empty string
                    ' without querying.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(Campo, "\A\w+\z") Then Return ""
                    Dim sql As String
                    sql = "SELECT " & Campo & " FROM T_Version "
                    sql = sql & " ORDER BY Id DESC"

                    Dim resp As Object()
                    resp = _dbComunes.DimeValorCampos(sql)
                    If resp Is Nothing Then Return ""
                    ' The first element holds the requested column, because the query selects only
                    ' that one.
                    Return resp(0).ToString
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function
        End Class
    End Class
#Region "Permisos"
    ''' <summary>
    ''' Permission checks against S_Perfiles, where each permission is a column and each profile a
    ''' row.
    ''' </summary>
    Public Class __Permisos
        Private _core As __Core
        Public Sub New(core_ As __Core)
            _core = core_
        End Sub
        ''' <summary>
        ''' Uses the profile of the connection's signed-in identity.
        ''' </summary>
        Public Function TienePermisos(Variable As String, Optional DarMensaje As Boolean = False) As Boolean
            Return TienePermisos(_core.Conexion.Identificacion.Perfil, Variable, DarMensaje)
        End Function
        ''' <summary>
        ''' Returns the Boolean stored in the given column for the given profile. It returns False
        ''' when the core, the connection, the user code or the profile is missing, when the
        ''' permission name is not a single word, or when the query returns nothing.
        ''' </summary>
        Public Function TienePermisos(Perfil As String, Variable As String, Optional DarMensaje As Boolean = False) As Boolean
            Try
                If _core Is Nothing OrElse _core.Conexion Is Nothing Then Return False
                If _core.Identificacion.Usuario.Codigo Is Nothing Then Return False
                ' Users STR and SYSTEM, in any letter case, are granted every permission before
                ' the profile or permission name is even checked.
                Select Case _core.Identificacion.Usuario.Codigo.ToUpper
                    Case "STR", "SYSTEM"
                        'Dan todos los permisos y nunca se validan
                        Return True
                End Select

                If Perfil = "" Then Return False
                ' The permission name becomes a column name in the SQL, so only word characters
                ' are accepted, while the profile value is quoted through PonComillas.
                If Variable Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(Variable, "\A\w+\z") Then Return False
                Dim sql As String
                sql = "SELECT " & Variable & " FROM S_Perfiles WHERE PERFIL=" & _core.dbComunes.SQL.PonComillas(Perfil)

                Dim resp As Object()
                resp = _core.dbComunes.DimeValorCampos(sql)
                If resp Is Nothing Then
                    MsgBox("Error obteniendo permisos")
                    Return False
                End If

                Dim resp1 As Boolean
                resp1 = SL.__DB.__A_Boolean(resp(0))

                ' The message shows only on denial and only when asked for, so silent checks can
                ' drive the enabling of controls.
                If resp1 = False Then
                    If DarMensaje = True Then
                        MsgBox("No dispone de permisos para esta operación" & vbCrLf & Variable)
                    End If
                End If

                Return resp1
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function
    End Class
#End Region
#Region "__Tablas"
    ''' <summary>
    ''' Central place for the physical names of application tables.
    ''' </summary>
    Public Class __Tablas
        Public Sub New()
        End Sub
#Region "Nombres tablas"
        Public ReadOnly Property AlbVCab As String
            Get
                Return "TB_PEDIDOS"
            End Get
        End Property
        Public ReadOnly Property AlbVLin As String
            Get
                Return "TB_ELEM_PEDIDO"
            End Get
        End Property
        ''' <summary>
        ''' Each access builds a new __Tabla, so two reads are never the same object.
        ''' </summary>
        Public ReadOnly Property Terceros As __Tabla
            Get
                Return New __Tabla("TB_TERCEROS")
            End Get
        End Property

        ''' <summary>
        ''' A table of the company database by its name.
        ''' </summary>
        Public Class __Tabla
            Public ReadOnly Property Nombre As String
            Public Sub New(nombre_ As String)
                Nombre = nombre_
            End Sub
        End Class
#End Region

    End Class
#End Region
#Region "__Utilidades"
    Partial Public Class __Utilidades
        ''' <summary>
        ''' Created lazily on first access of erp and then reused for the life of this instance.
        ''' </summary>
        Private _erp As __Core.__Utilidades.__Erp
        Public ReadOnly Property erp As __Core.__Utilidades.__Erp
            Get
                If _erp Is Nothing Then _erp = New __Core.__Utilidades.__Erp(_core)
                Return _erp
            End Get
        End Property
        Private _Etiquetado As __Core.__Utilidades.__Etiquetado
        ''' <summary>
        ''' Created lazily like erp. ReiniciarEtiquetado discards it so that the next access builds
        ''' a fresh one.
        ''' </summary>
        Public ReadOnly Property Etiquetado As __Core.__Utilidades.__Etiquetado
            Get
                If _Etiquetado Is Nothing Then _Etiquetado = New __Core.__Utilidades.__Etiquetado(_core)
                Return _Etiquetado
            End Get
        End Property
        ''' <summary>
        ''' Drops the cached labelling helper. A new one is created with the core on the next
        ''' Etiquetado access.
        ''' </summary>
        Public Function ReiniciarEtiquetado() As Boolean
            Try
                _Etiquetado = Nothing
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        Private WithEvents _Dashboards As ZalsaNia.__Dashboard

        Public Sub New(core_ As __Core)
            _core = core_
        End Sub

#Region "Tag del formulario"
        ''' <summary>
        ''' Returns a form tag with the lowest free numeric suffix among the parent's MDI children.
        ''' For example, with children tagged P_1 and P_3 it returns P_2.
        ''' </summary>
        Public Function TagFormulario(ByRef FormPadre As System.Windows.Forms.Form, PrefijoTag As String) As String
            Try
                ' Without a parent there is nothing to check, and the bare prefix is returned
                ' without a suffix.
                If FormPadre Is Nothing Then Return PrefijoTag
                Dim i As Integer
                ' Each candidate number rescans all children, so the search is quadratic, but it
                ' stops at the first free number.
                For i = 1 To 1000
                    Dim FormEncontrado As Boolean = False
                    Dim frm As System.Windows.Forms.Form
                    For Each frm In FormPadre.MdiChildren
                        If frm.Tag IsNot Nothing Then
                            If frm.Tag.ToString = PrefijoTag & "_" & i.ToString Then
                                FormEncontrado = True
                                Exit For
                            End If
                        End If
                    Next
                    If FormEncontrado = False Then Return PrefijoTag & "_" & i
                Next
                ' Reached only when suffixes 1 to 1000 are all in use. The bare prefix is then
                ' returned.
                Return PrefijoTag
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return PrefijoTag
            End Try
        End Function

#End Region

#Region "Isertar valores en array"
        ''' <summary>
        ''' Appends a string to the list only if an equal string is not already there, found by a
        ''' linear scan. The result is True whether or not anything was added.
        ''' </summary>
        Public Function ArrayList_Add_SoloSiNoEsta(ByRef al As ArrayList, valor As String) As Boolean
            Dim Encontrado As Boolean = False

            Dim val_i As String
            For Each val_i In al
                If valor = val_i Then
                    Encontrado = True
                    Exit For
                End If
            Next
            If Not Encontrado Then al.Add(valor)

            Return True
        End Function
        ''' <summary>
        ''' Integer variant of the same rule. Each element is converted to Integer as the loop
        ''' visits it.
        ''' </summary>
        Public Function ArrayList_Add_SoloSiNoEsta(ByRef al As ArrayList, valor As Integer) As Boolean
            Dim Encontrado As Boolean = False

            Dim val_i As Integer
            For Each val_i In al
                If valor = val_i Then
                    Encontrado = True
                    Exit For
                End If
            Next
            If Not Encontrado Then al.Add(valor)

            Return True
        End Function
#End Region

        ''' <summary>
        ''' Applies up to five percentage discounts in cascade, each on the price left by the
        ''' previous one, using Decimal arithmetic.
        ''' </summary>
        Public Function DimePrecioNeto(precioBruto As Decimal, Optional pDto1 As Decimal = 0, Optional pDto2 As Decimal = 0, Optional pDto3 As Decimal = 0, Optional pDto4 As Decimal = 0, Optional pDto5 As Decimal = 0) As Decimal
            Dim precio As Decimal

            ' Cascading is not the same as adding the discounts: 100 with 10 % and 5 % gives 100 ×
            ' 0.9 × 0.95 = 85.5, not 85. A 100 % discount makes the price 0, and omitted discounts
            ' count as 0 %.
            precio = precioBruto * (1 - (pDto1 / 100)) * (1 - (pDto2 / 100)) * (1 - (pDto3 / 100)) * (1 - (pDto4 / 100)) * (1 - (pDto5 / 100))

            Return precio
        End Function
    End Class
#End Region

End Class
