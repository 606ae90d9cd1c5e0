' Handles the export side of invoices: checking and stamping export marks, sending an invoice
' through one of three export routes, filling line statistical codes and returning an invoice to
' provisional state. Exportar picks the route from a configured code, then stamps FECHA_EXP,
' USU_EXP and CH_EXPORTADO on the header; EstaExportada reads that stamp back, and
' PasarAProvisional uses it to refuse reopening exported invoices. ImporteBaseEur and
' MarcarComoExportadaA3ERP back up the Nexus route when an export fails on a zero-base invoice.
' Errors are mostly caught and shown through SW.Util.MostrarError, so callers only see the Boolean
' result.
Imports CalriRia.StrT
Imports StrLib.StrUtil
Imports StrLib.StrDb
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class Fra

        ''' <summary>
        ''' Any unclear case counts as exported: an empty table name, a missing invoice row or an
        ''' exception all return True. Only a row whose FECHA_EXP is not a date reaches End Function
        ''' and yields the default False.
        ''' </summary>
        Public Shared Function EstaExportada(TablaCab As String, CodFra As String,
                                     Optional DarMensajeSiEstaExportada As Boolean = False,
                                     Optional MensajeAdicional As String = "") As Boolean
            Try
                If TablaCab = "" Then Return True
                Dim Sql As String
                Sql = "SELECT FECHA_EXP,USU_EXP FROM " & TablaCab
                Sql &= " WHERE COD_FACTURA=" & _Sesion.db.SQL.PonComillas(CodFra)
                Dim Campos() As Object
                Campos = _Sesion.db.DimeValorCampos(Sql)
                If Campos Is Nothing Then Return True
                ' Campos(0) is FECHA_EXP and Campos(1) is USU_EXP, in the SELECT order above.
                If IsDate(Campos(0)) Then
                    If DarMensajeSiEstaExportada Then
                        MsgBox("La factura fue exportada por " & Campos(1).ToString &
                " el día " & Campos(0).ToString & vbCrLf & vbCrLf & MensajeAdicional)
                    End If
                    Return True
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return True
            End Try
        End Function


        ''' <summary>
        ''' The optional ByRef arguments are both inputs and outputs. When CodExp comes in empty, it
        ''' and the route flags are filled from configuration and the caller sees the resolved
        ''' values. When CodExp is given, the caller's flags choose the route as passed.
        ''' </summary>
        Public Shared Function Exportar(EsCompra As Boolean, CodFactura As String,
                             Optional ByRef UsarStrSincro As Boolean = False,
                             Optional ByRef ExportarANexus As Boolean = False,
                             Optional ByRef CodExp As String = "",
                             Optional ByRef FLog As SW.FListaMensajes = Nothing) As Boolean
            Try
                Dim Permiso As String = "FRAV_EXPORTAR"
                If EsCompra Then Permiso = "FRAC_EXPORTAR"
                ' The permission differs for purchase (FRAC_) and sale (FRAV_) invoices; without
                ' it nothing is exported.
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, Permiso, True) Then Return False

                Dim ClaveParametro As String = ""
                If CodExp = "" Then
                    If EsCompra Then
                        ClaveParametro = "FraCCodExport"
                    Else
                        ClaveParametro = "FraVCodExport"
                    End If
                    CodExp = _ST.Core.ParametroConfiguracion(ClaveParametro)
                    If CodExp = "" Then Return False

                    ' The first character of the configured code selects the route. For example,
                    ' "+PLANT1" runs the StrSincro template "PLANT1". A "-" sends to Nexus, and
                    ' "-" alone falls back to the company's Nexus code. A "*" disables export. Any
                    ' other code is used whole as a transfer code. Substring is reached only after
                    ' the empty check, so it always has a character.
                    Select Case CodExp.Substring(0, 1)
                        Case "+"
                            UsarStrSincro = True
                            CodExp = CodExp.Substring(1)
                        Case "-"
                            ExportarANexus = True
                            CodExp = CodExp.Substring(1)
                            If CodExp = "" Then CodExp = _ST.Empresa.NexusEmpresa
                        Case "*"
                            Return False
                    End Select
                End If

                Dim RealizadaExportacion As Boolean = False
                If UsarStrSincro Then
                    Dim SS As New StrSincro.ClSincro
                    ' The template is filtered to this invoice through the C.COD_FACTURA
                    ' condition, so the template is expected to alias the header table as C.
                    RealizadaExportacion = SS.EjecutarPlantilla(_Sesion.db,
                                                        _Sesion.db, CodExp,
                                                        "C.COD_FACTURA=" & _Sesion.db.SQL.PonComillas(CodFactura),
                        "",
                        "")

                ElseIf ExportarANexus Then
                    If CodExp <> "" Then

                        ' The active company is checked after connecting, so a connection that
                        ' ends up in another company does not export into the wrong one.
                        If ClNexus.ConectarNax(False, Nothing, CodExp) Then
                            If StrNax.EmpresaActiva = CodExp Then
                                Dim TipoNax As Integer = 0
                                ' Nexus invoice type: 1 for purchases, 0 for sales.
                                If EsCompra Then TipoNax = 1
                                RealizadaExportacion = ClNexus.ExportarFactura(CodExp, CodFactura, TipoNax, FLog)
                                If Not RealizadaExportacion Then
                                    ' A failed export is turned into a success only when the base
                                    ' amount is zero. The invoice is then marked with Nexus id -2
                                    ' and a log note. A non-numeric BASE_EUR throws here and lands
                                    ' in this method's Catch.
                                    Dim Importe As Decimal = ImporteBaseEur(EsCompra, CodFactura)
                                    If Importe = 0 Then
                                        If MarcarComoExportadaA3ERP(EsCompra, CodFactura, -2, FLog, CodFactura & " con importe cero ***** Marcada como exportada ") Then RealizadaExportacion = True

                                    End If
                                End If

                            Else
                                FLog.NuevaLinea("Error seleccionando empresa " & CodExp)
                            End If
                        End If

                    Else
                        MsgBox("Coloque la empresa de Nexus en las propiedades de la empresa o en el parámetro: " & ClaveParametro)

                    End If
                Else
                    Dim FExp As New FTraspasos

                    If FExp.EjecutarTraspaso(CodExp, CodFactura, "", "", "", "") Then
                        RealizadaExportacion = True
                    End If
                End If

                ' Every successful route, including the zero-amount marking, ends with this header
                ' update. The method returns True only if the UPDATE touches a row; otherwise it
                ' reaches End Function and yields False.
                If RealizadaExportacion Then
                    Dim TablaCab As String = DimeTablaFra(EsCompra, "C")
                    If _Sesion.db.EjecutarSql("UPDATE " & TablaCab & " SET FECHA_EXP=" & _Sesion.db.SQL.A_Fecha(_ST.Core.DimeFecha(False), True) &
                                      ",USU_EXP=" & _Sesion.db.SQL.PonComillas(_ST.Usuario) & ",CH_EXPORTADO=1 WHERE COD_FACTURA=" & _Sesion.db.SQL.PonComillas(CodFactura), False) <> 0 Then Return True

                Else
                    Return False
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Records the Nexus id (COD_NEXUS) together with the usual export stamp. Positive ids come
        ''' from a real export, and -2 is used by Exportar for zero-amount invoices. The table is
        ''' resolved for the current calendar year. A failure to resolve it throws, which the caller
        ''' must catch.
        ''' </summary>
        Public Shared Function MarcarComoExportadaA3ERP(esCompra As Boolean, codFra As String, idFacA3ERP As Integer,
        fLog As SW.FListaMensajes, Optional infoLog As String = "") As Boolean

            Dim Tabla, TablaEjercicioCab As String
            Tabla = ""
            Dim AEjercicio As String = Format(Now, "yyyy")
            TablaEjercicioCab = ""

            If Not DimeTablasEjercicio(AEjercicio, esCompra, Tabla, "", "", "", TablaEjercicioCab) Then
                Throw New Exception("Error obteniendo tabla")
            End If

            Dim Sql As String

            Sql = "UPDATE " & Tabla & " SET"
            Sql &= " COD_NEXUS=" & idFacA3ERP & ",CH_EXPORTADO=1"
            Sql &= ",USU_EXP=" & _Sesion.db.SQL.PonComillas(_ST.Usuario)
            Sql &= ",FECHA_EXP=" & _Sesion.db.SQL.A_Fecha(Now, True)
            Sql &= " WHERE COD_FACTURA=" & _Sesion.db.SQL.PonComillas(codFra)
            ' When no row is updated, a message is shown and the method falls through to the
            ' default False. A positive id means the external document already exists, so the
            ' message tells the user that only the mark is missing.
            If _Sesion.db.EjecutarSql(Sql, False) <> 0 Then
                If fLog IsNot Nothing Then
                    If infoLog <> "" Then fLog.NuevaLinea(infoLog)
                End If
                Return True
            Else
                If idFacA3ERP > 0 Then
                    MsgBox("LA FACTURA " & codFra & " SE EXPORTÓ CON EL NÚMERO:" & idFacA3ERP &
                   vbCrLf & " PERO NO SE PUDO MARCAR COMO EXPORTADA.")
                Else
                    MsgBox("Error marcando la factura como exportada " & codFra)
                End If
            End If
        End Function

        ''' <summary>
        ''' BASE_EUR is read as text and must be numeric. An empty or non-numeric value throws
        ''' instead of returning zero, so a missing amount never passes as a zero-amount invoice.
        ''' </summary>
        Public Shared Function ImporteBaseEur(esCompra As Boolean, codFra As String) As Decimal
            Dim S As String
            S = DimeValorCampo(esCompra, codFra, "BASE_EUR")
            If IsNumeric(S) Then
                Return CDec(S)
            Else
                Throw New Exception("Error leyendo el campo BASE_EUR en la factura " & codFra & " valor:" & S)
            End If
        End Function

        ''' <summary>
        ''' Returns True after all lines are processed. It returns False for an empty code, when the
        ''' line query yields Nothing (Exit Try falls to End Function), or on an exception.
        ''' </summary>
        Public Shared Function ColocarCodigosEstadisticos(CodFra As String, TablaCab As String, TablaLin As String) As Boolean
            Try
                Dim CodEst1 As String = ""
                Dim CodEst2 As String = ""
                Dim CodEst3 As String = ""
                Dim CodEst4 As String = ""
                If CodFra = "" Then Return False

                ' LO PRIMERO ES COLOCAR EL CÓDIGO DE LA ENTRADA INTRASTAT

                Dim Sql As String
                ' Copies the third party's INTRASTAT entry code onto the header only when the
                ' header has none, so a code already set on the invoice is never overwritten.
                Sql = "UPDATE C SET INTRA_CODENTA=T.INTRA_CODENTA"
                Sql &= " FROM " & TablaCab & " C JOIN TB_TERCEROS T ON T.COD_TERCERO=C.COD_TERCERO"
                Sql &= " WHERE T.INTRA_CODENTA IS NOT NULL AND C.INTRA_CODENTA IS NULL "
                Sql &= " AND C.COD_FACTURA=" & _Sesion.db.SQL.PonComillas(CodFra)
                _Sesion.db.EjecutarSql(Sql, False)

                Sql = "SELECT NUM_LINEA,CODIGO,ESTADO_PR FROM " & TablaLin & " WHERE COD_FACTURA=" & _Sesion.db.SQL.PonComillas(CodFra)
                Dim Dt As DataTable = _Sesion.db.DataTable(Sql, Nothing, "Table", False)
                If Dt Is Nothing Then Exit Try
                Dim Campos() As Object
                For Each Dr As DataRow In Dt.Rows
                    Dim NumLinea As Integer = _Sesion.db.A_Integer(Dr(0))
                    Dim Codigo As String = Dr(1).ToString
                    Dim EstadoPr As String = Dr(2).ToString
                    ' The codes are reset for every line so a line without statistical data is not
                    ' written with the previous line's codes.
                    CodEst1 = ""
                    CodEst2 = ""
                    CodEst3 = ""
                    CodEst4 = ""
                    Dim OK As Boolean = False
                    ' Lookup order: first the codes specific to the article and the line's
                    ' ESTADO_PR, then the article's general codes. If neither exists, the UPDATE
                    ' below writes empty strings and clears the line's codes.
                    Sql = "SELECT COD_EST1,COD_EST2,COD_EST3,COD_EST4 FROM TB_ART_CODESTAD WHERE COD_ARTICULO=" & _Sesion.db.SQL.PonComillas(Codigo) & " AND ESTADO=" & _Sesion.db.SQL.PonComillas(EstadoPr)
                    Campos = _Sesion.db.DimeValorCampos(Sql)
                    If Campos Is Nothing Then
                        Sql = "SELECT COD_EST1,COD_EST2,COD_EST3,COD_EST4 FROM ARTICULOS WHERE COD_ARTICULO=" & _Sesion.db.SQL.PonComillas(Codigo)
                        Campos = _Sesion.db.DimeValorCampos(Sql)
                        If Campos Is Nothing Then
                            ' No hay nada
                        Else
                            OK = True
                        End If
                    Else
                        OK = True
                    End If
                    If OK Then
                        CodEst1 = Campos(0).ToString
                        CodEst2 = Campos(1).ToString
                        CodEst3 = Campos(2).ToString
                        CodEst4 = Campos(3).ToString
                    End If
                    Sql = "UPDATE " & TablaLin & " SET"
                    Sql &= " COD_EST1 = " & _Sesion.db.SQL.PonComillas(CodEst1)
                    Sql &= ",COD_EST2 = " & _Sesion.db.SQL.PonComillas(CodEst2)
                    Sql &= ",COD_EST3 = " & _Sesion.db.SQL.PonComillas(CodEst3)
                    Sql &= ",COD_EST4 = " & _Sesion.db.SQL.PonComillas(CodEst4)
                    ' Format(NumLinea, "") renders the integer with no separators, for example 12
                    ' becomes "12".
                    Sql &= " WHERE COD_FACTURA=" & _Sesion.db.SQL.PonComillas(CodFra) & " AND NUM_LINEA=" & Format(NumLinea, "")
                    _Sesion.db.EjecutarSql(Sql, False)

                Next
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Returns the digit count of the invoice number and, through RespFormato, a zero mask of
        ''' that length, for example 6 gives "000000". The configuration keys are chosen by purchase
        ''' or sale and by definitive (D) or provisional (P) numbering.
        ''' </summary>
        Public Shared Function DimeLongitudNumero(EsCompra As Boolean, EsDefinitiva As Boolean,
                                           Optional ByRef RespFormato As String = "") As Integer

            Try
                Dim Clave, ClaveLong As String
                If EsCompra Then

                    If EsDefinitiva Then
                        Clave = "FraCPlantillaNumeroD"
                        ClaveLong = "FraCLongitudNumeroD"
                    Else
                        Clave = "FraCPlantillaNumeroP"
                        ClaveLong = "FraCLongitudNumeroP"
                    End If
                Else
                    If EsDefinitiva Then
                        Clave = "FraVPlantillaNumeroD"
                        ClaveLong = "FraVLongitudNumeroD"
                    Else
                        Clave = "FraVPlantillaNumeroP"
                        ClaveLong = "FraVLongitudNumeroP"
                    End If
                End If

                Dim S As String

                ' A numbering template takes precedence, and only its length matters. A template
                ' of 7 characters gives 7 and "0000000", whatever the length parameter says.
                S = _ST.Core.ParametroConfiguracion(Clave)


                If S = "" Then
                    ' This one company code gets a fixed 9 digits when no template is configured.
                    If _ST.Core.Sistema.Empresa.Codigo = "RALSALIN" Then
                        RespFormato = "000000000"
                        Return 9
                    End If

                    Dim Num As Integer = _ST.Core.ParametroConfiguracion(ClaveLong).A_Integer
                    ' A length parameter of 8 gives "00000000". A zero or negative result falls
                    ' back to 6, the same value returned on error.
                    If Num <= 0 Then
                        RespFormato = "000000"
                        Return 6
                    Else
                        RespFormato = StrDup(Num, CChar("0"))
                        Return Num
                    End If
                Else
                    RespFormato = StrDup(S.Length, "0")

                    Return S.Length
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                RespFormato = "000000"
                Return 6

            End Try
        End Function
        ''' <summary>
        ''' Reopening is blocked without the edit permission and whenever EstaExportada says True.
        ''' That includes an empty table name or a missing invoice row, and in those cases the user
        ''' sees the reason. When PreguntarClave is set, the administrator password must also be
        ''' confirmed.
        ''' </summary>
        Public Shared Function PasarAProvisional(EsCompra As Boolean, TablaCab As String, CodFra As String, PreguntarClave As Boolean) As Boolean
            Try
                Dim Permiso As String
                If EsCompra Then
                    Permiso = "FRAC_EDITAR"
                Else
                    Permiso = "FRAV_EDITAR"
                End If

                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, Permiso, True) Then Return False
                If EstaExportada(TablaCab, CodFra, True, "La factura no puede pasarse a provisional") Then Return False

                Dim DatosAdmin As Boolean
                If PreguntarClave Then
                    DatosAdmin = _ST.Core.ClaveAdministradorOK("", "")
                Else
                    DatosAdmin = True
                End If

                If DatosAdmin Then
                    ' Returns True only if the state change touches a row; every refusal or
                    ' failure ends in the default False.
                    If _Sesion.db.EjecutarSql("UPDATE " & TablaCab & " SET ESTADO='P' WHERE COD_FACTURA=" & _Sesion.db.SQL.PonComillas(CodFra), False) <> 0 Then Return True
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function


    End Class

End Class
End Namespace
