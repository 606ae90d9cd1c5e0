' Maintains price lines of a tariff in TB_TARIFA_LIN and the tariff headers in TB_TARIFAS for the
' current company, and opens the tariff screens. OperarLinea takes a line's OPERACION formula and
' swaps each bracketed reference for a price from another tariff. It then passes the result to
' ActualizaPrecio, which keeps history instead of overwriting. ActualizaPrecio calls NuevaLinea to
' insert a new line with the next ORDEN, then closes the old line by setting its FECHA_BAJA. Every
' query is keyed on company, tariff, article and order through DimeCondicionSql or the same
' filters written inline.
Imports SL
Imports SW
Imports CalriRia

Imports CalriRia.FechaEnLetra
Imports CalriRia.BarCode
Imports CalriRia.StrT.OperacionesEnDoc
Imports StrTrazabilidad.StrT.Impresion

Imports StrTrazabilidad

Namespace StrTrazabilidad.StrT
Partial Public Class Datos

    Partial Friend Class Tarifas

        ''' <summary>
        ''' Recomputes one tariff line from its formula and stores the result as a new dated line.
        ''' Returns True only when a non-zero price was written. Every other path returns the
        ''' default False: no row, an empty formula, a zero result, or a failed update or exception.
        ''' </summary>
        Public Shared Function OperarLinea(Tarifa As String, CodArticulo As String, Orden As Integer, Optional FechaCalculo As Date = Nothing, Optional FechaAlta As Date = Nothing, Optional FLog As FListaMensajes = Nothing) As Boolean
            Try
                ' An omitted Date argument is Nothing, which is year 1, so any date before 1998
                ' falls back to the application's current date. FechaAlta gets the same treatment.
                If FechaCalculo.Year < 1998 Then FechaCalculo = _ST.Core.Fecha
                If FechaAlta.Year < 1998 Then FechaAlta = _ST.Core.Fecha

                ' The calculation date goes to DimePrecio as text in the short date format, not as
                ' a Date.
                Dim FechaCalc_Str As String = Format(FechaCalculo, "d")

                Dim Condicion As String = Tarifas.DimeCondicionSql(Tarifa, CodArticulo, Orden, "")
                Dim SQL As String = "SELECT OPERACION,PESO_MAYOR_A,UDS_MAYOR_A,ESTADO,MARCA,DIVISA" & " FROM TB_TARIFA_LIN WHERE " & Condicion
                Dim Operacion As String = ""

                ' Err accumulates a trace of tariff, article, formula and price. It is written to
                ' FLog only when the update succeeds.
                Dim Err As String = "Tarifa:" & Tarifa & " Artículo:" & CodArticulo

                Dim Fila As Object() = _Sesion.Db.DimeValorCampos(SQL)
                If Fila IsNot Nothing Then
                    Operacion = Fila(0).ToString.ToUpper
                    Err += "Operación:" & Operacion
                    If Operacion.Trim <> "" Then

                        Dim PesoMayorA As Double = _Sesion.Db.A_Double(Fila(1))
                        Dim UdsMayorA As Double = _Sesion.Db.A_Double(Fila(2))
                        Dim ESTADO As String = Fila(3).ToString
                        Dim Marca As String = Fila(4).ToString
                        Dim Divisa As String = Fila(5).ToString()

                        ' Each pass resolves the first remaining "[...]" reference. The loop ends
                        ' when InStr finds no "[", or when the formula has been emptied.
                        Do While True
                            Dim IniP As Integer = InStr(Operacion, "[")
                            If IniP = 0 Then Exit Do
                            Dim FinP As Integer = IniP + 1
                            ' Scans forward from just after "[" to the matching "]". If the text
                            ' ends first, the user is warned and the formula is cleared so the
                            ' outer loop stops.
                            Do While True
                                If Mid(Operacion, FinP, 1) = "]" Then Exit Do
                                FinP += 1
                                If Operacion.Length < FinP Then
                                    MsgBox("La tarifa se debe definir entre corchetes [tarifa]. Operación mal definida.")
                                    Operacion = ""
                                    Exit Do
                                End If
                            Loop
                            ' TNombre is the text between the brackets, e.g. "T2!A1" from
                            ' "[T2!A1]*1.1".
                            Dim TNombre As String = Mid(Operacion, IniP + 1, FinP - IniP - 1)
                            Dim pArt As String = TNombre
                            ' The bracket text is passed to VCad with "!". An empty pTarifa falls
                            ' back to this line's own tariff, and an empty pArt falls back to this
                            ' line's article.
                            Dim pTarifa As String = VCad(pArt, "!")
                            If pTarifa = "" Then pTarifa = Tarifa
                            If pArt = "" Then pArt = CodArticulo
                            ' Offers are excluded from the looked-up price unless the
                            ' TarifaOperaConOferta setting is on.
                            Dim quitarOfertas As Boolean = (Not _ST.Core.ParametroConfiguracion("TarifaOperaConOferta").A_Boolean)
                            ' The referenced price is looked up with this line's quantity and
                            ' weight thresholds, currency, state and brand, at the calculation
                            ' date.
                            Dim Prec As Double = _ST.Core.Empresa.Tarifas.DimePrecio(False, pTarifa, pArt, UdsMayorA, PesoMayorA, Divisa, FechaCalc_Str, False, ESTADO, Marca, quitarOfertas, Nothing, 0)
                            ' A zero price empties the formula, which ends the loop and leaves no
                            ' price to store.
                            If Prec = 0 Then
                                Operacion = ""
                            Else
                                ' Replace swaps every occurrence of the same reference at once,
                                ' e.g. "[T2!A1]*1.1" with a price of 2.5 becomes "2.5*1.1".
                                Operacion = Operacion.Replace("[" & TNombre & "]", Format(Prec))
                            End If
                        Loop
                        ' Points in the substituted text are turned into the system decimal
                        ' separator before the text is converted with A_Double.
                        If _ST.Core.SeparadorDecimal <> "." Then Operacion = Operacion.Replace(".", _ST.Core.SeparadorDecimal)
                        Err += "Operación:" & Operacion
                        Dim Precio As Double = Operacion.A_Double
                        ' The euro format is the default rounding pattern. When the line has a
                        ' currency, FormatoImp is handed to DimeCambioPTS together with that
                        ' currency.
                        Dim FormatoImp As String = Gl_FormatoEur
                        If Divisa <> "" Then
                            _ST.Core.Sistema.Monedas.DimeCambioPTS(Divisa, 0, "", FormatoImp)
                        End If
                        ' The value is formatted to text and implicitly converted back to Double,
                        ' so it keeps only the decimals in FormatoImp. For example, 2.756 with two
                        ' decimals becomes 2.76.
                        Precio = Format(Precio, FormatoImp) 'Para redondear al numero de decimales como queremos, lo pasamos a string y luego a double.
                        Err += "Precio:" & Format(Precio, FormatoImp)
                        If Precio <> 0 Then
                            ' The same order passed in identifies the line that ActualizaPrecio
                            ' replaces. No contract or observation is given, so tariffs that
                            ' require a contract are rejected there.
                            If ActualizaPrecio(Tarifa, CodArticulo, Orden, Precio, "", "", FechaAlta) Then
                                If FLog IsNot Nothing Then FLog.NuevaLinea(Err)
                                Return True
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function


        ''' <summary>
        ''' Builds the WHERE text that identifies one line: company, tariff, article and order. Text
        ''' values are quoted through PonComillas and the order is written as a number.
        ''' </summary>
        Public Shared Function DimeCondicionSql(Tarifa As String, CodArticulo As String, Orden As Integer, Optional Tabla As String = "") As String
            Try
                ' A non-empty Tabla becomes a prefix such as "L." on each column, for use in
                ' joined queries.
                If Tabla <> "" Then Tabla &= "."

                Dim Condicion As String = Tabla & "EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
                Condicion &= " AND " & Tabla & "TARIFA=" & _Sesion.Db.SQL.PonComillas(Tarifa)
                Condicion &= " AND " & Tabla & "ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                Condicion &= " AND " & Tabla & "ORDEN=" & Orden.ToString
                Return Condicion
            Catch ex As Exception
                MostrarError(ex, "")
                ' On an exception the caller receives this literal text instead of a condition.
                Return "Error en condicion"
            End Try
        End Function

        ''' <summary>
        ''' Changes a line's price by inserting a new line and closing the old one, so earlier
        ''' prices stay in the table. Returns True if the price is unchanged or both writes succeed.
        ''' </summary>
        Public Shared Function ActualizaPrecio(Tarifa As String, CodArticulo As String, Orden As Integer, Precio As Double, contrato As String, Observacion As String, Optional FechaAlta As Date = Nothing) As Boolean
            Try
                ' The threshold here is 1990 and the fallback is Now, unlike the 1998 and
                ' application-date rule in OperarLinea.
                If FechaAlta.Year < 1990 Then FechaAlta = Now
                ' Without a contract code, tariffs flagged by RequiereContrato cannot be changed
                ' here.
                If contrato = "" Then
                    If _ST.Core.Empresa.Tarifas.RequiereContrato(Tarifa) Then
                        MsgBox("La tarifa " & Tarifa & " requiere contrato")
                        Return False
                    End If
                End If

                Dim SQL As String = "SELECT DIVISA,OPERACION,PESO_MAYOR_A,UDS_MAYOR_A,CH_OFERTA,ORDEN_IMPR,PRECIO,FECHA_BAJA,ESTADO,P_MARCA,OBS_LINEA"
                SQL &= " FROM TB_TARIFA_LIN WHERE "
                Dim Condicion As String = DimeCondicionSql(Tarifa, CodArticulo, Orden, "")
                SQL &= Condicion

                Dim Fila As Object() = _Sesion.Db.DimeValorCampos(SQL)
                If Fila Is Nothing Then
                    MsgBox("PRECIO NO ENCONTRADO")
                    Return False
                End If
                Dim Divisa As String = Fila(0).ToString
                Dim Operacion As String = Fila(1).ToString
                Dim PesoMayorA As Double = _Sesion.Db.A_Double(Fila(2))
                Dim UdsMayorA As Double = _Sesion.Db.A_Double(Fila(3))
                Dim EsOferta As Boolean = (_Sesion.Db.A_Integer(Fila(4)) <> 0)
                Dim OrdenImpresion As Integer = _Sesion.Db.A_Integer(Fila(5))
                Dim PrecioAnterior As Double = _Sesion.Db.A_Double(Fila(6))
                Dim FechaBaja As String = Fila(7).ToString
                Dim Estado As String = Fila(8).ToString
                Dim Marca As String = Fila(9).ToString
                Dim ObservacionLinea As String = Fila(10).ToString

                ' A supplied observation replaces the one stored on the line. An empty one keeps
                ' the stored text.
                If Observacion <> "" Then ObservacionLinea = Observacion

                ' An identical price writes nothing and still counts as success.
                If Precio = PrecioAnterior Then Return True
                Dim Incremento As Double
                ' Incremento is the percentage change, e.g. 10 to 12 gives (12-10)/10*100 = 20.
                ' When the previous price is 0 it stays 0 rather than dividing by zero.
                If PrecioAnterior <> 0 Then
                    Incremento = (Precio - PrecioAnterior) / PrecioAnterior * 100
                End If

                ' The new line copies every attribute of the old one, including its FECHA_BAJA
                ' text. The old price and the increment are stored alongside the new price.
                If NuevaLinea(Tarifa, CodArticulo, Precio, Divisa, FechaAlta, Estado, Marca, PesoMayorA, UdsMayorA, EsOferta, OrdenImpresion, Operacion, contrato, ObservacionLinea, FechaBaja, PrecioAnterior, Incremento) > 0 Then
                    ' The old line is closed only after the insert succeeds, using the new line's
                    ' start date as its end date. If this update fails, both lines remain in the
                    ' table.
                    SQL = "UPDATE TB_TARIFA_LIN SET FECHA_BAJA=" & _Sesion.Db.SQL.A_Fecha(FechaAlta, False) & " WHERE " & Condicion
                    If _Sesion.Db.EjecutarSql(SQL, False) Then Return True
                    MsgBox("Error actuaizando")
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Inserts one price line for the current company and returns the ORDEN it was given. It
        ''' returns 0 when no order can be obtained or the insert fails.
        ''' </summary>
        Public Shared Function NuevaLinea(Tarifa As String, CodArticulo As String, Precio As Double, Divisa As String, FechaAlta As Date, Estado As String, Marca As String, PesoMayorA As Double, UdsMayorA As Double, EsOferta As Boolean, OrdenImpresion As Integer, Operacion As String, contrato As String, Observacion As String, Optional FechaBaja As String = "", Optional PrecioAnterior As Double = 0, Optional Incremento As Double = 0) As Integer
            Try
                Dim SQL As String = "INSERT INTO TB_TARIFA_LIN () VALUES ()"
                ' Raw text values such as company, tariff, article, currency and user are passed
                ' with True. Values already shaped by A_Numero, A_Fecha or PonComillas are passed
                ' with False.
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "EMPRESA", _ST.Core.Sistema.Empresa.Codigo, True)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TARIFA", Tarifa, True)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ARTICULO", CodArticulo, True)
                ' The order is taken before the insert, as the highest existing order for this
                ' tariff and article plus one.
                Dim OrdenLinea As Integer = DimeOrdenNuevaLinea(Tarifa, CodArticulo)
                If OrdenLinea = 0 Then
                    MsgBox("Error añadiendo línea")
                    Return 0
                End If
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ORDEN", Format(OrdenLinea), False)

                Dim FormatoPrec As String = Gl_FormatoPrecioEur
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "PRECIO", _Sesion.Db.SQL.A_Numero(Precio), False)
                ' A line without its own currency takes the tariff's currency.
                If Divisa = "" Then Divisa = _ST.Core.Empresa.Tarifas.DimeDivisa(Tarifa)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DIVISA", Divisa, True)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "PESO_MAYOR_A", _Sesion.Db.SQL.A_Numero(PesoMayorA), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "UDS_MAYOR_A", _Sesion.Db.SQL.A_Numero(UdsMayorA), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FECHA_ALTA", _Sesion.Db.SQL.A_Fecha(FechaAlta, False), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "USUARIO", _ST.Usuario, True)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FECHA_CREA", _Sesion.Db.SQL.A_Fecha(Now, True), False)
                ' CInt(True) is -1 in Visual Basic, so Math.Abs stores 1 for an offer and 0
                ' otherwise.
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CH_OFERTA", Math.Abs(CInt(EsOferta)).ToString, False)
                ' An empty end date or the text "NULL" leaves FECHA_BAJA out of the insert. Any
                ' other text must parse with CDate.
                If FechaBaja = "" Or FechaBaja.ToUpper = "NULL" Then
                Else
                    SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FECHA_BAJA", _Sesion.Db.SQL.A_Fecha(CDate(FechaBaja), True), False)
                End If

                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "PRECIO_ANT", _Sesion.Db.SQL.A_Numero(PrecioAnterior), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "INCREMENTO", _Sesion.Db.SQL.A_Numero(Incremento), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ORDEN_IMPR", _Sesion.Db.SQL.A_Numero(OrdenImpresion), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "OPERACION", _Sesion.Db.SQL.PonComillas(Operacion), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ESTADO", _Sesion.Db.SQL.PonComillas(Estado), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "P_MARCA", _Sesion.Db.SQL.PonComillas(Marca), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "Contrato", _Sesion.Db.SQL.PonComillas(contrato), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "OBS_LINEA", _Sesion.Db.SQL.PonComillas(Observacion), False)
                If _Sesion.Db.EjecutarSql(SQL, False) Then Return OrdenLinea
                MsgBox("Error insertando línea")
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function


        ''' <summary>
        ''' Reads the orders of all lines of this tariff and article, open or closed, in descending
        ''' order. DimeValorCampos supplies the first row, which is the highest, and the result is
        ''' that value plus one (3 becomes 4). With no lines it returns 1; on an exception it
        ''' returns 0, which NuevaLinea treats as failure.
        ''' </summary>
        Private Shared Function DimeOrdenNuevaLinea(Tarifa As String, CodArticulo As String) As Integer
            Try
                Dim SQL As String = "SELECT ORDEN FROM TB_TARIFA_LIN"
                SQL &= " WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
                SQL &= " AND TARIFA=" & _Sesion.Db.SQL.PonComillas(Tarifa)
                SQL &= " AND ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                SQL &= " ORDER BY ORDEN DESC"
                Dim Fila As Object() = _Sesion.Db.DimeValorCampos(SQL)
                If Fila Is Nothing Then Return 1
                Return _Sesion.Db.A_Integer(Fila(0)) + 1
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function


        ''' <summary>
        ''' Opens the price-increment form modally for users with TARIFAS_EDITAR, passing the start
        ''' date as text.
        ''' </summary>
        Public Shared Function PantallaIncrementos(FechaAlta As String) As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR", True) Then
                    Dim F As New FTarifasIncrementos
                    F.z_FechaAltas = FechaAlta
                    F.ShowDialog()
                    F.Dispose()
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function


        ''' <summary>
        ''' Lists the company's tariff headers in a grid for users with TARIFAS_EDITAR. A
        ''' TipoTarifa, when given, restricts the list to that type.
        ''' </summary>
        Public Shared Function PantallaDefinicion(Optional TipoTarifa As String = "") As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR", True) Then
                    ' Without a current company code the query would have no company to filter on,
                    ' so the screen is refused.
                    If _ST.Core.Sistema.Empresa.Codigo = "" Then
                        MsgBox("Empresa actual incorrecta")
                        Return False
                    End If
                    Dim SQL As String = "SELECT EMPRESA,TARIFA,DESCRIPCION,DIVISA,CH_ACTIVA,TARIFA_BASE,OBSERVACION,USUARIO,FECHA_CREA,CH_MAQUILA,TIPO_TARIFA,PORC_DTO_BASE "
                    SQL &= " FROM TB_TARIFAS "
                    SQL &= " WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
                    If TipoTarifa <> "" Then
                        SQL &= " AND TIPO_TARIFA=" & _Sesion.Db.SQL.PonComillas(TipoTarifa)
                    End If
                    SQL &= " ORDER BY TARIFA"
                    Dim L As New FGrDatos
                    L.MostrarLista(_Sesion.Db, SQL, "Definición de tarifas", False, True, True, False, False, Nothing)
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Creates a tariff header for users with TARIFAS_NUEVO. It uses the company's currency and
        ''' sets both the active and search-price flags to 1. An empty code is rejected with a
        ''' message.
        ''' </summary>
        Public Shared Function CrearNueva(Tarifa As String, Nombre As String) As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_NUEVO", True) Then
                    If Tarifa <> "" Then
                        Dim SQL As String = "INSERT INTO TB_TARIFAS () VALUES ()"
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "EMPRESA", _ST.Core.Sistema.Empresa.Codigo, True)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TARIFA", Tarifa, True)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DESCRIPCION", Nombre, True)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DIVISA", _ST.Core.Empresa.Moneda, True)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CH_ACTIVA", "1", False)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CH_BUSCAR_PRECIO", "1", False)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "USUARIO", _ST.Usuario, True)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FECHA_CREA", _Sesion.Db.SQL.A_Fecha(Now, True), False)
                        If _Sesion.Db.EjecutarSql(SQL, False) Then Return True
                        MsgBox("Error creando tarifa")
                    Else
                        MsgBox("No se ha indicado el código de la tarifa")
                    End If
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Lets the user pick from the active tariffs of the current company, optionally only one
        ''' TIPO_TARIFA. It returns the chosen code, or an empty string when nothing is picked or an
        ''' error occurs.
        ''' </summary>
        Public Shared Function Seleccionar(Optional TTarifa As TextBox = Nothing, Optional MultiSeleccion As Boolean = False, Optional ByRef RespNombre As String = "", Optional Titulo As String = "Seleccione tarifa", Optional Tipo_CV As String = "") As String
            Try
                Dim SQL As String = "SELECT TARIFA,DESCRIPCION FROM TB_TARIFAS WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " AND CH_ACTIVA=1"
                If Tipo_CV <> "" Then
                    SQL &= " AND TIPO_TARIFA=" & _Sesion.Db.SQL.PonComillas(Tipo_CV)
                End If

                SQL &= " ORDER BY TARIFA"
                Dim Resp As String = ""
                If MultiSeleccion Then
                    ' In multi-selection mode the chosen codes come back comma-separated and are
                    ' returned separated by semicolons. RespNombre is passed by reference to the
                    ' selection screen.
                    Resp = _Sesion.Db.WPantalla_SeleccionarDatos(SQL, Titulo, RespNombre)
                    Resp = Resp.Replace(",", ";")
                Else
                    Resp = _Sesion.Db.WPantalla_SeleccionarUnDato(SQL, Titulo, RespNombre)
                End If
                If Resp <> "" Then
                    ' The optional TextBox is filled only when something was chosen, so cancelling
                    ' keeps its previous text.
                    If TTarifa IsNot Nothing Then
                        TTarifa.Text = Resp
                    End If
                End If
                Return Resp
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Opens the tariff screen for users with ACCESS_TARIFAS permission, optionally preset to a
        ''' tariff and article. It is modal when no parent window is given; otherwise it opens as an
        ''' MDI child.
        ''' </summary>
        Public Shared Function PantallaLista(Optional ByRef VentanaPadre As System.Windows.Forms.Form = Nothing, Optional Tarifa As String = "", Optional CodArticulo As String = "") As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TARIFAS", True) Then
                    Dim FD As New FTarifas
                    FD.z_Tarifa = Tarifa
                    FD.z_Articulo = CodArticulo
                    If VentanaPadre Is Nothing Then
                        FD.ShowDialog()
                        FD.Dispose()
                    Else
                        Dim NombreVentana As String = "TARIFAS"
                        ' The MDI child is tagged "TARIFAS". When EstaCargado reports a window by
                        ' that name under the parent, the new form is disposed and no second one
                        ' is shown.
                        If SW.Form.MDI.EstaCargado(VentanaPadre, NombreVentana, True) Then
                            FD.Dispose()
                            Return True
                        End If
                        FD.Tag = NombreVentana
                        FD.MdiParent = VentanaPadre
                        FD.Show()
                    End If
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Reads whether the tariff's CH_BUSCAR_PRECIO flag is set. An empty tariff code yields
        ''' True; an unknown tariff or an exception yields False.
        ''' </summary>
        Public Shared ReadOnly Property HayQueBuscarPrecioEnDocumentos(Tarifa As String) As Boolean
            Get
                Try
                    If Tarifa = "" Then Return True
                    Dim SQL As String = "SELECT CH_BUSCAR_PRECIO FROM TB_TARIFAS WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
                    SQL &= " AND TARIFA=" & _Sesion.Db.SQL.PonComillas(Tarifa)
                    Dim Fila As Object() = _Sesion.Db.DimeValorCampos(SQL)
                    If Fila IsNot Nothing Then Return _Sesion.Db.A_Boolean(Fila(0))
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Checks that the tariff code exists for the current company. An empty code is False at
        ''' once. A missing code is False and, on request, also shows a message.
        ''' </summary>
        Public Shared Function Existe(Tarifa As String, Optional DarMensajeNoExiste As Boolean = False) As Boolean
            Try
                If Tarifa = "" Then Return False
                Dim SQL As String = "SELECT TARIFA FROM TB_TARIFAS WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
                SQL &= " AND TARIFA=" & _Sesion.Db.SQL.PonComillas(Tarifa)
                Dim Resp As String = _Sesion.Db.DimeValorCampo(SQL)
                If Resp = "" Then
                    If DarMensajeNoExiste Then MsgBox("No existe la tarifa '" & Tarifa & "'")
                Else
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

    End Class

    Partial Public Class Terceros

    End Class

End Class
End Namespace
