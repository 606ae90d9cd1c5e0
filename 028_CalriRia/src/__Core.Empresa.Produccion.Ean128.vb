' Parses a GS1-128 style barcode into separate traceability values, which DimeDatos returns
' through its ByRef parameters, and maps stored lot rows to DatosTrazabilidad. Wrapped inputs are
' unwrapped and fed back into DimeDatos recursively: a "+C1" prefix, a "QR" record split on
' dashes, or an "EAN" bidon record. Plain input goes through a loop that reads a two-character AI
' and works out how many characters belong to it. That length comes from a fixed table, the
' configured FNC1 character, a per-AI configuration value or the company type, and the value is
' stored in the matching output. After the loop, a box SSCC built from IA 91 may be rewritten with
' the production date and used to look up a pallet. __Lotes creates its child collections on first
' access and copies a lot row's country, NRS and date columns into DatosTrazabilidad.
Imports SL
Imports StrExtensiones

Partial Public Class __Core

    Partial Public Class __Empresa


        Partial Public Class __Produccion


            'acceso por producciones
            Partial Public Class __Ean128

                ''' <summary>Esta funcion lee un código de barras del estandar GS1-128. Deberia poder leer cualquier cb con IA-AI
                ''' </summary>
                ''' <param name="codigoBarras">El código de barras tal cual es leido</param>
                ''' <param name="SSCC">El código SSCC analizado. Opcional, por defecto es ""</param>
                ''' <param name="ean128Id">El código analizado, lo deja asignado como si fuese un código Pale o CajaId. Opcional, por defecto es vacio</param>
                ''' <param name="respCodArticulo">El código de artículo analizado, es opcional, por defecto es ""</param>
                ''' <param name="respLote">El lote analizado, es opcional, por defecto es ""</param>
                ''' <param name="respFecha">La fecha de producción o envasado - es opcional, por defecto es ""</param>
                ''' <param name="respFechaCad">La fecha de caducidad analizada, es opcional, por defecto es ""</param>
                ''' <param name="respFechaConsumoPref">La fecha preferente de consumo analizada, es opcional, por defecto es ""</param>
                ''' <param name="respPeso">El peso analizado - es opcional, por defecto es 0</param>
                ''' <param name="respUds">La cantidad analizada - es opcional, por defecto es 0</param>
                ''' <param name="CodTercero">Código del tercero del que es juicio, si fuese necesario IA(420) u otros</param>
                ''' <param name="parte">Parte, en el caso de Gestadoras</param>
                ''' <param name="usuario">Usuario, en el caso que pudiera venir en el QR</param>
                ''' <param name="puesto">Puesto, en el caso que pudiera venir en el QR</param>
                ''' <param name="resp91">Resp91 - es opcional, por defecto es ""</param>
                ''' <param name="resp92">Resp92 - es opcional, por defecto es ""</param>
                ''' <param name="resp93">Resp93 - es opcional, por defecto es ""</param>
                ''' <param name="resp94">Resp94 - es opcional, por defecto es ""</param>
                ''' <param name="resp95">Resp95 - es opcional, por defecto es ""</param>
                ''' <param name="respPaisOri">El resp código del país de origen</param>
                ''' <param name="respPaisCri">El resp código del país de criadero</param>
                ''' <param name="respLineaProduccion">La resp linea de produccion</param>
                ''' <returns></returns>
                Public Function DimeDatos(ByVal codigoBarras As String,
                                        Optional ByRef SSCC As String = "",
                                        Optional ByRef ean128Id As String = "",
                                        Optional ByRef respCodArticulo As String = "",
                                        Optional ByRef respLote As String = "",
                                        Optional ByRef respFecha As String = "",
                                        Optional ByRef respFechaCad As String = "",
                                        Optional ByRef respFechaConsumoPref As String = "",
                                        Optional ByRef respPeso As Decimal = 0,
                                        Optional ByRef RespUds As Double = 0,
                                        Optional ByVal CodTercero As String = "",
                                        Optional ByRef parte As String = "",
                                        Optional ByRef usuario As String = "",
                                        Optional ByRef puesto As String = "",
                                        Optional ByRef resp91 As String = "",
                                        Optional ByRef resp92 As String = "",
                                        Optional ByRef resp93 As String = "",
                                        Optional ByRef resp94 As String = "",
                                        Optional ByRef resp95 As String = "",
                                        Optional ByRef respPaisOri As String = "",
                                        Optional ByRef respPaisCri As String = "",
                                        Optional ByRef respLineaProduccion As String = "") As Boolean
                    Try
                        Const NumLong_SSCC = 18


                        ' These three are cleared on every call, so they only carry values when
                        ' the input is a QR record; the recursive QR call does not forward them,
                        ' so its own reset does not erase what this level filled in.
                        parte = ""
                        usuario = ""
                        puesto = ""

                        ' The separator is read from configuration as an ASCII code on every call;
                        ' a value of 0 leaves it empty, which skips the InStr search below, so AIs
                        ' without a fixed length take the rest of the input.
                        Dim Ean128_AsciiSepFNC1 = ""
                        'Alguna versión de HW informa el valor de SEPARADOR FNC1 , lo resuelvo así
                        Dim codAsciiSepFNC1 = _core.ParametroConfiguracion("Ean128_AsciiSepFNC1").A_Integer
                        If codAsciiSepFNC1 <> 0 Then Ean128_AsciiSepFNC1 = Chr(codAsciiSepFNC1)

                        ' Set only by the IA 91 "SSCC-CAJA" branch; it enables the date-based SSCC
                        ' rewrite after the loop.
                        Dim DatoNuevo = False

                        Dim CodifEan128 = codigoBarras.Trim
                        ' Wrapper prefixes are only checked on inputs longer than four characters,
                        ' which gives the Substring(0, 3) tests room; shorter inputs go straight
                        ' to the AI loop.
                        If CodifEan128 <> "" AndAlso CodifEan128.Length > 4 Then 'Codigo Tipo EAN128
                            CodifEan128 = QuitarFNC1delComienzo(CodifEan128, Ean128_AsciiSepFNC1)
                            ' "+C1" is matched case-insensitively and only stripped; the rest
                            ' falls through to the AI loop.
                            If CodifEan128.Substring(0, 3).ToUpper = "+C1" Then 'Codigo Tipo EAN128
                                CodifEan128 = CodifEan128.Substring(3)
                            ElseIf CodifEan128.Substring(0, 2) = "QR" Then
                                CodifEan128 = CodifEan128.Substring(2)
                                ' Apostrophes become dashes, and successive Datos.VCad calls on
                                ' the same string take the pieces in order: the first two rejoin
                                ' as parte, the third is the nested code, the fourth is usuario,
                                ' and whatever remains in CodifEan128 is puesto.
                                CodifEan128 = CodifEan128.Replace("'", "-")
                                Dim Tmp = Datos.VCad(CodifEan128, "-")
                                parte = Datos.VCad(CodifEan128, "-")
                                parte = Tmp & "-" & parte
                                Dim SSCC_QR = Datos.VCad(CodifEan128, "-")
                                usuario = Datos.VCad(CodifEan128, "-")
                                puesto = CodifEan128
                                ' Only outputs up to CodTercero are forwarded, so resp91 to
                                ' resp95, the countries and the production line found in the inner
                                ' code are not returned to this caller.
                                Return DimeDatos(SSCC_QR, SSCC, ean128Id, respCodArticulo, respLote, respFecha,
                                                    respFechaCad, respFechaConsumoPref, respPeso, RespUds, CodTercero)
                            ElseIf CodifEan128.Length > 22 AndAlso CodifEan128.Substring(0, 3).ToUpper = "EAN" Then
                                'EAN128 de un protocolo transmitiendo bidones
                                'Hay que interpretarlo como un AI-02
                                'EANxxx-xxx se traduce a 02
                                CodifEan128 = CodifEan128.Substring(3)
                                ' The 13 characters after "EAN" are taken as the article code; the
                                ' length > 22 check leaves at least seven characters after them
                                ' for the "@"/"#" tests.
                                Dim Tmp = CodifEan128.Substring(0, 13)
                                CodifEan128 = CodifEan128.Substring(13)
                                ' If the remainder starts with neither "@" nor "#", no lot or line
                                ' is set.
                                If CodifEan128.Substring(0, 1) = "@" Then
                                    'SI contiene un "@" la parte de la izquierda es la linea de producción y la derecha el lote
                                    CodifEan128 = CodifEan128.Substring(1)
                                    ' Datos.VCad on "#" supplies the line, and whatever
                                    ' CodifEan128 holds afterwards becomes the lot.
                                    respLineaProduccion = Datos.VCad(CodifEan128, "#")
                                    respLote = CodifEan128
                                ElseIf CodifEan128.Substring(0, 1) = "#" Then
                                    'Si no contiene el "@" todo es lote
                                    CodifEan128 = CodifEan128.Substring(1)
                                    respLote = CodifEan128
                                End If
                                ' The 13 digits are rebuilt as AI 01 with a leading 9, e.g.
                                ' "0198412345678901" reads AI 01 = "98412345678901"; only
                                ' respCodArticulo is forwarded and CodTercero is not, so the
                                ' article lookup runs with an empty third party.
                                Return DimeDatos("019" & Tmp, , , respCodArticulo)
                            End If
                        End If
                        CodifEan128 = QuitarFNC1delComienzo(CodifEan128, Ean128_AsciiSepFNC1)
                        ' The loop stops when two or fewer characters remain, so a trailing
                        ' fragment of one or two characters is dropped without error.
                        Do While CodifEan128.Length > 2
                            Dim Ia = CodifEan128.Substring(0, 2)
                            CodifEan128 = CodifEan128.Substring(2)
                            Dim NumChar = 0
                            ' NumChar 0 means variable length at this point; the separator,
                            ' configuration or, for AI 10, the company type may still fix it.
                            Select Case Ia
                                Case "00" : NumChar = NumLong_SSCC
                                Case "10" : NumChar = 0
                                Case "01", "02" : NumChar = 14
                                Case "11", "13", "15" : NumChar = 6
                                Case "17" : NumChar = 6
                                ' Weights are only accepted with three or two decimals; any other
                                ' 31xx shows a message and returns False, leaving outputs already
                                ' filled by earlier AIs in place.
                                Case "31"
                                    If CodifEan128.Substring(0, 2) = "03" Then
                                        Ia &= "03"
                                        CodifEan128 = CodifEan128.Substring(2)
                                    ElseIf CodifEan128.Substring(0, 2) = "02" Then
                                        Ia &= "02"
                                        CodifEan128 = CodifEan128.Substring(2)
                                    Else
                                        MsgBox("Identificador de aplicación incorrecto (31" & CodifEan128.Substring(0, 2) & ")")
                                        Return False
                                    End If
                                    NumChar = 6
                                Case "37", "30" : NumChar = 4
                                ' Only "240", "422" and "423" get a length; a bare "24" or another
                                ' "42x" keeps its two-character AI and NumChar 0 and ends in Case
                                ' Else.
                                Case "24"
                                    If CodifEan128.Substring(0, 1) = "0" Then
                                        Ia &= "0"
                                        CodifEan128 = CodifEan128.Substring(1)
                                        NumChar = 7
                                    End If
                                Case "42"
                                    If CodifEan128.Substring(0, 1) = "2" Then
                                        Ia &= "2"
                                        CodifEan128 = CodifEan128.Substring(1)
                                        NumChar = 3
                                    ElseIf CodifEan128.Substring(0, 1) = "3" Then
                                        Ia &= "3"
                                        CodifEan128 = CodifEan128.Substring(1)
                                        NumChar = 3
                                    End If
                            End Select
                            ' InStr is 1-based, so a separator at position p leaves p-1
                            ' characters; it only shortens a fixed length or fixes a variable one,
                            ' e.g. NumChar 6 with the separator at position 5 cuts the value to
                            ' four characters.
                            If Ean128_AsciiSepFNC1 <> "" Then
                                Dim Dondeesta = InStr(CodifEan128, Ean128_AsciiSepFNC1)
                                If Dondeesta > 0 AndAlso (Dondeesta < NumChar OrElse NumChar = 0) Then
                                    NumChar = Dondeesta - 1
                                End If
                            End If
                            ' A configured length such as "Ean128_Long_IA10" is consulted only
                            ' when no length is known yet; a negative value selects the
                            ' keep-the-tail mode below.
                            If NumChar = 0 Then
                                Dim tmp = _core.ParametroConfiguracion("Ean128_Long_IA" & Ia).A_Integer
                                If tmp <> 0 Then NumChar = tmp
                            End If
                            ' The lot defaults to 12 characters when EsECM is true and to 6
                            ' otherwise, only if neither the separator nor configuration gave a
                            ' length.
                            If NumChar = 0 AndAlso Ia = "10" Then
                                If _core.Sistema.Empresa.EsECM Then NumChar = 12 Else NumChar = 6
                            End If
                            Dim VIa = ""
                            If NumChar > 0 Then
                                ' When the remainder is no longer than NumChar it is taken whole,
                                ' so a short final field is accepted.
                                If Len(CodifEan128) > NumChar Then
                                    VIa = CodifEan128.Substring(0, NumChar)
                                    CodifEan128 = CodifEan128.Substring(NumChar)
                                    CodifEan128 = QuitarFNC1delComienzo(CodifEan128, Ean128_AsciiSepFNC1)
                                Else
                                    VIa = QuitarFNC1delComienzo(CodifEan128, Ean128_AsciiSepFNC1)
                                    CodifEan128 = ""
                                End If
                            ElseIf NumChar < 0 Then
                                ' Negative length: the whole remainder is taken and only its last
                                ' -NumChar characters are kept, e.g. NumChar -8 on "0000123456789"
                                ' leaves "23456789".
                                VIa = QuitarFNC1delComienzo(CodifEan128, Ean128_AsciiSepFNC1)
                                CodifEan128 = ""
                                If Len(VIa) > -NumChar Then
                                    VIa = VIa.Substring(VIa.Length + NumChar)
                                End If
                            ElseIf NumChar = 0 Then
                                ' With no length from any source the value runs to the end, so no
                                ' AI after it is read separately.
                                VIa = CodifEan128
                                CodifEan128 = ""
                            End If
                            VIa = VIa.Trim
                            Select Case Ia
                                Case "00"
                                    SSCC = VIa
                                    ' From an 18-character SSCC the first five characters are
                                    ' dropped and the remaining 13 become ean128Id.
                                    If Len(VIa) >= NumLong_SSCC Then
                                        ean128Id = SSCC.Substring(5)
                                    End If
                                Case "01", "02"
                                    ' codigoBarras is overwritten with the GTIN, so a log written
                                    ' for a later unknown AI shows this value instead of the
                                    ' scanned text.
                                    codigoBarras = VIa
                                    respCodArticulo = _core.Empresa.Articulos.DimeArticuloEan(CodTercero, codigoBarras)
                                Case "10"
                                    respLote = VIa
                                Case "11", "13"
                                    respFecha = TraduceFecha(VIa)
                                Case "15"
                                    respFechaConsumoPref = TraduceFecha(VIa)
                                Case "17"
                                    respFechaCad = TraduceFecha(VIa)
                                Case "3103"
                                    ' "001250" gives 1.25 here and 12.5 under 3102.
                                    respPeso = VIa.A_Decimal / 1000
                                Case "3102"
                                    respPeso = VIa.A_Decimal / 100
                                Case "37", "30"
                                    ' A non-numeric quantity is ignored and RespUds keeps its
                                    ' previous value.
                                    If VIa <> "" AndAlso IsNumeric(VIa) Then RespUds = VIa.A_Double
                                Case "422"
                                    respPaisOri = VIa
                                    If respPaisOri <> "" Then
                                        respPaisOri = _core.Empresa.Paises.DimeCodigoPais(respPaisOri, "Pais", "", "", False)
                                    End If
                                Case "423"
                                    respPaisCri = VIa
                                    If respPaisCri <> "" Then
                                        respPaisCri = _core.Empresa.Paises.DimeCodigoPais(respPaisCri, "Pais", "", "", False)
                                    End If
                                Case "91"
                                    'IF 91
                                    resp91 = VIa
                                    ' "ID" copies IA 91 into ean128Id. "SSCC-CAJA" left-pads it
                                    ' with zeros to 18 characters, keeping the rightmost 18, and
                                    ' only when no SSCC was read before it, e.g. "123" becomes
                                    ' "000000000000000123". Any other setting uses it as ean128Id
                                    ' only if it has 13 characters and ProduccionElementos.Existe
                                    ' accepts it.
                                    Select Case _core.ParametroConfiguracion("Ean128_IA91").ToUpper
                                        Case "ID"
                                            ean128Id = resp91
                                        Case "SSCC-CAJA" 'Para cajas estandar multiproducto
                                            If SSCC = "" AndAlso VIa <> "" Then
                                                SSCC = Right(StrDup(NumLong_SSCC, "0") & VIa, NumLong_SSCC)
                                                DatoNuevo = True
                                            End If
                                        Case Else
                                            If resp91.Length = 13 AndAlso _core.Empresa.ProduccionElementos.Existe(resp91, "", "", "", False, False) Then
                                                ean128Id = resp91
                                            End If
                                    End Select
                                Case "92"
                                    'IF 92
                                    resp92 = VIa
                                Case "93"
                                    'IF 93
                                    resp93 = VIa
                                Case "94"
                                    'IF 94
                                    resp94 = VIa
                                ' IA 99 is consumed and discarded.
                                Case "99"
                                    'IF 99
                                Case "240"
                                    ' The article code is normalized to six characters: a
                                    ' seven-character value starting with "0" loses that zero, and
                                    ' shorter values are left-padded with zeros.
                                    If VIa.Length = 7 AndAlso VIa.Substring(0, 1) = "0" Then
                                        VIa = VIa.Substring(1)
                                    End If
                                    If VIa.Length < 6 Then
                                        VIa = StrDup(6 - VIa.Length, "0") & VIa
                                    End If
                                    ' After the date and lot are derived, SSCC is cleared, so the
                                    ' caller gets an empty SSCC while an ean128Id taken from AI 00
                                    ' stays.
                                    respCodArticulo = VIa
                                    If respFecha = "" Then
                                        ' The date is cut from fixed positions of an SSCC read
                                        ' earlier in the same code, e.g. "008309241105000000"
                                        ' gives "05/11/2024 08:30"; with no AI 00 before AI 240
                                        ' SSCC is empty, Substring throws and the Catch returns
                                        ' False.
                                        Dim _Dia = SSCC.Substring(1, 2)
                                        Dim _Hora = SSCC.Substring(3, 2)
                                        Dim _Anyo = "20" & SSCC.Substring(6, 2)
                                        Dim _Mes = SSCC.Substring(8, 2)
                                        Dim _Dias = SSCC.Substring(10, 2)
                                        respFecha = _Dias & "/" & _Mes & "/" & _Anyo & " " & _Dia & ":" & _Hora
                                    End If
                                    If respLote = "" Then
                                        ' The lot is built from the Julian-day text of that date
                                        ' plus the "IncrLoteExpLector" suffix, only if no AI 10
                                        ' came first and the built text parses as a date.
                                        If IsDate(respFecha) Then
                                            respLote = Datos.Fecha.DiaJuliano_s(CDate(respFecha))
                                            respLote = respLote & _core.ParametroConfiguracion("IncrLoteExpLector")
                                        End If
                                    End If
                                    'IF 240 - Se incluye desde Ean 128 para IDs Atípicos que terminaban por 240 un pale
                                    SSCC = ""
                                ' Unknown AIs are logged and reported but do not stop parsing;
                                ' with length 0 they take the rest of the input unless a separator
                                ' or configured length limits them.
                                Case Else
                                    _core.Utilidades.RegistrarLog("Ean128", "Codigo leido:" & codigoBarras &
                                                                   "Error: IA(" & Ia & ") ignorado " & VIa, False, Nothing)
                                    SW.Util.DarMensaje("IA(" & Ia & ") ignorado " & VIa)
                            End Select
                            CodifEan128 = CodifEan128.Trim
                        Loop
                        If DatoNuevo Then
                            ' This runs after the loop, so the date may come from an AI 11/13
                            ' placed before or after IA 91. Example: "000000000000000123" with
                            ' respFecha parsing to 5 Nov 2024 becomes "202411050000000123", and a
                            ' pallet found for it replaces ean128Id.
                            If SSCC.Length = NumLong_SSCC AndAlso SSCC.Substring(0, 8) = "00000000" AndAlso IsDate(respFecha) Then
                                SSCC = Format(CDate(respFecha), "yyyyMMdd") & SSCC.Substring(8)
                                'Buscamos un Pale con esta caja
                                Dim IdPale = _core.Empresa.ProduccionElementos.IdDadoPale(SSCC, False, True)
                                If IdPale <> "" Then ean128Id = IdPale
                            End If
                        End If
                        ' Only the plain path reaches this, so a lot set by the EAN wrapper before
                        ' its early return is not upper-cased.
                        If _core.ParametroConfiguracion("Ean128LoteMayusculas").A_Boolean Then respLote = respLote.ToUpper
                        Return True
                    Catch ex As Exception
                        ' Any exception is shown to the user and reported as False; outputs
                        ' assigned before the failure keep their values.
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function

            End Class


            Partial Public Class __Lotes
                Inherits NorsaNia.__Maestro

                ''' <summary>
                ''' Set in the constructor and passed to each child collection when it is first
                ''' created.
                ''' </summary>
                Private _core As __Core

                Private _LotesEncolados As __Core.__Empresa.__Produccion.__LotesEncolados
                Private _TiposLotes As __Core.__Empresa.__Produccion.__TiposLotes
                Private _CriteriosCambioLote As __Core.__Empresa.__Produccion.__CriteriosCambioLote

                Public ReadOnly Property TiposLotes As __Core.__Empresa.__Produccion.__TiposLotes
                    Get
                        ' Each child collection is created on first access and reused afterwards;
                        ' all three share this instance's _core.
                        If _TiposLotes Is Nothing Then _TiposLotes = New __Core.__Empresa.__Produccion.__TiposLotes(_core)
                        Return _TiposLotes
                    End Get
                End Property

                Public ReadOnly Property CriteriosCambioLote As __Core.__Empresa.__Produccion.__CriteriosCambioLote
                    Get
                        If _CriteriosCambioLote Is Nothing Then _CriteriosCambioLote = New __Core.__Empresa.__Produccion.__CriteriosCambioLote(_core)
                        Return _CriteriosCambioLote
                    End Get
                End Property

                Public ReadOnly Property LotesEncolados As __Core.__Empresa.__Produccion.__LotesEncolados
                    Get
                        If _LotesEncolados Is Nothing Then _LotesEncolados = New __Core.__Empresa.__Produccion.__LotesEncolados(_core)
                        Return _LotesEncolados
                    End Get
                End Property

                Public Sub New(ByVal core_ As __Core)
                    ' The base data access is given table "P_Lotes", key "IdLote", column "Lote"
                    ' and the audit column names; _core is assigned only after MyBase.New returns,
                    ' because VB requires the base call first.
                    MyBase.New(core_.Conexion, "Lotes",
                               NorsaNia.__Maestro.Crear_DD("P_Lotes", "LT", "IdLote", "Lote", "", "UsuarioCrea", "FechaCrea",
                                                               "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion",
                                                               "Observaciones", True, 15),
                               "Lotes", 5, NorsaNia.__Conexion.BasesDeDatos.Empresa)
                    _core = core_
                End Sub

                Public Function DimeDatosTrazabilidad(ByVal idLote As Integer) As DatosTrazabilidad
                    ' A missing lot gives Nothing rather than an exception.
                    Dim dr = Me.DataRow(idLote)
                    If dr Is Nothing Then Return Nothing
                    Return DimeDatosTrazabilidad(dr)
                End Function

                ''' <summary>
                ''' The integer overload delegates here; a Nothing row also gives Nothing.
                ''' </summary>
                Public Function DimeDatosTrazabilidad(ByVal dr As DataRow) As DatosTrazabilidad
                    If dr Is Nothing Then Return Nothing
                    Dim r As New DatosTrazabilidad
                    ' ToString turns DBNull columns into empty strings; a column name absent from
                    ' the row throws.
                    r.PaisOri = dr("PaisOri").ToString
                    r.PaisCri = dr("PaisCri").ToString
                    r.PaisMat = dr("PaisMat").ToString
                    r.PaisDes = dr("PaisDes").ToString
                    r.NRS_Mat = dr("NrsMat").ToString
                    r.NRS_Des = dr("NrsDes").ToString
                    ' CDate(Nothing) is Date's default value, 01/01/0001, used as "no date";
                    ' FechaNac is never read from the row.
                    r.FechaNac = CDate(Nothing)
                    ' Non-date or DBNull values fall back to that same default.
                    If IsDate(dr("FechaMat")) Then r.FechaMat = CDate(dr("FechaMat")) Else r.FechaMat = CDate(Nothing)
                    If IsDate(dr("FechaDes")) Then r.FechaDes = CDate(dr("FechaDes")) Else r.FechaDes = CDate(Nothing)
                    Return r
                End Function


            End Class


        End Class

    End Class

End Class
