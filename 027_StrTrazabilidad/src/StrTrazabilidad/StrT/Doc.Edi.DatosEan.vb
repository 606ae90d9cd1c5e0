' Turns EAN codes from EDI orders into internal records: the supplier's company and delegation,
' the client third party and centre with its type, currency and tariff, the article, and the
' per-centre quantities read from a fixed-width centres file. EdiDatosCliente counts matches among
' client centres and then among third parties. It hands a single match to EdiDatosCentro or
' EdiDatosTerc, and several to a user pick list. PedidoEdicomTieneCentros calls it for each file
' line, and DimeArticuloPrecio relies on EanDatosArticulo before pricing. Every query goes through
' the shared _Sesion.Db, and caught exceptions go to MostrarError, so a throwing function returns
' its default False or 0.
Imports SW.Util
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class Edi
        ''' <summary>
        ''' Finds the company and delegation whose EAN or second EAN equals the supplier's EAN and
        ''' hands them back through the ByRef arguments. It returns False after a dialog when no
        ''' delegation matches, and False through the default return value when the query throws.
        ''' </summary>
        Private Shared Function EdiDatosProveedor(EanProveedor As String, ByRef RespEmpresa As String,
                                                  ByRef RespDelegacion As String) As Boolean
            Try
                Dim SqlT As String
                ' Single quotes are doubled before the EAN goes into the literal; every value
                ' embedded in SQL in this file is escaped the same way.
                SqlT = "SELECT EMPRESA,DELEGACION FROM TB_DELEGACIONES WHERE (EAN='" & Replace(EanProveedor, "'", "''") & "' OR EAN2='" & Replace(EanProveedor, "'", "''") & "')"
                Dim ReadT As Object() = _Sesion.Db.DimeValorCampos(SqlT)
                ' Nothing means no delegation row matched; this method has no silent mode, so the
                ' dialog is always shown.
                If ReadT Is Nothing Then
                    MsgBox("NO ESTÁ DADA DE ALTA LA DELEGACION DE EAN: '" & EanProveedor & "'")
                    Return False
                End If
                ' Fields are read by position in SELECT order, EMPRESA first and then DELEGACION.
                RespEmpresa = ReadT(0).ToString
                RespDelegacion = ReadT(1).ToString
                Return True
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Resolves a receiver EAN to a client third party, optionally a centre, and its type,
        ''' currency and tariff. Centres are tried first: one match reads that centre, none falls
        ''' back to the third-party table, and several let the user choose. True comes back only
        ''' when a reply row was read; every other path, including an empty pick or no match,
        ''' reaches End Function and returns False.
        ''' </summary>
        Private Shared Function EdiDatosCliente(EanReceptor As String, ByRef RespCodTercero As String, ByRef RespCodCentro As String,
                                                ByRef RespTipoTercero As String, ByRef RespDivisaPedido As String, ByRef RespTarifa As String,
                                                Optional ByRef NoDarMensaje As Boolean = False, Optional ByRef SoloEanComprador As Boolean = False,
                                                Optional ByRef Departamento As String = "", Optional ByRef Sucursal As String = "",
                                                Optional ByRef ArchivoLin As String = "", Optional ByRef Clave As String = "") As Boolean
            Try
                Dim Condi As String
                ' With SoloEanComprador only the buyer-EAN column is matched; otherwise the EAN
                ' may also equal the plain EAN or the goods-receiver EAN. The columns are
                ' unqualified, so the same condition serves queries on both the third-party table
                ' and the centre table.
                If SoloEanComprador Then
                    Condi = "(EDI_EanComprador='" & Replace(EanReceptor, "'", "''") & "')"
                Else
                    Condi = "(EAN='" & Replace(EanReceptor, "'", "''") & "' OR EDI_EanComprador='" & Replace(EanReceptor, "'", "''") & "' OR EDI_EanReceptorMercancia='" & Replace(EanReceptor, "'", "''") & "')"
                End If
                ' Only currency and tariff are cleared up front; code, centre and type keep
                ' whatever the caller passed until a branch assigns them.
                RespTarifa = ""
                RespDivisaPedido = ""
                ' The centre count honours SoloEanComprador, but EdiDatosCentro then builds its
                ' own condition over all three EAN columns. A count that throws comes back as 0
                ' and sends the lookup to the third-party branch.
                Select Case EdiDatosCentroNumero(EanReceptor, SoloEanComprador)
                    Case 1
                        Return EdiDatosCentro(EanReceptor, RespCodTercero, RespCodCentro, RespTipoTercero, RespDivisaPedido, RespTarifa, NoDarMensaje)
                    Case 0
                        Dim NRegs As Integer = EdiDatosTerceroNumero(EanReceptor, Condi)
                        ' When several third parties share a buyer EAN, the order's department and
                        ' branch narrow the match on NC_CENTRO and NC_SECCION, and every later
                        ' query in this branch uses the narrowed Condi. Example: three rows for
                        ' the EAN, one of which carries the given centre and section, gives NRegs
                        ' 1 and a direct read.
                        If SoloEanComprador And NRegs > 1 And Departamento <> "" And Sucursal <> "" Then
                            Condi &= " AND NC_CENTRO='" & Replace(Departamento, "'", "''") & "' AND NC_SECCION='" & Replace(Sucursal, "'", "''") & "'"
                            NRegs = EdiDatosTerceroNumero(EanReceptor, Condi)
                        End If

                        Select Case NRegs
                            Case 1
                                Return EdiDatosTerc(EanReceptor, RespCodTercero, RespCodCentro, RespTipoTercero, RespDivisaPedido, RespTarifa, Condi, NoDarMensaje)
                            Case 0
                                ' With no match the method warns only when allowed to, then falls
                                ' through and returns False.
                                If NoDarMensaje = False Then
                                    MsgBox("NO se ha encontrado el tercero con EAN:" & EanReceptor)
                                End If
                            Case Else
                                ' The order's lines are loaded from ArchivoLin for key Clave
                                ' before the user is asked to choose.
                                LeeLineasPedido(ArchivoLin, Clave)
                                Dim SqlT As String
                                SqlT = "SELECT COD_TERCERO,NOMBRE FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE " & Condi
                                ' Seleccionar lists code and name for the condition and gives back
                                ' the chosen code. An empty string is reported as several matching
                                ' third parties and leads to a False return.
                                Dim CodTercero As String = _ST.Core.Utilidades.Seleccionar(Nothing, SqlT, "Elija CLIENTE DE EAN " & EanReceptor)
                                If CodTercero <> "" Then
                                    RespCodTercero = CodTercero
                                    RespCodCentro = ""
                                    ' The chosen third party's values are read with the same
                                    ' condition plus its code. The centre stays empty because the
                                    ' choice was made among third parties, not centres.
                                    SqlT = "SELECT COD_TIPO_DEFECTO,DIVISA,TARIFA"
                                    SqlT &= " FROM " & _ST.Core.Empresa.TablaTerceros
                                    SqlT &= " WHERE " & Condi & " AND COD_TERCERO='" & Replace(RespCodTercero, "'", "''") & "'"
                                    Dim Respb As Object() = _Sesion.Db.DimeValorCampos(SqlT)
                                    If Respb IsNot Nothing Then
                                        RespTipoTercero = Respb(0).ToString
                                        RespDivisaPedido = Respb(1).ToString
                                        RespTarifa = Respb(2).ToString
                                        Return True
                                    End If
                                Else
                                    MsgBox("HAY VARIOS TERCEROS CON EL EAN: " & EanReceptor)
                                End If
                        End Select
                    Case Else
                        LeeLineasPedido(ArchivoLin, Clave)
                        Dim SqlT As String
                        ' DISTINCT makes each third-party/centre pair appear once in the list.
                        SqlT = "SELECT DISTINCT COD_TERCERO,COD_CENTRO,NOMBRE FROM " & _ST.Core.Empresa.TablaCentros &
                                " WHERE " & Condi
                        ' RespCodCentro is handed to Seleccionar, and the follow-up query then
                        ' filters on both the returned third-party code and that centre code.
                        Dim CodTercero As String = _ST.Core.Utilidades.Seleccionar(Nothing, SqlT, "Elija CLIENTE DE EAN " _
                                                                       & EanReceptor, , , RespCodCentro)
                        If CodTercero <> "" Then
                            RespCodTercero = CodTercero
                            SqlT = "SELECT COD_TIPO,DIVISA,TARIFA FROM " & _ST.Core.Empresa.TablaCentros & " WHERE " & Condi &
                                " AND COD_TERCERO='" & Replace(RespCodTercero, "'", "''") & "' AND COD_CENTRO='" & Replace(RespCodCentro, "'", "''") & "'"
                            Dim Respb As Object() = _Sesion.Db.DimeValorCampos(SqlT)
                            If Respb IsNot Nothing Then
                                RespTipoTercero = Respb(0).ToString
                                RespDivisaPedido = Respb(1).ToString
                                RespTarifa = Respb(2).ToString
                                Return True
                            End If
                        Else
                            ' An empty choice leaves the method returning False after this
                            ' message.
                            MsgBox("HAY VARIOS CENTROS CON EL EAN: " & EanReceptor)
                        End If
                End Select
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Counts third-party rows matching the caller's prepared condition. It returns 0 when the
        ''' query yields no row or throws, which the caller treats as no match.
        ''' </summary>
        Private Shared Function EdiDatosTerceroNumero(EanReceptor As String, ByRef Condi As String) As Integer

            Try
                Dim SqlT As String
                SqlT = "SELECT COUNT(COD_TERCERO) FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE " & Condi
                Dim ReadT As Object() = _Sesion.Db.DimeValorCampos(SqlT)
                If ReadT IsNot Nothing Then
                    Return _Sesion.Db.A_Integer(ReadT(0))
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Counts client centres in TB_CENTROS_CLI for the EAN, choosing columns as EdiDatosCliente
        ''' does but through the C alias. It returns 0 when nothing comes back or the query throws.
        ''' </summary>
        Private Shared Function EdiDatosCentroNumero(EanReceptor As String, Optional ByRef SoloEanComprador As Boolean = False) As Integer

            Try

                Dim Condi As String
                If SoloEanComprador Then
                    Condi = "(C.EDI_EanComprador='" & Replace(EanReceptor, "'", "''") & "')"
                Else
                    Condi = "(C.EAN='" & Replace(EanReceptor, "'", "''") & "' OR C.EDI_EanComprador='" & Replace(EanReceptor, "'", "''") & "' OR C.EDI_EanReceptorMercancia='" & Replace(EanReceptor, "'", "''") & "')"

                End If

                Dim SqlT As String
                SqlT = "SELECT COUNT(C.COD_TERCERO) FROM TB_CENTROS_CLI C"
                SqlT &= " WHERE " & Condi
                Dim ReadT As Object() = _Sesion.Db.DimeValorCampos(SqlT)
                If ReadT IsNot Nothing Then
                    Return _Sesion.Db.A_Integer(ReadT(0))
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Reads the centre whose EAN, buyer EAN or goods-receiver EAN equals the receiver EAN. It
        ''' fills code, centre, type, currency and tariff from that row and returns False when no
        ''' row comes back.
        ''' </summary>
        Private Shared Function EdiDatosCentro(EanReceptor As String, ByRef RespCodTercero As String, ByRef RespCodCentro As String,
                                               ByRef RespTipoTercero As String, ByRef RespDivisaPedido As String,
                                               ByRef RespTarifa As String, Optional ByRef NoDarMensaje As Boolean = False) As Boolean
            Try
                Dim Condi As String
                Condi = "(C.EAN='" & Replace(EanReceptor, "'", "''") & "' OR C.EDI_EanComprador='" & Replace(EanReceptor, "'", "''") & "' OR C.EDI_EanReceptorMercancia='" & Replace(EanReceptor, "'", "''") & "')"
                Dim SqlT As String
                SqlT = "SELECT C.COD_TERCERO,C.COD_CENTRO,C.COD_TIPO,C.DIVISA,C.TARIFA"
                SqlT &= " FROM TB_CENTROS_CLI C"
                SqlT &= " WHERE " & Condi
                ' A centre matching by buyer EAN is read before one matching another column.
                SqlT &= " ORDER BY CASE WHEN C.EDI_EanComprador='" & Replace(EanReceptor, "'", "''") & "' THEN 0 ELSE 1 END"
                Dim ReadT As Object() = _Sesion.Db.DimeValorCampos(SqlT)
                If ReadT IsNot Nothing Then
                    RespCodTercero = ReadT(0).ToString
                    RespCodCentro = ReadT(1).ToString
                    RespTipoTercero = ReadT(2).ToString
                    RespDivisaPedido = ReadT(3).ToString
                    RespTarifa = ReadT(4).ToString
                    ' Currency and tariff fall back to the owning third party's values only when
                    ' the centre leaves them empty. Example: a centre with an empty DIVISA and
                    ' TARIFA 'T2' takes the third party's currency but keeps 'T2'.
                    SqlT = "SELECT DIVISA,TARIFA FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO='" _
                                & Replace(RespCodTercero, "'", "''") & "'"
                    ReadT = _Sesion.Db.DimeValorCampos(SqlT)
                    If ReadT IsNot Nothing Then
                        If RespDivisaPedido = "" Then
                            RespDivisaPedido = ReadT(0).ToString
                        End If
                        If RespTarifa = "" Then
                            RespTarifa = ReadT(1).ToString
                        End If
                    End If
                    ' True is returned once the centre row has been read, whether or not the
                    ' third-party fallback row exists.
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Reads the third party matched by the caller's condition, which EdiDatosCliente has
        ''' already counted as exactly one row. The centre code is cleared, the type comes from
        ''' COD_TIPO_DEFECTO, and the method returns False when no row comes back.
        ''' </summary>
        Private Shared Function EdiDatosTerc(EanReceptor As String, ByRef RespCodTercero As String, ByRef RespCodCentro As String,
                                             ByRef RespTipoTercero As String, ByRef RespDivisaPedido As String,
                                             ByRef RespTarifa As String, ByRef Condi As String, Optional ByRef NoDarMensaje As Boolean = False) As Boolean
            Try
                Dim SqlT As String
                SqlT = "SELECT COD_TERCERO,COD_TIPO_DEFECTO,DIVISA,TARIFA"
                SqlT &= " FROM " & _ST.Core.Empresa.TablaTerceros
                SqlT &= " WHERE " & Condi
                Dim ReadT As Object() = _Sesion.Db.DimeValorCampos(SqlT)
                If ReadT IsNot Nothing Then
                    RespCodTercero = ReadT(0).ToString
                    RespCodCentro = ""
                    RespTipoTercero = ReadT(1).ToString
                    RespDivisaPedido = ReadT(2).ToString
                    RespTarifa = ReadT(3).ToString
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Resolves an article EAN to our article code and name. It tries the article master by
        ''' EAN, then the description table by EAN, then, when a client and a client reference are
        ''' given, the centre-level and client-level description tables by reference. If everything
        ''' fails and silencio is off, the user may register a mapping and the lookup runs again.
        ''' silencio sends messages to fLog instead of dialogs.
        ''' </summary>
        Public Shared Function EanDatosArticulo(EanArticulo As String, ByRef RespCodArticulo As String,
                                                ByRef RespNombreArt As String, Optional ByRef CodTercero As String = "",
                                                Optional ByRef CodCentro As String = "", Optional ByRef RefCliente As String = "",
                                                Optional ByRef RefObsCliente As String = "",
                                                Optional ByRef TextoNombreArticulo As String = "", Optional silencio As Boolean = False,
                                                Optional fLog As SW.FListaMensajes = Nothing) As Boolean
            Try

                ' An empty EAN returns False without any message.
                If EanArticulo = "" Then
                    Return False
                End If
                ' A 13-character EAN is cut to its first 12 and compared with LEFT(...,12), so the
                ' EAN-13 check digit is ignored on both sides. For example, '1234567890128' and a
                ' stored '123456789012' both compare as '123456789012'. Other lengths are used
                ' unchanged.
                If EanArticulo.Length = 13 Then
                    EanArticulo = EanArticulo.Substring(0, 12)
                End If
                Dim Sql As String
                Sql = "SELECT COD_ARTICULO,NOMBRE,TipoIvaCompra,TipoIvaVenta"
                Sql &= " FROM ARTICULOS"
                Sql &= " WHERE LEFT(COD_EAN,12)='" & Replace(EanArticulo, "'", "''") & "'"
                Dim Read As Object() = _Sesion.Db.DimeValorCampos(Sql)
                If Read Is Nothing Then
                    ' Description rows give the master name of the article unless the row's own
                    ' NOMBRE is non-empty, and OBSERVACION goes to RefObsCliente. The by-reference
                    ' reads below follow the same rule.
                    Sql = "SELECT COD_ARTICULO,NOMBRE,OBSERVACION"
                    Sql &= " FROM TB_DESCRIP_ARTICULOS"
                    Sql &= " WHERE LEFT(EAN,12)='" & Replace(EanArticulo, "'", "''") & "'"
                    Read = _Sesion.Db.DimeValorCampos(Sql)
                    If Read Is Nothing Then
                        ' The reference fallback needs both a client and a client reference;
                        ' without either, the article is reported not found and False is returned.
                        If CodTercero <> "" And RefCliente <> "" Then
                            ' Centre-level descriptions in TB_DESCRIP_ARTICULOS2 are tried before
                            ' client-wide ones, so a centre mapping takes precedence over the
                            ' client mapping for the same reference.
                            If CodCentro <> "" Then
                                Sql = "SELECT COD_ARTICULO,NOMBRE,OBSERVACION"
                                Sql &= " FROM TB_DESCRIP_ARTICULOS2 "
                                Sql &= " WHERE COD_TERCERO='" & Replace(CodTercero, "'", "''") & "' AND COD_CENTRO='" & Replace(CodCentro, "'", "''") & "' AND COD_ART_TERCERO='" & Replace(RefCliente, "'", "''") & "'"
                                Read = _Sesion.Db.DimeValorCampos(Sql)
                                If Read IsNot Nothing Then
                                    RespCodArticulo = Read(0).ToString
                                    RespNombreArt = _ST.Core.Empresa.Articulos.DimeNombre(RespCodArticulo)
                                    If Read(1).ToString <> "" Then
                                        RespNombreArt = Read(1).ToString
                                    End If
                                    RefObsCliente = Read(2).ToString
                                    Return True
                                End If
                            End If
                            Sql = "SELECT COD_ARTICULO,NOMBRE,OBSERVACION"
                            Sql &= " FROM TB_DESCRIP_ARTICULOS"
                            Sql &= " WHERE COD_TERCERO='" & Replace(CodTercero, "'", "''") & "' AND COD_ART_TERCERO='" & Replace(RefCliente, "'", "''") & "'"
                            Read = _Sesion.Db.DimeValorCampos(Sql)
                            If Read Is Nothing Then
                                Dim Msg As String = "ARTICULO CON EAN='" & EanArticulo & "' NO ENCONTRADO" & vbCrLf _
                                    & "CLIENTE:" & CodTercero & "CENTRO:" & CodCentro _
                                    & vbCrLf & "REFERENCIA:" & RefCliente & vbCrLf & "-" & TextoNombreArticulo
                                ' Silent mode only logs, when a log is given, and returns False
                                ' without prompting.
                                If silencio Then
                                    If fLog IsNot Nothing Then fLog.NuevaLinea(Msg)
                                    Return False
                                Else
                                    ' The user registers a mapping by typing our article code
                                    ' after 'X-'; for example, 'X-00123' stores '00123'. Two
                                    ' characters or fewer, a missing prefix or a cancelled box
                                    ' leave the method returning False.
                                    Dim Ref2 As String = InputBox(Msg & "-" & vbCrLf & "ALTA DE LA REFERENCIA:" & vbCrLf & "X-nuestro codigo")
                                    If Len(Ref2) > 2 Then
                                        If Left(Ref2, 2) = "X-" Then
                                            Ref2 = Right(Ref2, Len(Ref2) - 2)
                                            ' With a centre the mapping goes to the centre-level
                                            ' table, otherwise to the client-level table. Each
                                            ' insert stores the 12-character EAN and the client
                                            ' reference.
                                            If CodCentro <> "" Then
                                                If _Sesion.Db.NuevoRegistro("TB_DESCRIP_ARTICULOS2", "COD_TERCERO" & vbTab & CodTercero &
                                                                        vbTab & "COD_CENTRO" & vbTab & CodCentro & vbTab & "COD_ARTICULO" & vbTab & Ref2 & vbTab &
                                                                        "COD_ART_TERCERO" & vbTab & RefCliente & vbTab & "EAN" & vbTab & EanArticulo, True) Then
                                                    ' The repeated lookup can now find the inserted row,
                                                    ' and since EanArticulo already holds 12 characters
                                                    ' it is not cut again. A failed insert skips this
                                                    ' call, and False is returned.
                                                    Return EanDatosArticulo(EanArticulo, RespCodArticulo, RespNombreArt, CodTercero, CodCentro,
                                                                        RefCliente, RefObsCliente, TextoNombreArticulo, silencio, fLog)
                                                End If
                                            Else
                                                If _Sesion.Db.NuevoRegistro("TB_DESCRIP_ARTICULOS", "COD_TERCERO" & vbTab & CodTercero &
                                                                        vbTab & "COD_ARTICULO" & vbTab & Ref2 & vbTab &
                                                                        "COD_ART_TERCERO" & vbTab & RefCliente & vbTab & "EAN" & vbTab & EanArticulo, True) Then
                                                    Return EanDatosArticulo(EanArticulo, RespCodArticulo, RespNombreArt, CodTercero,
                                                                      CodCentro, RefCliente, RefObsCliente, TextoNombreArticulo, silencio, fLog)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                RespCodArticulo = Read(0).ToString
                                RespNombreArt = _ST.Core.Empresa.Articulos.DimeNombre(RespCodArticulo)
                                If Read(1).ToString <> "" Then
                                    RespNombreArt = Read(1).ToString
                                End If
                                RefObsCliente = Read(2).ToString
                                Return True
                            End If

                        Else
                            Dim Msg As String = "ARTICULO CON EAN='" & EanArticulo & "' NO ENCONTRADO"
                            If silencio Then
                                If fLog IsNot Nothing Then fLog.NuevaLinea(Msg)
                            Else
                                MsgBox(Msg)
                            End If

                            Return False
                        End If
                    Else
                        RespCodArticulo = Read(0).ToString
                        RespNombreArt = _ST.Core.Empresa.Articulos.DimeNombre(RespCodArticulo)
                        If Read(1).ToString <> "" Then
                            RespNombreArt = Read(1).ToString
                        End If
                        RefObsCliente = Read(2).ToString
                        Return True
                    End If
                Else
                    ' A hit in the article master takes its name directly from ARTICULOS, with no
                    ' description override, and leaves RefObsCliente untouched.
                    RespCodArticulo = Read(0).ToString
                    RespNombreArt = Read(1).ToString
                    Return True

                End If

            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Scans a fixed-width centres file for the lines of order Clave and collects the distinct
        ''' client centres named by their EANs, keeping each one's EAN and unit quantity. Results
        ''' fill positions 1 to RespNCentros of arrays sized 0 to 99, so index 0 stays empty and a
        ''' hundredth distinct centre raises an index error that MostrarError reports. True means at
        ''' least one line matched the key, even if no centre was collected.
        ''' </summary>
        Private Shared Function PedidoEdicomTieneCentros(Clave As String, ByRef ArchivoCentros As String, ByRef RespNCentros As Integer,
                                                         ByRef CodTerceroDado As String, ByRef RespCodCentro() As String,
                                                         ByRef RespHayErrores As Boolean, ByRef RespEanCentro() As String, ByRef RespCantidadCentro() As Double,
                                                         Optional ByRef NumLinea As Integer = 0) As Boolean
            Dim NCentros As Integer
            Dim Encontrado As Boolean
            Try
                ' The output arrays are reallocated on every call, so earlier contents are
                ' discarded even when the method then returns False.
                ReDim RespCodCentro(99)
                ReDim RespEanCentro(99)
                ReDim RespCantidadCentro(99)
                Dim C As Integer
                RespNCentros = 0
                ' No file name means no centres: False is returned with RespNCentros at 0 and no
                ' message.
                If ArchivoCentros = "" Then Return False

                If Not IO.File.Exists(ArchivoCentros) Then
                    MsgBox("No se ha encontrado el archivo de centros: " & ArchivoCentros)
                    Return False
                End If


                Dim Linea As String
                Dim Lineas() As String

                ' Windows line breaks are folded to LF before splitting, so CRLF and LF files
                ' split the same way; empty lines are skipped.
                Dim contenidoCorregido As String = IO.File.ReadAllText(ArchivoCentros, Codificacion())
                contenidoCorregido = contenidoCorregido.Replace(vbCrLf, vbLf)
                Lineas = contenidoCorregido.Split(vbLf)
                For Each Linea In Lineas
                    If Linea <> "" Then
                        ' Column layout: 1-8 order key, 9-13 line number, 19-35 centre EAN, 36-50
                        ' quantity in units.
                        If Linea.Length > 8 Then
                            ' The key is trimmed and cut to its last seven characters before it is
                            ' compared with Clave; for example, 'A0012345' becomes '0012345'.
                            Dim Clave2 As String = Trim(Mid(Linea, 1, 8))
                            If Clave2.Length > 7 Then
                                Clave2 = Clave2.Substring(Clave2.Length - 7)
                            End If
                            Dim TmpNumLinea As String = Mid(Linea, 9, 5)
                            Dim NumLinea3 As Integer = TmpNumLinea.A_Integer
                            If Clave2 = Clave Then
                                Encontrado = True
                                Dim Ean As String = Trim(Mid(Linea, 19, 17))
                                Dim CantidadUD As Double = Trim(Mid(Linea, 36, 15)).A_Double
                                Dim CodTercero As String = ""
                                Dim CodCentro As String = ""
                                Dim RespTipoTercero As String = ""
                                Dim RespDivisaPedido As String = ""
                                Dim RespTarifa As String = ""
                                ' Each centre EAN is resolved with dialogs enabled and must give a
                                ' centre of CodTerceroDado. Any mismatch sets RespHayErrores and
                                ' ends the scan with False. RespHayErrores is only ever set to
                                ' True here, so the caller must start it at False.
                                If EdiDatosCliente(Ean, CodTercero, CodCentro, RespTipoTercero, RespDivisaPedido, RespTarifa) Then
                                    If CodTercero <> CodTerceroDado Then
                                        MsgBox("EL EAN: " & Ean & " DEBERÍA PERTENECER A UN CENTRO DEL CLIENTE: " & CodTerceroDado)
                                        RespHayErrores = True
                                        Exit Function
                                    End If
                                    If CodCentro = "" Then
                                        MsgBox("EL EAN " & Ean & " DEBE PERTENECER A UN CENTRO.")
                                        RespHayErrores = True
                                        Exit Function
                                    Else
                                        Dim Continuar As Boolean = False
                                        ' A NumLinea of 0 collects every line of the order; a
                                        ' positive NumLinea keeps only lines whose line-number
                                        ' field equals it. Example: NumLinea 3 skips a line
                                        ' numbered 00002 and keeps 00003.
                                        If NumLinea > 0 Then
                                            If NumLinea3 = NumLinea Then

                                            Else
                                                Continuar = True
                                            End If
                                        End If
                                        If Continuar = False Then
                                            Dim Ok2 As Boolean = False
                                            ' A centre already collected is skipped, so its first
                                            ' EAN and quantity win; later quantities for the same
                                            ' centre are not added.
                                            For C = 1 To NCentros
                                                If RespCodCentro(C) = CodCentro Then Ok2 = True : Exit For
                                            Next
                                            If Not Ok2 Then
                                                NCentros += 1 : RespCodCentro(NCentros) = CodCentro : RespEanCentro(NCentros) = Ean : RespCantidadCentro(NCentros) = CantidadUD
                                            End If
                                        End If
                                    End If
                                Else
                                    ' An unknown EAN lets the user attach it to an existing centre
                                    ' of CodTerceroDado by typing 'X-' and the centre code, which
                                    ' writes the EAN onto that centre. Either way the scan stops
                                    ' with errors flagged, so the caller must run it again to pick
                                    ' up the new link.
                                    Dim Ref2 As String = InputBox("NO ENCONTRADO EL CENTRO: " & Ean & vbCrLf _
                                                                  & "X-Código de centro")
                                    If Len(Ref2) > 2 Then
                                        If Left(Ref2, 2) = "X-" Then
                                            Ref2 = Right(Ref2, Len(Ref2) - 2)
                                            If _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.TablaCentros & " SET EAN='" & Replace(Ean, "'", "''") & "' WHERE COD_TERCERO='" & Replace(CodTerceroDado, "'", "''") & "' AND COD_CENTRO='" & Replace(Ref2, "'", "''") & "'") Then
                                                DarMensaje("OK")
                                            End If
                                        End If
                                    End If
                                    RespHayErrores = True
                                    Exit Function
                                End If
                            End If
                        End If
                    End If
                Next
                ' RespNCentros is set only here; every error exit leaves it at 0.
                If Encontrado Then
                    RespNCentros = NCentros
                    Return True
                End If

            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Finds the article for an order line and, when Comprobado is set, its price. A supplier
        ''' reference takes precedence over the EAN: it is left-padded with zeros to five characters
        ''' ('42' becomes '00042') and accepted only if DimeNombre returns a non-empty name for it.
        ''' Without a supplier reference, EanDatosArticulo resolves the EAN using client, centre and
        ''' reference.
        ''' </summary>
        Private Shared Function DimeArticuloPrecio(RefProveedor As String, ByRef FLog As SW.FListaMensajes, ByVal EanArticulo As String,
                                                   ByRef CodArticulo As String, ByRef NombreArticulo As String, ByRef CodTercero As String,
                                                   ByRef CodCentro As String, ByRef RefCliente As String,
                                                   ByRef Precio As Double, ByRef Comprobado As Boolean, ByRef Tarifa As String,
                                                   ByRef TipoTercero As String, ByRef CantidadUD As Double, ByRef CantidadKG As Double,
                                                   ByRef DivisaPedido As String, Optional ByRef TextoNombreArticulo As String = "",
                                                   Optional silencio As Boolean = False) As Boolean
            Try
                If RefProveedor <> "" Then
                    If RefProveedor.Length < 5 Then RefProveedor = StrDup(5 - RefProveedor.Length, "0") & RefProveedor
                    NombreArticulo = _ST.Core.Empresa.Articulos.DimeNombre(RefProveedor)
                    If NombreArticulo <> "" Then
                        CodArticulo = RefProveedor
                    Else
                        FLog.NuevaLinea("No existe el artículo indicado en la referencia del proveedor:" & RefProveedor)
                        Return False
                    End If
                Else
                    ' The observation slot receives a literal, so any client observation found is
                    ' dropped here; a failure is logged with the EAN, reference and centre.
                    If EanDatosArticulo(EanArticulo, CodArticulo, NombreArticulo, CodTercero, CodCentro, RefCliente,
                                                "", TextoNombreArticulo, silencio, FLog) = False Then
                        FLog.NuevaLinea("El artículo no existe:" & EanArticulo & "-" & RefCliente _
                                                & "-Centro:" & CodCentro)
                        Return False
                    End If
                End If
                ' The price comes from the tariff for the article, the unit and kilo quantities
                ' and the order currency; without Comprobado, Precio keeps the caller's value.
                If Comprobado Then
                    Precio = _ST.Core.Empresa.Tarifas.DimePrecio(False, Tarifa, CodArticulo, CantidadUD, CantidadKG, DivisaPedido)
                End If
                Return True
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
    End Class
End Class
End Namespace
