' Looks up and maintains parties (customers and suppliers): it blocks them, checks whether they
' are blocked, resolves their VAT regime, payment form and payment day, and searches for them by
' code, name, contact data or tax id. The lookups fall back in order from a centre-level value, to
' the party's own column, to a company-wide default. The purchase/sale flag picks which columns
' and views are used. DimeTercero and DimeTerceroCentro search in memory over tables built by
' CargarDataTableTerceros, whose active-only results are kept in z_DT_Proveedores and
' z_DT_Clientes and shared by every later search. __EventosTercero exposes read-only party values,
' with a default for the tariff.
Imports StrExtensiones
Imports System.Windows.Forms
Imports SW


Partial Public Class __Core

    Partial Public Class __Empresa

        Partial Public Class __Terceros
            Inherits NorsaNia.__Maestro

            ''' <summary>
            ''' Returns True when the party ends up blocked, including when it already was. It
            ''' returns False when the "BLOQUEO" admin key is refused, the code has no name, the
            ''' update fails or an exception is raised. The block is stored as FECHA_BLOQUEO set to
            ''' the current time plus MOTIVO_BLOQUEO.
            ''' </summary>
            Public Function BloquearTercero(ByRef CodTercero As String,
                                                    Optional ByRef Motivo As String = "") As Boolean
                Try
                    ' A refused key returns at once, before the party is looked up, so nothing is
                    ' read or written.
                    If _core.ClaveAdministradorOK("", "BLOQUEO") = False Then Return False
                    ' An empty name is taken to mean the code does not exist; the message shows
                    ' only the code between question marks.
                    If DimeNombre(CodTercero) = "" Then
                        MsgBox("¿" & CodTercero & "?")
                        Return False
                    End If
                    ' A block is detected only by FECHA_BLOQUEO holding a date. Null or empty
                    ' means not blocked, so MOTIVO_BLOQUEO alone does not count.
                    Dim SQL As String = "SELECT FECHA_BLOQUEO FROM " & _core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas("'")
                    If IsDate(_DB.DimeValorCampo(SQL)) Then
                        Util.DarMensaje("Ya estaba bloqueado")
                        Return True
                    End If
                    ' InputBox returns an empty string when cancelled, so the block still goes
                    ' ahead and the stored reason is just the user code followed by "-".
                    If Motivo = "" Then
                        Motivo = InputBox("Motivo del bloqueo:")
                    End If
                    ' Stored as "user-reason", cut to 50 characters; EstaBloqueado shows the user
                    ' part before the "-". Example: user ADM, reason Impago gives ADM-Impago. The
                    ' caller's Motivo receives this value; Actualizar takes the values as they are.
                    Motivo = AjustaLongitud(_core.Identificacion.Usuario.Codigo & "-" & Motivo, 50, False)
                    ' Both columns are written in one call with Now as the block timestamp; only a
                    ' True result is reported as success.
                    If Actualizar(CodTercero, {"FECHA_BLOQUEO", "MOTIVO_BLOQUEO"}, New Object() {Now, Motivo}, Nothing, "", False, False, True) = True Then
                        MsgBox(CodTercero & " bloqueado")
                        Return True
                    Else
                        MsgBox("Error al bloquear " & CodTercero)
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                End Try
                Return False
            End Function

            ''' <summary>
            ''' Returns True when the party must be treated as blocked. A block can be waived for
            ''' this call only, by entering the admin key. The stored block is never cleared here,
            ''' so the next call asks again.
            ''' </summary>
            Public Function EstaBloqueado(ByVal codTercero As String,
                                                    Optional ByVal NoPermitirDesbloquear As Boolean = False,
                                                    Optional ByVal omitirMensaje As Boolean = False) As Boolean
                Try
                    Dim SQL As String = "SELECT FECHA_BLOQUEO,MOTIVO_BLOQUEO FROM " & _core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" &
                            _DB.SQL.PonComillas(codTercero)
                    Dim V As Object() = _DB.DimeValorCampos(SQL)
                    ' With no values back, the party counts as blocked, so an unknown code is
                    ' never let through as unblocked.
                    If V Is Nothing Then Return True
                    ' DBNull.ToString gives an empty string, so a null FECHA_BLOQUEO means not
                    ' blocked.
                    If V(0).ToString = "" Then Return False

                    ' With NoPermitirDesbloquear set and omitirMensaje clear, a short message
                    ' appears and True is returned. With omitirMensaje set, True is returned
                    ' silently. In both cases no admin key is offered.
                    If NoPermitirDesbloquear Or omitirMensaje Then
                        If omitirMensaje = False Then
                            MsgBox("El tercero " & codTercero & " está bloqueado" & vbCrLf &
                                   DimeNombre(codTercero))
                        End If
                        Return True
                    End If

                    Dim Motivo As String = V(1).ToString
                    Dim Msg As String = "El tercero " & codTercero & " está bloqueado." & vbCrLf

                    ' Only this path shows the date, user and reason. The Motivo line shows the
                    ' whole stored text, including the user prefix.
                    Msg &= "Fecha de bloqueo: " & Format(V(0), "dd/MM/yyyy HH:mm") & vbCrLf
                    Msg &= "Usuario: " & SL.Datos.VCad(Motivo, "-") & vbCrLf
                    Msg &= "Motivo: " & Motivo & vbCrLf

                    ' The assembled details are passed as the prompt text for the admin key. A
                    ' correct key returns False, which lets the caller carry on as if unblocked.
                    If _core.ClaveAdministradorOK(Msg, "BLOQUEO") = True Then Return False

                    Return True

                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return True 'Mejor ser precavidos y tomarlo bloqueado
                End Try
            End Function

            ''' <summary>
            ''' Reads a boolean field of the party that says whether a contract is required. The
            ''' purchase flag chooses AlbCContrato, the sale flag AlbVContrato.
            ''' </summary>
            Public Function RequiereContrato(esCompra As Boolean, codTercero As String) As Boolean

                Dim CampoEvdebex As String
                If esCompra Then
                    CampoEvdebex = "AlbCContrato"
                Else
                    CampoEvdebex = "AlbVContrato"
                End If
                Return ValorCampo_bool(codTercero, CampoEvdebex)

            End Function

            ''' <summary>
            ''' Resolves the VAT regime in two steps: first the centre/party value for the
            ''' direction, then the company default for purchases or sales. The result is trimmed,
            ''' and an empty string is returned if an exception is raised.
            ''' </summary>
            Public Function DimeRegIva(EsCompra As Boolean,
                                       CodTercero As String,
                                       Optional CodCentro As String = "",
                                       Optional TipoTercero As String = "") As String
                Try

                    Dim CampoReg As String
                    If EsCompra Then
                        CampoReg = "RegIvaCompra"
                    Else
                        CampoReg = "RegIvaVenta"
                    End If
                    ' Type, party code and centre are passed through as given, even when the
                    ' optional ones are empty.
                    Dim RegIva As String = _core.Empresa.Centros.DimeDatoTerceroCentro_s(TipoTercero, CodTercero, CodCentro, CampoReg)

                    ' Only an empty string triggers the fallback; a value made only of spaces is
                    ' kept here and then trimmed to empty on return.
                    If RegIva = "" Then RegIva = _core.Sistema.Empresa.RegIva(EsCompra)

                    Return RegIva.Trim

                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Three-level fallback: centre FORMA_PAGO, then the party's FORMA_PAGO_PRO (purchases)
            ''' or FORMA_PAGO (sales), then the company setting FormaPagoCompra or FormaPagoVenta.
            ''' Example: centre empty and supplier FORMA_PAGO_PRO = "30D" gives "30D" without
            ''' reaching the company setting. There is no Try, so exceptions reach the caller.
            ''' </summary>
            Public Function DimeFormaPago(EsCompra As Boolean,
                                        CodTercero As String,
                                        Optional CodCentro As String = "",
                                        Optional TipoTercero As String = "") As String

                ' This centre lookup uses DimeDatoCentro_s, while DimeRegIva uses
                ' DimeDatoTerceroCentro_s.
                Dim FormaPago As String = _core.Empresa.Centros.DimeDatoCentro_s(TipoTercero, CodTercero, CodCentro, "FORMA_PAGO")
                If FormaPago = "" Then
                    If EsCompra Then
                        FormaPago = _core.Empresa.Terceros.ValorCampo_s(CodTercero, "FORMA_PAGO_PRO", False)
                    Else
                        FormaPago = _core.Empresa.Terceros.ValorCampo_s(CodTercero, "FORMA_PAGO", False)
                    End If
                End If

                If FormaPago = "" Then
                    If EsCompra Then
                        FormaPago = _core.Sistema.Empresa.DimeValorCampo("FormaPagoCompra")
                    Else
                        FormaPago = _core.Sistema.Empresa.DimeValorCampo("FormaPagoVenta")
                    End If
                End If

                Return FormaPago
            End Function

            ''' <summary>
            ''' Same first two levels as DimeFormaPago, using DIA_PAGO or DIA_PAGO_PRO, but with no
            ''' company-level default. It can therefore return an empty string.
            ''' </summary>
            Public Function DimeDiaPago(EsCompra As Boolean,
                                        CodTercero As String,
                                        Optional CodCentro As String = "",
                                        Optional TipoTercero As String = "") As String

                Dim DiaPago As String = _core.Empresa.Centros.DimeDatoCentro_s(TipoTercero, CodTercero, CodCentro, "DIA_PAGO")
                If DiaPago = "" Then
                    If EsCompra Then
                        DiaPago = _core.Empresa.Terceros.ValorCampo_s(CodTercero, "DIA_PAGO_PRO", False)
                    Else
                        DiaPago = _core.Empresa.Terceros.ValorCampo_s(CodTercero, "DIA_PAGO", False)
                    End If
                End If
                Return DiaPago
            End Function

            ''' <summary>
            ''' Searches the customer or supplier table and returns how many rows matched at the
            ''' first stage that found any. It fills the ByRef outputs from the first of those rows.
            ''' The stages run from exact code through names, address, phones and tax id. The caller
            ''' gets the filtered view through DV. Zero means nothing was found, or an error
            ''' occurred.
            ''' </summary>
            Public Function DimeTercero(EsCompra As Boolean,
                                        Dato As String,
                                        Optional ByRef CodTercero As String = "",
                                        Optional ByRef Nombre As String = "",
                                        Optional ByRef TipoTercero As String = "",
                                        Optional ByRef RegIva As String = "",
                                        Optional ByRef TipIva As String = "",
                                        Optional ByRef PDto1 As Double = 0,
                                        Optional ByRef PDto2 As Double = 0,
                                        Optional ByRef PDto3 As Double = 0,
                                        Optional ByRef PRappel As Double = 0,
                                        Optional ByRef PProntoPago As Double = 0,
                                        Optional ByRef FormaPago As String = "",
                                        Optional ByRef Tarifa As String = "",
                                        Optional ByRef Moneda As String = "",
                                        Optional ByRef AplicarTasas As Boolean = False,
                                        Optional ByRef CentroCoste As String = "",
                                        Optional ByRef SoloSusArticulos As Boolean = False,
                                        Optional ByRef DV As DataView = Nothing,
                                        Optional PermitirInactivos As Boolean = False,
                                        Optional ByRef FechaBloqueo As String = "",
                                        Optional ByRef PorcRetencion As Double = 0,
                                        Optional ByRef CentroCoste2 As String = "",
                                        Optional ByRef CentroCoste3 As String = "") As Integer

                Try

                    ' These outputs are cleared so a failed search does not leave old values
                    ' behind. CodTercero, TipoTercero, the percentages, Moneda and the cost
                    ' centres keep whatever the caller passed in.
                    Nombre = ""
                    RegIva = ""
                    TipIva = ""
                    FormaPago = ""
                    Tarifa = ""

                    FechaBloqueo = ""

                    Dato = Dato.Trim
                    ' Removing quotes keeps the value from ending the string literal in the
                    ' RowFilter expressions built below. Example: O'Brien becomes OBrien.
                    Dato = Dato.Replace("'", "")       'Por si hay solicitudes de usuarios sin confianza

                    ' The empty check runs before CodTercero can replace Dato, so an empty Dato
                    ' returns 0 even when a code is supplied.
                    If Dato = "" Then Return 0

                    ' Normally this is the shared cached table, so every search sees the rows as
                    ' they were when it was first loaded.
                    Dim DT As DataTable = CargarDataTableTerceros(EsCompra, PermitirInactivos)
                    If DT Is Nothing Then Return 0

                    Dim CadBusq As String = ""

                    Dim Encontrados As Integer = 0

                    ' A new view replaces whatever DV the caller passed. On return it carries the
                    ' filter of the last stage tried.
                    DV = New DataView
                    DV.Table = DT

                    ' A supplied code takes over the search text, so the exact-code stage looks
                    ' for that code.
                    If CodTercero <> "" Then Dato = CodTercero
                    ' The type column matches the one CargarDataTableTerceros selects for the same
                    ' direction.
                    If TipoTercero <> "" Then
                        Dim campoTipo As String
                        If EsCompra Then campoTipo = "COD_TIPO_P" Else campoTipo = "COD_TIPO_DEFECTO"
                        If CadBusq <> "" Then CadBusq &= " AND "
                        CadBusq &= campoTipo & "=" & TipoTercero.SQL_EntreComillas("'")
                    End If
                    ' Setting RowFilter replaces any earlier filter. Copying the type-filtered
                    ' rows to a new table keeps that restriction through every later stage, and
                    ' leaves the cached table untouched.
                    If CadBusq <> "" Then
                        DV.RowFilter = CadBusq
                        DT = DV.ToTable
                        DV.Table = DT
                    End If

                    ' An exact code match is tried first; when it finds a row, none of the looser
                    ' stages run.
                    DV.RowFilter = "COD_TERCERO=" & Dato.SQL_EntreComillas("'")

                    If DV.Count = 0 Then

                        Dim CadLike As String
                        ' The % on both sides makes each LIKE a contains test. DataView
                        ' comparisons ignore case unless the table is set to be case sensitive.
                        CadLike = "%" & Dato & "%"
                        CadLike = CadLike.SQL_EntreComillas("'")
                        Dim Cad As String

                        Cad = "(COD_TERCERO LIKE " & CadLike & ")"
                        Cad &= " OR (NOMBRE LIKE " & CadLike & ")"
                        Cad &= " OR (RAZON_SOCIAL LIKE " & CadLike & ")"
                        Cad &= " OR (OTRO_NOMBRE LIKE " & CadLike & ")"

                        Cad &= " OR (EMAIL LIKE " & CadLike & ")"
                        Cad &= " OR (WWW LIKE " & CadLike & ")"

                        DV.RowFilter = Cad

                        ' Each later stage runs only if the previous one matched nothing, so a
                        ' name hit stops the search before address, phone or tax id are tried.
                        If DV.Count = 0 Then

                            DV.RowFilter = "DIRECCION LIKE " & CadLike

                            If DV.Count = 0 Then

                                ' Labels and separators are stripped from the pattern for the
                                ' phone stages. Longer words are removed before "TEL" so
                                ' "TELEFONO" goes as a whole. Replace is case-sensitive, so only
                                ' upper-case labels are removed. Example: "TEL: 91 555-12-34"
                                ' becomes %915551234%. This matches because the dots were already
                                ' removed from the phone columns when the table was loaded.
                                CadLike = CadLike.Replace("TELÉFONO", "")
                                CadLike = CadLike.Replace("TELEFONO", "")
                                CadLike = CadLike.Replace("FAX", "")
                                CadLike = CadLike.Replace("TFNO", "")
                                CadLike = CadLike.Replace("TELEF", "")
                                CadLike = CadLike.Replace("TEL", "")
                                CadLike = CadLike.Replace(":", "")
                                CadLike = CadLike.Replace(" ", "")
                                CadLike = CadLike.Replace(".", "")
                                CadLike = CadLike.Replace("-", "")
                                CadLike = CadLike.Replace("/", "")
                                DV.RowFilter = "TELEFONO1 LIKE " & CadLike

                                If DV.Count = 0 Then
                                    DV.RowFilter = "TELEFONO2 LIKE " & CadLike

                                    If DV.Count = 0 Then
                                        DV.RowFilter = "FAX LIKE " & CadLike

                                        If DV.Count = 0 Then
                                            ' The pattern keeps the phone-stage removals, and is
                                            ' upper-cased before the tax-id labels are stripped.
                                            ' Example: "nif:b-1234" has become %nifb1234%, then
                                            ' %NIFB1234%, and searches as %B1234%.
                                            CadLike = CadLike.ToUpper
                                            CadLike = CadLike.Replace("NIF", "")
                                            CadLike = CadLike.Replace("N.I.F.", "")
                                            CadLike = CadLike.Replace("CIF", "")
                                            CadLike = CadLike.Replace("C.I.F.", "")

                                            DV.RowFilter = "NIF LIKE " & CadLike

                                        End If

                                    End If

                                End If

                            End If


                        End If

                    End If

                    ' The count is taken from whichever filter is active last, so a count above 1
                    ' means an ambiguous match. Only row 0 fills the outputs.
                    Encontrados = DV.Count
                    If Encontrados > 0 Then

                        ' Positions 0 and 1 are COD_TERCERO and NOMBRE because of the column order
                        ' in the SELECT of CargarDataTableTerceros.
                        CodTercero = DV(0)(0).ToString
                        Nombre = DV(0)(1).ToString
                        If EsCompra Then
                            RegIva = DV(0)("RegIvaCompra").ToString.Trim
                            TipoTercero = DV(0)("COD_TIPO_P").ToString
                        Else
                            RegIva = DV(0)("RegIvaVenta").ToString.Trim
                            TipoTercero = DV(0)("COD_TIPO_DEFECTO").ToString
                        End If

                        PDto1 = _core.dbE.A_Double(DV(0)("PORC_DESCUENTO"))
                        PDto2 = _core.dbE.A_Double(DV(0)("P_DTO_PROMO"))
                        PDto3 = _core.dbE.A_Double(DV(0)("P_DTO_ESPECIAL"))
                        PRappel = _core.dbE.A_Double(DV(0)("PORC_RAPPEL"))
                        PProntoPago = _core.dbE.A_Double(DV(0)("PORC_DTO_PP"))
                        PorcRetencion = _core.dbE.A_Double(DV(0)("PORC_RETENCION"))
                        FormaPago = DV(0)("FORMA_PAGO").ToString
                        Tarifa = DV(0)("TARIFA").ToString
                        Moneda = DV(0)("DIVISA").ToString
                        AplicarTasas = _core.dbE.A_Boolean(DV(0)("CH_APLICAR_TASAS"))
                        If EsCompra Then
                            CentroCoste = DV(0)("CENTRO_COSTE_PRO").ToString
                            CentroCoste2 = DV(0)("CENTRO_COSTE_PRO2").ToString
                            CentroCoste3 = DV(0)("CENTRO_COSTE_PRO3").ToString
                        Else
                            CentroCoste = DV(0)("CENTRO_COSTE").ToString
                            CentroCoste2 = DV(0)("CENTRO_COSTE2").ToString
                            CentroCoste3 = DV(0)("CENTRO_COSTE3").ToString
                        End If
                        SoloSusArticulos = _core.dbE.A_Boolean(DV(0)("SOLO_SUS_ARTICULOS"))
                        ' FechaBloqueo stays empty unless the column holds a date; "d" formats it
                        ' as a short date in the current culture.
                        If IsDate(DV(0)("FECHA_BLOQUEO")) Then
                            FechaBloqueo = Format(DV(0)("FECHA_BLOQUEO"), "d")
                        End If

                    Else

                        If Dato.Length > 10 Then Return Encontrados
                    End If

                    Return Encontrados


                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return 0
                End Try

            End Function

            ''' <summary>
            ''' Without a centre code or centre text, the call goes to DimeTercero, using
            ''' DatoTercero or, if that is empty, CodTercero. Otherwise it goes to the centre search
            ''' with DatoCentro. That path does not use DatoTercero and does not fill FechaBloqueo,
            ''' SoloSusArticulos or DV.
            ''' </summary>
            Public Function DimeTerceroCentro(EsCompra As Boolean,
                                        DatoTercero As String, DatoCentro As String,
                                        Optional ByRef CodTercero As String = "",
                                        Optional ByRef CodCentro As String = "",
                                        Optional ByRef TipoTercero As String = "",
                                        Optional ByRef NombreTercero As String = "",
                                        Optional ByRef NombreCentro As String = "",
                                        Optional ByRef RegIva As String = "",
                                        Optional ByRef CodIva As String = "",
                                        Optional ByRef PDto1 As Double = 0,
                                        Optional ByRef PDto2 As Double = 0,
                                        Optional ByRef PDto3 As Double = 0,
                                        Optional ByRef PRappel As Double = 0,
                                        Optional ByRef PProntoPago As Double = 0,
                                        Optional ByRef FormaPago As String = "",
                                        Optional ByRef Tarifa As String = "",
                                        Optional ByRef Moneda As String = "",
                                        Optional ByRef AplicarTasas As Boolean = False,
                                        Optional ByRef CentroCoste As String = "",
                                        Optional ByRef SoloSusArticulos As Boolean = False,
                                        Optional ByRef DV As DataView = Nothing,
                                        Optional PermitirInactivos As Boolean = False,
                                        Optional ByRef FechaBloqueo As String = "",
                                        Optional ByRef PorcRetencion As Double = 0,
                                        Optional ByRef CentroCoste2 As String = "",
                                        Optional ByRef CentroCoste3 As String = "") As Integer

                Try

                    ' The centre branch is chosen if either CodCentro or DatoCentro is non-empty.
                    If CodCentro = "" And DatoCentro = "" Then
                        If DatoTercero = "" Then DatoTercero = CodTercero
                        Return DimeTercero(EsCompra, DatoTercero,
                                           CodTercero, NombreTercero, TipoTercero, RegIva, CodIva,
                                           PDto1, PDto2, PDto3, PRappel, PProntoPago, FormaPago,
                                           Tarifa, Moneda, AplicarTasas, CentroCoste, SoloSusArticulos,
                                           DV, PermitirInactivos, FechaBloqueo, PorcRetencion, CentroCoste2, CentroCoste3)
                    End If

                    ' Every error inside this method is shown and turned into 0 found.
                    Return _core.Empresa.Centros.DimeCentro(EsCompra, DatoCentro,
                                           CodTercero, CodCentro, TipoTercero, NombreTercero, NombreCentro, RegIva, CodIva,
                                           PDto1, PDto2, PDto3, PRappel, PProntoPago, FormaPago,
                                           Tarifa, Moneda, AplicarTasas, CentroCoste,
                                           PermitirInactivos, PorcRetencion, CentroCoste2, CentroCoste3, Nothing)

                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return 0
                End Try

            End Function

            ''' <summary>
            ''' Builds the table searched by DimeTercero from V_Proveedores or V_Clientes. The
            ''' direction decides the type column and whether PORC_RETENCION comes from
            ''' PORC_RETENCION or from PORC_RETENCION_CLI. Returns Nothing if the query fails, which
            ''' makes DimeTercero return 0.
            ''' </summary>
            Private Function CargarDataTableTerceros(EsCompra As Boolean, PermitirInactivos As Boolean) As DataTable

                Try

                    If EsCompra Then
                        ' The table of active parties is cached per kind on first load; searches
                        ' that allow inactive parties read it fresh. Set z_DT_Clientes or
                        ' z_DT_Proveedores to Nothing to force a reload.
                        If Not PermitirInactivos AndAlso Not z_DT_Proveedores Is Nothing Then Return z_DT_Proveedores
                    Else
                        ' A cached table is returned without checking the current company code, so
                        ' it reflects the company in effect when it was loaded.
                        If Not PermitirInactivos AndAlso Not z_DT_Clientes Is Nothing Then Return z_DT_Clientes
                    End If

                    ' COD_TERCERO and NOMBRE must stay the first two columns, since DimeTercero
                    ' reads them by position.
                    Dim SQL As String = "SELECT T.COD_TERCERO,T.NOMBRE,T.OTRO_NOMBRE,T.RAZON_SOCIAL"
                    If EsCompra Then
                        SQL &= ",T.COD_TIPO_P"
                    Else
                        SQL &= ",T.COD_TIPO_DEFECTO"
                    End If
                    SQL &= ",T.CH_APLICAR_TASAS,T.CENTRO_COSTE"
                    SQL &= ",T.TARIFA,T.FORMA_PAGO,T.EMAIL,T.WWW,T.DIRECCION,T.NIF"
                    SQL &= ",T.NUESTRO_CODIGO,T.EDI_EanComprador"
                    ' Dots are removed from the phone and fax columns here, so DimeTercero can
                    ' match patterns stripped of dots.
                    SQL &= ",REPLACE(T.TELEFONO1,'.','') AS TELEFONO1"
                    SQL &= ",REPLACE(T.TELEFONO2,'.','') AS TELEFONO2"
                    SQL &= ",REPLACE(T.FAX,'.','') AS FAX"
                    SQL &= ",T.PORC_DESCUENTO,T.P_DTO_PROMO,T.P_DTO_ESPECIAL,T.PORC_RAPPEL,T.PORC_DTO_PP"
                    SQL &= ",T.DIVISA,T.SOLO_SUS_ARTICULOS"
                    SQL &= ",T.RegIvaCompra,T.RegIvaVenta"
                    SQL &= ",T.FECHA_BLOQUEO"
                    If EsCompra Then
                        SQL &= ",T.PORC_RETENCION"
                    Else
                        SQL &= ",T.PORC_RETENCION_CLI PORC_RETENCION"
                    End If
                    SQL &= ",T.CENTRO_COSTE2,T.CENTRO_COSTE3"
                    SQL &= ",T.CENTRO_COSTE_PRO,T.CENTRO_COSTE_PRO2,T.CENTRO_COSTE_PRO3"

                    Dim vista As String
                    If EsCompra Then
                        vista = "V_Proveedores"
                    Else
                        vista = "V_Clientes"
                    End If
                    SQL &= " FROM " & vista & " T "

                    SQL &= " WHERE"

                    ' Only situation 'A' is loaded normally; 'I' is added when inactive parties
                    ' are allowed.
                    If PermitirInactivos Then
                        SQL &= " (T.SITUACION='A' OR T.SITUACION='I')"
                    Else
                        SQL &= " T.SITUACION='A'"
                    End If

                    ' COALESCE keeps rows with no EMPRESA as well as rows of the current company.
                    ' Example: with company 01, rows with EMPRESA null or 01 are kept and rows
                    ' with 02 are dropped.
                    If _core.Sistema.Empresa.Codigo <> "" Then
                        SQL = SQL & " AND COALESCE(T.EMPRESA," & _core.dbE.SQL.PonComillas(_core.Sistema.Empresa.Codigo) & ")=" & _core.dbE.SQL.PonComillas(_core.Sistema.Empresa.Codigo)
                    End If
                    ' Tables that include inactive parties are returned without being stored, so
                    ' the active-only cache never holds inactive rows and each such search runs
                    ' the query again.
                    If PermitirInactivos Then
                        Dim DTInactivos As DataTable = _core.dbE.DataTable(SQL, Nothing, "Table", False)
                        DTInactivos.TableName = If(EsCompra, "Pro", "Cli")
                        Return DTInactivos
                    End If
                    If EsCompra Then
                        z_DT_Proveedores = _core.dbE.DataTable(SQL, Nothing, "Table", False)
                        z_DT_Proveedores.TableName = "Pro"
                        Return z_DT_Proveedores
                    Else
                        z_DT_Clientes = _core.dbE.DataTable(SQL, Nothing, "Table", False)
                        z_DT_Clientes.TableName = "Cli"
                        Return z_DT_Clientes
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return Nothing
                End Try

            End Function

            Partial Public Class __EventosTercero

                ''' <summary>
                ''' Keeps the core reference that the Tarifa property uses to read the company's
                ''' default tariffs.
                ''' </summary>
                Public Sub New(core_ As __Core)
                    _core = core_
                End Sub

                ''' <summary>
                ''' As an auto-implemented ReadOnly property, it can only be set inside this class.
                ''' </summary>
                Public ReadOnly Property PorcIrpf As Double

                Public ReadOnly Property LlevaIva As Boolean
                    Get
                        Return mvarLlevaIva
                    End Get
                End Property

                Public ReadOnly Property LlevaRecargo As Boolean
                    Get
                        Return mvarLlevaRecargo
                    End Get
                End Property

                Public ReadOnly Property RegIvaTercero As String
                    Get
                        Return _RegIva
                    End Get
                End Property

                Public ReadOnly Property FormaPago As String
                    Get
                        Return mvarFormaPago
                    End Get
                End Property

                Public ReadOnly Property DiaPago As String
                    Get
                        Return mvarDiaPago
                    End Get
                End Property

                ''' <summary>
                ''' Returns _Tarifa when set. Otherwise it returns the company default for the
                ''' direction, and if that is empty too, "C000" for purchases or "V000" for sales.
                ''' Assigning to Tarifa inside Get only sets the return value; _Tarifa is not
                ''' changed, so the default is worked out again on each read.
                ''' </summary>
                Public ReadOnly Property Tarifa As String
                    Get
                        If _Tarifa = "" Then
                            If _EsCompra Then
                                Tarifa = _core.Sistema.Empresa.TarifaCompraDefecto()
                                If Tarifa = "" Then Tarifa = "C000"
                            Else
                                Tarifa = _core.Sistema.Empresa.TarifaVentaDefecto()
                                If Tarifa = "" Then Tarifa = "V000"
                            End If
                        Else
                            Tarifa = _Tarifa
                        End If

                    End Get
                End Property

            End Class

        End Class

    End Class

End Class
