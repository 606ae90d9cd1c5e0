' Turns provisional sales and purchase invoices into definitive ones, and provides small helpers
' that read, merge and recalculate invoices. PasarADefinitiva reads the header row from the table
' it is given. It may fill in accounting accounts and a third-party reference, then picks a
' definitive number from an existing NUMEROD, a counter or a configured template. It fills missing
' VAT codes and finally switches ESTADO from 'P' to 'D' in a single guarded UPDATE. The EsCompra
' overloads resolve their table through DimeTablaFra and delegate to the table-based versions.
' Agrupar, Total_EUR and CalcularDescuentos work on rows keyed by COD_FACTURA.
Imports SL.Db
Imports SW.Util
Imports SL.Datos
Imports SL.Glb
Imports NorsaNia
Imports SW
Imports SL


Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data
Imports DevExpress.XtraLayout
Imports DevExpress.Utils
Imports DevExpress.XtraPdfViewer

Imports CalriRia
Imports StrTrazabilidad.ModGlobal
Imports StrPrint
Imports StrTrazabilidad.StrT.ModPrint
Imports DrameZa.ModPrint
Imports StrExtensiones.Extensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class Fra
        ''' <summary>
        ''' Returns True only when the header UPDATE changes a row. Every earlier exit and any
        ''' exception leave the default False. Messages go to FLista when it is given and to a
        ''' message box otherwise. LInfo, when given, shows the current step.
        ''' </summary>
        Public Shared Function PasarADefinitiva(ByVal EsCompra As Boolean, ByVal TablaCab As String, ByVal CodFactura As String, Optional ByRef LInfo As Label = Nothing, Optional ByRef FLista As FListaMensajes = Nothing) As Boolean
            Dim o As Integer
            Dim TFra As String = ""
            Dim Base As Double
            Dim Titulo As String = ""

            ' Static locals keep their values across every call for the life of the process. The
            ' five configuration flags are therefore read once, on the first call, and later
            ' changes to those parameters are not seen by this method.
            Static PonerNumCuentaF As Boolean
            Static PonerNumCuentaC As Boolean
            Static ComprobarNumeroD As Boolean
            Static DirectaGeneraAlbV As Boolean
            Static ColocarCodEstadis As Boolean
            Static Configurado As Boolean

            Try

                If Configurado = False Then
                    PonerNumCuentaF = _ST.Core.ParametroConfiguracion("FraVPonerNumCuentaC").A_Integer <> 0
                    PonerNumCuentaC = _ST.Core.ParametroConfiguracion("FraCPonerNumCuentaC").A_Integer <> 0
                    ComprobarNumeroD = _ST.Core.ParametroConfiguracion("FraComprobarNumeroD").A_Integer <> 0
                    DirectaGeneraAlbV = _ST.Core.ParametroConfiguracion("FraDirectaGeneraAlbV").A_Integer <> 0
                    ColocarCodEstadis = _ST.Core.ParametroConfiguracion("FraColocarCodEstadis").A_Integer <> 0
                    Configurado = True
                End If

                Dim CodFra As String
                ' Work on a copy, because CodFactura itself is needed unchanged in every query
                ' below. The four VCad calls with '~' fill the company, delegation, year and
                ' series values, and whatever remains in CodFra is kept as Factura.
                CodFra = CodFactura
                Dim Empresa As String = VCad(CodFra, "~")
                Dim Delegacion As String = VCad(CodFra, "~")
                Dim Ejercicio As String = VCad(CodFra, "~")
                Dim Serie As String = VCad(CodFra, "~")
                Dim Factura As String = CodFra

                Dim Sql As String
                Dim Fecha As Date
                Dim RefCliente As String = ""
                Dim CodCliente As String = ""

                Sql = "SELECT NUMEROD,BASE_EUR,FECHA,REF_TERCERO,COD_TERCERO FROM " & TablaCab & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)
                Dim Fila() As Object = _Sesion.Db.DimeValorCampos(Sql)

                ' A NUMEROD other than zero means the invoice already has a definitive number, and
                ' that number is reused further down.
                If Fila IsNot Nothing Then
                    o = _Sesion.Db.A_Integer(Fila(0))
                    Base = _Sesion.Db.A_Double(Fila(1))
                    Fecha = Fila(2)
                    RefCliente = Fila(3).ToString
                    CodCliente = Fila(4).ToString
                Else

                    ' A missing header row ends the method here with False, before any table or
                    ' label is touched.
                    If FLista Is Nothing Then
                        MsgBox("NO ENCONTRADA " & CodFactura)
                    Else
                        FLista.NuevaLinea("NO SE ENCONTRO LA FACTURA " & CodFactura)
                    End If

                    Exit Function
                End If

                Dim LFase As Boolean

                ' The original label text is saved so it can be put back if the final UPDATE
                ' changes nothing.
                If LInfo Is Nothing Then
                    LFase = False
                Else
                    LFase = True
                    Titulo = LInfo.Text
                End If

                ' Only sales invoices get a TIPO_DOC. A negative base, for example -120.50, gives
                ' "A", and zero or a positive base gives "F". For purchases TFra stays empty, so
                ' the final UPDATE leaves TIPO_DOC unchanged.
                Select Case TablaCab

                    Case TablaFraVCab
                        If Base < 0 Then
                            TFra = "A"
                        Else
                            TFra = "F"
                        End If

                End Select

                Dim TablaRes As String
                Dim TablaLin As String
                Dim Coste As Boolean
                Dim CtaTercero As String
                Dim CtaTerceroCliente As String

                TablaRes = ""
                TablaLin = ""
                CtaTercero = ""
                CtaTerceroCliente = ""

                ' Maps the header table to its matching line and summary tables. Coste is True
                ' only for the purchase table and is passed on to ColocarCuentas.
                Select Case TablaCab

                    Case TablaFraVCab
                        TablaRes = TablaFraVRes
                        TablaLin = TablaFraVLin

                    Case TablaFraCCab
                        TablaRes = TablaFraCRes
                        TablaLin = TablaFraCLin
                        Coste = True

                End Select

                ' Sales invoices follow the FraVPonerNumCuentaC flag and purchase invoices follow
                ' FraCPonerNumCuentaC. A False result from ColocarCuentas stops the process before
                ' any number is assigned. The two third-party account strings are included in the
                ' FLista message.
                If (PonerNumCuentaF And EsCompra = False) OrElse (EsCompra And PonerNumCuentaC) Then

                    If LFase Then
                        LInfo.Text = "Cuentas"
                        LInfo.Refresh()
                    End If

                    Dim R As Boolean = ColocarCuentas(TablaCab, TablaLin, CodFactura, Coste, CtaTercero, CtaTerceroCliente, CodCliente)

                    If R = False Then
                        If FLista Is Nothing Then
                            MsgBox("ERROR COLOCANDO CUENTAS CONTABLES " & CodFactura)
                        Else
                            FLista.NuevaLinea("Cuentas CONTABLES incorrectas: " & CodFactura & vbLf & "Cuenta tercero:" & CtaTercero & " - " & CtaTerceroCliente)
                        End If

                        Exit Function
                    End If

                End If

                'Si ya tiene numero definitivo reaprovechar
                If o = 0 Then

                    ' Purchase invoices in series "LC" (in any letter case) with no third-party
                    ' reference receive the next reference for that third party within the same
                    ' company, delegation, year and series.
                    If EsCompra And Serie.ToUpper = "LC" And RefCliente = "" Then
                        Sql = "SELECT REF_TERCERO FROM " & TablaCab
                        Sql = Sql & " WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(Empresa)
                        Sql = Sql & " AND DELEGACION=" & _Sesion.Db.SQL.PonComillas(Delegacion)
                        Sql = Sql & " AND EJERCICIO=" & _Sesion.Db.SQL.PonComillas(Ejercicio)
                        Sql = Sql & " AND SERIE=" & _Sesion.Db.SQL.PonComillas(Serie)
                        Sql = Sql & " AND COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodCliente)
                        Sql = Sql & " AND REF_TERCERO IS NOT NULL"
                        ' The values are text, so they are sorted by length first to rank "10"
                        ' above "9". With "9" and "10" present, "10" is read and "11" is written.
                        ' With no row the reference starts at "1". If the top value is not
                        ' numeric, RefCliente stays empty and nothing is written.
                        Sql = Sql & " ORDER BY LEN(REF_TERCERO) DESC, REF_TERCERO DESC"

                        Dim FilaC() As Object = _Sesion.Db.DimeValorCampos(Sql)

                        If FilaC Is Nothing Then
                            RefCliente = "1"
                        Else
                            If IsNumeric(FilaC(0)) Then
                                RefCliente = Format(_Sesion.Db.A_Integer(FilaC(0)) + 1)
                            End If
                        End If

                        If RefCliente <> "" Then
                            Sql = "UPDATE " & TablaCab & " SET REF_TERCERO=" & _Sesion.Db.SQL.PonComillas(RefCliente)
                            Sql = Sql & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)
                            _Sesion.Db.EjecutarSql(Sql, False)
                        End If

                    End If

                    Dim Plantilla As String
                    Dim FechaPlantilla As Date

                    If EsCompra Then
                        Plantilla = "FraCPlantillaNumeroD"
                        FechaPlantilla = Fecha
                    Else
                        Plantilla = "FraVPlantillaNumeroD"
                        FechaPlantilla = Fecha
                    End If

                    ' An empty template uses the counters. "P" keeps the provisional number. Any
                    ' other value is a LIKE pattern with date tokens that is resolved against
                    ' NUMEROD values already in use.
                    Dim PlantillaN As String = _ST.Core.ParametroConfiguracion(Plantilla)

                    If PlantillaN = "" Then
                        If EsCompra Then
                            ' The "FDC" or "FDV" counter is tried first. If it returns 0, the code
                            ' falls back to the "FD" counter with a different seventh argument.
                            o = _ST.Core.Empresa.Contadores.DimeNumero("FDC",
                                                                       Serie,
                                                                       Empresa,
                                                                       Delegacion,
                                                                       Ejercicio,
                                                                       False,
                                                                       True,
                                                                       -1)
                        Else
                            o = _ST.Core.Empresa.Contadores.DimeNumero("FDV",
                                                                       Serie,
                                                                       Empresa,
                                                                       Delegacion,
                                                                       Ejercicio,
                                                                       False,
                                                                       True,
                                                                       -1)
                        End If

                        If o = 0 Then
                            o = _ST.Core.Empresa.Contadores.DimeNumero("FD",
                                                                       Serie,
                                                                       Empresa,
                                                                       Delegacion,
                                                                       Ejercicio,
                                                                       False,
                                                                       False,
                                                                       -1)
                        End If

                    Else

                        If PlantillaN = "P" Then
                            'Numero provisional
                            o = Factura
                        Else
                            ' "yyyy" must be replaced before "yy". Otherwise a four-digit year
                            ' token would be consumed as two two-digit ones.
                            PlantillaN = PlantillaN.Replace("yyyy", Format(FechaPlantilla, "yyyy"))
                            PlantillaN = PlantillaN.Replace("MM", Format(FechaPlantilla, "MM"))
                            PlantillaN = PlantillaN.Replace("yy", Format(FechaPlantilla, "yy"))
                            PlantillaN = PlantillaN.Replace("dd", Format(FechaPlantilla, "dd"))

                            Sql = "SELECT NUMEROD FROM " & TablaCab
                            Sql = Sql & " WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(Empresa)
                            Sql = Sql & " AND DELEGACION=" & _Sesion.Db.SQL.PonComillas(Delegacion)
                            Sql = Sql & " AND EJERCICIO=" & _Sesion.Db.SQL.PonComillas(Ejercicio)
                            Sql = Sql & " AND SERIE=" & _Sesion.Db.SQL.PonComillas(Serie)

                            ' Leading zeros are removed so the pattern matches the numeric NUMEROD
                            ' as the database renders it in a LIKE comparison. In the pattern, "_"
                            ' matches any single digit.
                            Do While PlantillaN <> ""

                                If PlantillaN.Substring(0, 1) = "0" Then
                                    PlantillaN = PlantillaN.Substring(1)
                                Else
                                    Exit Do
                                End If

                            Loop

                            Sql = Sql & " AND NUMEROD LIKE " & _Sesion.Db.SQL.PonComillas(PlantillaN)
                            Sql = Sql & " ORDER BY NUMEROD DESC"

                            ' The highest matching number in the same company, delegation, year
                            ' and series is taken, and the new number is one more. With no match
                            ' the underscores become zeros, so the pattern "7___" gives 7000 and
                            ' then 7001.
                            Dim FilaN() As Object = _Sesion.Db.DimeValorCampos(Sql)

                            Dim Ultimo As Integer

                            If FilaN Is Nothing Then
                                Ultimo = PlantillaN.Replace("_", "0")
                            Else
                                Ultimo = FilaN(0)
                            End If

                            o = Ultimo + 1

                        End If

                    End If

                End If

                ' Unlike the other failures, this one always shows a message box, even when FLista
                ' is given.
                If o = 0 Then

                    MsgBox("NO SE PUEDO CONSEGUIR NUMERACION DEFINITIVA")
                    Exit Function

                End If

                Dim Existente As String

                ' Rejects a number already held by a different invoice in the same company,
                ' delegation, year and series. The invoice itself is excluded, so reusing its own
                ' NUMEROD is not blocked.
                If ComprobarNumeroD Then

                    Sql = "SELECT COD_FACTURA FROM " & TablaCab &
                                " WHERE NUMEROD=" & o &
                                " AND EMPRESA=" & _Sesion.Db.SQL.PonComillas(Empresa) &
                                " AND DELEGACION=" & _Sesion.Db.SQL.PonComillas(Delegacion) &
                                " AND EJERCICIO=" & _Sesion.Db.SQL.PonComillas(Ejercicio) &
                                " AND SERIE=" & _Sesion.Db.SQL.PonComillas(Serie) &
                                " AND COD_FACTURA<>" & _Sesion.Db.SQL.PonComillas(CodFactura)

                    Existente = _Sesion.Db.DimeValorCampo(Sql)

                    If Existente <> "" Then

                        If FLista Is Nothing Then
                            MsgBox("LA FACTURA " & Existente & " YA TENIA EL NUMERO " & o)
                        Else
                            FLista.NuevaLinea("LA FACTURA " & Existente & " YA TENIA EL NUMERO EVDEBEX.:" & o)
                        End If

                        Exit Function

                    End If

                End If

                If EsCompra = False Then

                    If DirectaGeneraAlbV Then
                        MsgBox("--FALTA--")
                    End If

                End If

                ' Statistical codes are set before the VAT codes are filled in and before the
                ' state changes.
                If ColocarCodEstadis Then
                    ColocarCodigosEstadisticos(CodFactura, TablaCab, TablaLin)
                End If

                ' Fills COD_IVA only in lines where it is NULL, by matching their CodIva against
                ' TB_TIPOS_IVA.COD_NEXUS. Codes that are already set are kept. The summary table
                ' gets the same treatment next.
                Sql = "UPDATE " & TablaLin & " SET COD_IVA=T.COD_IVA" &
                       " FROM TB_TIPOS_IVA T JOIN " & TablaLin & " L ON L.CodIva=T.COD_NEXUS AND L.COD_IVA IS NULL" &
                       " AND L.COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)

                _Sesion.Db.EjecutarSql(Sql, False)

                Sql = "UPDATE " & TablaRes & " SET COD_IVA=T.COD_IVA" &
                       " FROM TB_TIPOS_IVA T JOIN " & TablaRes & " L ON L.CodIva=T.COD_NEXUS AND L.COD_IVA IS NULL" &
                       " AND L.COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)

                _Sesion.Db.EjecutarSql(Sql, False)

                If LFase Then
                    LInfo.Text = "Fra.Evdebex."
                    LInfo.Refresh()
                End If

                ' Sql is reused here as an optional SET fragment. It stays empty for purchases.
                If TFra <> "" Then
                    Sql = ",TIPO_DOC='" & TFra & "'"
                Else
                    Sql = ""
                End If

                ' The ESTADO='P' condition makes the switch happen once. An invoice that is
                ' already 'D' matches no row, so Resultado is 0 and the method returns False after
                ' restoring the label.
                Sql = "UPDATE " & TablaCab & " SET ESTADO='D',NUMEROD=" & o & Sql &
                            " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura) & " AND ESTADO='P'"

                Dim Resultado = _Sesion.Db.EjecutarSql(Sql, False)

                If Resultado <> 0 Then

                    ' The alarm, the label change and the delivery-note update run only after the
                    ' state has actually changed.
                    _ST.Core.Empresa.Terceros.Alarma(CodCliente, "ALAR_FRA_EVDEBEX")

                    If LFase Then
                        LInfo.Text = "Marca.Albar."
                        LInfo.Refresh()
                    End If

                    If EsCompra = False Then
                        ' Sales delivery notes linked to this invoice receive the final number in
                        ' FRA_EVDEBEX.
                        _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET FRA_EVDEBEX=" & o &
                                 " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura), False)
                    End If

                    PasarADefinitiva = True
                    Exit Function

                Else

                    If LFase Then
                        LInfo.Text = Titulo
                        LInfo.Refresh()
                    End If

                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try

        End Function

        ''' <summary>
        ''' Resolves the table through DimeTablaFra with "C", as the other EsCompra overloads do,
        ''' and returns the table-based result.
        ''' </summary>
        Public Shared Function Total_EUR(ByVal EsCompra As Boolean, ByVal CodFra As String, Optional ByRef Base_EUR As Double = 0) As Double
            Dim Tabla As String = DimeTablaFra(EsCompra, "C")

            Return Total_EUR(Tabla, CodFra, Base_EUR)
        End Function

        ''' <summary>
        ''' Returns TOTAL_EUR and passes BASE_EUR back through Base_EUR. A missing row gives 0 for
        ''' both.
        ''' </summary>
        Public Shared Function Total_EUR(ByVal Tabla As String, ByVal CodFra As String, Optional ByRef Base_EUR As Double = 0) As Double

            Try
                Base_EUR = 0

                Dim Sql = "SELECT BASE_EUR,TOTAL_EUR FROM " & Tabla & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)

                Dim Fila() As Object = _Sesion.Db.DimeValorCampos(Sql)

                If Fila IsNot Nothing Then
                    Base_EUR = _Sesion.Db.A_Double(Fila(0))
                    Return _Sesion.Db.A_Double(Fila(1))
                Else
                    Return 0.0
                End If

            Catch ex As Exception
                ' After an error both values are set very high instead of 0, so a caller that
                ' tests for a zero total, such as Agrupar, does not treat a failed read as an
                ' empty invoice.
                MostrarError(ex, "")
                Base_EUR = 999999999
                Return 9999999999.0
            End Try

        End Function

        ''' <summary>
        ''' Returns the raw ESTADO value, where PasarADefinitiva relies on 'P' for provisional and
        ''' 'D' for definitive. An exception gives an empty string.
        ''' </summary>
        Public Shared Function DimeEstado(ByVal Tabla As String, ByVal CodFra As String) As String
            Try
                Dim Sql = "SELECT ESTADO FROM " & Tabla & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)

                Return _Sesion.Db.DimeValorCampo(Sql)
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function

        Public Shared Function DimeEstado(ByVal EsCompra As Boolean, ByVal CodFra As String) As String
            Try

                Dim Tabla As String = DimeTablaFra(EsCompra, "C")

                Return DimeEstado(Tabla, CodFra)

            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Campo is inserted into the SELECT list as given, so the caller supplies a valid column
        ''' name or expression. An exception gives an empty string.
        ''' </summary>
        Public Shared Function DimeValorCampo(ByVal Tabla As String, ByVal CodFra As String, ByVal Campo As String) As String

            Try

                Dim Sql As String
                Sql = "SELECT " & Campo & " FROM " & Tabla & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)

                Dim Resultado = _Sesion.Db.DimeValorCampo(Sql)

                Return Resultado

            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Reads COD_TERCERO through the EsCompra overload of DimeValorCampo.
        ''' </summary>
        Public Shared Function DimeTercero(ByVal EsCompra As Boolean, ByVal CodFra As String) As String
            Return DimeValorCampo(EsCompra, CodFra, "COD_TERCERO")
        End Function

        Public Shared Function DimeValorCampo(ByVal EsCompra As Boolean, ByVal CodFra As String, ByVal Campo As String) As String

            Try
                Dim Tabla As String

                Tabla = DimeTablaFra(EsCompra, "C")

                Return DimeValorCampo(Tabla, CodFra, Campo)

            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try

        End Function

        ''' <summary>
        ''' Reads the highest NUM_LINEA of the invoice and adds one. If the conversion gives 0, as
        ''' for an invoice without lines, the result is 1. An exception leaves the Integer default
        ''' of 0.
        ''' </summary>
        Public Shared Function SiguienteLinea(ByVal EsCompra As Boolean, ByVal CodFra As String) As Integer
            Try

                Dim Tabla As String
                Dim n As Integer

                Tabla = DimeTablaFra(EsCompra, "L")

                n = _Sesion.Db.A_Integer(_Sesion.Db.DimeValorCampo("SELECT NUM_LINEA FROM " & Tabla &
                            " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra) &
                            " ORDER BY NUM_LINEA DESC"))
                Return n + 1

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Moves everything from CodFra2 into CodFra1: lines, collections and MV_Partidas
        ''' references. CodFra2 is then recalculated and deleted if its total becomes zero. Returns
        ''' True only when both line updates change rows. If CodFra2 has no lines, it returns False
        ''' without any message.
        ''' </summary>
        Public Shared Function Agrupar(ByVal EsCompra As Boolean, ByVal CodFra1 As String, ByVal CodFra2 As String) As Boolean

            Try
                Dim CodFra2Txt As String
                Dim Sql As String
                Dim TablaCab As String
                Dim TablaLin As String

                TablaCab = DimeTablaFra(EsCompra, "C")
                TablaLin = DimeTablaFra(EsCompra, "L")

                ' Both codes are quoted once here for the SQL below. CodFra2Txt keeps the unquoted
                ' value for Calcular, Total_EUR and Borrar.
                CodFra1 = _Sesion.Db.SQL.PonComillas(CodFra1)
                CodFra2Txt = CodFra2
                CodFra2 = _Sesion.Db.SQL.PonComillas(CodFra2)

                'Si hay duplicidad num linea y ese campo code o id es único saltará error por otra parte una actualización o insert también se puede hacer

                Dim UltLinea As Integer

                UltLinea = _Sesion.Db.A_Integer(_Sesion.Db.DimeValorCampo("SELECT NUM_LINEA FROM " & TablaLin &
                            " WHERE COD_FACTURA=" & CodFra1 &
                            " ORDER BY NUM_LINEA DESC"))
                UltLinea = UltLinea + 1

                Sql = "UPDATE " & TablaLin & " SET NUM_LINEA=NUM_LINEA+" & UltLinea &
                            " WHERE COD_FACTURA=" & CodFra2

                If _Sesion.Db.EjecutarSql(Sql, False) > 0 Then

                    ' The renumbering must come before the lines are moved. Once COD_FACTURA is
                    ' changed, the lines of both invoices can no longer be told apart.
                    Sql = "UPDATE " & TablaLin & " SET COD_FACTURA=" & CodFra1 &
                                " WHERE COD_FACTURA=" & CodFra2

                    If _Sesion.Db.EjecutarSql(Sql, False) > 0 Then
                        Sql = "UPDATE TB_COBROS SET COD_FACTURA=" & CodFra1 &
                                " WHERE COD_FACTURA=" & CodFra2
                        _Sesion.Db.EjecutarSql(Sql, False)
                        Dim Prefijo As String

                        ' The prefix picks the purchase or sales set of columns, so for purchases
                        ' the updates touch FRACCANALES, FRACMATANZA, FRACCUEROS and
                        ' FRACSUBPRODUCTOS.
                        If EsCompra Then
                            Prefijo = "FRAC"
                        Else
                            Prefijo = "FRAV"
                        End If

                        Sql = "UPDATE MV_Partidas SET " & Prefijo & "CANALES=" & CodFra1 & " WHERE " & Prefijo & "CANALES=" & CodFra2
                        _Sesion.Db.EjecutarSql(Sql, False)
                        Sql = "UPDATE MV_Partidas SET " & Prefijo & "MATANZA=" & CodFra1 & " WHERE " & Prefijo & "MATANZA=" & CodFra2
                        _Sesion.Db.EjecutarSql(Sql, False)
                        Sql = "UPDATE MV_Partidas SET " & Prefijo & "CUEROS=" & CodFra1 & " WHERE " & Prefijo & "CUEROS=" & CodFra2
                        _Sesion.Db.EjecutarSql(Sql, False)
                        Sql = "UPDATE MV_Partidas SET " & Prefijo & "SUBPRODUCTOS=" & CodFra1 & " WHERE " & Prefijo & "SUBPRODUCTOS=" & CodFra2
                        _Sesion.Db.EjecutarSql(Sql, False)

                        ' CodFra2 is recalculated after losing its lines. It is deleted only when
                        ' its total then reads exactly 0, and an error value from Total_EUR
                        ' prevents deletion.
                        Calcular(EsCompra, CodFra2Txt, True)
                        If Total_EUR(EsCompra, CodFra2Txt) = 0 Then
                            Borrar(EsCompra, CodFra2Txt, True, False)
                        End If

                        Agrupar = True
                        Exit Function
                    Else
                        MsgBox("Error agrupando " & CodFra2)
                    End If
                End If

            Catch ex As Exception
                MostrarError(ex, "")
                Agrupar = False
            End Try

        End Function

        ''' <summary>
        ''' Copies the header's currency, combined discount and IRPF percentage onto every line of
        ''' the invoice. Returns True unless an exception occurs.
        ''' </summary>
        Public Shared Function CalcularDescuentos(ByVal EsCompra As Boolean, ByVal CodFactura As String) As Boolean
            Dim CabTab As String
            Dim LinTab As String
            Dim ResTab As String
            Dim Sql As String
            Dim Dto1 As Double
            Dim Dto2 As Double
            Dim DDesc As Double
            Dim Divisa As String = ""
            Dim Irpf As Double

            Try

                If EsCompra Then
                    CabTab = TablaFraCCab
                    LinTab = TablaFraCLin
                    ResTab = TablaFraCRes
                Else
                    CabTab = TablaFraVCab
                    LinTab = TablaFraVLin
                    ResTab = TablaFraVRes
                End If

                ' Builds the WHERE condition first and then wraps it into the header SELECT.
                Sql = "COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)

                Sql = "SELECT P_DESC1,P_DESC2,DIVISA,P_IRPF FROM " & CabTab &
                    " WHERE " & Sql

                Dim Fila() As Object = _Sesion.Db.DimeValorCampos(Sql)

                If Fila IsNot Nothing Then
                    Dto1 = _Sesion.Db.A_Double(Fila(0)) / 100
                    Dto2 = _Sesion.Db.A_Double(Fila(1)) / 100

                    ' The two discounts are applied in sequence, not added. 10% and 5% give 0.10 +
                    ' 0.05 - 0.10*0.05 = 0.145, which is stored as 14.5. If the header row is
                    ' missing, DDesc and Irpf stay 0 and Divisa stays empty, and those values are
                    ' still written.
                    DDesc = (Dto1 + Dto2 - Dto1 * Dto2) * 100
                    Divisa = Fila(2).ToString
                    Irpf = _Sesion.Db.A_Double(Fila(3))
                End If

                Sql = "UPDATE " & LinTab &
                        " SET DIVISA=" & _Sesion.Db.SQL.PonComillas(Divisa) &
                        ",P_DESC_CAB=" & _Sesion.Db.SQL.A_Numero(DDesc) &
                        ",P_IRPF=" & _Sesion.Db.SQL.A_Numero(Irpf) &
                        " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)

                _Sesion.Db.EjecutarSql(Sql, False)

                ' This must run after the blanket update, which would otherwise overwrite it.
                ' Lines flagged OmitirIrpf=1 get P_IRPF set back to 0. The step is skipped when
                ' the header has no IRPF, because every line already received 0.
                If Irpf <> 0 Then
                    Sql = "UPDATE " & LinTab &
                        " SET P_IRPF=0" &
                        " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura) &
                        " AND OmitirIrpf=1"

                    _Sesion.Db.EjecutarSql(Sql, False)

                End If

                CalcularDescuentos = True

            Catch ex As Exception
                MostrarError(ex, "")
            End Try

        End Function

    End Class

End Class
End Namespace
