' Manages price tariffs kept in TB_TARIFAS (headers), TB_TARIFA_LIN (price lines with
' FECHA_ALTA/FECHA_BAJA validity dates) and TB_TARIFA_BAK (archived lines), with queries filtered
' by the current company code. Shared functions load active purchase or sale tariffs into combos,
' list current prices, show history, copy current lines between tariffs, archive dropped lines,
' delete a tariff and recalculate lines that carry an operation. Most editing paths check a
' profile permission first and return False without a message when it is missing. Each function
' catches its own exceptions and reports them through MostrarError, or through the log in
' Recalcular. Callers therefore get False, Nothing or "" instead of an exception.
Imports StrExtensiones.Extensiones
Imports StrTrazabilidad.StrT
Imports SL.Datos
Imports SW
Imports SW.Decompilador
Imports SW.Util
Imports DorraLor
Imports StrTrazabilidad.StrT.Datos.Tarifas

Namespace StrTrazabilidad.StrT
Partial Public Class Datos
    Partial Friend Class Tarifas

#Region "Declaraciones"

        ''' <summary>
        ''' Table that DimeDataTable returns for purchase lookups (EsCompra True) when it is set,
        ''' without querying the database.
        ''' </summary>
        Private Shared _DT_TarifasC As DataTable
        ''' <summary>
        ''' Table that DimeDataTable returns for sale lookups (EsCompra False) when it is set.
        ''' </summary>
        Private Shared _DT_TarifasV As DataTable

#End Region

        ''' <summary>
        ''' Fills the combo from DimeDataTable and returns True. On an exception it shows the error
        ''' and returns the default False.
        ''' </summary>
        Public Shared Function RellenaCombo(ByRef ComboTarifa As ComboBox, EsCompra As Boolean) As Boolean
            Try
                Dim DT As DataTable = DimeDataTable(EsCompra)
                SW.Form.Control.Combo.Rellena(DT, ComboTarifa, 12)
                Return True
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Returns the shared table for the requested kind when it is not Nothing. Otherwise it
        ''' queries the active tariffs of the current company and orders them by code; on an
        ''' exception it returns Nothing.
        ''' </summary>
        Public Shared Function DimeDataTable(EsCompra As Boolean) As DataTable
            Dim DT As DataTable
            Try
                If EsCompra Then
                    DT = _DT_TarifasC
                Else
                    DT = _DT_TarifasV
                End If
                If Not DT Is Nothing Then Return DT

                Dim sSql As String = "SELECT TARIFA,DESCRIPCION,DIVISA FROM TB_TARIFAS"
                sSql &= " WHERE CH_ACTIVA=1 AND EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
                ' Tariffs with a NULL TIPO_TARIFA match both kinds, so a tariff with no type
                ' appears in both the purchase and the sale lists.
                If EsCompra Then
                    sSql &= " AND (TIPO_TARIFA=" & _Sesion.Db.SQL.PonComillas("C") & " OR TIPO_TARIFA IS NULL)"
                Else
                    sSql &= " AND (TIPO_TARIFA=" & _Sesion.Db.SQL.PonComillas("V") & " OR TIPO_TARIFA IS NULL)"
                End If

                sSql &= " ORDER BY TARIFA"
                DT = _Sesion.Db.DataTable(sSql)
                Return DT
            Catch ex As Exception
                MostrarError(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Reads the combo's visible text, not a bound value, and passes it through VCad. On an
        ''' exception it returns "".
        ''' </summary>
        Public Shared Function TarifaSeleccionada(ByRef ComboTarifa As ComboBox) As String
            Try
                Dim s As String = ComboTarifa.Text
                s = VCad(s)
                Return s
            Catch ex As Exception
                MostrarError(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Opens the new-line form for the tariff, preloaded with the optional article, start date,
        ''' currency and offer flag. It returns True only when the form closes with OK; a missing
        ''' TARIFAS_NUEVO permission or a cancel returns False.
        ''' </summary>
        Public Shared Function PantallaNuevoPrecio(Tarifa As String, Optional Articulo As String = "", Optional sFechaAlta As String = "",
                                                   Optional sDivisa As String = "", Optional EsOferta As Boolean = False, Optional contrato As String = "") As Boolean
            Try
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_NUEVO") Then Exit Function
                Dim F As New FTarifasNuevaLinea(Tarifa, contrato)
                F.z_Divisa = sDivisa
                F.z_FechaAlta = sFechaAlta
                F.z_Articulo = Articulo
                F.z_EsOferta = EsOferta
                If F.ShowDialog() = DialogResult.OK Then
                    ' These three updates run over every row of TB_TARIFA_LIN, not only the new
                    ' line. They turn NULL thresholds into 0 and a NULL start date into now.
                    ' Without a start date, a row would fail the FECHA_ALTA<= tests that
                    ' ListaPreciosVigentes and CopiarPrecios use to find current prices.
                    _Sesion.Db.EjecutarSql("UPDATE TB_TARIFA_LIN SET UDS_MAYOR_A=0 WHERE UDS_MAYOR_A IS NULL")
                    _Sesion.Db.EjecutarSql("UPDATE TB_TARIFA_LIN SET PESO_MAYOR_A=0 WHERE PESO_MAYOR_A IS NULL")
                    _Sesion.Db.EjecutarSql("UPDATE TB_TARIFA_LIN SET FECHA_ALTA=" & _Sesion.Db.SQL.A_Fecha(Now) & " WHERE FECHA_ALTA IS NULL")
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Shows the prices in force for one tariff on a date in a grid form. An empty tariff shows
        ''' a message and returns False.
        ''' </summary>
        Public Shared Function ListaPreciosVigentes(Tarifa As String, Optional Fecha As String = "") As Boolean
            Try
                If Tarifa = "" Then
                    MsgBox("Debe indicar la tarifa")
                    Return False
                End If
                Dim Fec As Date
                ' Any text that is not a valid date, including the default "", falls back to the
                ' current moment.
                If IsDate(Fecha) Then
                    Fec = CDate(Fecha)
                Else
                    Fec = Now
                End If

                Dim sSql As String = "SELECT L.ARTICULO AS CODIGO,A.NOMBRE AS CONCEPTO,L.PESO_MAYOR_A AS PESO,L.PRECIO,L.DIVISA,L.FECHA_ALTA"
                sSql &= " FROM TB_TARIFA_LIN L,ARTICULOS A "
                sSql &= "WHERE L.TARIFA=" & _Sesion.Db.SQL.PonComillas(Tarifa) & " AND L.ARTICULO=A.COD_ARTICULO "
                ' A line is current when it started on or before the date and was either never
                ' dropped or dropped after it. A line whose FECHA_BAJA equals the date is
                ' therefore not listed.
                sSql &= " AND (L.FECHA_ALTA<=" & _Sesion.Db.SQL.A_Fecha(Fec) & ") AND (L.FECHA_BAJA IS NULL OR L.FECHA_BAJA>" & _Sesion.Db.SQL.A_Fecha(Fec) & ")"

                sSql &= " AND EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
                ' Within an article and weight threshold, the newest start date comes first, and
                ' ORDEN breaks ties in descending order.
                sSql &= " ORDER BY L.ARTICULO,L.PESO_MAYOR_A,L.FECHA_ALTA DESC,L.ORDEN DESC "

                Dim F As New FGrDatos
                F.MostrarLista(_Sesion.Db, sSql, "Lista de tarifas")
                Return True
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Shows the history grid for a tariff and articles, read from TB_TARIFA_LIN or from a
        ''' table the user names. It returns the grid call's result, or False on an exception.
        ''' </summary>
        Public Shared Function VerHistorico(Tarifa As String, Articulos As String, OrigenEnBackUp As Boolean) As Boolean
            Try
                If Articulos = "" Then
                    ' With no articles given, the user types a search text that is then resolved
                    ' through a selection screen on ARTICULOS. An empty answer leaves the article
                    ' filter empty.
                    Articulos = InputBox("Articulos:")
                    If Articulos <> "" Then Articulos = _Sesion.Db.WPantalla_Seleccion("COD_ARTICULO,NOMBRE", "ARTICULOS", , , "NOMBRE", "COD_ARTICULO,NOMBRE", Articulos, "Seleccione artículo")
                End If

                Dim sTabla As String
                If OrigenEnBackUp Then
                    sTabla = InputBox("TABLA:", , "TB_TARIFA_BAK")
                    If sTabla = "" Then Exit Function
                    ' The typed table name goes straight into the SQL text. Any character other
                    ' than letters, digits, underscore or dot makes the function return False.
                    If sTabla Like "*[!A-Za-z0-9_.]*" Then Exit Function
                Else
                    sTabla = "TB_TARIFA_LIN"
                End If
                Dim sSql As String = "SELECT * FROM " & sTabla & " WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " "
                ' TARIFA and ARTICULO filters are built with ";" as the separator, so either
                ' argument can carry several codes.
                sSql &= _Sesion.Db.SQL.DimeFiltroSucesivo(sTabla, "TARIFA", Tarifa, , , ";")
                sSql &= _Sesion.Db.SQL.DimeFiltroSucesivo(sTabla, "ARTICULO", Articulos, , , ";")

                ' The default cut-off is the first of January of the working date's year. Anything
                ' that is not a valid date adds no start-date filter.
                Dim sFec As String = InputBox("Ignorar precios con fecha de alta anterior a:", , "01/01/" & Format(_ST.Core.Fecha, "yyyy"))
                If IsDate(sFec) Then
                    Dim xFecha As Date = CDate(sFec)
                    sSql &= " AND FECHA_ALTA>=" & _Sesion.Db.SQL.A_Fecha(xFecha) & " "
                End If

                sSql &= " ORDER BY EMPRESA,TARIFA,ARTICULO,ORDEN "

                ' A configuration parameter decides, through A_Boolean, the last flag passed to
                ' the grid; it is named as the history-edit permission.
                Dim X As Boolean = A_Boolean(_ST.Core.ParametroConfiguracion("TarifaPermEditarHist"))

                Return XtraGridManager.MostrarGrid_Listado("Histórico de tarifa:", sSql, "", _Sesion.Db, , "TarifaHistorico", "x", X)
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Drops the destination tariff's open lines and copies the source's current lines onto it
        ''' with the working date as start. It asks for either tariff through Seleccionar when it is
        ''' empty and returns False if a choice is cancelled or a tariff does not exist.
        ''' </summary>
        Public Shared Function CopiarPrecios(TarifaOrigen As String, TarifaDestino As String) As Boolean
            Try
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR") Then Exit Function
                If TarifaOrigen = "" Then
                    TarifaOrigen = Seleccionar(, , , "Seleccione tarifa origen")
                    If TarifaOrigen = "" Then Exit Function
                End If

                If TarifaDestino = "" Then
                    TarifaDestino = Seleccionar(, , , "Seleccione tarifa destino")
                    If TarifaDestino = "" Then Exit Function
                End If
                If Not Existe(TarifaOrigen) Then Exit Function
                If Not Existe(TarifaDestino) Then Exit Function
                If MsgBox("¿Está seguro de copiar los elementos vigentes de la tarifa " & TarifaOrigen & " sobre la tarifa " & TarifaDestino & "?" & vbCrLf &
                      "Se daran de baja todos los elementos de " & TarifaDestino & vbCrLf &
                      "Se copiarán sin fecha de baja y con fecha de alta actual", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The drop runs before the source is read, using the working date, and nReg
                    ' receives the number of affected rows. If source and destination are the
                    ' same, the just-dropped lines still pass the FECHA_BAJA>= test below and are
                    ' read back.
                    Dim nReg As Integer = _Sesion.Db.EjecutarSql("UPDATE TB_TARIFA_LIN SET FECHA_BAJA=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha) & " WHERE EMPRESA=" &
                                                                 _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " AND TARIFA=" & _Sesion.Db.SQL.PonComillas(TarifaDestino) & " AND FECHA_BAJA IS NULL")
                    DarMensaje(CStr(nReg) & " BAJAS")

                    Dim sSql As String = "SELECT * FROM TB_TARIFA_LIN"
                    sSql &= " WHERE TARIFA=" & _Sesion.Db.SQL.PonComillas(TarifaOrigen)
                    ' Unlike ListaPreciosVigentes, this uses >=, so a line dropped on the working
                    ' date itself still counts as current here.
                    sSql &= " AND (FECHA_ALTA<=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha) & ") AND (FECHA_BAJA IS NULL OR FECHA_BAJA>=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha) & ")"
                    sSql &= " AND EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
                    ' The ordering puts every line of the same article, weight threshold and unit
                    ' threshold together, with the newest start date first. That is what the
                    ' de-duplication in the loop relies on.
                    sSql &= " ORDER BY TB_TARIFA_LIN.ARTICULO,PESO_MAYOR_A DESC,UDS_MAYOR_A DESC,FECHA_ALTA DESC "

                    Dim DT As DataTable = _Sesion.Db.DataTable(sSql)
                    Dim nLineasNuevas As Integer
                    If DT IsNot Nothing AndAlso DT.Rows.Count > 0 Then
                        Dim Art As String = ""
                        Dim Peso As Double = 0
                        Dim Uds As Double = 0
                        For Each DTR As DataRow In DT.Rows
                            Dim Linea As String = DTR("ARTICULO").ToString
                            Dim CPesoMayorA As Double = _Sesion.Db.A_Double(DTR("PESO_MAYOR_A"))
                            Dim CUdsMayorA As Double = _Sesion.Db.A_Double(DTR("UDS_MAYOR_A"))
                            Dim PrecioTarifa As Double = _Sesion.Db.A_Double(DTR("PRECIO"))
                            Dim DivisaTarifa As String = DTR("DIVISA").ToString
                            Dim OperacionTarifa As String = DTR("OPERACION").ToString
                            Dim EsOferta As Boolean = (_Sesion.Db.A_Integer(DTR("CH_OFERTA")) <> 0)
                            Dim OrdenImpresion As Integer = _Sesion.Db.A_Integer(DTR("ORDEN_IMPR"))
                            Dim FechaBaja As String = DTR("FECHA_BAJA").ToString
                            Dim PrecioAnterior As Double = _Sesion.Db.A_Double(DTR("PRECIO_ANT"))
                            Dim VIncremento As Double = _Sesion.Db.A_Double(DTR("INCREMENTO"))
                            Dim Estado As String = DTR("ESTADO").ToString
                            Dim Marca As String = DTR("P_MARCA").ToString
                            Dim Observaciones As String = DTR("OBS_LINEA").ToString
                            Dim Contrato As String = DTR("Contrato").ToString
                            ' Only the first row of each article/weight/units group is copied.
                            ' Example: two rows for article A with weight 0 and units 0 arrive
                            ' newest first; the first differs from the previous key and is copied,
                            ' the second matches it and is skipped.
                            If Linea <> Art Or CPesoMayorA <> Peso Or CUdsMayorA <> Uds Then
                                ' A line counts toward the total only when NuevaLinea reports
                                ' success. The other fields are passed over from the source row
                                ' unchanged.
                                If NuevaLinea(TarifaDestino, Linea, PrecioTarifa, DivisaTarifa, _ST.Core.Fecha, Estado, Marca, CPesoMayorA, CUdsMayorA, EsOferta, OrdenImpresion, OperacionTarifa, Contrato, Observaciones, FechaBaja, PrecioAnterior, VIncremento) Then nLineasNuevas += 1
                            End If
                            Art = Linea
                            Peso = CPesoMayorA
                            Uds = CUdsMayorA
                        Next
                    End If
                    MsgBox(nLineasNuevas & " PRECIOS COPIADOS")
                    Return True
                Else
                    DarMensaje("Cancelado")
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Asks for confirmation, then deletes the company's backup lines, current lines and header
        ''' for the tariff in that order, so the header goes last.
        ''' </summary>
        Public Shared Function Borrar(Tarifa As String) As Boolean
            Try
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_BORRAR") Then Exit Function
                If MsgBox("¿Esta seguro de que desea borrar la tarifa '" & Tarifa & _
                      "'?. El proceso borra todo el histórico de dicha tarifa.", _
                      MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim sCondi As String = "EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " AND TARIFA=" & _Sesion.Db.SQL.PonComillas(Tarifa)
                    Dim sSql As String = "DELETE FROM TB_TARIFA_BAK WHERE " & sCondi
                    _Sesion.Db.EjecutarSql(sSql)
                    sSql = "DELETE FROM TB_TARIFA_LIN WHERE " & sCondi
                    _Sesion.Db.EjecutarSql(sSql)
                    sSql = "DELETE FROM TB_TARIFAS WHERE " & sCondi
                    ' Only the header delete decides success. When it succeeds the action is
                    ' written to the log and the function returns True; otherwise it shows a
                    ' message and returns False.
                    If _Sesion.Db.EjecutarSql(sSql) Then
                        _ST.Log.Registrar("TARIFA", Tarifa, "BORRAR", _ST.Usuario, "Histórico borrado. El usuario ha sido alertado de ello.")
                        Return True
                    Else
                        MsgBox("Error borrando la tarifa")
                    End If
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Moves the company's prices dropped up to the working date (FECHA_BAJA set, the working day
        ''' included) from TB_TARIFA_LIN to TB_TARIFA_BAK, which has the same columns; a later drop stays.
        ''' </summary>
        Public Shared Function LimpiarTabla() As Boolean
            Try
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR", True) Then Exit Function
                If MsgBox("¿Está seguro de pasar a la tabla de back-up los precios dados de baja hasta el " & Format(_ST.Core.Fecha, "d") & "?",
                          MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Function
                ' The placeholders are filled from Valores in order: {0} gets the company code and
                ' {1} the bound date.
                Dim sCondi As String = " WHERE EMPRESA={0} AND FECHA_BAJA<{1}"
                ' The bound is midnight after the working day. Example: a working date of day D at
                ' 15:30 gives D at 00:00 plus one day, so a line dropped on D at 18:00 is moved
                ' and one dropped on D+1 stays.
                Dim Valores() As Object = {_ST.Core.Sistema.Empresa.Codigo, _ST.Core.Fecha.Date.AddDays(1)}
                ' Copy and delete go together: a different count undoes both.
                _Sesion.Db.Transaccion("B")
                Dim nReg As Integer = _Sesion.Db.EjecutarSqlParametros("INSERT INTO TB_TARIFA_BAK SELECT * FROM TB_TARIFA_LIN" & sCondi, Valores)
                ' Because AndAlso stops early, the DELETE runs only when at least one row was
                ' copied.
                If nReg > 0 AndAlso _Sesion.Db.EjecutarSqlParametros("DELETE FROM TB_TARIFA_LIN" & sCondi, Valores) = nReg Then
                    _Sesion.Db.Transaccion("C")
                Else
                    _Sesion.Db.Transaccion("R")
                    ' After a rollback the count is reset to 0, so the message and the False
                    ' result reflect that nothing moved.
                    nReg = 0
                End If
                MsgBox(nReg & " precios pasados a la tabla de back-up")
                Return nReg > 0
            Catch ex As Exception
                ' An exception raised between Begin and Commit would otherwise leave the
                ' transaction open.
                If _Sesion.Db.HayTransaccion Then _Sesion.Db.Transaccion("R")
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Opens an empty tariff form behind the TARIFAS_NUEVO permission. It returns True only
        ''' when the form closes with OK.
        ''' </summary>
        Public Shared Function PantallaNueva() As Boolean
            Try
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_NUEVO") Then Exit Function
                Dim F As New FTarifa
                If F.ShowDialog = DialogResult.OK Then
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Opens the tariff form for an existing tariff of the current company, behind the
        ''' TARIFAS_EDITAR permission. It returns True only when the form closes with OK.
        ''' </summary>
        Public Shared Function PantallaEditar(Tarifa As String) As Boolean
            Try
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR") Then Exit Function
                Dim F As New FTarifa
                F.z_Empresa = _ST.Core.Sistema.Empresa.Codigo
                F.z_Tarifa = Tarifa
                If F.ShowDialog = DialogResult.OK Then
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Tarifa may be one code, several codes joined by ";", or "*" for every tariff of the
        ''' company. Each form ends up, through recursion, at the single-code branch, which runs
        ''' OperarLinea on each open line that has an OPERACION.
        ''' </summary>
        Public Shared Function Recalcular(Tarifa As String, FechaCalculo As Date, FechaAlta As Date, Optional ByRef FLog As FListaMensajes = Nothing, Optional MostrarLog As Boolean = False) As Boolean
            Try
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR") Then Exit Function
                Dim Contador As Integer = 0
                If InStr(Tarifa, ";") > 0 Then
                    ' Each part is recalculated with MostrarLog False, so the log is shown once at
                    ' the end. Example: "T1;T2" makes two calls, and Contador reaches 2 when both
                    ' succeed; failures add an error line to the log.
                    For Each Tar As String In Tarifa.Split(";"c)
                        If Recalcular(Tar, FechaCalculo, FechaAlta, FLog, False) Then
                            Contador += 1
                        Else
                            If FLog IsNot Nothing Then FLog.NuevaLinea("--Error calculando tarifa " & Tar)
                        End If
                    Next
                Else
                    Select Case Tarifa
                        Case ""
                        Case "*" 'Todas las tarifas que hay en la base de datos
                            Dim sSql As String = "SELECT TARIFA FROM TB_TARIFAS WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " ORDER BY TARIFA"
                            Dim DT As DataTable = _Sesion.Db.DataTable(sSql)
                            If DT IsNot Nothing AndAlso DT.Rows.Count > 0 Then
                                For Each DTR As DataRow In DT.Rows
                                    Dim Tar As String = DTR(0).ToString
                                    ' Each tariff code read here contains no ";" and is not "*",
                                    ' so the call goes straight to the single-tariff branch below.
                                    If Recalcular(Tar, FechaCalculo, FechaAlta, FLog) Then
                                        Contador += 1
                                    Else
                                        If FLog IsNot Nothing Then FLog.NuevaLinea("--Error calculando tarifa " & Tar)
                                    End If
                                Next
                            End If
                        Case Else
                            'Coger todos los articulos de la tarifa
                            Dim sSql As String = "SELECT ARTICULO,ORDEN FROM TB_TARIFA_LIN"
                            sSql &= " WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
                            sSql &= " AND TARIFA=" & _Sesion.Db.SQL.PonComillas(Tarifa)
                            ' Lines dropped on or before FechaCalculo are left out. Only lines
                            ' with an operation are recalculated.
                            sSql &= " AND (FECHA_BAJA IS NULL OR FECHA_BAJA>" & _Sesion.Db.SQL.A_Fecha(FechaCalculo) & ")"
                            sSql &= " AND OPERACION IS NOT NULL"
                            sSql &= " ORDER BY ARTICULO"
                            Dim DT As DataTable = _Sesion.Db.DataTable(sSql)
                            If DT IsNot Nothing AndAlso DT.Rows.Count > 0 Then
                                Dim NCambios As Integer
                                For Each DTR As DataRow In DT.Rows
                                    Dim Linea As String = DTR(0).ToString
                                    Dim Orden As Integer = _Sesion.Db.A_Integer(DTR(1))
                                    ' The ORDEN value is passed with the article so OperarLinea
                                    ' can address the specific line. NCambios counts only the
                                    ' calls that return True.
                                    If OperarLinea(Tarifa, Linea, Orden, FechaCalculo, FechaAlta, FLog) Then NCambios += 1
                                Next
                                If NCambios > 0 Then If FLog IsNot Nothing Then FLog.NuevaLinea(NCambios & " registros actualizados")
                            End If
                            ' The single-tariff branch returns here, so it never shows the log
                            ' itself; only the outer call that asked for MostrarLog does.
                            Return True
                    End Select
                End If
                If MostrarLog Then
                    FLog.NuevaLinea("")
                    FLog.NuevaLinea(Contador & " tarifas recalculadas correctamente")
                    FLog.ShowDialog()
                End If
                Return True
            Catch ex As Exception
                ' When a log is in use, the exception text goes into it instead of a message box,
                ' so a batch run through ";" or "*" keeps going. The function returns False for
                ' that tariff.
                If FLog IsNot Nothing Then
                    FLog.NuevaLinea(ex.ToString)
                Else
                    MostrarError(ex)
                End If
            End Try
        End Function


    End Class

End Class
End Namespace
